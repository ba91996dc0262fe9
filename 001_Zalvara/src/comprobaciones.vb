' Compares today with a fixed calendar date: DateDiff counts the days from today to that date, the
' count is carried as text, and the Sub returns early when it is below two.
Imports System.Windows.Forms

Module comprobaciones

    Sub comprobacion_fecha_archivo()
        Dim fecha_l_arch As String
        Dim fech_Actual As Date = Date.Now
        Dim date_file As Date = CType("01/01/2018", Date)
        Dim dias_carencia As String

        dias_carencia = CType(DateDiff(DateInterval.Day, Date.Today, date_file, Microsoft.VisualBasic.FirstDayOfWeek.Sunday,
            Microsoft.VisualBasic.FirstWeekOfYear.Jan1), String)

        If CType(dias_carencia, Double) < 2 Then
            Return
        End If

    End Sub

End Module
