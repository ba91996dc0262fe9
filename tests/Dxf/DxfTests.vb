Imports System.IO
Imports System.Reflection
Imports Xunit
Imports SolidWorks.Interop.sldworks
Imports Tests.Common
Imports Zalvara
Imports TelneVel

Namespace Dxf
    ' F_DXF_NEW as the pane's B_new_dxf opens it (behind the licence gate), on the stand-in documents in data/Dxf.
    Public Class DxfTests
        Implements IDisposable

        ''' <summary>
        ''' xUnit builds a new instance for each test. Each test therefore gets its own folder
        ''' holding fresh copies of the data files, and Dispose removes it.
        ''' </summary>
        Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "dxf" & Guid.NewGuid().ToString("N"))
        Private ReadOnly app As New SldWorks()
        ''' <summary>
        ''' Field initializers run in declaration order, so the watcher takes its list of existing
        ''' threads before SwAddin is built. Any thread the add-in starts from here on counts as the
        ''' path's.
        ''' </summary>
        Private ReadOnly w As New MessageBoxWatcher()
        Private ReadOnly addin As New SwAddin()
        Private form As F_DXF_NEW

        ''' <summary>
        ''' The folder is new and empty, so File.Copy without overwrite cannot meet an existing
        ''' target.
        ''' </summary>
        Public Sub New()
            Directory.CreateDirectory(dir)
            For Each f In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Dxf"))
                File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
            Next
        End Sub

        ''' <summary>
        ''' The form is closed and the add-in disconnected first. The watcher's Dispose then waits
        ''' until the path's threads have ended and its messages are gone. Only after that is the
        ''' folder deleted, so no thread of the path is still using the copied documents.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            form?.Close()
            addin.DisconnectFromSW()
            w.Dispose()
            Directory.Delete(dir, True)
        End Sub

        ''' <summary>Opens the document, then the form from the licensed pane's B_new_dxf (the pane as SwAddin creates it).</summary>
        Private Function Abrir(doc As String) As F_DXF_NEW
            ' OpenDoc6 returns its error and warning codes through e and wn by reference. The
            ' tests never read them.
            Dim e, wn As Integer
            app.OpenDoc6(Path.Combine(dir, doc), 0, 0, "", e, wn)
            addin.ConnectToSW(app, 1)
            ' Once connected, the add-in's global OBJETO_ADDIN holds the task pane. The cast
            ' throws if it holds anything else.
            Dim pane = CType(OBJETO_ADDIN, SWTaskpaneHost_ZalvaRa)
            pane.returnLicenseStatus(True)
            Return NuevoDxf()
        End Function

        ''' <summary>Clicks the pane's B_new_dxf and takes the form it opens.</summary>
        Private Function NuevoDxf() As F_DXF_NEW
            ' Button.PerformClick does nothing unless the control can be selected, that is,
            ' visible and enabled, and the pane is never shown. The protected OnClick is therefore
            ' invoked by reflection. Find searches nested controls, and (0) throws if the button
            ' is missing.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(CType(OBJETO_ADDIN, Control).Controls.Find("B_new_dxf", True)(0), {EventArgs.Empty})
            ' Single throws when none or more than one F_DXF_NEW is open. A test must close the
            ' current form before calling this again, as the reopening test does.
            form = Application.OpenForms.OfType(Of F_DXF_NEW)().Single()
            Application.DoEvents()
            Return form
        End Function

        ''' <summary>
        ''' The first control with that name anywhere inside the form. The cast throws if it is of
        ''' another type.
        ''' </summary>
        Private Function C(Of T As Control)(name As String) As T
            Return CType(form.Controls.Find(name, True)(0), T)
        End Function

        ''' <summary>
        ''' The grid's placeholder row for new entries is left out, so an empty grid gives an empty
        ''' list.
        ''' </summary>
        Private Function Filas() As List(Of DataGridViewRow)
            Return C(Of DataGridView)("DataGridView1").Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()
        End Function

        <Fact> Public Sub CargaPiezaDeChapaListaSusConfiguraciones()
            Abrir("Chapa.SLDPRT")
            Dim r = Filas()
            Assert.Equal(2, r.Count)
            Assert.Equal("100-A", r(0).Cells("NºDrawing").Value)
            Assert.Equal("AISI 304", r(0).Cells("Material").Value)
            ' Assert.Equal compares the boxed cell value with Equals. The cell must hold a Double:
            ' 2.0 does not equal a boxed Decimal or the string "2".
            Assert.Equal(2.0, r(0).Cells("Thickness").Value)
            Assert.Equal(1.57, r(0).Cells("Weight").Value)
            Assert.Equal(200000.0, r(0).Cells("Volumen").Value)
            Assert.Equal("500 x 200 x 2", r(0).Cells("Dimensions").Value)
            Assert.Equal("S235", r(1).Cells("Material").Value)
            Assert.Equal(3.0, r(1).Cells("Thickness").Value)
            ' The form builds the path with backslashes. They are turned into the platform
            ' separator so the path compares equal on Linux.
            Assert.Equal(Path.Combine(dir, "DXF", "100-A"), C(Of TextBox)("T_nueva_ruta").Text.Replace("\", Path.DirectorySeparatorChar))
            Assert.Empty(w.Texts)
        End Sub

        <Fact> Public Sub CargaEnsamblajeCuentaSusPiezasDeChapa()
            Abrir("Conjunto.SLDASM")
            Dim r = Filas()
            ' Comparing sequences checks order as well. The two drawing numbers must come in this
            ' order, with 100-A's two occurrences in the assembly merged into one row of Qty. 2.
            Assert.Equal({"100-A", "100-B"}, r.Select(Function(x) CStr(x.Cells("NºDrawing").Value)))
            Assert.Equal(2, r(0).Cells("Qty.").Value)
            Assert.Equal(1, r(1).Cells("Qty.").Value)
            Assert.Equal(3.0, r(1).Cells("Thickness").Value)
            Assert.Equal("Conjunto", r(0).Cells("Código_Padre").Value)
        End Sub

        ''' <summary>
        ''' Only the first row stays ticked, so every expected file belongs to 100-A.
        ''' </summary>
        <Fact> Public Sub IniciarExportaLasFilasMarcadas()
            Abrir("Chapa.SLDPRT")
            Dim salida = Path.Combine(dir, "salida")
            C(Of TextBox)("T_nueva_ruta").Text = salida
            Filas()(1).Cells("Check").Value = False
            C(Of Button)("B_INICIAR").PerformClick()
            Assert.Equal("Proceso Terminado", w.Texts.Last())
            Dim n = "100-A - AISI 304 - 2 mm - 1 qty"
            ' Sorted ordinally, ' ' (0x20) comes before '-' (0x2D), and '-' before '.' (0x2E). The
            ' names that begin "100-A - …" therefore come before "100-A.bmp", and "-3views.dxf"
            ' comes before ".dxf".
            Assert.Equal({n & "-3views.dxf", n & "-Hoja1.dxf", n & "-Hoja2.dxf", n & ".dxf", n & ".pdf", n & ".step", "100-A.bmp", "100-A.xml"},
                         Directory.GetFiles(salida).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal))
            ' With the options as the form opens, the DXF records options 1.
            Assert.Contains("options 1", File.ReadAllLines(Path.Combine(salida, n & ".dxf")))
        End Sub

        ''' <summary>
        ''' B_NINGUNA_OP clears the options before the chosen ones are set.
        ''' </summary>
        <Fact> Public Sub OpcionesDeChapaFormatoYNombreSinMaterial()
            Abrir("Chapa.SLDPRT")
            Dim salida = Path.Combine(dir, "salida")
            C(Of TextBox)("T_nueva_ruta").Text = salida
            Filas()(1).Cells("Check").Value = False
            C(Of Button)("B_NINGUNA_OP").PerformClick()
            C(Of CheckBox)("Check_exportar_dxf_de_la_pieza").Checked = True
            C(Of RadioButton)("R_guardado_exportacion").Checked = True
            C(Of RadioButton)("B_DWG").Checked = True
            C(Of CheckBox)("check_bit3").Checked = True
            C(Of CheckBox)("check_bit5").Checked = True
            C(Of Button)("B_INICIAR").PerformClick()
            Assert.Equal({"100-A.dwg"}, Directory.GetFiles(salida).Select(Function(f) Path.GetFileName(f)))
            ' The expected value is 21 = 1 + 4 + 16. This matches check_bit1 (still on as the form
            ' opens), check_bit3 and check_bit5 as the values 1, 4 and 16.
            Assert.Contains("options 21", File.ReadAllLines(Path.Combine(salida, "100-A.dwg")))
        End Sub

        ''' <summary>
        ''' The form saves these ticks and reads them back when it opens again. The Finally block
        ''' puts them back so that later tests do not start with the changed options.
        ''' </summary>
        <Fact> Public Sub GeometriaYArchivoUnicoSeConservanAlReabrir()
            Abrir("Chapa.SLDPRT")
            C(Of CheckBox)("check_bit1").Checked = False
            C(Of CheckBox)("check_bit2").Checked = True
            form.Close()
            NuevoDxf()
            Try
                Assert.False(C(Of CheckBox)("check_bit1").Checked)
                Assert.True(C(Of CheckBox)("check_bit2").Checked)
            Finally
                ' Back to the options the other tests open with (the form saves them).
                C(Of CheckBox)("check_bit1").Checked = True
                C(Of CheckBox)("check_bit2").Checked = False
            End Try
        End Sub

        ''' <summary>
        ''' The texts are compared exactly, so the double space in the first message is part of what
        ''' is expected.
        ''' </summary>
        <Theory>
        <InlineData("100-A.slddrw", "Esta función solo es aplicable a  piezas y ensamblajes.")>
        <InlineData("Bloque.SLDPRT", "Esta aplicación sólo es aplicable a Piezas de chapa")>
        Public Sub RechazaPlanosYPiezasQueNoSonDeChapa(doc As String, mensaje As String)
            Abrir(doc)
            ' The message may be shown from another thread. WaitFor pumps messages for up to 20 s
            ' until the watcher has recorded one, and the watcher closes it.
            Assert.True(w.WaitFor(1))
            Assert.Equal(mensaje, w.Texts(0))
            Assert.Empty(Filas())
        End Sub

        ''' <summary>
        ''' With every row unticked, B_INICIAR refuses and shows a message. B_todas then ticks every
        ''' row again.
        ''' </summary>
        <Fact> Public Sub MarcarTodasNingunaYAbrirUbicacion()
            Abrir("Chapa.SLDPRT")
            C(Of Button)("B_NINGUNA").PerformClick()
            C(Of Button)("B_INICIAR").PerformClick()
            Assert.Equal("Debes marcar al menos un componente", w.Texts.Last())
            C(Of Button)("B_todas").PerformClick()
            Assert.All(Filas(), Sub(r) Assert.Equal(True, r.Cells("Check").Value))
            ' explorer.exe is the stand-in in stubs/Explorer; it notes what it opens in EXPLORER_LOG.
            Dim log = Path.Combine(dir, "explorer.log")
            ' Both variables are set for the whole process and are not restored afterwards.
            Environment.SetEnvironmentVariable("EXPLORER_LOG", log)
            ' The folder goes in front of PATH, with ':' as the Unix separator, so the explorer
            ' program found there runs first. The path climbs four levels up from the test
            ' binaries' folder.
            Environment.SetEnvironmentVariable("PATH", Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/Explorer")) & ":" & Environment.GetEnvironmentVariable("PATH"))
            C(Of TextBox)("T_nueva_ruta").Text = dir
            C(Of Button)("B_ABRIR_UBICACION").PerformClick()
            ' The program runs in its own process, so the log is polled for up to 10 s. If it
            ' never appears, ReadAllText throws and the test fails.
            Dim limite = Date.Now.AddSeconds(10)
            While Not File.Exists(log) AndAlso Date.Now < limite
                Threading.Thread.Sleep(100)
            End While
            Assert.Equal(dir, File.ReadAllText(log).Trim())
        End Sub

    End Class
End Namespace
