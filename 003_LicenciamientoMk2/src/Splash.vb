''' <summary>
''' Startup form that hides itself on load, builds a LicenseController and an Activator that share
''' the app id and grace days, then runs the silent license check. The check reports back through
''' returnLicenseStatus; the button opens the Activator dialog.
''' </summary>
Public Class Splash
    Private activatorGui As Object
    Private appId As Object = "YOUR_APP_ID"
    Private graceDays As Object = 3
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Hide()
        cargar()
    End Sub

    Private Sub InitBtn_Click(sender As Object, e As EventArgs) Handles InitBtn.Click
        Try
            activatorGui.showdialog()
        Catch ex As ObjectDisposedException
            activatorGui.showdialog()
        End Try
    End Sub

    Public Sub cargar()
        Dim lc As LicenseController = New LicenseController(Me, graceDays, 3, 40, appId)
        activatorGui = New Activator(appId, Me, graceDays, 40)
        lc.silentLicenseCheck(appId)

    End Sub

    Public Sub returnLicenseStatus(ByRef status As Boolean)
        MsgBox("El estado de la licencia es (T/F): " & status)
    End Sub

End Class
