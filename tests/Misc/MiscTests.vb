Imports System.IO
Imports System.Reflection
Imports Xunit
Imports SolidWorks.Interop.sldworks
Imports TelneVel
Imports Zalvara

Namespace Misc
    ''' <summary>Drawings of the model, mass, custom properties, HTML export and the host commands, run as the
    ''' add-in joins them (pane buttons, host menu items) on stand-in documents copied from data/Misc.</summary>
    Public Class MiscTests
        Implements IDisposable

        ''' <summary>
        ''' A fresh copy of data/Misc per test, so tests may change documents freely.
        ''' </summary>
        Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "misc-" & Guid.NewGuid().ToString("N"))
        Private ReadOnly app As New SldWorks()
        Private ReadOnly addin As New SwAddin()
        ' The mapping files the sheet-format swap and its options read (both name them so).
        Private ReadOnly carpetaZ As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & " \ZalvaRa"
        Private ReadOnly tabla As String = carpetaZ & "\Tipos formatos Zentevel.txt"
        Private ReadOnly rutaFormatos As String = carpetaZ & "\Ruta sw formatos Zentevel.txt"

        Public Sub New()
            My.Computer.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Misc"), dir)
            ' The data is copied before the add-in connects, so the documents exist when tests
            ' open them.
            addin.ConnectToSW(app, 1)
            File.Delete(tabla) : File.Delete(rutaFormatos)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each f In Application.OpenForms.Cast(Of Form).ToList() : f.Close() : Next
            addin.DisconnectFromSW()
            Directory.Delete(dir, True)
            File.Delete(tabla) : File.Delete(rutaFormatos)
        End Sub

        Private Function Abrir(doc As String) As ModelDoc2
            Dim e As Integer
            ' The extension picks the document type. e receives both the error and warning codes,
            ' which are not checked.
            Return app.OpenDoc6(Path.Combine(dir, doc), CadFile.TypeOfExtension(doc), 1, "", e, e)
        End Function

        ''' <summary>Clicks a pane button as the user does once the licence has enabled it (its Click event).</summary>
        Private Shared Sub Pulsar(boton As String)
            Dim b = CType(OBJETO_ADDIN, Control).Controls.Find(boton, True)(0)
            ' OnClick is protected, so Click is raised through it by reflection. The lookup
            ' searches every nested control of the pane.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
        End Sub

        Private Shared Function Abierto(Of T As Form)() As T
            ' DoEvents lets the form shown by the click finish loading. Single then requires
            ' exactly one open form of that type.
            Application.DoEvents()
            Return Application.OpenForms.OfType(Of T)().Single()
        End Function

        Private Shared Function C(Of T As Control)(f As Form, name As String) As T
            Return CType(f.Controls.Find(name, True)(0), T)
        End Function

        Private Shared Function Listados(f As Form) As String()
            ' Each row becomes "file|second column", sorted, so comparisons do not depend on
            ' listing order.
            Return C(Of ListView)(f, "lvFics").Items.Cast(Of ListViewItem).Select(Function(it) it.Text & "|" & it.SubItems(1).Text).OrderBy(Function(s) s).ToArray()
        End Function

        Private Function MasaKg() As Double
            ' Mass in kilograms, taken from the active document's mass property.
            Return CType(app.ActiveDoc, ModelDoc2).Extension.CreateMassProperty().Mass
        End Function

        <Fact> Public Sub BuscarPlanosListaElPlanoDelModeloYLoAbre()
            Abrir("planos/Pieza.SLDPRT")
            Pulsar("B_buscar_planos")
            Dim f = Abierto(Of F_Abrir_planos)()
            Assert.Contains("PL1.slddrw|Default", Listados(f))
            ' This assumes PL1 is the first item; opening it must make it the active document.
            C(Of ListView)(f, "lvFics").Items(0).Selected = True
            C(Of Button)(f, "btnAbrirFic").PerformClick()
            Assert.Equal(Path.Combine(dir, "planos", "PL1.slddrw"), CType(app.ActiveDoc, ModelDoc2).GetPathName)
            ' Its folder: explorer.exe is the stand-in in stubs/Explorer, which notes what it opens in EXPLORER_LOG.
            Dim log = Path.Combine(dir, "explorer.log")
            Environment.SetEnvironmentVariable("EXPLORER_LOG", log)
            Environment.SetEnvironmentVariable("PATH", Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/Explorer")) & ":" & Environment.GetEnvironmentVariable("PATH"))
            C(Of Button)(f, "btnAbrirDir").PerformClick()
            Dim limite = Date.Now.AddSeconds(10)
            ' Waits up to ten seconds for the log written by the opened process.
            While Not File.Exists(log) AndAlso Date.Now < limite : Threading.Thread.Sleep(100) : End While
            Assert.Equal(Path.Combine(dir, "planos"), File.ReadAllText(log).Trim())
        End Sub

        <Fact> Public Sub UnaBusquedaSinCarpetaNoImpideLaSiguiente()
            Abrir("planos/Pieza.SLDPRT")
            Pulsar("B_buscar_planos")
            Dim f = Abierto(Of F_Abrir_planos)()
            Assert.Contains("PL1.slddrw|Default", Listados(f))
            Dim carpeta = C(Of TextBox)(f, "txtDir")
            carpeta.Text = ""
            ' An empty folder makes the search throw. The next search, in an existing empty
            ' folder, must still run and leave the list empty.
            Assert.ThrowsAny(Of ArgumentException)(Sub() C(Of Button)(f, "btnBuscar").PerformClick())
            carpeta.Text = Directory.CreateDirectory(Path.Combine(dir, "sin planos")).FullName
            C(Of Button)(f, "btnBuscar").PerformClick()
            Assert.Empty(Listados(f))
        End Sub

        <Fact> Public Sub LosPlanosHalladosMuestranLaConfiguracionActivaOUnaHija()
            Abrir("planos/Pieza.SLDPRT")
            Pulsar("B_buscar_planos")
            Dim f = Abierto(Of F_Abrir_planos)()
            ' With subfolders on, PL3 is found too, and it shows Default-1 rather than the active
            ' configuration.
            C(Of CheckBox)(f, "chkConSubDir").Checked = True
            C(Of Button)(f, "btnBuscar").PerformClick()
            Assert.Equal({"PL1.slddrw|Default", "PL3.slddrw|Default-1"}, Listados(f))
        End Sub

        <Fact> Public Sub AsignarMasaCambiaLaDensidadYElModeloPesaLoIntroducido()
            Abrir("Bloque.SLDPRT")
            Pulsar("B_Asignar_Peso")
            Dim f = Abierto(Of F_Asignar_masa)()
            Assert.Equal(7850D, C(Of NumericUpDown)(f, "N_Masa").Value)   ' 7.85 kg shown in the document's grams
            C(Of NumericUpDown)(f, "N_Masa").Value = 2000
            C(Of Button)(f, "B_aceptar_masa").PerformClick()
            ' 2000 entered in grams gives a 2 kg model, checked to six decimals.
            Assert.Equal(2.0, MasaKg(), 6)
        End Sub

        <Fact> Public Sub LaMasaSeConvierteAlCambiarDeUnidadYEnLibrasSeAsigna()
            Abrir("Bloque.SLDPRT")
            Pulsar("B_Asignar_Peso")
            Dim f = Abierto(Of F_Asignar_masa)()
            Dim masa = C(Of NumericUpDown)(f, "N_Masa")
            C(Of RadioButton)(f, "B_kg").Checked = True
            ' Switching units converts the shown value: 7850 g becomes 7.85 kg, then 7.85 ×
            ' 2.20462 ≈ 17.306 lb.
            Assert.Equal(7.85, CDbl(masa.Value), 6)
            C(Of RadioButton)(f, "b_libras").Checked = True
            Assert.Equal(7.85 * 2.20462, CDbl(masa.Value), 6)
            masa.Value = 10
            C(Of Button)(f, "B_aceptar_masa").PerformClick()
            ' The 10 entered in pounds is assigned as 10 / 2.20462 ≈ 4.5359 kg.
            Assert.Equal(10 / 2.20462, MasaKg(), 6)
        End Sub

        <Fact> Public Sub PropiedadesListaLasDelDocumentoYLasDeLaConfiguracionActiva()
            Abrir("Bloque.SLDPRT")
            Pulsar("B_config_property_tool")
            Dim f = Abierto(Of F_Custom_property)()
            C(Of Button)(f, "Button1").PerformClick()
            Dim filas = C(Of DataGridView)(f, "DataGridView_Propiedades").Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow)
            ' Button1 loads the list. Document properties come first and then those of the active
            ' configuration, with the grid's new-row placeholder skipped.
            Assert.Equal({"Autor|Ana", "Proyecto|P17", "Acabado|Pintado"}, filas.Select(Function(r) r.Cells("Nombre").Value & "|" & r.Cells("Valor").Value))
        End Sub

        <Fact> Public Sub HtmlSeGuardaJuntoAlModeloConSuNumeroDePlano()
            Abrir("Bloque.SLDPRT")
            Pulsar("B_HTML")
            Dim html = Path.Combine(dir, "Bloque.html")
            ' Separators are normalised on both sides so the comparison holds whichever separator
            ' the global path uses.
            Assert.Equal(html.Replace("/", "\"), RUTA_HTML_MODELO_FINAL.Replace("/", "\"))
            ' The export writes the source model's full path into the HTML.
            Assert.Contains("Source: " & Path.Combine(dir, "Bloque.SLDPRT"), File.ReadAllText(html))
        End Sub

        <Fact> Public Sub OpcionesHtmlGuardanLaCalidad()
            Pulsar("B_CONF_HTML")
            Dim f = Abierto(Of F_HTML_EXPORT)()
            C(Of TrackBar)(f, "TrackBar1").Value = 2
            C(Of TrackBar)(f, "TrackBar2").Value = 7
            C(Of Button)(f, "B_SAVE").PerformClick()
            ' The settings type is read by reflection from the add-in's assembly. The two trackbar
            ' values must be saved there, and Export_normals must read True.
            Dim ajustes As Object = GetType(SwAddin).Assembly.GetType("Zalvara.My.MySettings").GetProperty("Default").GetValue(Nothing)
            Assert.Equal({2, 7}, {ajustes("Calidad_Simple"), ajustes("Calidad_Avanzada")})
            Assert.True(CBool(ajustes("Export_normals")))
        End Sub

        <Fact> Public Sub FormatosZentevelSeDefinenEnOpcionesYSeCambianEnElPlano()
            Abrir("zentevel/Plano.SLDDRW")
            app.RunMenuItem("opciones_formatos_zentevel")
            Dim f = Abierto(Of F_Opciones_Zentevel)()
            C(Of TextBox)(f, "t_ruta_original").Text = "a3 - iso"
            C(Of TextBox)(f, "t_ruta_sustituir").Text = "A3 nuevo"
            C(Of Button)(f, "B_añadir_list1").PerformClick()
            C(Of TextBox)(f, "t_ruta_sw_formatos").Text = Path.Combine(dir, "formatos")
            C(Of Button)(f, "B_añadir_list2").PerformClick()
            ' One line per pair, with the original and the replacement joined by ";".
            Assert.Equal({"a3 - iso;A3 nuevo"}, File.ReadAllLines(tabla))
            app.RunMenuItem("Cambiar formato Zentevel@ZalvaRa")
            Dim plano = CType(app.ActiveDoc, DrawingDoc)
            Dim nuevo = Path.Combine(dir, "formatos") & "\A3 nuevo.slddrt"
            ' Only sheets whose format matches "a3 - iso" change. Hoja2's a4 format has no entry
            ' and keeps its name.
            Assert.Equal({nuevo, "a4 - iso.slddrt", nuevo}, {"Hoja1", "Hoja2", "Hoja3"}.Select(Function(h) CType(plano.Sheet(h), Sheet).GetTemplateName()).ToArray())
        End Sub

        <Fact> Public Sub LaCarpetaDeFormatosNoMuestraLaTablaDeCambios()
            Directory.CreateDirectory(carpetaZ)
            File.WriteAllLines(tabla, {"a3 - iso;A3 nuevo"})
            app.RunMenuItem("opciones_formatos_zentevel")
            Dim f = Abierto(Of F_Opciones_Zentevel)()
            Assert.Equal({"a3 - iso;A3 nuevo"}, C(Of ListBox)(f, "ListBox1").Items.Cast(Of String).ToArray())
            ' The table goes into ListBox1 only; with no path file, the format folder list stays
            ' empty.
            Assert.Empty(C(Of ListBox)(f, "ListBox2").Items)
        End Sub

        <Fact> Public Sub ElCambioDeFormatoTomaLaPrimeraLineaQueCoincide()
            Directory.CreateDirectory(carpetaZ)
            ' Two lines match a3 and the first one wins. The path file gives folder F, so the
            ' template becomes F\primero.slddrt.
            File.WriteAllLines(tabla, {"a4 - iso;A4 otro", "a3 - iso;primero", "a3 - iso;segundo"})
            File.WriteAllLines(rutaFormatos, {"F"})
            Abrir("zentevel/Plano.SLDDRW")
            app.RunMenuItem("CAMBIO_FORMATO_ZENTEVEL")
            Assert.Equal("F\primero.slddrt", CType(CType(app.ActiveDoc, DrawingDoc).Sheet("Hoja1"), Sheet).GetTemplateName())
        End Sub

        <Fact> Public Sub SepararEnsamblajeGuardaUnaPiezaPorCuerpo()
            ' The missing component must not stop the split, and the three bodies still give three
            ' part files.
            File.AppendAllText(Path.Combine(dir, "separar", "Conjunto.SLDASM"), "component Falta.SLDPRT|Default" & vbLf) ' a component whose file is missing
            Abrir("separar/Conjunto.SLDASM")
            app.RunMenuItem("separar_ensamblaje")
            Assert.Equal({"Soldadura1.sldprt", "Soldadura2.sldprt", "Soldadura3.sldprt"},
                         Directory.GetFiles(Path.Combine(dir, "separar"), "Soldadura?.sldprt").Select(Function(p) Path.GetFileName(p)).OrderBy(Function(s) s).ToArray())
        End Sub
    End Class
End Namespace
