' Builds and keeps in step a check-box tree of the active SolidWorks document, its configurations
' and the sheets of its matching drawing, backed by the TablaArbol data table and a DataGridView
' whose rows match tree nodes by Tag. cargar_documento_Activo starts the chain: traverse reads the
' root configuration, AÑADIR_ENSAMBLAJE_PRINCIPAL adds the top row and one row per drawing sheet,
' and TraverseComponent then walks assembly components. Node ids start at 1 and each node's Tag
' holds its id, so grid row id-1 belongs to that node. Checking or unchecking nodes sets the
' grid's Print column and row visibility. The RecorrerNodos walks then gather checked drawing
' paths into the shared ruta_planos array and flag matching sheets.
Imports Control_ListView_heredado
Imports SolidWorks.Interop.sldworks
Imports System.Runtime.InteropServices
Imports System.IO
Partial Public Class Aw_Treview
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the active document's file name without folder or extension, set by
    ''' cargar_documento_Activo.
    ''' </summary>
    Private WithEvents T_model_actual As TextBox


#Region "RECORRER NODOS"

    ''' <summary>
    ''' Walks every descendant of n depth-first and applies the check state to each node whose Text
    ''' equals texto_a_comparar exactly. The same part and configuration can appear in several
    ''' branches, and every copy is changed.
    ''' </summary>
    Private Sub marcar_los_nodos_iguales(ByVal n As TreeNode, ByVal texto_a_comparar As String, ByVal marcado As Boolean)
        'Crear métodos que se llamen a sí mismos
        Debug.WriteLine(n.Text)
        For Each c As TreeNode In n.Nodes
            If c.Text = texto_a_comparar Then
                c.Checked = marcado
                ' Tag holds the node id counted from 1, so id 3 maps to grid row 2; an id with no
                ' row throws, and the empty Catch ignores it.
                Dim indice As Integer = c.Tag
                Extension = System.IO.Path.GetExtension(c.Name)
                ' Checking only prints and shows drawing rows, while unchecking clears Print on
                ' every row and hides the rows that are not drawings.
                If marcado Then
                    If Extension = ".slddrw" Then
                        Try
                            DataGridView1.Rows(indice - 1).Cells("Print").Value = "True"
                            DataGridView1.Rows(indice - 1).Visible = True
                        Catch ex As Exception
                        End Try

                    End If
                Else
                    Try
                        DataGridView1.Rows(indice - 1).Cells("Print").Value = "False"
                        If Extension <> ".slddrw" Then
                            DataGridView1.Rows(indice - 1).Visible = False
                        End If
                    Catch ex As Exception
                    End Try
                End If
                'marcar o desmarcar nodos childs
                If c.Nodes.Count <> 0 Then
                    MarcarDesmarcarSubNodos(c.Nodes, c.Checked)
                End If
                'Marcar los padres a los que pertenece
                If c.Parent IsNot Nothing Then


                    ' The parent ends up checked when at least one of its children, c included, is
                    ' checked, and unchecked only when none is.
                    Dim ChildNodosChecked As Integer = c.Parent.Nodes.OfType(Of TreeNode).Count(Function(pre) pre.Checked)
                    ' CheckingFromChildNode is True only while the parent's Checked is being
                    ' assigned.
                    CheckingFromChildNode = True
                    c.Parent.Checked = ChildNodosChecked > 0
                    CheckingFromChildNode = False

                End If
            End If
            'Recoremos recursivamente hasta el último
            marcar_los_nodos_iguales(c, texto_a_comparar, marcado)

        Next
    End Sub
    Private Sub B_draws_Click(ByVal sender As System.Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>
    ''' Gives every node in the collection and all of its descendants the same state, using the same
    ''' grid rules as marcar_los_nodos_iguales: True prints and shows drawing rows, and False clears
    ''' Print everywhere and hides rows that are not drawings.
    ''' </summary>
    Public Sub MarcarDesmarcarSubNodos(ByVal collection As TreeNodeCollection, ByVal state As Boolean)
        For Each item As TreeNode In collection
            item.Checked = state
            Dim indice As Integer = item.Tag
            Extension = System.IO.Path.GetExtension(item.Name)
            If state Then

                If Extension = ".slddrw" Then
                    Try
                        DataGridView1.Rows(indice - 1).Cells("Print").Value = "True"
                        DataGridView1.Rows(indice - 1).Visible = True
                    Catch ex As Exception
                    End Try
                End If

            Else
                Try
                    DataGridView1.Rows(indice - 1).Cells("Print").Value = "False"
                    If Extension <> ".slddrw" Then
                        DataGridView1.Rows(indice - 1).Visible = False
                    End If
                Catch ex As Exception
                End Try
            End If

            Dim a As String = ""
            Dim a2 As String = ""
            Try
                Dim x As Object = Split(item.Text, ">>")
                a = x(0)
                a2 = x(1)
            Catch ex As Exception

            End Try


            ' Recursividad
            If item.Nodes.Count > 0 Then
                MarcarDesmarcarSubNodos(item.Nodes, state)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Appends the Fullname of each checked descendant whose Doctype is "draw" to ruta_planos,
    ''' growing the array one slot per hit. contador_ruta_planos is not reset here, so repeated
    ''' calls keep appending after earlier entries.
    ''' </summary>
    Private Sub RecorrerNodos(ByVal treeNode As TreeNode)
        Try
            For Each n As TreeNode In treeNode.Nodes
                If n.Checked = True Then
                    Debug.Print(n.Text)

                    id_nodo = n.Tag
                    Dim tipo_documento As String = DEVOLVER_INFO_NODO(id_nodo, "Doctype")
                    If LCase(tipo_documento) = "draw" Then
                        ReDim Preserve ruta_planos(contador_ruta_planos)
                        ruta_planos(contador_ruta_planos) = DEVOLVER_INFO_NODO(id_nodo, "Fullname")
                        contador_ruta_planos = contador_ruta_planos + 1
                    End If

                End If
                ' Recursividad
                RecorrerNodos(n)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' For one slot of ruta_planos and nombre_hoja_plano, sets añadir_plano_a_listview for that
    ''' slot when a checked drawing node anywhere below treeNode names the same file and sheet.
    ''' </summary>
    Private Sub RecorrerNodos_para_añadir_su_plano_si_esta_marcado(ByVal treeNode As TreeNode, ByVal CONTADOR_VECTOR_RUTA_PLANOS As Integer)
        Try


            For Each n As TreeNode In treeNode.Nodes


                If n.Checked = True Then
                    Debug.Print(n.Text)
                    ' The node text is stored in the form's Name and split from there, so the
                    ' form's Name changes on each checked node.
                    Me.Name = n.Text


                    id_nodo = n.Tag
                    Dim tipo_documento As String = DEVOLVER_INFO_NODO(id_nodo, "Doctype")
                    If LCase(tipo_documento) = "draw" Then


                        Dim x
                        Dim a As String = ""
                        Dim a2 As String = ""
                        Try
                            ' Node text has the form "file>>sheet". Text with no ">>" throws on
                            ' x(1), leaving a2 empty, and that text cannot match a sheet name
                            ' unless the sheet name is empty too.
                            x = Split(Me.Name, ">>")
                            a = x(0)
                            a2 = x(1)
                        Catch ex As Exception

                        End Try
                        Debug.Print(Path.GetFileName(ruta_planos(CONTADOR_VECTOR_RUTA_PLANOS)))
                        Try
                            ' The comparison ignores case: text "BRACKET>>Sheet1" matches a path
                            ' ending in "bracket.SLDDRW" whose sheet name is "SHEET1", and the
                            ' slot's flag is set to True.
                            If LCase(a & ".slddrw") = LCase(Path.GetFileName(ruta_planos(CONTADOR_VECTOR_RUTA_PLANOS))) And LCase(a2) = LCase(nombre_hoja_plano(CONTADOR_VECTOR_RUTA_PLANOS)) Then
                                añadir_plano_a_listview(CONTADOR_VECTOR_RUTA_PLANOS) = True
                            Else

                            End If
                        Catch ex As Exception
                            ' An index outside the arrays lands here and breaks into an attached
                            ' debugger; without one it is ignored.
                            If System.Diagnostics.Debugger.IsAttached Then System.Diagnostics.Debugger.Break()
                        End Try

                    End If


                End If
                ' Recursividad
                RecorrerNodos_para_añadir_su_plano_si_esta_marcado(n, CONTADOR_VECTOR_RUTA_PLANOS)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Scans every TablaArbol row and returns the trimmed ID_NODO column named by VALOR_a_buscar.
    ''' When several rows share the id the last one wins, and with no match the result stays
    ''' Nothing, which LCase turns into an empty string for callers.
    ''' </summary>
    Function DEVOLVER_INFO_NODO(ByVal ID_NODO As Integer, ByVal VALOR_a_buscar As String)
        Dim DTV As New DataView(dataSetArbol.Tables("TablaArbol"))
        For Each dtv3 As DataRowView In DTV
            ' IdentificadorNodo is stored as text and converted with CDbl, so a blank or
            ' non-numeric cell throws out of the function.
            If ID_NODO = CDbl(dtv3("IdentificadorNodo").ToString.Trim) Then
                DEVOLVER_INFO_NODO = dtv3(VALOR_a_buscar).ToString.Trim
                Extension = System.IO.Path.GetExtension(fullname)
            End If
        Next

    End Function
#End Region

    ''' <summary>
    ''' Any exception from removing items one by one is swallowed, and Clear then empties whatever
    ''' is left.
    ''' </summary>
    Sub borrrar_datos_listview_y_dataset()
        '//////////////////////////////////////////******************BORRAR DATOS DEL LISTVIEW*************//////////////////////////////////////////////////////////////
        Try

            Dim lvi As New ListViewItem
            For Each lvi In ListView1.Items
                lvi.Remove()
            Next
        Catch ex As Exception

        End Try

        Try
            ListView1.Items.Clear()
        Catch ex As Exception

        End Try
        '//////////////////////////////////////////////////////////////////////FIN/////////////////////////////////////////////////////////////////////////
    End Sub

    Private Sub B_SELECT_ALL_LISTVIEW_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_SELECT_ALL_LISTVIEW.Click
        '//////////////////////////////////////////******************SELECT ALL LISTVIEW *************//////////////////////////////////////////////////////////////
        Try

            For Each lvi As ListViewItem In ListView1.Items
                lvi.Checked = True
            Next
        Catch ex As Exception

        End Try

        ''//////////////////////////////////////////////////////////////////////FIN/////////////////////////////////////////////////////////////////////////
    End Sub

    Private Sub B_DESMARCAR_TODOS_LISTVIEW_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_DESMARCAR_TODOS_LISTVIEW.Click
        '//////////////////////////////////////////******************DESELECT ALL LISTVIEW *************//////////////////////////////////////////////////////////////
        Try

            For Each lvi As ListViewItem In ListView1.Items
                lvi.Checked = False
            Next
        Catch ex As Exception

        End Try

        ''//////////////////////////////////////////////////////////////////////FIN/////////////////////////////////////////////////////////////////////////
    End Sub

    ''' <summary>
    ''' Only the first root node's Checked is set here; an empty tree throws on Nodes(0) and the
    ''' empty Catch absorbs it.
    ''' </summary>
    Private Sub B_MARCAR_TODOS_TREE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_MARCAR_TODOS_TREE.Click

        Try
            Dim c = TreeView1.Nodes
            Dim tn1 As TreeNode = TreeView1.Nodes(0)
            tn1.Checked = True
        Catch ex As Exception

            'aqui entra cuando no tienen más childs
        End Try


    End Sub

    ''' <summary>
    ''' colapsar_todo stays True while the whole tree is unchecked and the list view emptied, then
    ''' drops back to False. An empty tree throws on Nodes(0) and skips every later step.
    ''' </summary>
    Private Sub B_DESMARCAR_TODOS_TREE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_DESMARCAR_TODOS_TREE.Click

        Try
            Dim nodes = TreeView1.Nodes
            colapsar_todo = True
            Dim tn1 As TreeNode = TreeView1.Nodes(0)

            tn1.Checked = False

            ' The root nodes themselves are left to the earlier assignment, because CheckAll
            ' changes only their descendants.
            For Each item As TreeNode In nodes
                CheckAll(item, False)
            Next

            Me.borrrar_datos_listview_y_dataset()
            colapsar_todo = False
        Catch ex As Exception

            '            //*****************ENTRA CUANDO SE HA DESMARCADO TODOS LOS NODOS, YA QUE NO TIENE NODOS ROOT
        End Try


    End Sub

    ''' <summary>
    ''' Works depth-first, finishing each child's subtree before setting that child, and writes
    ''' "True" or "False" into the grid row Tag-1 of every node it visits. A node whose Tag has no
    ''' grid row throws to the caller.
    ''' </summary>
    Private Sub CheckAll(ByVal MyTreeNode As TreeNode, _
                      Optional ByVal CheckAll_YesNo As Boolean = True)

        For Each n As TreeNode In MyTreeNode.Nodes
            CheckAll(n, CheckAll_YesNo)
            n.Checked = CheckAll_YesNo
            DataGridView1.Rows(n.Tag - 1).Cells("Print").Value = CStr(CheckAll_YesNo)
        Next
    End Sub
