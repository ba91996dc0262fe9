Imports System.IO
Imports Xunit
Imports Zalvara
Imports TelneVel

Namespace Sql
    ' The SOLDAFEN configurator against the SQL Server stand-in with the rows of data/Sql/soldafen.sql.
    ' The form is taken as the pane's B_CONFIGURADOR_SOLDAFEN takes it (Soldafen.form_Configurador_Soldafen),
    ' with its server setting pointed at the stand-in.
    Public Class SoldafenTests
        Implements IDisposable

        Private ReadOnly f As F_Configurador_soldafen

        ''' <summary>
        ''' Loads the SOLDAFEN sample rows before the form is built, so the combos the form fills on
        ''' load see them; each test gets its own instance and therefore a fresh copy of the rows.
        ''' </summary>
        Public Sub New()
            LoadRows("SOLDAFEN", "soldafen.sql")
            ' Sets the host application object through swapp2; the generate test later reads the
            ' active assembly from this same object.
            swapp2 = New SolidWorks.Interop.sldworks.SldWorks()
            ' Reuses the shared form unless it is missing or disposed; the Close in Dispose
            ' disposes a shown modeless form, so every test after the first builds a new one here.
            If Soldafen.form_Configurador_Soldafen Is Nothing OrElse Soldafen.form_Configurador_Soldafen.IsDisposed Then Soldafen.form_Configurador_Soldafen = New F_Configurador_soldafen
            f = Soldafen.form_Configurador_Soldafen
            ' The server fields are set before Show, so any connection the form makes while
            ' loading goes to the server in SqlStandIn.
            PointAtStandIn(f)
            f.Show()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            f.Close()
        End Sub

        Private Function Combo(name As String) As ComboBox
            Return Ctl(Of ComboBox)(f, name)
        End Function

        Private Function GridRows() As DataRowCollection
            ' The grid is read through a BindingSource over a DataTable; if the grid were bound
            ' any other way, these casts would throw InvalidCastException.
            Return CType(CType(Ctl(Of DataGridView)(f, "DataGridView1").DataSource, BindingSource).DataSource, DataTable).Rows
        End Function

        <Fact>
        Public Sub ConnectListsDatabasesAndTablesAndShowsATable()
            ' cmbServidores is fetched as a plain Control because only its Text is needed for the
            ' connection.
            Ctl(Of Control)(f, "cmbServidores").Text = Server
            Ctl(Of TextBox)(f, "T_user_name").Text = User
            Ctl(Of TextBox)(f, "T_password").Text = Password
            Ctl(Of Button)(f, "B_Conectar").PerformClick()
            Assert.Equal("Connect", Ctl(Of Label)(f, "L_Estado").Text)
            Assert.Contains("SOLDAFEN", Items(Combo("listaBasesDatos")))
            Assert.Contains("V_MODELOS2", Items(Combo("Lista_Tablas")))
            ' CLIENTES is picked after the list check, and picking it fills the grid with that
            ' table's rows in the order ACME, BETA.
            Combo("Lista_Tablas").SelectedItem = "CLIENTES"
            Assert.Equal({"ACME", "BETA"}, GridRows().Cast(Of DataRow).Select(Function(r) CStr(r("Cliente"))).ToArray())
        End Sub

        <Fact>
        Public Sub LoadFillsTheCombosAndTheCascadeNarrowsTheCodes()
            Assert.Equal({"BATIENTE", "CORREDERA"}, Items(Combo("C_TIPO_KV")))
            Assert.Equal({"ACME", "BETA"}, Items(Combo("C_CLIENTE")))
            Assert.Equal({"P100"}, Items(Combo("C_PEDIDO")))
            ' CORREDERA is selected first so that selecting BATIENTE is a real change and raises
            ' the change event; setting the current item again would raise none.
            Combo("C_TIPO_KV").SelectedItem = "CORREDERA"
            Combo("C_TIPO_KV").SelectedItem = "BATIENTE"
            Assert.Equal({"PHB", "SH"}, Items(Combo("C_FAMILIA_KV")))
            Assert.Equal({"PHB10K1D", "SH40AD", "SH60AD"}, Items(Combo("C_CODIGO_KV")))
            ' Each level narrows the next: the family SH leaves thicknesses 40 and 60 and variant
            ' A, and thickness 60 leaves only SH60AD.
            Combo("C_FAMILIA_KV").SelectedItem = "SH"
            Assert.Equal({"40", "60"}, Items(Combo("C_ESPESOR_KV")))
            Assert.Equal({"A"}, Items(Combo("C_VARIANTE_KV")))
            Combo("C_ESPESOR_KV").SelectedItem = "60"
            Assert.Equal({"SH60AD"}, Items(Combo("C_CODIGO_KV")))
            ' With OptionButtonMI checked, no sample code matches the other filters, so the code
            ' list ends up empty.
            Ctl(Of RadioButton)(f, "OptionButtonMI").Checked = True
            Assert.Empty(Items(Combo("C_CODIGO_KV")))
        End Sub

        <Fact>
        Public Sub PickingACodeFillsTheCombosTheTemplateAndFindsItsQuotes()
            ' Picking a code fills every combo of the cascade in reverse: SH40AD gives type
            ' BATIENTE, family SH, thickness 40 and variant A.
            Combo("C_CODIGO_KV").SelectedItem = "SH40AD"
            Assert.Equal("BATIENTE", Combo("C_TIPO_KV").Text)
            Assert.Equal("SH", Combo("C_FAMILIA_KV").Text)
            Assert.Equal("40", Combo("C_ESPESOR_KV").Text)
            Assert.Equal("A", Combo("C_VARIANTE_KV").Text)
            ' The model path is the library folder plus family, then family-variant twice: SH and
            ' A give SH\SH-A\SH-A.sldasm.
            Assert.Equal(Soldafen.Ruta_archivos_Soldafen & "SH\SH-A\SH-A.sldasm", Soldafen.RUTA_MODELO_GENERAR)
            Ctl(Of NumericUpDown)(f, "N_Ancho").Value = 900
            Ctl(Of NumericUpDown)(f, "N_Alto").Value = 2100
            Ctl(Of RadioButton)(f, "OB_Buscar_en_ofertas").Checked = True
            Ctl(Of Button)(f, "B_buscar").PerformClick()
            ' The door name is code-width-height: SH40AD, 900 and 2100 give SH40AD-900-2100.
            Assert.Equal("SH40AD-900-2100", Ctl(Of TextBox)(f, "T_PUERTA").Text)
            Assert.Equal({"P100"}, GridRows().Cast(Of DataRow).Select(Function(r) CStr(r("Pedido"))).ToArray())
        End Sub

        <Fact>
        Public Sub GenerarMakesTheProjectCopiesTheModelAndRecordsTheQuote()
            ' Eight hex characters of a new GUID give each run its own root folder.
            Dim root = Path.Combine(Path.GetTempPath(), "soldafen-" & Guid.NewGuid().ToString("N").Substring(0, 8))
            Dim libDir = Path.Combine(root, "PUERTAS", "SH", "SH-A")
            Directory.CreateDirectory(libDir)
            ' The sample library is copied into the family\family-variant layout that the model
            ' path expects.
            For Each src In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Sql", "PUERTAS", "SH", "SH-A"))
                File.Copy(src, Path.Combine(libDir, Path.GetFileName(src)))
            Next
            ' The library and project folders as F_Configuracion_Rutas sets them.
            Soldafen.Ruta_archivos_Soldafen = root & "/PUERTAS/"
            Soldafen.ruta_referencias_kv = root & "/PROYECTOS/"
            Combo("C_CODIGO_KV").SelectedItem = "SH40AD"
            Ctl(Of NumericUpDown)(f, "N_Ancho").Value = 900
            Ctl(Of NumericUpDown)(f, "N_Alto").Value = 2100
            Combo("C_PEDIDO").Text = "P200"
            Combo("C_REFERENCIA").Text = "R7"
            Combo("C_CLIENTE").SelectedItem = "BETA"
            Combo("C_PROVEEDOR").SelectedItem = "HERRAJES SL"
            Using w As New Common.MessageBoxWatcher()
                Ctl(Of Button)(f, "B_GENERAR").PerformClick()
                Assert.Empty(w.Texts)
            End Using

            ' The project lands in references folder\pedido\referencia\CAD, here
            ' PROYECTOS\P200\R7\CAD.
            Dim cad = Path.Combine(root, "PROYECTOS", "P200", "R7", "CAD")
            ' The assembly and drawing take the door name and the part takes it plus -1; the
            ' ordinal sort keeps the check independent of file enumeration order.
            Assert.Equal({"SH40AD-900-2100-1.SLDPRT", "SH40AD-900-2100.SLDASM", "SH40AD-900-2100.SLDDRW"},
                         Directory.GetFiles(cad).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x, StringComparer.Ordinal).ToArray())
            Dim asm = swapp2.ActiveDoc
            Assert.Equal("SH40AD-900-2100", asm.GetActiveConfiguration().Name)
            ' A width of 900 reads back as 0.9 in system units, so the dimension holds the width
            ' divided by 1000, compared to six decimals.
            Assert.Equal(0.9, asm.Parameter("ANCHO@ANCHO").SystemValue, 6)
            Dim v As String = "", resolved As String = ""
            asm.Extension.CustomPropertyManager("SH40AD-900-2100").Get2("PUERTA", v, resolved)
            Assert.Equal("SH40AD-900-2100", resolved)
            Assert.Equal(2, Scalar("SOLDAFEN", "Select Cliente From OFERTAS WHERE (Pedido = @p0) AND (Referencia = @p1) AND (Puerta = @p2)", "P200", "R7", "SH40AD-900-2100"))
            ' The sample rows hold one quote (P100), so a count of 2 means the first generate
            ' added exactly one row.
            Assert.Equal(2L, Scalar("SOLDAFEN", "Select count(*) From OFERTAS"))
            ' A second generate of the same door leaves the count at 2, so the quote is not
            ' recorded twice.
            Ctl(Of Button)(f, "B_GENERAR").PerformClick()
            Assert.Equal(2L, Scalar("SOLDAFEN", "Select count(*) From OFERTAS"))
        End Sub

        <Fact>
        Public Sub PrintDrawingsOpensTheDrawingListForTheActiveAssembly()
            Dim asm = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Sql", "PUERTAS", "SH", "SH-A", "SH-A.sldasm")
            ' Opens the sample assembly so there is an active assembly whose drawings the button
            ' lists.
            swapp2.OpenDoc6(asm, 2, 0, "SH-AD", 0, 0)
            Dim shown As Form = Nothing
            ' Timer ticks run on the message loop that stays active during the click, so the
            ' handler can see the drawing list while the click is still running.
            Using t As New Timer With {.Interval = 200}, w As New Common.MessageBoxWatcher()
                AddHandler t.Tick, Sub()
                                       ' The handler waits while a message box is open, because
                                       ' the watcher answers those.
                                       If Application.OpenForms.Cast(Of Form).Any(Function(x) x.GetType().Name = "MessageBoxForm") Then Return
                                       Dim l = Application.OpenForms.OfType(Of F_Lista_Planos).FirstOrDefault(Function(x) x.Visible)
                                       ' The visible drawing list is recorded and closed, which
                                       ' lets the click return.
                                       If l IsNot Nothing Then shown = l : l.Close()
                                   End Sub
                t.Start()
                Ctl(Of Button)(f, "B_Imprimir_Planos_kv").PerformClick()
            End Using
            Assert.NotNull(shown)
        End Sub

        <Fact>
        Public Sub GenerarWithoutACodeAsksForOne()
            ' swApp is cleared so the generate click runs with no host object, and the only
            ' message expected is the missing-model prompt.
            swApp = Nothing
            ' The type is chosen but no code is picked, so C_CODIGO_KV has nothing selected when
            ' generate runs.
            Combo("C_TIPO_KV").SelectedItem = "CORREDERA"
            Using w As New Common.MessageBoxWatcher()
                Ctl(Of Button)(f, "B_GENERAR").PerformClick()
                Assert.Equal({"Debes elegir un modelo..."}, w.Texts)
            End Using
        End Sub

        <Fact>
        Public Sub AFinishKeepsTheCascadeLevel()
            ' The finish is picked before the type, and the codes still respect it: only VH40BD is
            ' both LACADO and CORREDERA.
            Combo("C_ACABADO_KV").SelectedItem = "LACADO"
            Combo("C_TIPO_KV").SelectedItem = "CORREDERA"
            Assert.Equal({"VH40BD"}, Items(Combo("C_CODIGO_KV")))
        End Sub

        <Fact>
        Public Sub ExportsTheGridToASpreadsheet()
            Combo("C_CODIGO_KV").SelectedItem = "SH40AD"
            Ctl(Of Button)(f, "btnSaveToExcel").PerformClick()
            ' The test depends on CreateObject returning the application that holds the exported
            ' workbook; the sheet is read from its active workbook.
            Dim sheet = CreateObject("Excel.Application").ActiveWorkbook.ActiveSheet
            Assert.Equal("Codigo", CStr(sheet.Range("B1").Value))
            Assert.Equal("SH40AD", CStr(sheet.Range("B2").Value))
            ' The grid holds only the picked code, so row 3 of the sheet is empty.
            Assert.Null(sheet.Range("B3").Value)
        End Sub

        <Fact>
        Public Sub SetsTheLibraryAndReferenceFolders()
            ' The handler stops the timer before it acts, so the dialog is filled and saved only
            ' once, from inside the modal loop that B_conf starts.
            Using t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       Dim r = Application.OpenForms.OfType(Of F_Configuracion_Rutas).FirstOrDefault()
                                       If r Is Nothing OrElse Not r.Visible Then Return
                                       t.Stop()
                                       Ctl(Of TextBox)(r, "txtDir_biblio").Text = "/tmp/biblio/"
                                       Ctl(Of TextBox)(r, "txtDir_referencias").Text = "/tmp/referencias/"
                                       Ctl(Of Button)(r, "B_SAVE").PerformClick()
                                       r.Close()
                                   End Sub
                t.Start()
                Ctl(Of Button)(f, "B_conf").PerformClick()
            End Using
            ' txtDir_biblio is saved to ruta_biblioteca_kv, and txtDir_referencias to
            ' ruta_referencias_kv.
            Assert.Equal("/tmp/biblio/", Soldafen.ruta_biblioteca_kv)
            Assert.Equal("/tmp/referencias/", Soldafen.ruta_referencias_kv)
        End Sub
    End Class
End Namespace
