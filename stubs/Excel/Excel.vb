' Stand-in for Microsoft.Office.Interop.Excel (not the real product): one running spreadsheet
' application (ProgId Excel.Application; every Application object is a view on it, as GetObject
' gives the running one) whose workbooks keep the cells they are given and write them on SaveAs
' as text, one row a line, cells separated by tabs. Only the members the add-in calls.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' Every write through Cells, Range or a Range's Item lands in the active sheet's Values by row
    ''' and column, and SaveAs ignores every argument after the file name, so unlike Excel no
    ''' FileFormat changes what is written.
    ''' </summary>
    <ProgId("Excel.Application"), ComVisible(True)>
    Public Class Application
        Private Shared ReadOnly running As New Workbooks()

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return running
            End Get
        End Property

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return If(running.Count = 0, Nothing, running(running.Count))
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return ActiveWorkbook?.ActiveSheet
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return ActiveSheet.Cells
            End Get
        End Property

        Public ReadOnly Property Range(address As Object) As Range
            Get
                Return ActiveSheet.Range(address)
            End Get
        End Property

        Public Property Visible As Boolean
    End Class

    Public Class Workbooks
        Inherits List(Of Workbook)

        ''' <summary>
        ''' The template argument is ignored here, whereas Excel bases the new workbook on it.
        ''' </summary>
        Public Function Add(Optional template As Object = Nothing) As Workbook
            Dim book As New Workbook(Me)
            MyBase.Add(book)
            Return book
        End Function

        ''' <summary>1-based, as in the spreadsheet's own collections.</summary>
        Default Public Overloads ReadOnly Property Item(index As Integer) As Workbook
            Get
                Return MyBase.Item(index - 1)
            End Get
        End Property
    End Class

    Public Class Workbook
        Private ReadOnly owner As Workbooks
        Public ReadOnly Property ActiveSheet As New Worksheet()

        Friend Sub New(books As Workbooks)
            owner = books
        End Sub

        Public Sub SaveAs(Filename As Object, ParamArray rest() As Object)
            File.WriteAllText(CStr(Filename), ActiveSheet.ToText())
        End Sub

        ''' <summary>
        ''' SaveChanges is ignored, so any Filename given is written even where Excel would discard
        ''' changes.
        ''' </summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing)
            If Filename IsNot Nothing Then SaveAs(Filename)
            owner.Remove(Me)
        End Sub
    End Class

    Public Class Worksheet
        ''' <summary>Cell values by (row, column), both 1-based.</summary>
        Public ReadOnly Values As New Dictionary(Of Tuple(Of Integer, Integer), Object)
        Public Property ProtectContents As Boolean

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 0, 0)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 0, 0)
            End Get
        End Property

        ''' <summary>An A1-style address such as "B24".</summary>
        Public ReadOnly Property Range(address As Object) As Range
            Get
                Dim a As String = CStr(address).ToUpperInvariant().Replace("$", "")
                Dim col = 0, k = 0
                While k < a.Length AndAlso Char.IsLetter(a(k))
                    col = col * 26 + (AscW(a(k)) - AscW("A"c) + 1)
                    k += 1
                End While
                Return New Range(Me, CInt(a.Substring(k)), col)
            End Get
        End Property

        ''' <summary>
        ''' Any password is accepted here, unlike Excel, which raises an error on a wrong one.
        ''' </summary>
        Public Sub Unprotect(Optional Password As Object = Nothing)
            ProtectContents = False
        End Sub

        Friend Function ToText() As String
            If Values.Count = 0 Then Return ""
            Dim rows = Values.Keys.Max(Function(x) x.Item1), cols = Values.Keys.Max(Function(x) x.Item2)
            Dim sb As New Text.StringBuilder()
            For r = 1 To rows
                Dim line As New List(Of String)
                For c = 1 To cols
                    Dim v As Object = Nothing
                    Values.TryGetValue(Tuple.Create(r, c), v)
                    line.Add(If(v Is Nothing, "", Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))
                Next
                sb.Append(String.Join(vbTab, line)).Append(vbLf)
            Next
            Return sb.ToString()
        End Function
    End Class

    ''' <summary>One cell (row, column) of a sheet, or the whole sheet when both are 0.</summary>
    Public Class Range
        Private ReadOnly sheet As Worksheet
        Private ReadOnly row As Integer, col As Integer

        Friend Sub New(s As Worksheet, r As Integer, c As Integer)
            sheet = s : row = r : col = c
        End Sub

        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Return New Range(sheet, row + CInt(RowIndex) - If(row = 0, 0, 1), col + CInt(ColumnIndex) - If(col = 0, 0, 1))
            End Get
            Set(v As Object)
                CType(Item(RowIndex, ColumnIndex), Range).Value = v
            End Set
        End Property

        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                sheet.Values.TryGetValue(Tuple.Create(row, col), v)
                Return v
            End Get
            Set(v As Object)
                If TypeOf v Is Range Then v = CType(v, Range).Value
                If v Is Nothing OrElse TypeOf v Is DBNull Then sheet.Values.Remove(Tuple.Create(row, col)) Else sheet.Values(Tuple.Create(row, col)) = v
            End Set
        End Property

        ''' <summary>
        ''' Does nothing here; Excel resizes the columns to fit their contents.
        ''' </summary>
        Public Function AutoFit() As Object
            Return True
        End Function
    End Class
End Namespace
