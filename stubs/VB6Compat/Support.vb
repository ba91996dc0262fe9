' Stand-in for Microsoft.VisualBasic.Compatibility (not the real library): the one member the code calls,
' VB6.Support.IPictureDispToImage, turning the CAD stand-in's preview picture (an OLE picture whose Handle
' is a GCHandle to its bitmap) back into a System.Drawing.Image.
Imports System.Runtime.InteropServices

Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public NotInheritable Class Support
        Private Sub New()
        End Sub

        Public Shared Function IPictureDispToImage(ByVal pict As Object) As Image
            If pict Is Nothing Then Return Nothing
            If TypeOf pict Is Image Then Return DirectCast(pict, Image)
            Dim target = GCHandle.FromIntPtr(New IntPtr(CLng(pict.Handle))).Target
            Return If(TypeOf target Is Image, New Bitmap(DirectCast(target, Image)), Nothing)
        End Function
    End Class
End Namespace
