Imports System.Reflection
Imports Xunit
Imports SolidWorks.Interop.sldworks
Imports TelneVel
Imports Zalvara

Namespace Sql
    ' The configurators' launchers on the task pane as SwAddin creates it, behind the licence gate (the pane as its
    ' returnLicenseStatus(True) leaves it), against the SQL Server stand-in.
    Public Class PaneLaunchTests
        Implements IDisposable

        Private ReadOnly addin As New SwAddin()
        Private ReadOnly pane As SWTaskpaneHost_ZalvaRa

        Public Sub New()
            addin.ConnectToSW(New SldWorks(), 1)
            pane = CType(OBJETO_ADDIN, SWTaskpaneHost_ZalvaRa)
            pane.returnLicenseStatus(True)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each f In Application.OpenForms.Cast(Of Form).ToList() : f.Close() : Next
            addin.DisconnectFromSW()
        End Sub

        Private Sub Pulsar(boton As String)
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pane.Controls.Find(boton, True)(0), {EventArgs.Empty})
        End Sub

        <Fact>
        Public Sub TheSoldafenButtonShowsTheConfiguratorWithItsLists()
            LoadRows("SOLDAFEN", "soldafen.sql")
            If Soldafen.form_Configurador_Soldafen Is Nothing OrElse Soldafen.form_Configurador_Soldafen.IsDisposed Then Soldafen.form_Configurador_Soldafen = New F_Configurador_soldafen
            PointAtStandIn(Soldafen.form_Configurador_Soldafen)
            Pulsar("B_CONFIGURADOR_SOLDAFEN")
            Assert.True(Soldafen.form_Configurador_Soldafen.Visible)
            Assert.Equal({"BATIENTE", "CORREDERA"}, Items(Ctl(Of ComboBox)(Soldafen.form_Configurador_Soldafen, "C_TIPO_KV")))
        End Sub

        ' Its tab shows only with its feature key (the branch of the pane's Load for it is empty): the button as the pane holds it.
        <Fact>
        Public Sub TheIxdazaButtonOpensTheConfigurator()
            Pulsar("B_CONFIGURADOR_IXDAZA")
            Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) f.GetType().Name = "F_Configurador_Ixdaza" AndAlso f.Visible)
        End Sub
        ' The update check from the start: the pane shown in a window as the host example shows it, its Load setting the
        ' server and login that lead to the SQL stand-in (APLICACIONES; test.sh maps the server's host name to this
        ' machine); the vendor's version service and download are its stand-in (stubs/LicenceServer) reached as the
        ' proxy. Each message is answered Yes; the download folder dialog (the add-in's folder stays) and the licence dialog
        ' are cancelled, each on its own thread.
        Private Function UpdateCheck(version As Integer) As List(Of String)
            Dim workers As New Common.Workers()
            Dim host As New Form
            host.Controls.Add(pane)
            host.Show()
            Dim port = 18790 + version
            Dim web = Process.Start(New ProcessStartInfo("/usr/bin/python3", "licence_server.py --port " & port & " --app-version " & version) With {
                .UseShellExecute = False, .WorkingDirectory = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "LicenceServer")})
            Dim proxy = Net.WebRequest.DefaultWebProxy
            Dim texts As New List(Of String)
            Dim field = GetType(Form).Assembly.GetType("System.Windows.Forms.MessageBox+MessageBoxForm").GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Try
                Dim limite = Date.Now.AddSeconds(10)
                Do
                    Try
                        Using c As New Net.Sockets.TcpClient("127.0.0.1", port) : End Using
                        Exit Do
                    Catch ex As Net.Sockets.SocketException When Date.Now < limite
                        Threading.Thread.Sleep(100)
                    End Try
                Loop
                Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", port)
                Using t As New Timer With {.Interval = 100}
                    AddHandler t.Tick, Sub()
                                           For Each m In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.Modal).ToList()
                                               If m.GetType().Name = "MessageBoxForm" Then texts.Add(CStr(field.GetValue(m))) : m.DialogResult = DialogResult.Yes Else m.BeginInvoke(New MethodInvoker(Sub() m.DialogResult = DialogResult.Cancel))
                                           Next
                                       End Sub
                    t.Start()
                    Pulsar("B_actualización")
                    ' The pane's own licence check (its Load) shows the licence dialog from a worker thread, answered
                    ' on that thread whenever it comes: the check's threads end.
                    Assert.True(workers.Ended())
                End Using
            Finally
                Net.WebRequest.DefaultWebProxy = proxy
                web.Kill()
            End Try
            Return texts
        End Function

        <Fact>
        Public Sub TheUpdateCheckWithTheSameVersionSaysThereIsNone()
            Assert.Equal({"No existen actualizaciones disponibles"}, UpdateCheck(version_instalada))
        End Sub

        <Fact>
        Public Sub AHigherVersionIsOfferedAndDownloadedFromTheVendor()
            Dim rar = IO.Path.Combine(My.Application.Info.DirectoryPath, "ZalvaRa.rar")
            Dim texts = UpdateCheck(version_instalada + 1)
            Assert.Equal("Existe una nueva actualización, pulsa Si para descargarla?", texts.First())
            Assert.StartsWith("Cierre SolidWorks e instale la nueva versión desde: ", texts.Last())
            Assert.Equal("stand-in download of /appdownload/ZalvaRa.rar", IO.File.ReadAllText(rar))
            IO.File.Delete(rar)
        End Sub
    End Class
End Namespace
