' Replacement for ThoughtWorks.QRCode (not the real library, which is not served): QRCodeEncoder with the
' members the code calls. QRCoder (NuGet) encodes the text; the modules are drawn here at QRCodeScale pixels
' each, in the given colours, so the image is a real QR code of the text.
Imports QRCoder

Namespace ThoughtWorks.QRCode.Codec
    Public Class QRCodeEncoder
        Public Enum ENCODE_MODE
            ALPHA_NUMERIC
            NUMERIC
            [BYTE]
        End Enum

        Public Enum ERROR_CORRECTION
            L
            M
            Q
            H
        End Enum

        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION = ERROR_CORRECTION.M
        ''' <summary>0 picks the smallest version that holds the text.</summary>
        Public Property QRCodeVersion As Integer = 7
        Public Property QRCodeScale As Integer = 4
        Public Property QRCodeBackgroundColor As Color = Color.White
        Public Property QRCodeForegroundColor As Color = Color.Black

        Public Function Encode(ByVal content As String) As Bitmap
            Return Draw(content, False)
        End Function

        Public Function Encode(ByVal content As String, ByVal encoding As System.Text.Encoding) As Bitmap
            Return Draw(content, encoding Is System.Text.Encoding.UTF8 OrElse TypeOf encoding Is System.Text.UTF8Encoding)
        End Function

        Private Function Draw(ByVal content As String, ByVal utf8 As Boolean) As Bitmap
            If String.IsNullOrEmpty(content) Then Throw New ArgumentException("empty string found")
            Dim level = {QRCodeGenerator.ECCLevel.L, QRCodeGenerator.ECCLevel.M, QRCodeGenerator.ECCLevel.Q, QRCodeGenerator.ECCLevel.H}(QRCodeErrorCorrect)
            Dim data As QRCodeData
            Using gen As New QRCodeGenerator()
                data = gen.CreateQrCode(content, level, utf8, False, QRCodeGenerator.EciMode.Default, If(QRCodeVersion <= 0, -1, QRCodeVersion))
            End Using
            Dim scale = Math.Max(1, QRCodeScale)
            Dim n = data.ModuleMatrix.Count
            Dim bmp As New Bitmap(n * scale, n * scale)
            Using g = Graphics.FromImage(bmp), back As New SolidBrush(QRCodeBackgroundColor), fore As New SolidBrush(QRCodeForegroundColor)
                g.FillRectangle(back, 0, 0, bmp.Width, bmp.Height)
                For y = 0 To n - 1
                    For x = 0 To n - 1
                        If data.ModuleMatrix(y)(x) Then g.FillRectangle(fore, x * scale, y * scale, scale, scale)
                    Next
                Next
            End Using
            Return bmp
        End Function
    End Class
End Namespace
