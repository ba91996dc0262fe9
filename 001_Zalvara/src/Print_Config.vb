Imports System.IO
Imports System.Drawing.Printing
Imports SolidWorks.Interop.swconst


Public Class Print_Config

    ''' <summary>
    ''' Fills the five paper-size boxes with the same installed-printer list. leer_impresoras runs
    ''' first, before the impresora_A4 to impresora_A0 values are copied into the boxes as the
    ''' current choice for each size.
    ''' </summary>
    Private Sub Print_Config_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call leer_impresoras(source_impresoras_config)
        Dim pd As New PrintDocument
        Dim current_printer As String = pd.PrinterSettings.PrinterName
        For Each prt As String In PrinterSettings.InstalledPrinters
            A4_PRINT.Items.Add(prt.ToString())
            A3_PRINT.Items.Add(prt.ToString())
            A2_PRINT.Items.Add(prt.ToString())
            A1_PRINT.Items.Add(prt.ToString())
            A0_PRINT.Items.Add(prt.ToString())


        Next

        A4_PRINT.Text = impresora_A4
        A3_PRINT.Text = impresora_A3
        A2_PRINT.Text = impresora_A2
        A1_PRINT.Text = impresora_A1
        A0_PRINT.Text = impresora_A0
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Saves the choices, then uses the SolidWorks message box to tell the user the function must
    ''' be restarted for them to apply. It then hides this form and returns to form_lista_planos.
    ''' Any exception is swallowed, so a failure shows no message and can leave this form open.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try

            escribir__impresoras(source_impresoras_config)

            respuesta = swapp2.SendMsgToUser2("Para que los cambios surjan efecto, cierre y vuelva a iniciar la función", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)

            Me.Hide()
            Try
                form_lista_planos.Show()
                form_lista_planos.Focus()
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>Reads the printer per paper size as the drawing list it returns to (form_lista_planos) does.</summary>
    Private Function leer_impresoras(ByVal source As String) As Boolean
        Return form_lista_planos.leer_impresoras(source)
    End Function

    ''' <summary>
    ''' Writes one line per paper size in A4, A3, A2, A1, A0 order, with the size and the printer
    ''' text joined by a semicolon. For example, an A3 box showing "PDF" gives the line "A3;PDF".
    ''' Returns Nothing in every case.
    ''' </summary>
    Public Function escribir__impresoras(ByVal source As String) As Object
        Try
            If System.IO.File.Exists(source) Then
                File.Delete(source)
            End If

        Catch ex As System.Exception
        End Try
        Try
            Dim sw As StreamWriter = New StreamWriter(source)
            With My.Computer.FileSystem
                Try
                    i = 0

                    sw.WriteLine("A4;" + A4_PRINT.Text)
                    sw.WriteLine("A3;" + A3_PRINT.Text)
                    sw.WriteLine("A2;" + A2_PRINT.Text)
                    sw.WriteLine("A1;" + A1_PRINT.Text)
                    sw.WriteLine("A0;" + A0_PRINT.Text)
                    sw.Close()

                Catch ex As System.Exception
                    ' Closing here releases the file if a write fails partway, which leaves only
                    ' the lines already written.
                    sw.Close()
                End Try
            End With
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Cancel path: nothing is written, and control goes back to the drawing list.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Try
            Me.Hide()
        Catch ex As Exception

        End Try
        Try
            form_lista_planos.Show()
            form_lista_planos.Focus()
        Catch ex As Exception

        End Try


    End Sub

    Private Sub A4_PRINT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles A4_PRINT.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Closing the window from its frame also shows form_lista_planos again and gives it focus.
    ''' </summary>
    Private Sub Print_Config_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            form_lista_planos.Show()
            form_lista_planos.Focus()
        Catch ex As Exception

        End Try
    End Sub
End Class
