' Hashes a string with MD5 and returns 32 lowercase hex characters, two per digest byte.
Namespace FileBoxQR
Friend Class utiles
    Public Shared Function md5(ByVal value As String) As String
        Dim md5Provider As New System.Security.Cryptography.MD5CryptoServiceProvider
        ' Non-ASCII characters become question marks before hashing, so such strings may share a
        ' hash.
        Dim data() As Byte = System.Text.Encoding.ASCII.GetBytes(value)
        data = md5Provider.ComputeHash(data)
        Dim hash As String = String.Empty
        For i As Integer = 0 To data.Length - 1
            hash += data(i).ToString("x2").ToLower
        Next
        Return hash
    End Function

End Class
End Namespace
