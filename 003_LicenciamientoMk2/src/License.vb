''' <summary>
''' Plain holder for a license code, company and mail, all starting as Nothing.
''' </summary>
Public Class License
    Public code As String
    Public company As String
    Public mail As String


    'Constructor
    Public Sub New()

    End Sub


End Class