#Region "Documento Activo"



    ''' <summary>
    ''' Fills the header controls from the global swModel, then builds the tree. Each step has its
    ''' own Try, so a failure loading the configurations does not stop traverse.
    ''' </summary>
    Sub cargar_documento_Activo()
        SWMODEL_INICIAL = swModel
        fullname = swModel.GetPathName()
        T_model_actual.Text = Path.GetFileNameWithoutExtension(fullname)

        Try
            llenar_combobox_configuraciones(swModel, C_configuraciones)
        Catch ex As Exception
        End Try


        Try

            swConfig = swModel.GetActiveConfiguration
            configname = swConfig.Name
            T_configname_swmodel.Text = configname
        Catch ex As Exception

        End Try


        ' h is reset before each traversal so counting starts again for the new document.
        h = 0

        Debug.Print(swModel.GetPathName())
        Try
            traverse(swModel)
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "TRANSVERVER ensamblaje"

    ''' <summary>
    ''' A Nothing model falls back to the application's active document. The root component comes
    ''' from the active configuration and is requested before it is known whether the document has
    ''' components.
    ''' </summary>
    Sub traverse(ByVal swmodel As ModelDoc2)

        Try


            If swmodel Is Nothing Then
                swmodel = swapp.ActiveDoc
            End If
            swConfMgr = swmodel.ConfigurationManager
            swConf = swConfMgr.ActiveConfiguration
            swRootComp = swConf.GetRootComponent3(True)

            Dim sw As New System.Diagnostics.Stopwatch
            sw.Start()
            Debug.Print("File = " & swmodel.GetPathName())

            ' j is reset so the component walk starts counting from zero on each traversal.
            j = 0

            Try

                AÑADIR_ENSAMBLAJE_PRINCIPAL()

            Catch ex As Exception
            End Try

            ' The component walk, starting at level 1 under parent 0, runs only when GetType
            ' returns 2; for any other value only the top document row is added.
            If swmodel.GetType <> 2 Then
            Else

                TraverseComponent(swRootComp, 1, 0)
            End If

            sw.Stop()
            Dim ts As TimeSpan = sw.Elapsed
            Debug.Print("Time = " & ts.TotalSeconds & " sec")
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Resets node ids so the top document gets id 1, then derives the folder, name and extension
    ''' that OBTENER_DRAWING_NAME and the rows below depend on. These globals must be set before the
    ''' drawing path is built.
    ''' </summary>
    Sub AÑADIR_ENSAMBLAJE_PRINCIPAL()

        nodo_padre_con_dibujo = 0
        nodo_padre = 0
        INDENTIFICADOR_NODO = 1
        fullname = swModel.GetPathName()
        If fullname <> "" Then
            filelocation = System.IO.Path.GetDirectoryName(fullname)
            Debug.Print("Carpeta Documento: " & filelocation)

            filenamewithext = System.IO.Path.GetFileName(fullname)
            Debug.Print("filenamewithext: ;" & filenamewithext)

            Filename = System.IO.Path.GetFileNameWithoutExtension(fullname)
            Debug.Print("Filename: ;" & Filename)

            Extension = System.IO.Path.GetExtension(fullname)
            Debug.Print("Extension: ;" & Extension)
        End If

        Dim formato_archivo As String = ""
        ' Extensions are matched case-insensitively; any other extension leaves formato_archivo
        ' empty.
        Select Case LCase(Extension)
            Case ".sldasm"
                formato_archivo = "assy"
            Case ".sldprt"
                formato_archivo = "part"
            Case ".slddrw"
                formato_archivo = "draw"
        End Select
        Dim subnodo As Integer = 0
        configname = swConf.Name
        ' Tree text joins file and configuration with ">>", the separator later split by the
        ' RecorrerNodos routines.
        Dim nombre_último_nodo As String = Filename & ">>" & configname

        Dim ruta_plano As String
        Try
            ruta_plano = OBTENER_DRAWING_NAME(swModel)
        Catch ex As Exception

        End Try


        If System.IO.File.Exists(ruta_plano) Then
        End If
        ' With the option checked, an assembly is always added, but a part or drawing is added
        ' only when its matching drawing file exists.
        If Check_componentes_con_plano.Checked Then
            If LCase(Extension) = ".sldasm" Then
                InsertarDataRow(nombre_último_nodo, INDENTIFICADOR_NODO, subnodo, configname, formato_archivo, fullname)
            Else
                If System.IO.File.Exists(ruta_plano) Then
                    InsertarDataRow(nombre_último_nodo, INDENTIFICADOR_NODO, subnodo, configname, formato_archivo, fullname)
                End If
            End If
        Else
            Try
                InsertarDataRow(nombre_último_nodo, INDENTIFICADOR_NODO, subnodo, configname, formato_archivo, fullname)
            Catch ex As Exception

            End Try

        End If


        ' Sheet rows hang under the top node, so with a drawing of two sheets the sheets get ids 2
        ' and 3, both with parent 1.
        nodo_padre_con_dibujo = INDENTIFICADOR_NODO
        ''''''*******************************/////////////////OBTENER EL TOTAL NOMBRE DE LAS HOJAS, Y AÑADIR QUE PUEDEN ESTAR EN CONFIGURACIONES*******************************////////////////////
        If System.IO.File.Exists(ruta_plano) Then
            Dim array_nombres_hojas() = Nothing
            Try
                obtener_cantidad_hojas_draw(ruta_plano, array_nombres_hojas)
            Catch ex As Exception
                Debug.Print("obtener_cantidad_hojas_draw: " & ex.ToString)
            End Try
            ' An empty array gives UBound -1, so a drawing whose sheets could not be read adds no
            ' sheet rows.
            If array_nombres_hojas Is Nothing Then array_nombres_hojas = New Object() {}


            Dim rutaplano_ As String
            For x = 0 To UBound(array_nombres_hojas)
                Dim módels_configuration_name As String = configname
                formato_archivo = "draw"
                Try

                    ' If the sheet entry cannot be turned into a string, the node falls back to
                    ' the configuration name.
                    módels_configuration_name = CStr(array_nombres_hojas(x))
                Catch ex As Exception

                End Try
                nombre_último_nodo = System.IO.Path.GetFileNameWithoutExtension(ruta_plano) & ">>" & módels_configuration_name
                Filename = System.IO.Path.GetFileNameWithoutExtension(ruta_plano)
                INDENTIFICADOR_NODO = INDENTIFICADOR_NODO + 1

                ' Each sheet id is also recorded in V_id_nodo, whose counter carries on from
                ' earlier calls.
                ReDim Preserve V_id_nodo(contador_vector_id_nodo)
                V_id_nodo(contador_vector_id_nodo) = INDENTIFICADOR_NODO
                contador_vector_id_nodo = contador_vector_id_nodo + 1
                InsertarDataRow(nombre_último_nodo, INDENTIFICADOR_NODO, nodo_padre_con_dibujo, módels_configuration_name, formato_archivo, ruta_plano)
                If LCase(Extension) = ".sldasm" Then
                Else
                End If
                nodo_padre = nodo_padre_con_dibujo
            Next

            ''''''*******************************/////////////////FIN OBTENER EL TOTAL DE HOJAS, Y AÑADIR QUE PUEDEN ESTAR EN CONFIGURACIONES*******************************////////////////////
        Else
            ' Without a drawing, later components attach straight to the top node, id 1.
            nodo_padre = INDENTIFICADOR_NODO
        End If

        If System.IO.File.Exists(ruta_plano) Then

            Dim formato_plano As String
            Try
                If Not IsNothing(ruta_planos) Then
                    For k As Integer = 0 To UBound(ruta_planos)
                        ' A drawing already listed in ruta_planos ends the method here, so its
                        ' format is not read a second time.
                        If ruta_plano = ruta_planos(k) Then

                            Exit Sub
                        Else

                        End If
                    Next
                End If
            Catch ex As Exception


            End Try


