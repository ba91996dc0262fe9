Imports System.IO
Imports System.Reflection
Imports Xunit
Imports SolidWorks.Interop.sldworks
Imports TelneVel
Imports Tests.Common
Imports Zalvara

Namespace Pane
    ''' <summary>The task pane as SwAddin creates it on the stand-in host, on documents copied from data/Pane. The jobs
    ''' begin behind the licence gate: the pane as its returnLicenseStatus(True) leaves it.</summary>
    Public Class PaneTests
        Implements IDisposable

        ''' <summary>
        ''' Each test instance gets its own temporary folder, named by a GUID in "N" format, so runs
        ''' never share the copied documents; Dispose deletes the whole folder recursively.
        ''' </summary>
        Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "pane-" & Guid.NewGuid().ToString("N"))
        Private ReadOnly app As New SldWorks()
        Private ReadOnly addin As New SwAddin()
        Private ReadOnly pane As SWTaskpaneHost_ZalvaRa
        ' Records and closes every message the jobs show.
        Private ReadOnly w As New MessageBoxWatcher

        Public Sub New()
            ' The documents are copied before the add-in connects, so every file a test opens
            ' already exists in the per-test folder; CopyDirectory creates the destination itself.
            My.Computer.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Pane"), dir)
            addin.ConnectToSW(app, 1)
            ' OBJETO_ADDIN is read only after ConnectToSW has run, which is the call expected to
            ' fill it; the cast throws if it holds anything other than the task pane host.
            pane = CType(OBJETO_ADDIN, SWTaskpaneHost_ZalvaRa)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' ToList takes a snapshot of OpenForms first, because closing a form removes it from
            ' that collection and would otherwise break the enumeration partway through.
            For Each f In Application.OpenForms.Cast(Of Form).ToList() : f.Close() : Next
            w.Dispose()
            ' The add-in is disconnected only after its forms are closed and the message watcher
            ' is released, and the folder is deleted last, once nothing opened from it should
            ' remain in use.
            addin.DisconnectFromSW()
            Directory.Delete(dir, True)
        End Sub

        Private Function Abrir(doc As String) As ModelDoc2
            Dim e As Integer
            ' The same variable receives both out parameters (errors and warnings), so their
            ' values are discarded; the document type comes from CadFile.TypeOfExtension on the
            ' file name.
            Return app.OpenDoc6(Path.Combine(dir, doc), CadFile.TypeOfExtension(doc), 1, "", e, e)
        End Function

        Private Function C(Of T As Control)(name As String) As T
            ' Find searches nested containers as well; taking element 0 throws when no control has
            ' the name, and takes the first match when several do.
            Return CType(pane.Controls.Find(name, True)(0), T)
        End Function

        ''' <summary>Clicks a pane button of the licensed pane as the user does (its Click event).</summary>
        Private Sub Pulsar(boton As String)
            ' The licence is granted on every click so the buttons are switched on; the Enabled
            ' assertion comes first, so a disabled button fails plainly instead of being clicked
            ' silently.
            pane.returnLicenseStatus(True)
            Dim b = C(Of Control)(boton)
            Assert.True(b.Enabled)
            ' Reflection calls the protected OnClick and raises Click on any kind of control,
            ' including on a pane that is never shown, where PerformClick would skip a control
            ' that cannot be selected.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
        End Sub

        Private Shared Function Escucha(puerto As Integer) As Boolean
            Try
                ' Opening and disposing a TCP connection is only a probe: success means something
                ' is listening on the port.
                Using c As New Net.Sockets.TcpClient("127.0.0.1", puerto)
                    Return True
                End Using
            Catch ex As Net.Sockets.SocketException
                Return False
            End Try
        End Function

        Private Function Activo() As ModelDoc2
            Return CType(app.ActiveDoc, ModelDoc2)
        End Function

        Private Function Vistas(plano As String) As String()
            ' Keeps the "view " lines of the drawing file in file order, so the assertions on them
            ' also check the order of the views.
            Return File.ReadAllLines(Path.Combine(dir, plano)).Where(Function(l) l.StartsWith("view ")).ToArray()
        End Function

        ''' <summary>Load as the host example does it, the vendor's stand-in (as proxy) answering a newer version.</summary>
        <Fact> Public Sub LaCargaAvisaDeLaVersionYMuestraElDialogoDeLicenciaConLosBotonesYPestanasApagados()
            Dim servidor = Process.Start(New ProcessStartInfo("python3", "licence_server.py --port 18781 --app-version 5") With {
                .UseShellExecute = False, .WorkingDirectory = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "LicenceServer")})
            Dim proxy = Net.WebRequest.DefaultWebProxy
            ' From here on, every WebRequest that has no proxy of its own goes to the local
            ' licence server; the previous proxy is kept so the Finally block can restore it.
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", 18781)
            Dim dlg As Form = Nothing
            Try
                Dim espera = Date.Now.AddSeconds(10)
                ' The server is polled every 100 ms for up to 10 seconds; if it never listens, the
                ' test carries on and fails later, at the dialog or message assertions.
                While Date.Now < espera AndAlso Not Escucha(18781)
                    Threading.Thread.Sleep(100)
                End While
                Dim host As New Form
                ' Placing the pane on a form and showing it runs the pane's Load, which is where
                ' the licence and version check starts.
                host.Controls.Add(pane)
                host.Show()
                Dim limite = Date.Now.AddSeconds(20)
                ' Pumps the UI message queue for up to 20 seconds, checking after each pass for a
                ' visible licence Activator form; dlg stays Nothing if none appears in time.
                While dlg Is Nothing AndAlso Date.Now < limite
                    Application.DoEvents()
                    dlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) TypeOf f Is Licenciamiento_Mk2.Activator AndAlso f.Visible)
                End While
            Finally
                ' The proxy is restored and the server process killed even when the wait throws,
                ' and before any assertion runs, so a failing assertion cannot leave either
                ' behind.
                Net.WebRequest.DefaultWebProxy = proxy
                servidor.Kill()
            End Try
            Assert.Contains("ZalvaRa debe actualizarse...", w.Texts)
            Assert.NotNull(dlg)
            Assert.False(C(Of Button)("B_ISO_SAVE").Enabled)
            Assert.False(C(Of Panel)("Panel_Utilidades").Enabled)
            Dim pestanas = C(Of TabControl)("TabControl").TabPages.Cast(Of TabPage).Select(Function(p) p.Name).ToArray()
            ' Assert.Equal on arrays compares element by element, so the tab pages must be exactly
            ' these three, in this order.
            Assert.Equal({"TabPage_home", "TabPage_utilidades", "TabPage_Cod_QR"}, pestanas)
            Assert.False(C(Of GroupBox)("GroupBox_HRS").Visible)
            ' The dialog is shown by the licence check's worker thread: closed on it, and the check's threads ended.
            w.CloseUntilGone(dlg)
            Assert.True(w.Settled())
        End Sub

        <Fact> Public Sub LeerRegeditSoloAbreConElValorDelCodigo()
            ' A GUID suffix makes the key unique to this run, so no existing registry value can
            ' affect the result; the Finally block removes the key.
            Dim clave = "HKEY_CURRENT_USER\Software\PaneTest" & Guid.NewGuid().ToString("N")
            Microsoft.Win32.Registry.SetValue(clave, "codigo", "133")
            Try
                ' True only when the value exists and equals the expected text: "140" is a
                ' mismatch, "otro" is a missing value name, and the add-in's own licence location
                ' yields False here as well.
                Assert.True(leer_regedit(clave, "codigo", "133"))
                Assert.False(leer_regedit(clave, "codigo", "140"))
                Assert.False(leer_regedit(clave, "otro", "133"))
                Assert.False(leer_regedit(KeyPath, CLAVE_licencia, "<LICENSE_KEY_133>"))
            Finally
                ' DeleteSubKeyTree takes a path relative to CurrentUser, so the hive prefix is
                ' stripped; False makes it quiet when the key is absent.
                Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(clave.Substring("HKEY_CURRENT_USER\".Length), False)
            End Try
        End Sub

        <Fact> Public Sub ElAvisoDeLicenciaEnciendeYApagaLosBotones()
            pane.returnLicenseStatus(True)
            Assert.True(C(Of Button)("B_GP").Enabled)
            Assert.True(C(Of Panel)("Panel_Utilidades").Enabled)
            pane.returnLicenseStatus(False)
            Assert.False(C(Of Button)("B_GP").Enabled)
            Assert.False(C(Of Panel)("Panel_Utilidades").Enabled)
            ' Besides switching the buttons off, returnLicenseStatus(False) also leaves the shared
            ' licencia_activada flag False.
            Assert.False(licencia_activada)
        End Sub

        <Fact> Public Sub IsoSaveGuardaYCierraElDocumentoActivo()
            Dim ruta = Path.Combine(dir, "Placa.sldprt")
            ' Backdating the file to the year 2000 makes a fresh save show up as a later write
            ' year, whatever the current clock is.
            File.SetLastWriteTime(ruta, New Date(2000, 1, 1))
            Abrir("Placa.sldprt")
            Pulsar("B_ISO_SAVE")
            Assert.True(File.GetLastWriteTime(ruta).Year > 2000)
            Assert.Equal(0, app.GetDocumentCount())
        End Sub

        <Fact> Public Sub IsoSaveConTodosLosDocumentosCierraTodos()
            Abrir("Placa.sldprt")
            Abrir("Conjunto.sldasm")
            ' The checkbox is set before the click, so the routine takes its all-documents path
            ' and closes the assembly as well as the part.
            C(Of CheckBox)("Check_todos_los_doc").Checked = True
            Pulsar("B_ISO_SAVE")
            Assert.Equal(0, app.GetDocumentCount())
        End Sub

        <Fact> Public Sub AbrirUbicacionAbreLaCarpetaDelDocumento()
            Dim bin = Path.Combine(dir, "bin")
            ' A fake explorer.exe in its own folder, placed first on PATH, is found ahead of any
            ' other program with that name; the shell script writes its first argument to
            ' abierto.txt.
            Directory.CreateDirectory(bin)
            Dim abierto = Path.Combine(dir, "abierto.txt")
            ' The file browser the routine starts, as a script that notes the folder it was given.
            File.WriteAllText(Path.Combine(bin, "explorer.exe"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & abierto & "'" & vbLf)
            ' The script is made executable first, or the process start could not run it.
            Process.Start("chmod", "+x " & Path.Combine(bin, "explorer.exe")).WaitForExit()
            Dim camino = Environment.GetEnvironmentVariable("PATH")
            Environment.SetEnvironmentVariable("PATH", bin & ":" & camino)
            Abrir("Placa.sldprt")
            Pulsar("B_ABRIR_UBICACION")
            ' PATH is restored straight after the click; the routine has already started its
            ' process by then.
            Environment.SetEnvironmentVariable("PATH", camino)
            Dim limite = Date.Now.AddSeconds(10)
            ' The started process runs on its own, so its output file is polled for up to 10
            ' seconds.
            While Not File.Exists(abierto) AndAlso Date.Now < limite : Threading.Thread.Sleep(100) : End While
            ' Trim removes the newline that echo appends after the folder path.
            Assert.Equal(dir, File.ReadAllText(abierto).Trim())
        End Sub

        <Fact> Public Sub AbrirPlanoAbreElPlanoDeLaConfiguracionActiva()
            ' Making SP-100 the active configuration leads the routine to SP-100.slddrw, in the
            ' same folder as the part.
            Abrir("Soporte.sldprt").ShowConfiguration2("SP-100")
            Pulsar("B_ABRIR_PLANO_CONF_ACTIVA")
            Assert.Equal(Path.Combine(dir, "SP-100.slddrw"), Activo().GetPathName)
        End Sub

        <Fact> Public Sub SinPlanoDeLaConfiguracionLoDice()
            Abrir("Soporte.sldprt")
            Pulsar("B_ABRIR_PLANO_CONF_ACTIVA")
            Assert.True(w.WaitFor(1))
            ' Without ShowConfiguration2, the active configuration is SP-200, which has no
            ' drawing; the message names the path it looked for, made of the folder, the
            ' configuration name and ".slddrw".
            Assert.Equal("No existe el plano " & Path.Combine(dir, "SP-200.slddrw"), w.Texts(0))
        End Sub

        <Fact> Public Sub AbrirDocumentoDePlanoAbreElModeloEnLaConfiguracionDeLaVista()
            Abrir("SP-100.slddrw")
            Pulsar("B_Abrir_doc_plano")
            Assert.Equal(Path.Combine(dir, "Soporte.sldprt"), Activo().GetPathName)
            ' GetActiveConfiguration returns Object, so it is cast to Configuration to read its
            ' name.
            Assert.Equal("SP-100", CType(Activo().GetActiveConfiguration, Configuration).Name)
        End Sub

        <Fact> Public Sub CambiarVistasPasaLasVistasALaConfiguracionElegida()
            Abrir("SP-100.slddrw")
            Pulsar("B_CAMBIO_VISTAS_DIBUJO")
            ' Single throws unless exactly one open form has this caption.
            Dim pagina = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "Cambiar Vistas Dibujo")
            Dim lista = pagina.Controls.OfType(Of ComboBox).Single()
            Assert.Equal({"SP-100", "SP-200"}, lista.Items.Cast(Of String).ToArray())
            ' Index 1 is SP-200, the second configuration listed.
            lista.SelectedIndex = 1
            pagina.Controls.OfType(Of Button).Single(Function(b) b.Text = "OK").PerformClick()
            ' In the SOLIDWORKS API, a drawing's first view is the sheet itself, so GetNextView
            ' gives the first model view; this view and the one after it must both now reference
            ' SP-200.
            Dim vista As View = CType(Activo(), DrawingDoc).GetFirstView().GetNextView()
            Assert.Equal("SP-200", vista.ReferencedConfiguration)
            Assert.Equal("SP-200", CType(vista.GetNextView(), View).ReferencedConfiguration)
        End Sub

        <Fact> Public Sub SepararConfiguracionesGuardaUnaPiezaPorConfiguracion()
            Abrir("Soporte.sldprt")
            Pulsar("B_separar_conf")
            Assert.True(w.WaitFor(1))
            ' Two configurations give two parts, and each saved file contains only its own
            ' configuration.
            Assert.Equal("Configuraciones separadas: 2", w.Texts(0))
            Dim texto = File.ReadAllText(Path.Combine(dir, "SP-200.sldprt"))
            Assert.Contains("config SP-200", texto)
            Assert.DoesNotContain("config SP-100", texto)
            Assert.Contains("config SP-100", File.ReadAllText(Path.Combine(dir, "SP-100.sldprt")))
        End Sub

        <Fact> Public Sub CalcularVolumenMuestraVolumenYDimensiones()
            Abrir("Placa.sldprt")
            Pulsar("B_CALCULAR_VOLUMEN")
            Assert.True(w.WaitFor(1))
            Assert.StartsWith("Volumen: 200000 mm3", w.Texts(0))
            ' 400 x 250 x 2 = 200000, which matches the reported volume in mm3.
            Assert.Contains("400 x 250 x 2", w.Texts(0))
        End Sub

        <Fact> Public Sub FijarComponenteLoLlevaAlOrigenYLoFija()
            Dim conjunto = Abrir("Conjunto.sldasm")
            ' GetComponents(True) returns only top-level components; the second one is selected,
            ' and the saved line for Soporte.sldprt shows it is the one that becomes fixed.
            Dim soporte As Component2 = CType(conjunto, AssemblyDoc).GetComponents(True)(1)
            soporte.Select4(False, Nothing, False)
            Pulsar("B_FIJAR_COMP_ORIGEN")
            ' The 16 values are an identity rotation, a zero translation and a scale of 1,
            ' followed by three zeros: the component now sits at the origin.
            Assert.Equal(New Double() {1, 0, 0, 0, 1, 0, 0, 0, 1, 0, 0, 0, 1, 0, 0, 0}, CType(soporte.Transform2.ArrayData, Double()))
            conjunto.Save3(1, 0, 0)
            ' The assembly is saved first, so its text file records the component as fixed.
            Assert.Contains("component Soporte.sldprt|SP-100|fixed", File.ReadAllLines(Path.Combine(dir, "Conjunto.sldasm")))
        End Sub

        <Fact> Public Sub GenerarPlanosCopiaElPlanoDeReferenciaParaLasOtrasConfiguraciones()
            Abrir("Soporte.sldprt").ShowConfiguration2("SP-100")
            Pulsar("B_GP")
            Assert.True(w.WaitFor(1))
            Assert.Equal("Planos generados: 1", w.Texts(0))
            ' The SP-100 drawing is the reference, so one drawing is generated, for SP-200, with
            ' its two views redirected to that configuration.
            Assert.Equal({"view Drawing View1|Soporte.sldprt|SP-200|*Front", "view Drawing View2|Soporte.sldprt|SP-200|*Isometric"}, Vistas("SP-200.slddrw"))
        End Sub

        <Fact> Public Sub CrearPlanoHaceElPlanoConVistasBase()
            Abrir("Placa.sldprt")
            Pulsar("B_CREAR_PLANO")
            Dim lineas = Vistas("Placa.slddrw")
            Assert.Equal(4, lineas.Length)
            ' Fields 1 and 2 of each pipe-separated view line are rejoined, so each of the four
            ' views must reference Placa.sldprt in its Default configuration.
            Assert.All(lineas, Sub(v) Assert.EndsWith("Placa.sldprt|Default", v.Split("|"c)(1) & "|" & v.Split("|"c)(2)))
            ' A count of 0 shows the routine also closed the documents it opened or created.
            Assert.Equal(0, app.GetDocumentCount())
        End Sub

        <Fact> Public Sub ImprimirPlanosAbreLaListaDePlanosDelEnsamblaje()
            Abrir("Conjunto.sldasm")
            Dim lista As F_Lista_Planos = Nothing
            Dim reloj As New Timer With {.Interval = 200}
            ' Asked on each tick until it closes: Mono ignores a Close while the message its Load shows is still open.
            AddHandler reloj.Tick, Sub()
                                       ' The timer ticks only while the click handler keeps
                                       ' pumping messages; it records the list form and keeps
                                       ' asking it to close.
                                       Dim abierta = Application.OpenForms.OfType(Of F_Lista_Planos)().FirstOrDefault()
                                       If abierta IsNot Nothing Then lista = abierta : abierta.Close()
                                   End Sub
            reloj.Start()
            Pulsar("B_Imprimir_Planos")
            reloj.Stop()
            Assert.NotNull(lista)
            ' The form must hold this test's SldWorks instance and also be the one stored in the
            ' shared form_lista_planos.
            Assert.Same(app, lista.swapp)
            Assert.Same(lista, form_lista_planos)
        End Sub

        <Fact> Public Sub ImprimirDesdeArbolAbreLaVentanaDelArbol()
            Abrir("Conjunto.sldasm")
            Pulsar("B_llenar_treeview")
            ' A single pump of queued messages runs before the open forms are searched.
            Application.DoEvents()
            ' Single requires exactly one tree window to be open.
            Dim arbol = Application.OpenForms.OfType(Of Aw_Treview)().Single()
            Assert.Same(app, arbol.swapp)
        End Sub

    End Class
End Namespace
