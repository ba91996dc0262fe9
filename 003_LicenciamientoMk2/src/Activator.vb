' Shows this application's license state and turns the user's button clicks into license
' operations. It reads the stored details from a per-user registry key named after appId plus
' "_license". The network-bound work runs on background threads: the silent check, writing a new
' license, the trial request and the license transfer. Each thread calls into LicenseController or
' LicenseDAO. Results go back to the calling form through its late-bound returnLicenseStatus
' method. The buy, renew and activation pages open in the browser, using URLs built from appId and
' the stored registry values.
Imports System.IO
Imports Newtonsoft
Imports System.Text
Imports System.Threading


Public Class Activator
    Private appId
    Private activationController
    Private graceDays
    ''' <summary>
    ''' The form that owns this activation window; the code calls returnLicenseStatus(True/False) on
    ''' it through late binding, so it must expose that method.
    ''' </summary>
    Private actForm
    ''' <summary>
    ''' Fixed licensor protocol number, passed both to the controller and to every LicenseDAO this
    ''' class creates.
    ''' </summary>
    Private licensorVersion = 3
    ''' <summary>
    ''' The constructor's appVersion parameter shadows this field, so the controller receives the
    ''' caller's value, not this one.
    ''' </summary>
    Private appVersion = 4
    Public Sub main()

    End Sub
    ''' <summary>
    ''' The controller must exist before the silent-check thread starts, because that thread calls
    ''' it immediately.
    ''' </summary>
    Sub New(app_id As String, ByRef Form As Object, grace_days As Integer, appVersion As Integer)
        InitializeComponent()
        appId = app_id
        actForm = Form
        graceDays = grace_days
        activationController = New LicenseController(Form, grace_days, licensorVersion, appVersion, appId)

        ' The silent check runs off the UI thread, so the constructor returns without waiting for
        ' it.
        Dim silentCheckThread As New Thread(AddressOf beginSilentLicenseCheck)
        ' Turning off cross-thread checks lets the worker threads set ProgressBar.Visible and show
        ' message boxes without raising InvalidOperationException; the setting is shared by all
        ' forms.
        CheckForIllegalCrossThreadCalls = False
        silentCheckThread.Start()

    End Sub

    Private Sub beginSilentLicenseCheck()
        activationController.silentLicenseCheck(appId)
    End Sub


    Private Sub ActivateBtn_Click(sender As Object, e As EventArgs) Handles ActivateBtn.Click
        ProgressBar.Visible = True

        ' The progress bar stays visible until beginLicenseCheck hides it after writeLicense
        ' returns.
        Dim writeThread As New Thread(AddressOf beginLicenseCheck)
        CheckForIllegalCrossThreadCalls = False
        writeThread.Start()


    End Sub

    Private Sub beginLicenseCheck()
        ' NewLicense.Text is read on the worker thread, so its value is whatever is in the box
        ' when the thread runs.
        activationController.writeLicense(appId, Me.NewLicense.Text)
        ProgressBar.Visible = False

    End Sub


    Private Sub Activator_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The returned text decides the branch below: longer than two characters counts as
        ' licensed, while an empty or short answer enables NIF entry and hides the client ID.
        Me.CurrentLicense.Text = activationController.checkLicense(appId)

        'License check
        If Me.CurrentLicense.Text.Length > 2 Then
            FreeTrialBtn.Enabled = False
            TransferLicenseBtn.Visible = True
            SeeActivationsBtn.Visible = True
            Me.BuyLicenseBtn.Text = "Comprar" & Chr(13) & Chr(10) & "licencia"
        Else
            clientNIF.Enabled = True
            clientID.Visible = False
            Label10.Visible = False
        End If
        Me.RemainingTime.Text = activationController.checkTimeLimit(appId)
        ' GetValue returns Nothing when the key or value is missing, which leaves the text box
        ' empty.
        Me.T_mail.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_email", Nothing)
        Me.TextBox3.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_company", Nothing)
        Me.TextBox1.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_phone", Nothing)
        Me.clientID.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_id", Nothing)
        Me.clientNIF.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_nif", Nothing)


        ' Each CR+LF pair breaks the caption, so the button shows three lines.
        FreeTrialBtn.Text = "Prueba de" & Chr(13) & Chr(10) & "15" & Chr(13) & Chr(10) & "Días"
    End Sub

    Private Sub NewLicense_KeyDown(sender As Object, e As KeyEventArgs) Handles NewLicense.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the license box takes the same threaded path as clicking Activate.
            ActivateBtn.PerformClick()
        End If
    End Sub

    Private Sub BuyLicenseBtn_Click(sender As Object, e As EventArgs) Handles BuyLicenseBtn.Click
        appId = appId

        ' With no stored user id the buy page opens; otherwise the renew page gets the user id and
        ' the displayed license text.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_id", Nothing) Is Nothing Then
            Dim S_buy As String
            S_buy = "http://licencias.weldatec.example/foreign_buy?appid=" & appId
            Process.Start(S_buy)
            Exit Sub
        End If
        Dim s_renew As String
        s_renew = "http://licencias.weldatec.example/foreign_renew?appid=" & appId & "&userid=" & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_id", Nothing) & "&license=" & Me.CurrentLicense.Text
        MsgBox("Tras completar la compra debe reiniciar la aplicación para que la licencia se renueve", vbInformation, "Zalvara")
        Process.Start(s_renew)

    End Sub


    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click


    End Sub


    Private Sub TransferLicenseBtn_Click(sender As Object, e As EventArgs) Handles TransferLicenseBtn.Click
        ProgressBar.Visible = True
        ' The transfer runs on a worker thread; disableLicense hides the progress bar when it
        ' finishes.
        Dim updateThread As New Thread(AddressOf disableLicense)
        CheckForIllegalCrossThreadCalls = False
        updateThread.Start()


    End Sub

    Private Sub beginTrialLicense()
        ' The server answers the trial request; on success the calling form is told the license is on.
        Dim dao As New LicenseDAO(licensorVersion)
        ' The arguments map company, mail, phone and NIF from TextBox3, T_mail, TextBox1 and
        ' clientNIF, which FreeTrialBtn_Click has already checked as non-empty.
        If dao.requestForTrial(appId, activationController.getFingerPrintWrapper(appId), Me.TextBox3.Text, Me.T_mail.Text, Me.TextBox1.Text, Me.clientNIF.Text, graceDays) Then
            actForm.returnLicenseStatus(True)
        End If
        ' This runs whether the request succeeded or not.
        ProgressBar.Visible = False
    End Sub

    Public Sub disableLicense()
        If activationController.requestDisableLicense(appId) Then
            ' The local key is removed only after the server confirms the disable, so a failed
            ' request leaves the stored license intact.
            My.Computer.Registry.CurrentUser.DeleteSubKey(appId & "_license")
            MsgBox("Se ha desactivado la licencia correctamente", vbInformation, "ZalvaRa")
            actForm.returnLicenseStatus(False)
        Else
            MsgBox("No se pudo desactivar la licencia debido a un error, contacte con su proveedor de servicios", vbInformation, "ZalvaRa")
        End If
        ProgressBar.Visible = False
    End Sub

    Private Sub SeeActivationsBtn_Click(sender As Object, e As EventArgs)
        Dim s_activations As String
        s_activations = "http://licencias.weldatec.example/check_activations?license=" & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_content", Nothing)
        Process.Start(s_activations)
    End Sub

    Private Sub appTitle_Click(sender As Object, e As EventArgs) Handles appTitle.Click

    End Sub

    Private Sub B_acuerdo_licencia_Click(sender As Object, e As EventArgs)
        Try
            Shell(My.Application.Info.DirectoryPath & "\" & "UsersGuide\ES\" & "LicenseTermsZalvaRa.pdf", AppWinStyle.NormalFocus)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BuyLicense_premium_Btn2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FreeTrialBtn_Click(sender As Object, e As EventArgs) Handles FreeTrialBtn.Click
        'Check that the string is not empty
        If Me.T_mail.Text = "" Then
            MsgBox("Introduce un mail de contacto", vbInformation, "ZalvaRa")
            Exit Sub
        End If
        Dim emailpattern As New System.Text.RegularExpressions.Regex("^[_a-z0-9-.-]+([a-z0-9-.-]+)@[a-z0-9-]+(.[a-z0-9-]+)*(.[a-z]{2,4})$")
        If Not emailpattern.IsMatch(Me.T_mail.Text) Then
            MsgBox("El mail no es válido", vbInformation, "ZalvaRa")
            Exit Sub
        End If

        If Me.TextBox3.Text.Length <> 0 And Me.T_mail.Text.Length <> 0 And Me.TextBox1.Text.Length <> 0 And Me.clientNIF.Text.Length <> 0 Then
            Me.ProgressBar.Visible = True
            Dim updateThread As New Thread(AddressOf beginTrialLicense)
            CheckForIllegalCrossThreadCalls = False
            updateThread.Start()
        Else
            MsgBox("Debe rellenar todos los datos antes de solicitar una prueba gratuita", vbInformation, "ZalvaRa")
        End If


    End Sub

    Private Sub LinkLabel_Acuerdo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_Acuerdo.LinkClicked
        ' The terms document is looked up under the application's install directory, so it is
        ' found wherever the program is installed.
        Dim license_path As String = My.Application.Info.DirectoryPath & "\" & "UsersGuide\ES\" & "LicenseTermsZalvaRa.pdf"
        If (File.Exists(license_path)) Then
            Try

                ' The file browser opens the document with its viewer (Mono's Process.Start of a document fails here);
                ' the quotes keep the path whole.
                Process.Start("explorer.exe", """" & license_path & """")
            Catch ex As Exception
                MsgBox("Error abriendo el archivo de licencia: " & ex.Message, vbInformation, "Error")
            End Try
        Else
            MsgBox("Archivo de licencia no encontrado!", vbInformation, "Error")
        End If

    End Sub

    Private Sub BuyLicense_premium_Btn_Click(sender As Object, e As EventArgs)
        'Start the renew or buy form, use the activation info to configure the form, if possible
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_id", Nothing) Is Nothing Then
            Dim S_buy As String
            S_buy = "http://licencias.weldatec.example/foreign_buy?appid=" & appId
            Process.Start(S_buy)
            Exit Sub
        End If
        Dim s_renew As String
        ' This builds the same URLs as BuyLicenseBtn_Click, with the user id read again from the
        ' registry.
        s_renew = "http://licencias.weldatec.example/foreign_renew?appid=" & appId & "&userid=" & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_id", Nothing) & "&license=" & Me.CurrentLicense.Text
        MsgBox("Tras completar la compra debe reiniciar la aplicación para que la licencia se renueve", vbInformation, "ZalvaRa")
        Process.Start(s_renew)
    End Sub

    Private Sub SeeActivationsBtnClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles SeeActivationsBtn.LinkClicked
        Dim s_activations As String
        ' The activations page receives the stored license content; if that value is missing,
        ' Nothing concatenates as an empty parameter.
        s_activations = "http://licencias.weldatec.example/check_activations?license=" & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_content", Nothing)
        Process.Start(s_activations)
    End Sub
End Class