1:              formato_plano = "assy"

            ' Reached only for a drawing not yet in ruta_planos, always passing "assy" as the
            ' starting format.
            obtener_formato_draw(ruta_plano, formato_plano)
        End If

    End Sub

    ''' <summary>
    ''' Picks the drawing's base name from the active configuration according to BOMPartNoSource,
    ''' then places it in filelocation with the .slddrw extension. Value 2 uses the configuration
    ''' name, 8 its alternate name and 1 the current Filename; any other value leaves the name
    ''' empty, giving a path that ends in "\.slddrw".
    ''' </summary>
    Function OBTENER_DRAWING_NAME(ByVal swmodel As ModelDoc2) As String
        Dim swconf2 As Configuration
        Dim DRAWING_NAME As String = Nothing


        swconf2 = swmodel.GetActiveConfiguration
        Debug.Print(swconf2.Name)
        Select Case swconf2.BOMPartNoSource

            Case 2
                DRAWING_NAME = swconf2.Name

            Case 8
                DRAWING_NAME = swconf2.AlternateName

            Case 1
                DRAWING_NAME = Filename

            Case 4
                Dim parentConfig As Configuration = swconf2.GetParent

            Case 3

        End Select

        Debug.Print("Nº PIEZA 1ª CONF.   :" & DRAWING_NAME)

        ' filelocation and Filename are globals, so the caller must set them for this model before
        ' calling.
        OBTENER_DRAWING_NAME = filelocation & "\" & DRAWING_NAME & ".slddrw"
        OBTENER_DRAWING_NAME = filelocation & "\" & DRAWING_NAME & ".slddrw"

        Debug.Print("RUTA PLANO CONF.(0):   " & OBTENER_DRAWING_NAME)

    End Function
#End Region

End Class
