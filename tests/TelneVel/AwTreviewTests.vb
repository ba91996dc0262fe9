Imports System.IO
Imports System.Reflection
Imports Xunit
Imports TelneVel
Imports SolidWorks.Interop.sldworks

Namespace TelneVel
    ' The assembly-tree print window, created as the pane creates it: New Aw_Treview, its Public swapp set to the
    ' host stand-in with the assembly open and active, Show. The documents are copied from data/TelneVel to a
    ' folder of each test (tmpPath too), so the files the jobs write stay apart.
    Public Class AwTreviewTests
        Implements IDisposable

        ''' <summary>
        ''' xUnit builds a new instance for every test, so each test gets its own folder under the
        ''' temp path, named with eight hex characters of a GUID.
        ''' </summary>
        Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "telnevel-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Private ReadOnly app As New SldWorks()
        Private f As Aw_Treview
        ''' <summary>
        ''' Created with the instance, so it collects messages from the constructor onward until
        ''' Dispose.
        ''' </summary>
        Private ReadOnly messages As New Common.MessageBoxWatcher() ' the host's messages (message boxes) are read and closed

        Public Sub New()
            ' The data/TelneVel prefix is cut off by its length, which keeps subfolders and works
            ' whichever separator follows the prefix.
            For Each archivo In Directory.GetFiles("data/TelneVel", "*", SearchOption.AllDirectories)
                Dim destino = Path.Combine(dir, archivo.Substring("data/TelneVel/".Length))
                Directory.CreateDirectory(Path.GetDirectoryName(destino))
                File.Copy(archivo, destino)
            Next
            ' tmpPath lies inside the test folder, so the ini files the dialogs write are kept
            ' apart from other tests and deleted with the folder.
            Variables_Globales.tmpPath = Path.Combine(dir, "tmp")
            app.SetUserPreferenceStringValue(25, dir) ' the folder of properties.txt
            ' Opening Conjunto makes it the active document, and filling the tree reads from the
            ' active document.
            app.OpenDoc6(Path.Combine(dir, "Conjunto.sldasm"), 2, 1, "", 0, 0)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The watcher is released first, then the form (if a test created one), then the whole
            ' folder is deleted recursively.
            messages.Dispose()
            If f IsNot Nothing Then f.Dispose()
            Directory.Delete(dir, True)
        End Sub

        Private Function C(Of T As Control)(name As String) As T
            ' Searches nested containers and takes the first control with this name; a missing
            ' name throws an index error.
            Return CType(f.Controls.Find(name, True)(0), T)
        End Function

        ' A click as the user makes it (the button's Click event, whichever tab it sits on).
        Private Sub Click(name As String)
            ' Control.OnClick is protected, so it is called through reflection; this raises Click
            ' for any control, including one on a tab that is not shown.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C(Of Control)(name), {EventArgs.Empty})
        End Sub

        Private Function Nodes() As List(Of TreeNode)
            Dim all As New List(Of TreeNode)
            ' A depth-first pre-order walk lists each node before its children, which is the order
            ' the expected lists use; the lambda can call walk because it runs only after walk has
            ' been assigned.
            Dim walk As Action(Of TreeNodeCollection) = Sub(col)
                                                            For Each n As TreeNode In col
                                                                all.Add(n) : walk(n.Nodes)
                                                            Next
                                                        End Sub
            walk(C(Of TreeView)("TreeView1").Nodes)
            Return all
        End Function

        Private Function Listed() As List(Of String)
            ' Each entry is file|sheet|column 12, and the tests show that column 12 holds the save
            ' name.
            Return C(Of ListView)("ListView1").Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(0).Text & "|" & x.SubItems(1).Text & "|" & x.SubItems(12).Text).ToList()
        End Function

        ' Opens the window and fills the tree from the active assembly (B_llenar_treeview).
        Private Sub OpenAndFill()
            f = New Aw_Treview()
            ' swapp is set before Show, so the window works against this test's host object.
            f.swapp = app
            f.Show()
            Click("B_llenar_treeview")
        End Sub

        <Fact>
        Public Sub Fills_the_tree_from_the_active_assembly()
            OpenAndFill()
            Dim texts = Nodes().Select(Function(n) n.Text).ToList()
            ' Placa appears twice, once at the top and once under Sub, and each sheet node sits
            ' under the Default configuration node of its document.
            Assert.Equal({"Conjunto>>Default", "Conjunto>>Hoja1", "Conjunto>>Hoja2", "Placa>>Default", "Placa>>Hoja1", "Soporte>>Default", "Soporte>>Hoja1",
                          "Sub>>Default", "Placa>>Default", "Placa>>Hoja1", "Eje>>Default", "Viejo>>Default", "Viejo>>Hoja1"}, texts)
            Dim hoja = Nodes().First(Function(n) n.Text = "Soporte>>Hoja1")
            ' Backslashes are turned into forward slashes so the path compares the same whichever
            ' separator the form used.
            Assert.Equal(Path.Combine(dir, "Soporte.slddrw"), hoja.Name.Replace("\", "/"))
            Assert.Equal(0, hoja.ImageIndex)
            Assert.Equal("Soporte>>Default", hoja.Parent.Text)
            Assert.NotNull(C(Of PictureBox)("PictureBox3").Image)
            Assert.Empty(messages.Texts)
        End Sub

        <Fact>
        Public Sub A_part_and_an_assembly_of_one_name_keep_their_own_preview()
            OpenAndFill()
            ' Two documents share the name Caja and differ only by extension, with one
            ' configuration each.
            File.WriteAllText(Path.Combine(dir, "Caja.sldprt"), "type part" & vbLf & "config Default" & vbLf)
            File.WriteAllText(Path.Combine(dir, "Caja.sldasm"), "type assembly" & vbLf & "config Default" & vbLf)
            Dim vistas As New List(Of String)
            For Each doc In {"Caja.sldprt", "Caja.sldasm"}
                ' Each preview is saved as PNG and Base64-encoded; different strings mean the
                ' preview follows the document type and not just the shared name.
                f.CREAR_IMAGEN_DE_DOC(Path.Combine(dir, doc), "Default")
                Using ms As New MemoryStream()
                    C(Of PictureBox)("PictureBox3").Image.Save(ms, Drawing.Imaging.ImageFormat.Png)
                    vistas.Add(Convert.ToBase64String(ms.ToArray()))
                End Using
            Next
            Assert.NotEqual(vistas(0), vistas(1))
        End Sub
        Private Function Node(text As String, Optional index As Integer = 0) As TreeNode
            ' index picks the nth node with this text in walk order, so index 1 for Placa is the
            ' copy under Sub.
            Return Nodes().Where(Function(n) n.Text = text).ElementAt(index)
        End Function

        <Fact>
        Public Sub Checks_marks_expands_and_searches_the_tree()
            OpenAndFill()
            Node("Placa>>Hoja1").Checked = True
            ' Checking one node also checks its namesakes elsewhere in the tree and the parents of
            ' each.
            Assert.True(Node("Placa>>Hoja1", 1).Checked)                      ' the same-named node under Sub
            Assert.True(Node("Placa>>Default", 1).Checked)                    ' and the parents of both
            Assert.False(Node("Soporte>>Hoja1").Checked)
            Assert.Equal({"Placa.slddrw|Hoja1|Placa"}, Listed())              ' the print list follows in real time
            Click("B_MARCAR_TODOS_TREE")
            Assert.True(Nodes().All(Function(n) n.Checked))
            ' The tree has six sheet nodes, but Placa>>Hoja1 appears twice and is listed once,
            ' which leaves 5 rows.
            Assert.Equal(5, Listed().Count)
            Click("B_DESMARCAR_TODOS_TREE")
            Assert.True(Nodes().All(Function(n) Not n.Checked))
            Assert.Empty(Listed())
            Click("B_EXPAND_ALL")
            Assert.True(Node("Placa>>Default", 1).IsExpanded)
            Click("B_COLLAPSE_ALL")
            Assert.False(Node("Sub>>Default").IsExpanded)

            ' The lowercase search still finds Soporte, and with Check_seleccionar_bytext set the
            ' matches are checked as well as highlighted yellow.
            C(Of TextBox)("txtNodeTextSearch").Text = "soporte"
            C(Of CheckBox)("Check_seleccionar_bytext").Checked = True
            Click("btnNodeTextSearch")
            Assert.Equal({"Soporte>>Default", "Soporte>>Hoja1"}, Nodes().Where(Function(n) n.BackColor = Color.Yellow).Select(Function(n) n.Text))
            Assert.True(Node("Soporte>>Hoja1").Checked)
            Click("B_clean_bytext")
            Assert.True(Nodes().All(Function(n) Not n.Checked AndAlso n.BackColor <> Color.Yellow))
            ' The tag search is given Eje's own Tag, so exactly that node is highlighted.
            C(Of TextBox)("txtTagSearch").Text = CStr(Node("Eje>>Default").Tag)
            Click("btnNodeTagSearch")
            Assert.Equal({"Eje>>Default"}, Nodes().Where(Function(n) n.BackColor = Color.Yellow).Select(Function(n) n.Text))
            ' A node's Name holds its document path, and btnFindNode selects the node with that
            ' Name.
            C(Of TextBox)("txtNodeSearch").Text = Node("Soporte>>Default").Name
            Click("btnFindNode")
            Assert.Equal("Soporte>>Default", C(Of TreeView)("TreeView1").SelectedNode.Text)
            Assert.Empty(messages.Texts)
        End Sub

        <Fact>
        Public Sub Builds_the_print_list_with_the_save_names()
            OpenAndFill()
            Click("B_MARCAR_TODOS_TREE")
            Assert.Equal({"Conjunto.slddrw|Hoja1|Conjunto", "Conjunto.slddrw|Hoja2|Conjunto", "Placa.slddrw|Hoja1|Placa", "Soporte.slddrw|Hoja1|Soporte", "Viejo.slddrw|Hoja1|Viejo"}, Listed())
            Dim fila = C(Of ListView)("ListView1").Items(0)
            ' These are fixed values in columns 2, 5, 6, 7 and 8 of the first row (Conjunto,
            ' Hoja1); column 2 is the paper size.
            Assert.Equal({"A3", "1", "No", "Si", "assy"}, {2, 5, 6, 7, 8}.Select(Function(k) fila.SubItems(k).Text))
            C(Of RadioButton)("R_guardado_plano_nombre_doc_hoja").Checked = True
            ' Under the document-and-sheet naming option, the save name is the document name, a
            ' hyphen and the sheet: Conjunto-Hoja2.
            Assert.Equal("Conjunto.slddrw|Hoja2|Conjunto-Hoja2", Listed()(1))
            C(Of RadioButton)("R_personalizado").Checked = True
            Assert.Equal({"Proyecto", "Descripcion"}, C(Of ComboBox)("C_PG_MODELO2").Items.Cast(Of String))   ' from properties.txt
            ' PG[Proyecto] gives the document property P-100, CP[_] gives the literal _, and
            ' VE[ConfigName/Sheet] gives Hoja2, so Button2 produces P-100_Hoja2.
            C(Of TextBox)("txtTextoQR2").Text = "PG[Proyecto]*CP[_]*VE[ConfigName/Sheet]*"
            Click("Button2")
            Assert.Equal("Conjunto.slddrw|Hoja2|P-100_Hoja2", Listed()(1))
            Assert.Empty(messages.Texts)
        End Sub

        <Fact>
        Public Sub Opens_the_document_of_the_selected_node()
            OpenAndFill()
            C(Of TreeView)("TreeView1").SelectedNode = Node("Soporte>>Hoja1")
            ' B_open opens the drawing of the selected sheet node and makes that sheet the current
            ' one.
            Click("B_open")
            Dim abierto As ModelDoc2 = app.ActiveDoc
            Assert.Equal(Path.Combine(dir, "Soporte.slddrw"), abierto.GetPathName().Replace("\", "/"))
            Assert.Equal("Hoja1", CType(abierto, DrawingDoc).GetCurrentSheet().GetName())
        End Sub
        ' Answers a modal window of type T the action opens: act runs on it once it shows.
        Private Sub WithDialog(Of T As Form)(act As Action(Of T), open As Action)
            ' The timer is started before open runs, because a modal dialog blocks open until it
            ' closes; the ticks keep coming from the dialog's loop.
            Using timer As New Timer With {.Interval = 100}
                AddHandler timer.Tick, Sub()
                                           Dim d = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                           If d Is Nothing Then Return
                                           ' Stopping first keeps act from being posted twice.
                                           timer.Stop()
                                           d.BeginInvoke(act, d) ' from the dialog's own loop, so its messages are answered
                                       End Sub
                timer.Start()
                open()
            End Using
        End Sub

        <Fact>
        Public Sub Keeps_a_printer_per_paper_size_and_the_excluded_folders()
            OpenAndFill()
            ' Adds an A4 and an A3 printer to the dialog's combos, selects them and saves with
            ' Button1.
            WithDialog(Of Print_Config)(Sub(d)
                                            For Each t In {"A4", "A3"}
                                                Dim combo = CType(d.Controls.Find(t & "_PRINT", True)(0), ComboBox)
                                                combo.Items.Add("Impresora " & t) ' an installed printer
                                                combo.SelectedItem = "Impresora " & t
                                            Next
                                            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(d.Controls.Find("Button1", True)(0), {EventArgs.Empty})
                                        End Sub, Sub() Click("B_CONF"))
            ' One line per size, from A4 down to A0, in the form size;printer, with nothing after
            ' the ; for sizes left unset.
            Assert.Equal({"A4;Impresora A4", "A3;Impresora A3", "A2;", "A1;", "A0;"}, File.ReadAllLines(Path.Combine(dir, "tmp", "Printer config.ini")))
            Assert.Equal({"Para que los cambios surjan efecto, cierre y vuelva a iniciar la función"}, messages.Texts)
            WithDialog(Of F_RUTAS)(Sub(d)
                                       ' Adds the folder excluidas to the exclusion list, which
                                       ' writes Rutas excluidas.ini.
                                       d.Controls.Find("t_ruta_excluir", True)(0).Text = "excluidas"
                                       GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(d.Controls.Find("B_añadir_list2", True)(0), {EventArgs.Empty})
                                       d.Close()
                                   End Sub, Sub() Click("B_RUTAS"))
            Assert.Equal({"excluidas"}, File.ReadAllLines(Path.Combine(dir, "tmp", "Rutas excluidas.ini")))

            ' The window is built again so that it reads the saved printers and folders when it
            ' starts.
            f.Dispose() ' the window opened again, as the message asks
            OpenAndFill()
            C(Of CheckBox)("Check_rutas_excluidas").Checked = True
            Click("B_llenar_treeview")
            ' With exclusions on, the Viejo nodes drop out; their documents lie under the excluded
            ' folder.
            Assert.DoesNotContain("Viejo>>Default", Nodes().Select(Function(n) n.Text))
            Click("B_MARCAR_TODOS_TREE")
            Dim impresoras = C(Of ListView)("ListView1").Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(1).Text & " " & x.SubItems(2).Text & " " & x.SubItems(4).Text)
            ' Each listed sheet takes the printer of its paper size: A3 sheets get Impresora A3
            ' and A4 sheets get Impresora A4.
            Assert.Equal({"Hoja1 A3 Impresora A3", "Hoja2 A4 Impresora A4", "Hoja1 A4 Impresora A4", "Hoja1 A3 Impresora A3"}, impresoras)
        End Sub

        <Fact>
        Public Sub Prints_and_exports_the_listed_sheets_with_the_QR()
            OpenAndFill()
            ' With real-time updates off, the list is filled only by B_cargar_planos.
            C(Of CheckBox)("Check_cambios_tiempo_real").Checked = False
            Node("Conjunto>>Hoja2").Checked = True
            Node("Soporte>>Hoja1").Checked = True
            Click("B_cargar_planos")
            For Each caja In {"Check_PRINT", "Check_PDF", "Check_DWG", "Check_DXF", "Check_insertar_qr"}
                C(Of CheckBox)(caja).Checked = True
            Next
            C(Of TextBox)("txtTextoQR").Text = "OF-2024-07"
            ' The QR image takes its name from the text, OF-2024-07.jpg, and the exports insert it
            ' into the sheet format.
            Click("btGenerarQR")
            Click("B_START1")
            Assert.Equal({"Impresión terminada!."}, messages.Texts)
            ' One print job for each of the two listed sheets.
            Assert.Equal(2, app.PrintJobs.Count)
            ' The job ends with file, sheet, the printer from column 4 of the first row, then 6
            ' and 1.
            Assert.EndsWith("Conjunto.slddrw|Hoja2|" & C(Of ListView)("ListView1").Items(0).SubItems(4).Text & "|6|1", app.PrintJobs(0).Replace("\", "/"))
            Dim pdf = File.ReadAllLines(Path.Combine(dir, "Conjunto.pdf"))
            Assert.Equal("exported PDF", pdf(0))
            Assert.Equal("sheet Hoja2", pdf(2))
            Assert.StartsWith("picture ", pdf(3))                               ' the QR in the sheet format
            Assert.Contains("OF-2024-07.jpg", pdf(3))
            ' The source and picture lines are filtered out, so only the export header and sheet
            ' line of the DXF are compared.
            Assert.Equal({"exported DXF", "sheet Hoja1"}, File.ReadAllLines(Path.Combine(dir, "Soporte.dxf")).Where(Function(l) Not l.StartsWith("source") AndAlso Not l.StartsWith("picture")))
            Assert.True(File.Exists(Path.Combine(dir, "Soporte.dwg")))
        End Sub

        <Fact>
        Public Sub Untick_all_leaves_no_drawing_to_print()
            OpenAndFill()
            Node("Soporte>>Hoja1").Checked = True
            Click("B_DESMARCAR_TODOS_TREE")
            ' After untick all, checking Placa lists only Placa, with nothing left over from
            ' Soporte.
            Node("Placa>>Hoja1").Checked = True
            Assert.Equal({"Placa.slddrw|Hoja1|Placa"}, Listed())
        End Sub

        <Fact>
        Public Sub Each_exported_sheet_carries_the_QR_once()
            OpenAndFill()
            Node("Conjunto>>Hoja1").Checked = True
            Node("Conjunto>>Hoja2").Checked = True
            C(Of CheckBox)("Check_PDF").Checked = True
            C(Of CheckBox)("Check_insertar_qr").Checked = True
            C(Of TextBox)("txtTextoQR").Text = "OF-2024-07"
            Click("btGenerarQR")
            ' Skips the first two PDF lines and folds every picture line into "picture"; since it
            ' is read again after each run, it always sees the current file.
            Dim sheets As Func(Of IEnumerable(Of String)) = Function() File.ReadAllLines(Path.Combine(dir, "Conjunto.pdf")).Skip(2).Select(Function(l) If(l.StartsWith("picture "), "picture", l))
            Click("B_START1")
            Assert.Equal({"sheet Hoja1", "picture", "sheet Hoja2", "picture"}, sheets())
            ' Unchecking the second row leaves only Hoja1, and the PDF written again still has one
            ' picture, not one added on top of the earlier run's.
            C(Of ListView)("ListView1").Items(1).Checked = False                 ' only the first sheet
            Click("B_START1")
            Assert.Equal({"sheet Hoja1", "picture"}, sheets())
        End Sub
        ' Rules the jobs rest on.

        <Fact>
        Public Sub A_check_goes_down_to_the_children_and_up_to_the_parent()
            OpenAndFill()
            Node("Soporte>>Default").Checked = True
            Assert.True(Node("Soporte>>Hoja1").Checked)
            Assert.True(Node("Conjunto>>Default").Checked)
            Node("Soporte>>Hoja1").Checked = False
            ' Unchecking Soporte's only checked child also unchecks Soporte>>Default.
            Assert.False(Node("Soporte>>Default").Checked)                     ' no child left checked
        End Sub

        <Fact>
        Public Sub The_custom_name_takes_document_and_configuration_properties_names_and_text()
            OpenAndFill()
            Dim plano = Path.Combine(dir, "Conjunto.slddrw"), pieza = Path.Combine(dir, "Placa.sldprt")
            ' The last argument picks the source: PG is a document property, VE the file name
            ' without its extension, PP a configuration property, and CP returns the text as
            ' given.
            Assert.Equal("P-100", f.CAMBIAR_NOMBRE_GUARDADO_LISTADO(plano, "", "Proyecto", "PG"))
            Assert.Equal("Conjunto", f.CAMBIAR_NOMBRE_GUARDADO_LISTADO(plano, "", "FileName", "VE"))
            Assert.Equal("Placa", f.CAMBIAR_NOMBRE_GUARDADO_LISTADO(pieza, "Default", "Descripcion", "PP"))   ' configuration property
            ' Descripcion exists only as a configuration property of Placa, so asking for it as a
            ' document property gives an empty string.
            Assert.Equal("", f.CAMBIAR_NOMBRE_GUARDADO_LISTADO(pieza, "Default", "Descripcion", "PG"))        ' not a document property
            Assert.Equal("-rev", f.CAMBIAR_NOMBRE_GUARDADO_LISTADO(plano, "", "-rev", "CP"))
        End Sub

        <Fact>
        Public Sub Each_paper_size_code_takes_its_printer()
            f = New Aw_Treview()
            ' Each size has its own printer name, so the test can see which printer was chosen.
            Variables_Globales.impresora_A4 = "P4" : Variables_Globales.impresora_A3 = "P3" : Variables_Globales.impresora_A2 = "P2"
            Variables_Globales.impresora_A1 = "P1" : Variables_Globales.impresora_A0 = "P0"
            Dim tamaño As String = ""
            ' Each case is a code, the expected size and the expected printer: 6 and 7 give A4, 8
            ' to 11 give A3 to A0, and 1 gives size A with the A4 printer P4.
            For Each caso In {"6 A4 P4", "7 A4 P4", "1 A P4", "8 A3 P3", "9 A2 P2", "10 A1 P1", "11 A0 P0"}
                Dim partes = caso.Split(" "c)
                f.GetPaperSize(CDbl(partes(0)), tamaño)
                ' Only the part before the ; is compared, because GetPaperSize writes more after
                ' it into tamaño.
                Assert.Equal(partes(1), tamaño.Split(";"c)(0))
                Assert.Equal(partes(2), Variables_Globales.impresora_plano)
            Next
        End Sub

        <Fact>
        Public Sub Excluded_folders_match_in_any_case_skip_blanks_and_outlive_a_removal()
            Directory.CreateDirectory(Path.Combine(dir, "tmp"))
            ' The file is written before the window opens, with a blank line, an uppercase entry
            ' and a lowercase one; the blank entry does not exclude everything, and matching
            ' ignores case.
            File.WriteAllLines(Path.Combine(dir, "tmp", "Rutas excluidas.ini"), {"", "EXCLUIDAS", "soporte"})
            OpenAndFill()
            C(Of CheckBox)("Check_rutas_excluidas").Checked = True
            Click("B_llenar_treeview")
            ' The Soporte and Viejo nodes are gone, and only the document names before > are
            ' compared.
            Assert.Equal({"Conjunto", "Conjunto", "Conjunto", "Placa", "Placa", "Sub", "Placa", "Placa", "Eje"}, Nodes().Select(Function(n) n.Text.Split(">"c)(0)))
            Dim rutas As New F_RUTAS() ' one folder taken out of the list again
            rutas.Show()
            CType(rutas.Controls.Find("ListBox2", True)(0), ListBox).SelectedItem = "soporte"
            ' Removing soporte in F_RUTAS rewrites the file with the other entries, the blank line
            ' included.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(rutas.Controls.Find("B_eliminar_list2", True)(0), {EventArgs.Empty})
            rutas.Close()
            Assert.Equal({"", "EXCLUIDAS"}, File.ReadAllLines(Path.Combine(dir, "tmp", "Rutas excluidas.ini")))
            ' Checking this box refills the tree: Soporte comes back, while Viejo stays out
            ' through EXCLUIDAS.
            C(Of CheckBox)("Check_componentes_con_plano").Checked = True              ' refills with the list in memory
            Assert.Contains("Soporte>>Default", Nodes().Select(Function(n) n.Text))
            Assert.DoesNotContain("Viejo>>Default", Nodes().Select(Function(n) n.Text))
        End Sub
    End Class
End Namespace
