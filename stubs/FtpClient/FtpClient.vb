' Stand-in for the System.Net.FtpClient library (not the real one): only the members the add-in calls,
' each handing the work to FluentFTP (a real FTP client). Paths may use "\" or "/"; FluentFTP makes them FTP paths.
Namespace System.Net.FtpClient

    Public Enum FtpFileSystemObjectType
        File
        Directory
        Link
    End Enum

    <Flags()> Public Enum FtpListOption
        AllFiles = 0
        Modify = 1
        Size = 2
    End Enum

    Public Class FtpListItem
        Public Property Type As FtpFileSystemObjectType
        Public Property Name As String
        Public Property FullName As String
        Public Property Size As Long
    End Class

    Public Class FtpClient
        Implements IDisposable
        Private ReadOnly c As New FluentFTP.FtpClient()

        Public Property Host As String
            Get
                Return c.Host
            End Get
            Set(value As String)
                c.Host = value
            End Set
        End Property

        Public Property Credentials As Net.NetworkCredential
            Get
                Return c.Credentials
            End Get
            Set(value As Net.NetworkCredential)
                c.Credentials = value
            End Set
        End Property

        Public Sub Connect()
            If c.IsConnected Then c.Disconnect()
            c.Connect()
        End Sub

        Public Function GetListing(path As String, options As FtpListOption) As FtpListItem()
            ' options is ignored here; the real client uses it to request extra details such as
            ' modify times and sizes.
            Return c.GetListing(path).Select(Function(i) New FtpListItem With {
                .Type = CType(CInt(i.Type), FtpFileSystemObjectType), .Name = i.Name, .FullName = i.FullName, .Size = i.Size}).ToArray()
        End Function

        Public Function DirectoryExists(path As String) As Boolean
            Return c.DirectoryExists(path)
        End Function

        Public Function GetFileSize(path As String) As Long
            Return c.GetFileSize(path)
        End Function

        Public Function OpenRead(path As String) As IO.Stream
            Return c.OpenRead(path)
        End Function

        Public Function OpenWrite(path As String) As IO.Stream
            Return c.OpenWrite(path)
        End Function

        Public Sub CreateDirectory(path As String)
            c.CreateDirectory(path)
        End Sub

        Public Sub CreateDirectory(path As String, force As Boolean)
            c.CreateDirectory(path, force)
        End Sub

        Public Sub DeleteFile(path As String)
            c.DeleteFile(path)
        End Sub

        Public Sub DeleteDirectory(path As String, force As Boolean)
            ' force is ignored here; the real client uses it to delete a non-empty directory's
            ' contents.
            c.DeleteDirectory(path)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            c.Dispose()
        End Sub
    End Class
End Namespace
