' Stand-in for Utilities.FTP.FTPclient (a published FTP helper class, not this copy): only the members the
' add-in calls, each opening its own connection through FluentFTP (a real FTP client).
Namespace Utilities.FTP
    Public Class FTPclient
        Private ReadOnly host, user, pass As String

        Public Sub New(host As String, user As String, pass As String)
            Me.host = host : Me.user = user : Me.pass = pass
        End Sub

        Public Function FtpCreateDirectory(dirpath As String) As Boolean
            Using c As New FluentFTP.FtpClient(host, user, pass)
                c.Connect()
                Return c.CreateDirectory(dirpath)
            End Using
        End Function
    End Class
End Namespace
