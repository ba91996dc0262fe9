Imports Xunit
Imports Licenciamiento_Mk2
Imports Tests.Common

Namespace Licence
    ''' <summary>Stands where the pane or Splash stands: the form the licence classes report to.</summary>
    Public Class CallingForm
        ''' <summary>
        ''' Every reported status, in arrival order. The lock keeps reports from other threads from
        ''' being added at the same moment.
        ''' </summary>
        Public ReadOnly Statuses As New List(Of Boolean)
        ''' <summary>
        ''' ByRef matches the signature the licence classes call; the value is only read.
        ''' </summary>
        Public Sub returnLicenseStatus(ByRef status As Boolean)
            SyncLock Statuses
                Statuses.Add(status)
            End SyncLock
        End Sub
    End Class

    ' The licence-server stand-in (stubs/LicenceServer) runs behind http_proxy, as test.sh starts it: it refuses.
    Public Class LicenceTests
        Implements IDisposable

        ''' <summary>
        ''' A unique application name per test instance, so each test has its own registry key and
        ''' value names.
        ''' </summary>
        Private ReadOnly app As String = "Test" & Guid.NewGuid().ToString("N")
        Private ReadOnly caller As New CallingForm

        Private Function Stored(name As String) As Object
            ' Values live under HKCU\<app>_license with names prefixed by app, e.g.
            ' <app>_license_content. GetValue returns Nothing when either is absent, which the
            ' Null assertions rely on.
            Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & app & "_license", app & name, Nothing)
        End Function

        Private Sub Store(name As String, value As String)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & app & "_license", app & name, value)
        End Sub

        Private Shared Function Find(dlg As Form, name As String) As Control
            Return dlg.Controls.Find(name, True)(0)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' False lets disposal pass when a test never created the key.
            My.Computer.Registry.CurrentUser.DeleteSubKeyTree(app & "_license", False)
        End Sub

        <Fact> Public Sub ActivatingACodeIsRefusedAndSaysSo()
            Using w As New MessageBoxWatcher
                Dim dlg As New Activator(app, caller, 15, 4)
                dlg.Show()
                Find(dlg, "NewLicense").Text = "ABCD-EFGH-1234"
                CType(Find(dlg, "ActivateBtn"), Button).PerformClick()
                Assert.True(w.Settled())
                Assert.Equal({"La licencia especificada no es correcta"}, w.Texts.ToArray())
                dlg.Close()
            End Using
            ' A refused code must leave no licence stored and must never report True to the
            ' caller.
            Assert.Null(Stored("_license_content"))
            Assert.DoesNotContain(True, caller.Statuses)
        End Sub

        <Fact> Public Sub RequestsInARowAreEachAnswered()
            ' After the dialog's silent check, three activations in a row: each reaches the stand-in and is answered.
            Using w As New MessageBoxWatcher
                Dim dlg As New Activator(app, caller, 15, 4)
                dlg.Show()
                Find(dlg, "NewLicense").Text = "ABCD-EFGH-1234"
                For n = 1 To 3
                    CType(Find(dlg, "ActivateBtn"), Button).PerformClick()
                    ' WaitFor(n) requires the n-th message before the next click. That way each
                    ' request is shown to get its own answer rather than one merged answer.
                    Assert.True(w.WaitFor(n))
                    Assert.True(w.Settled())
                Next
                Assert.Equal(Enumerable.Repeat("La licencia especificada no es correcta", 3), w.Texts)
                dlg.Close()
            End Using
        End Sub

        <Fact> Public Sub TermsLinkOpensTheLicenceTermsPdf()
            ' explorer.exe is the stand-in in stubs/Explorer; it notes what it opens in EXPLORER_LOG.
            Dim log = IO.Path.Combine(IO.Path.GetTempPath(), app & ".log")
            Environment.SetEnvironmentVariable("EXPLORER_LOG", log)
            ' Putting the folder first on PATH makes the process the link starts resolve to the
            ' program there, which writes its argument to the log.
            Environment.SetEnvironmentVariable("PATH", IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/Explorer")) & ":" & Environment.GetEnvironmentVariable("PATH"))
            Using w As New MessageBoxWatcher
                Dim dlg As New Activator(app, caller, 15, 4)
                dlg.Show()
                Dim link = CType(Find(dlg, "LinkLabel_Acuerdo"), LinkLabel)
                GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                    .Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
                ' The opening happens in another process, so the test polls up to ten seconds for
                ' the log file.
                Dim limit = Date.Now.AddSeconds(10)
                While Not IO.File.Exists(log) AndAlso Date.Now < limit
                    Threading.Thread.Sleep(100)
                End While
                Assert.True(w.Settled())
                dlg.Close()
                Assert.Empty(w.Texts)
            End Using
            Dim opened = IO.File.ReadAllText(log).Trim()
            IO.File.Delete(log)
            Assert.EndsWith("/UsersGuide/ES/LicenseTermsZalvaRa.pdf", opened)
            ' The opened path must name a real PDF, checked by its header.
            Assert.StartsWith("%PDF", IO.File.ReadAllText(opened))
        End Sub

        <Fact> Public Sub TrialWithEmptyOrMalformedMailIsStopped()
            Using w As New MessageBoxWatcher
                Dim dlg As New Activator(app, caller, 15, 4)
                dlg.Show()
                Find(dlg, "T_mail").Text = ""
                ' Two clicks, one per invalid mail. Each must raise its own message, and the
                ' progress bar must stay hidden.
                CType(Find(dlg, "FreeTrialBtn"), Button).PerformClick()
                Find(dlg, "T_mail").Text = "ana.example.com"
                CType(Find(dlg, "FreeTrialBtn"), Button).PerformClick()
                Assert.True(w.Settled())
                Assert.Equal({"Introduce un mail de contacto", "El mail no es válido"}, w.Texts.ToArray())
                Assert.False(Find(dlg, "ProgressBar").Visible)
                dlg.Close()
            End Using
        End Sub

        <Fact> Public Sub CompleteTrialRequestIsRefusedByTheServer()
            Using w As New MessageBoxWatcher
                Dim dlg As New Activator(app, caller, 15, 4)
                dlg.Show()
                ' Every field is filled so the form's checks pass and the request reaches the
                ' server, which refuses it.
                Find(dlg, "TextBox3").Text = "Talleres Norte"
                Find(dlg, "T_mail").Text = "ana@example.com"
                Find(dlg, "TextBox1").Text = "600111222"
                Find(dlg, "clientNIF").Text = "B12345678"
                CType(Find(dlg, "FreeTrialBtn"), Button).PerformClick()
                Assert.True(w.Settled())
                Assert.Equal(1, w.Texts.Count)
                Assert.Contains("No se puede obtener una prueba gratuíta", w.Texts(0))
                Assert.False(Find(dlg, "ProgressBar").Visible)
                dlg.Close()
            End Using
            Assert.Null(Stored("_license_content"))
            Assert.DoesNotContain(True, caller.Statuses)
        End Sub

        <Fact> Public Sub SilentCheckWithoutStoredLicenceReportsFalse()
            ' The library's example: Splash runs its own silent check and readies the Activator dialog.
            Using w As New MessageBoxWatcher
                Dim splash As New Splash()
                splash.Show()
                ' Its own check on this thread and the Activator's on a worker: two messages, in no fixed order.
                Assert.True(w.Settled())
                ' Two identical texts are expected, one per check. Because they are identical,
                ' their order does not matter to the comparison.
                Assert.Equal(Enumerable.Repeat("El estado de la licencia es (T/F): False", 2), w.Texts)
                splash.Close()
            End Using
        End Sub

        <Fact> Public Sub StoredLicencePastItsDateLimitIsDisabled()
            Store("_license_content", "ABCD-EFGH-1234")
            ' Yesterday's date in the stored format, so the licence is already past its limit.
            Store("_license_date_limit", Date.Today.AddDays(-1).ToString("yyyy-MM-dd"))
            Store("_license_content_active", "1")
            Store("_license_content_licensor_version", "3")
            Using w As New MessageBoxWatcher
                Dim controller As New LicenseController(caller, 15, 3, 4, app)
                controller.silentLicenseCheck(app)
                Assert.True(w.Settled())
                Assert.Equal({"La licencia ha caducado"}, w.Texts.ToArray())
            End Using
            ' Expiry sets the stored active flag to "0" and reports False exactly once.
            Assert.Equal("0", Stored("_license_content_active"))
            Assert.Equal({False}, caller.Statuses.ToArray())
        End Sub

        <Fact> Public Sub TransferNotConfirmedKeepsTheLocalLicence()
            Store("_license_content", "ABCD-EFGH-1234")
            Store("_license_content_licensor_version", "3")
            Using w As New MessageBoxWatcher
                Dim dlg As New Activator(app, caller, 15, 4)
                dlg.Show()
                ' A transfer starts from a stored licence. When the server's answer does not
                ' confirm it, the stored code must stay unchanged.
                CType(Find(dlg, "TransferLicenseBtn"), Button).PerformClick()
                Assert.True(w.Settled())
                Assert.Equal(1, w.Texts.Count)
                Assert.Contains("No se pudo desactivar la licencia", w.Texts(0))
                dlg.Close()
            End Using
            Assert.Equal("ABCD-EFGH-1234", Stored("_license_content"))
        End Sub
    End Class
End Namespace
