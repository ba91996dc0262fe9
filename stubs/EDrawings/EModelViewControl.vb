' Stand-in for the eDrawings viewer control (ProgId EModelView.EModelViewControl), not the real product:
' no rendering. It opens a document by name and its Save writes the file asked for (the add-in asks for
' .html), a small page stating which document it holds, in which format and when.
Imports System.IO
Imports System.Runtime.InteropServices

<ComVisible(True), ProgId("EModelView.EModelViewControl"), Guid("22945A69-1191-4DCF-9E6F-409BDE94D101")>
Public Class EModelViewControl

    Public ReadOnly Property FileName As String

    Public Function OpenDoc(ByVal FileName As String, ByVal IsTemp As Boolean, ByVal ShowErrors As Boolean, ByVal [ReadOnly] As Boolean, ByVal Arguments As String) As Boolean
        If Not File.Exists(FileName) Then Return False
        _FileName = FileName
        Return True
    End Function

    Public Function Save(ByVal FileName As String, ByVal ShowSaveAsDialog As Boolean, ByVal Arguments As String) As Boolean
        If _FileName Is Nothing Then Return False
        Dim formato As String = Path.GetExtension(FileName).TrimStart("."c).ToUpperInvariant()
        File.WriteAllText(FileName, "<html><head><title>" & Path.GetFileName(_FileName) & "</title></head><body>" & vbLf &
                          "<p>eDrawings " & formato & " (stand-in viewer, no rendering)</p>" & vbLf &
                          "<p>Source: " & _FileName & "</p>" & vbLf &
                          "<p>Saved: " & DateTime.Now.ToString("s") & "</p>" & vbLf & "</body></html>" & vbLf)
        Return True
    End Function

    Public Sub CloseActiveDoc(ByVal Arguments As String)
        _FileName = Nothing
    End Sub

End Class
