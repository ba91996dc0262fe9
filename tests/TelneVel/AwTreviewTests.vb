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

        Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "telnevel-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Private ReadOnly app As New SldWorks()
        Private f As Aw_Treview
        Private ReadOnly messages As New Common.MessageBoxWatcher() ' the host's messages (message boxes) are read and closed

        Public Sub New()
            For Each archivo In Directory.GetFiles("data/TelneVel", "*", SearchOption.AllDirectories)
                Dim destino = Path.Combine(dir, archivo.Substring("data/TelneVel/".Length))
                Directory.CreateDirectory(Path.GetDirectoryName(destino))
                File.Copy(archivo, destino)
            Next
            Variables_Globales.tmpPath = Path.Combine(dir, "tmp")
            app.SetUserPreferenceStringValue(25, dir) ' the folder of properties.txt
            app.OpenDoc6(Path.Combine(dir, "Conjunto.sldasm"), 2, 1, "", 0, 0)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            messages.Dispose()
            If f IsNot Nothing Then f.Dispose()
            Directory.Delete(dir, True)
        End Sub

        Private Function C(Of T As Control)(name As String) As T
            Return CType(f.Controls.Find(name, True)(0), T)
        End Function

        ' A click as the user makes it (the button's Click event, whichever tab it sits on).
        Private Sub Click(name As String)
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C(Of Control)(name), {EventArgs.Empty})
        End Sub

        Private Function Nodes() As List(Of TreeNode)
            Dim all As New List(Of TreeNode)
            Dim walk As Action(Of TreeNodeCollection) = Sub(col)
                                                            For Each n As TreeNode In col
                                                                all.Add(n) : walk(n.Nodes)
                                                            Next
                                                        End Sub
            walk(C(Of TreeView)("TreeView1").Nodes)
            Return all
        End Function

        Private Function Listed() As List(Of String)
            Return C(Of ListView)("ListView1").Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(0).Text & "|" & x.SubItems(1).Text & "|" & x.SubItems(12).Text).ToList()
        End Function

        ' Opens the window and fills the tree from the active assembly (B_llenar_treeview).
        Private Sub OpenAndFill()
            f = New Aw_Treview()
            f.swapp = app
            f.Show()
            Click("B_llenar_treeview")
        End Sub

        <Fact>
        Public Sub Fills_the_tree_from_the_active_assembly()
            OpenAndFill()
            Dim texts = Nodes().Select(Function(n) n.Text).ToList()
            Assert.Equal({"Conjunto>>Default", "Conjunto>>Hoja1", "Conjunto>>Hoja2", "Placa>>Default", "Placa>>Hoja1", "Soporte>>Default", "Soporte>>Hoja1",
                          "Sub>>Default", "Placa>>Default", "Placa>>Hoja1", "Eje>>Default", "Viejo>>Default", "Viejo>>Hoja1"}, texts)
            Dim hoja = Nodes().First(Function(n) n.Text = "Soporte>>Hoja1")
            Assert.Equal(Path.Combine(dir, "Soporte.slddrw"), hoja.Name.Replace("\", "/"))
            Assert.Equal(0, hoja.ImageIndex)
            Assert.Equal("Soporte>>Default", hoja.Parent.Text)
            Assert.NotNull(C(Of PictureBox)("PictureBox3").Image)
            Assert.Empty(messages.Texts)
        End Sub
        Private Function Node(text As String, Optional index As Integer = 0) As TreeNode
            Return Nodes().Where(Function(n) n.Text = text).ElementAt(index)
        End Function

        <Fact>
        Public Sub Checks_marks_expands_and_searches_the_tree()
            OpenAndFill()
            Node("Placa>>Hoja1").Checked = True
            Assert.True(Node("Placa>>Hoja1", 1).Checked)                      ' the same-named node under Sub
            Assert.True(Node("Placa>>Default", 1).Checked)                    ' and the parents of both
            Assert.False(Node("Soporte>>Hoja1").Checked)
            Assert.Equal({"Placa.slddrw|Hoja1|Placa"}, Listed())              ' the print list follows in real time
            Click("B_MARCAR_TODOS_TREE")
            Assert.True(Nodes().All(Function(n) n.Checked))
            Assert.Equal(5, Listed().Count)
            Click("B_DESMARCAR_TODOS_TREE")
            Assert.True(Nodes().All(Function(n) Not n.Checked))
            Assert.Empty(Listed())
            Click("B_EXPAND_ALL")
            Assert.True(Node("Placa>>Default", 1).IsExpanded)
            Click("B_COLLAPSE_ALL")
            Assert.False(Node("Sub>>Default").IsExpanded)

            C(Of TextBox)("txtNodeTextSearch").Text = "soporte"
            C(Of CheckBox)("Check_seleccionar_bytext").Checked = True
            Click("btnNodeTextSearch")
            Assert.Equal({"Soporte>>Default", "Soporte>>Hoja1"}, Nodes().Where(Function(n) n.BackColor = Color.Yellow).Select(Function(n) n.Text))
            Assert.True(Node("Soporte>>Hoja1").Checked)
            Click("B_clean_bytext")
            Assert.True(Nodes().All(Function(n) Not n.Checked AndAlso n.BackColor <> Color.Yellow))
            C(Of TextBox)("txtTagSearch").Text = CStr(Node("Eje>>Default").Tag)
            Click("btnNodeTagSearch")
            Assert.Equal({"Eje>>Default"}, Nodes().Where(Function(n) n.BackColor = Color.Yellow).Select(Function(n) n.Text))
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
            Assert.Equal({"A3", "1", "No", "Si", "assy"}, {2, 5, 6, 7, 8}.Select(Function(k) fila.SubItems(k).Text))
            C(Of RadioButton)("R_guardado_plano_nombre_doc_hoja").Checked = True
            Assert.Equal("Conjunto.slddrw|Hoja2|Conjunto-Hoja2", Listed()(1))
            C(Of RadioButton)("R_personalizado").Checked = True
            Assert.Equal({"Proyecto", "Descripcion"}, C(Of ComboBox)("C_PG_MODELO2").Items.Cast(Of String))   ' from properties.txt
            C(Of TextBox)("txtTextoQR2").Text = "PG[Proyecto]*CP[_]*VE[ConfigName/Sheet]*"
            Click("Button2")
            Assert.Equal("Conjunto.slddrw|Hoja2|P-100_Hoja2", Listed()(1))
            Assert.Empty(messages.Texts)
        End Sub

        <Fact>
        Public Sub Opens_the_document_of_the_selected_node()
            OpenAndFill()
            C(Of TreeView)("TreeView1").SelectedNode = Node("Soporte>>Hoja1")
            Click("B_open")
            Dim abierto As ModelDoc2 = app.ActiveDoc
            Assert.Equal(Path.Combine(dir, "Soporte.slddrw"), abierto.GetPathName().Replace("\", "/"))
            Assert.Equal("Hoja1", CType(abierto, DrawingDoc).GetCurrentSheet().GetName())
        End Sub
    End Class
End Namespace
