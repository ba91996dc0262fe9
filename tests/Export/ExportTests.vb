Imports System.IO
Imports Xunit
Imports SolidWorks.Interop.sldworks
Imports TelneVel
Imports Tests.Common
Imports Zalvara

Namespace Export
    ''' <summary>The Export Tool opened from the licensed pane's B_EXPORT_TOOL (the pane as SwAddin creates it),
    ''' on stand-in documents copied from data/Export to a fresh folder.</summary>
    Public Class ExportTests
        Implements IDisposable

        ''' <summary>
        ''' Each test instance gets its own copy of data/Export. The Dispose method deletes it.
        ''' </summary>
        Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "export-" & Guid.NewGuid().ToString("N"))
        ''' <summary>
        ''' The form opened by the latest Abrir. Tests close it before calling Abrir again, because
        ''' Abrir expects exactly one open form.
        ''' </summary>
        Private f As Form
        Private ReadOnly app As New SldWorks()
        Private ReadOnly addin As New SwAddin()

        ''' <summary>
        ''' CopyDirectory creates the folder as it copies. The preference and the add-in connection
        ''' are set once here, so Abrir only opens a document and the form.
        ''' </summary>
        Public Sub New()
            My.Computer.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Export"), dir)
            app.SetUserPreferenceStringValue(25, dir) ' properties.txt
            addin.ConnectToSW(app, 1)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Close()
            addin.DisconnectFromSW()
            ' OverwriteOffKeepsAndReadOnlyIsSkipped leaves a read-only file behind. The attribute
            ' is cleared on every file before the recursive delete.
            For Each fi In New DirectoryInfo(dir).GetFiles("*", SearchOption.AllDirectories) : fi.IsReadOnly = False : Next
            Directory.Delete(dir, True)
        End Sub

        ''' <summary>Opens the document (Nothing: none), then the form with the licensed pane's B_EXPORT_TOOL.</summary>
        Private Sub Abrir(doc As String)
            ' The error and warning codes share one variable and are both ignored. Options 1 is
            ' swOpenDocOptions_Silent.
            Dim e As Integer
            ' With Nothing, no document is opened, and the form opens with no active model, as the
            ' folder job needs.
            If doc IsNot Nothing Then app.OpenDoc6(Path.Combine(dir, doc), 0, 1, "", e, e)
            Dim pane = CType(Variables_Globales.OBJETO_ADDIN, SWTaskpaneHost_ZalvaRa)
            pane.returnLicenseStatus(True)
            ' The pane is never shown, so PerformClick, which needs a visible enabled control,
            ' would do nothing. The protected OnClick is called instead.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pane.Controls.Find("B_EXPORT_TOOL", True)(0), {EventArgs.Empty})
            f = Application.OpenForms.OfType(Of F_EXPORT_TOOL_V2)().Single()
        End Sub

        Private Function C(Of T As Control)(name As String) As T
            Return CType(f.Controls.Find(name, True)(0), T)
        End Function

        Private Function Filas(col As Integer) As String()
            ' Each row becomes "column 0|column col", for example "bracket.sldprt|Default".
            ' SubItems(col) throws if the row has fewer columns.
            Return C(Of ListView)("MyListView").Items.Cast(Of ListViewItem).Select(Function(it) it.SubItems(0).Text & "|" & it.SubItems(col).Text).ToArray()
        End Function

        Private Sub Marcar(name As String)
            Dim c0 = f.Controls.Find(name, True)(0)
            ' A radio button is only ever set, but a check box is toggled. Calling this twice on
            ' one check box undoes the first call.
            If TypeOf c0 Is RadioButton Then CType(c0, RadioButton).Checked = True Else CType(c0, CheckBox).Checked = Not CType(c0, CheckBox).Checked
        End Sub

        Private Sub Formatos(lista As String, ParamArray nombres As String())
            Dim l = C(Of CheckedListBox)(lista)
            For n = 0 To l.Items.Count - 1
                ' Items whose text starts with one of the names are ticked and all others are
                ' unticked, so calling it with no names clears the list. "PDF" does not tick "3D
                ' PDF", which starts with "3D".
                l.SetItemChecked(n, nombres.Any(Function(x) CStr(l.Items(n)).StartsWith(x)))
            Next
        End Sub

        ''' <summary>Ticks every row, runs the export and returns the messages shown.</summary>
        Private Function Exportar(Optional cancelar As Boolean = False) As List(Of String)
            For Each it As ListViewItem In C(Of ListView)("MyListView").Items : it.Checked = True : Next
            ' A new watcher for each run keeps Texts to this run's messages. Leaving the Using
            ' block waits, through Dispose, until the run's threads have ended.
            Using w As New MessageBoxWatcher
                C(Of Button)("B_INICIAR").PerformClick()
                ' Cancel is clicked as soon as B_INICIAR returns. The tests expect "Proceso
                ' Cancelado", so the run must still be going at that point.
                If cancelar Then C(Of Button)("btCancelarProceso").PerformClick()
                Assert.True(w.WaitFor(1))
                Dim limit = Date.Now.AddSeconds(20)
                ' Waits up to 20 s for B_INICIAR to be enabled again, pumping messages without
                ' sleeping. On timeout it simply goes on.
                While Not C(Of Button)("B_INICIAR").Enabled AndAlso Date.Now < limit : Application.DoEvents() : End While
                Return w.Texts
            End Using
        End Function

        ''' <summary>
        ''' Paths are relative to the folder: Substring drops the folder and one separator, giving
        ''' for example "out/bracket.pdf". The source documents and properties.txt are left out, and
        ''' the result is sorted ordinally. The EndsWith checks are case-sensitive, so only
        ''' lower-case extensions are left out.
        ''' </summary>
        Private Function Salidas() As String()
            Return New DirectoryInfo(dir).GetFiles("*", SearchOption.AllDirectories).Select(Function(x) x.FullName.Substring(dir.Length + 1)).
                Where(Function(x) Not x.EndsWith(".sldprt") AndAlso Not x.EndsWith(".sldasm") AndAlso Not x.EndsWith(".slddrw") AndAlso x <> "properties.txt").OrderBy(Function(x) x, StringComparer.Ordinal).ToArray()
        End Function

        ' Job 1: the active part's configurations, an assembly's components by level/kind, a drawing's sheets.
        <Fact> Public Sub ListsConfigurationsComponentsAndSheets()
            Abrir("bracket.sldprt")
            Assert.Equal({"bracket.sldprt|Default", "bracket.sldprt|Largo"}, Filas(1))
            Marcar("Check_planos")
            Assert.Equal({"bracket.slddrw|A3", "bracket.slddrw|A4"}, Filas(2))
            f.Close()
            Abrir("assy.sldasm")
            ' The assembly's rows come in listing order: the assembly, then bracket in its Largo
            ' configuration, sub, and plate.
            Assert.Equal({"assy.sldasm|Default", "bracket.sldprt|Largo", "sub.sldasm|Default", "plate.sldprt|Default"}, Filas(1))
            ' Top level only, so plate drops out.
            Marcar("R_solo_sup")
            Assert.Equal({"assy.sldasm", "bracket.sldprt", "sub.sldasm"}, Filas(0).Select(Function(x) x.Split("|"c)(0)))
            Marcar("R_piezas")
            Marcar("Check_toolbox")
            ' Sorted before comparing, because with Check_toolbox toggled the order of the parts
            ' is not fixed by the test.
            Assert.Equal({"bracket.sldprt", "plate.sldprt", "screw.sldprt"}, Filas(0).Select(Function(x) x.Split("|"c)(0)).OrderBy(Function(x) x))
            f.Close()
            Abrir("bracket.slddrw")
            Assert.Equal({"bracket.slddrw|Hoja1", "bracket.slddrw|Hoja2"}, Filas(1))
            f.Close()
            ' A component in a derived configuration takes its part number from the parent configuration.
            File.WriteAllText(Path.Combine(dir, "derivada.sldasm"), "type assembly" & vbLf & "config Default" & vbLf & "component bracket.sldprt|Default" & vbLf & "component bracket.sldprt|Largo-D" & vbLf)
            ' The two bracket rows show "bracket" and "Largo" in column 2. The second one comes
            ' from the parent configuration Largo, not from Largo-D.
            Abrir("derivada.sldasm")
            Assert.Equal({"derivada.sldasm|derivada", "bracket.sldprt|bracket", "bracket.sldprt|Largo"}, Filas(2))
        End Sub

        ' Job 2: a folder's documents by kind, with and without subfolders.
        <Fact> Public Sub ListsFolderDocuments()
            Abrir(Nothing)
            ' Rows are read straight after this, so setting the path alone fills the list.
            C(Of TextBox)("T_ruta_ensamblaje").Text = dir
            Assert.Equal({"assy.sldasm|Default", "bracket.sldprt|Default", "plate.sldprt|Default", "screw.sldprt|M6", "sub.sldasm|Default"}, Filas(1).OrderBy(Function(x) x))
            Marcar("R_piezas_carpeta")
            Marcar("Check_incluir_subcarpetas")
            Assert.Contains("extra.sldprt|Default", Filas(1))
            ' Four rows in all: the folder's parts plus extra.sldprt from a subfolder.
            Assert.Equal(4, Filas(1).Length)
            Marcar("R_planos_carpeta")
            Assert.Equal({"bracket.slddrw|Hoja1", "bracket.slddrw|Hoja2"}, Filas(1).OrderBy(Function(x) x))
            ' The output name is document plus sheet, which gives bracket-Hoja1.dwg and
            ' bracket-Hoja2.dwg.
            Marcar("R_guardado_plano_nombre_doc_hoja")
            Formatos("CheckedListBox_dibujo", "DWG")
            Assert.Equal({"Proceso Terminado"}, Exportar())
            Assert.Equal({"bracket-Hoja1.dwg", "bracket-Hoja2.dwg"}, Salidas())
            Assert.Contains("sheet Hoja2", File.ReadAllText(Path.Combine(dir, "bracket-Hoja2.dwg")))
        End Sub

        ' Job 3: a custom output name from the tokens, then one name edited in place.
        <Fact> Public Sub BuildsCustomNamesAndEditsOneInPlace()
            Abrir("bracket.sldprt")
            Marcar("R_personalizado")
            C(Of ComboBox)("C_PG_MODELO").SelectedItem = "Proyecto"
            C(Of Button)("B_AÑADIR_PG_MODELO").PerformClick()
            C(Of TextBox)("T_caracter_personalizado").Text = "_"
            C(Of Button)("B_AÑADIR_caracter_personalizado").PerformClick()
            C(Of ComboBox)("C_PP_MODELO").SelectedItem = "Codigo"
            C(Of Button)("B_AÑADIR_PP_MODELO").PerformClick()
            ' Each click appends a token "Kind[value]*" in click order: PG for Proyecto, CP for
            ' the literal "_", PP for Codigo.
            Assert.Equal("PG[Proyecto]*CP[_]*PP[Codigo]*", C(Of TextBox)("txtTextoQR").Text)
            C(Of Button)("B_actualizar_nombres_guardado").PerformClick()
            ' Each configuration's name becomes Proyecto + "_" + Codigo, so P01 and B-100 give
            ' P01_B-100.
            Assert.Equal({"bracket.sldprt|P01_B-100", "bracket.sldprt|P01_B-200"}, Filas(4))
            Dim lv = C(Of ListView)("MyListView")
            ' Row 1, column 4 is double-clicked 3 px inside its cell. OnMouseDoubleClick is
            ' protected, so it is called by reflection.
            Dim celda = lv.Items(1).SubItems(4).Bounds
            lv.GetType().GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(lv, {New MouseEventArgs(MouseButtons.Left, 2, celda.X + 3, celda.Y + 3, 0)})
            ' The edit box is a direct child of the form, visible and holding the cell's text.
            ' Single fails unless exactly one such box exists.
            Dim caja = f.Controls.OfType(Of TextBox).Single(Function(t) t.Visible AndAlso t.Text = "P01_B-200")
            caja.Text = "PIEZA-LARGA"
            ' No real focus change happens in the test, so OnLeave is raised directly. The edited
            ' text is written back to the cell when the box is left.
            caja.GetType().GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(caja, {EventArgs.Empty})
            Assert.Equal("PIEZA-LARGA", lv.Items(1).SubItems(4).Text)
        End Sub

        ' Job 4: ticked rows to the chosen formats, in the model's folder or a chosen one; sheets together; cancel.
        <Fact> Public Sub ExportsTickedRowsAndCancels()
            Abrir("assy.sldasm")
            Formatos("CheckedListBox_MODEL", "STEP")
            Assert.Equal({"Proceso Terminado"}, Exportar())
            ' One .step file per row, written next to the model. bracket.step comes from the
            ' assembly component's configuration, Largo.
            Assert.Equal({"assy.step", "bracket.step", "plate.step", "sub.step"}, Salidas())
            Assert.Contains("configuration Largo", File.ReadAllText(Path.Combine(dir, "bracket.step")))
            f.Close()
            Abrir("bracket.slddrw")
            Directory.CreateDirectory(Path.Combine(dir, "out"))
            Marcar("b_seleccionar_ruta")
            C(Of TextBox)("T_nueva_ruta").Text = Path.Combine(dir, "out")
            ' With the sheets kept together, each format gives one bracket file holding both
            ' sheets, not one file per sheet.
            Marcar("R_hojas_mismo_archivo")
            Formatos("CheckedListBox_dibujo", "PDF", "DXF")
            Assert.Equal({"Proceso Terminado"}, Exportar())
            Assert.Equal({"out/bracket.dxf", "out/bracket.pdf"}, Salidas().Where(Function(x) x.StartsWith("out")))
            Assert.Contains("sheet Hoja2", File.ReadAllText(Path.Combine(dir, "out", "bracket.pdf")))
            ' This toggles overwrite on before the cancelled run.
            Marcar("Check_reemplazar_archivo")
            Assert.Equal({"Proceso Cancelado"}, Exportar(cancelar:=True))
        End Sub

        ' Rule: the drawing list's formats for drawings; .e* gives .eprt and 3D PDF "-3D.pdf" for parts; none ticked is refused.
        <Fact> Public Sub FormatSelection()
            Abrir("bracket.sldprt")
            ' No names, so every model format is unticked and the run is refused with a message.
            Formatos("CheckedListBox_MODEL")
            Assert.Equal({"Selecciona al menos un formato de salida!"}, Exportar())
            Formatos("CheckedListBox_MODEL", "EDRAWING", "3D PDF")
            Formatos("CheckedListBox_dibujo", "DWG")
            Exportar()
            ' Only model files appear. The ticked DWG applies to drawing rows, and a part's form
            ' lists none. Each configuration gives one .eprt and one "-3D.pdf".
            Assert.Equal({"bracket-Default-3D.pdf", "bracket-Default.eprt", "bracket-Largo-3D.pdf", "bracket-Largo.eprt"}, Salidas())
            Assert.StartsWith("exported PDF 3D", File.ReadAllText(Path.Combine(dir, "bracket-Largo-3D.pdf")))
        End Sub

        ' Rules: an existing file is kept when overwrite is off and replaced when on, unless it is read-only.
        <Fact> Public Sub OverwriteOffKeepsAndReadOnlyIsSkipped()
            ' Both outputs exist with "old" before the run. With overwrite off, the first run
            ' leaves them untouched.
            Dim salida = Path.Combine(dir, "bracket-Default.igs"), otra = Path.Combine(dir, "bracket-Largo.igs")
            File.WriteAllText(salida, "old") : File.WriteAllText(otra, "old")
            Abrir("bracket.sldprt")
            Formatos("CheckedListBox_MODEL", "IGES")
            Exportar()
            Assert.Equal("old", File.ReadAllText(salida))
            Marcar("Check_reemplazar_archivo")
            ' Overwrite is now on, and only otra is read-only. salida is replaced, and otra keeps
            ' "old".
            File.SetAttributes(otra, FileAttributes.ReadOnly)
            Exportar()
            Assert.StartsWith("exported IGS", File.ReadAllText(salida))
            Assert.Equal("old", File.ReadAllText(otra))
        End Sub
    End Class
End Namespace
