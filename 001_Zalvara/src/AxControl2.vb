''' <summary>
''' The AxHost wrapper F_HTML hosts the eDrawings viewer in, made from the viewer's class id. Mono's AxHost
''' activates no control (GetOcx gives Nothing), so GetOcx makes the loaded class that carries that id.
''' </summary>
Public Class AxControl2
    Inherits AxHost

    Private ReadOnly clsid As Guid
    Private ocx As Object

    Public Sub New(ByVal strCLSID As String)
        MyBase.New(strCLSID)
        clsid = New Guid(strCLSID)
    End Sub

    Public Shadows Function GetOcx() As Object
        If ocx Is Nothing Then ocx = MyBase.GetOcx()
        If ocx IsNot Nothing Then Return ocx
        For Each ensamblado In AppDomain.CurrentDomain.GetAssemblies()
            Try
                For Each tipo In ensamblado.GetExportedTypes()
                    If tipo.IsClass AndAlso tipo.GUID = clsid Then ocx = Activator.CreateInstance(tipo) : Return ocx
                Next
            Catch
            End Try
        Next
        Return Nothing
    End Function

End Class
