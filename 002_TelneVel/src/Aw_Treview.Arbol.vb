Imports System.Data.OleDb
Imports System.IO
Imports System.Data.SqlClient
Imports System.IO.Directory
Imports SolidWorks.Interop.swdocumentmgr
Imports SolidWorks.Interop.sldworks
Imports System.Data.SqlTypes
Imports Microsoft.Win32


Partial Public Class Aw_Treview
    Inherits System.Windows.Forms.Form

#Region ""

    ' iEs un método recursivo, es llamado inicialmente en el botón
    ' refrescar
    ' que inicialmente pasa el objeto swComp, que es el
    ' a.- nivel superior o padre
    ' nlevel = 0
    Sub TraverseComponent(ByVal swComp As Component2, _
  ByVal nLevel As Long, ByVal identificador_padre_sup As Integer)

        ' identificador_padre_sup is the row id that this call's children attach to. nLevel only
        ' drives indentation and the one-time progress setup.
        Dim vChildComp As Object
        Dim swChildComp As Component2
        Dim j As Long
        Dim valor_type_swModel = ""


        ' Empieza con un tabulador, le podemos adicionar más espacios para
        ' darle más formato
        Dim str As String = " "

        ' Asignamos el valor del nivel superior (padre)
        For j = 0 To nLevel - 1
            ' Two spaces per level for the Debug tree, e.g. level 2 gives one space plus four.
            str += "  "
        Next j

        ' Obtener el componente hijo del componente padre que se pasó
        vChildComp = swComp.GetChildren()

        ' Runs once per walk, at the first level. If the component list is missing, the Try blocks
        ' leave the previous Maximum in place.
        If nLevel = 1 Then

            Dim elementos01 As Integer = 0


            swassy = SWMODEL_INICIAL


            ' Obtener de la raiz del documento Swmodel_inicial, un array
            Dim unchecked_array = swassy.GetComponents(False)

            Dim componentes() As String

            Try
                ReDim componentes(UBound(unchecked_array))
            Catch ex As Exception
            End Try

            Try
                MAXIMO_PROGRESS_BAR = UBound(unchecked_array)
            Catch ex As Exception
            End Try


            Try
                ProgressBar.Maximum = MAXIMO_PROGRESS_BAR
            Catch ex As Exception
            End Try

        End If


        ' Para cada componente hijo del componente padre superior
        ' tiene que hacer loop, pror que siempre puede haber más de
        ' un hijo del mismo componente padre. 
        For j = 0 To UBound(vChildComp)

            Try

                ' Asignación del valores
                ' Obtener el componente hijo en la posición en la que se vá
                ' en el Array de los hijos.
                swChildComp = vChildComp(j)


                ' Como es un método recursivo, imprime en el Inmedieat window
                ' para darle un formato de arbol o escala
                Debug.Print(str + "+" + swChildComp.Name2 + " <" + _
                  swChildComp.ReferencedConfiguration + ">")
                ' Imprime el nombre del hijo
                Debug.Print(swChildComp.Name)

                Dim swModel As ModelDoc2

                swModel = swChildComp.GetModelDoc2

                ' En caso de que el componente hijo es supresso lo deja sin 
                ' agregarlo como un chilcomponent en el nuevo treeView
                If swChildComp.IsSuppressed = True Then
                    ' A suppressed component is skipped together with its whole subtree.
                    Continue For ' Simula un ciclo del For. Es decir, ya no ejecuta
                End If


                ' Elimina del Treeview el componente toolbox
                ' si no está chequeado el checkbox de Toolbox
                Try
                    If Not Check_toolbox.Checked Then

                        Try

                            Dim swModelExt As ModelDocExtension = swModel.Extension

                            ' Crear unu ModelDoc para mandarla al Type de Extension
                            ' Luego le puse swModelD2 a swModel.Extension
                            Dim swModelD2 As ModelDoc
                            swModelD2 = swChildComp.GetModelDoc2

                            swModelExt = swModelD2.Extension

                            Dim tipo As Integer = swModelExt.ToolboxPartType

                            ' Any nonzero ToolboxPartType counts as a toolbox part. If reading it
                            ' throws, the component is kept.
                            If tipo <> 0 Then
                                Continue For ' Simula un ciclo del For. Es decir, ya no ejecuta
                            End If

                        Catch ex As Exception


                        End Try

                    End If

                Catch ex As Exception

                End Try

                Try

                    fullname = swModel.GetPathName


                    If Check_rutas_excluidas.Checked Then
                        For x = 0 To UBound(datos_RUTAS_excluidas)
                            Dim pos As Integer = 0

                            ' Blank entries must be skipped. InStr with an empty search string
                            ' returns 1, so an empty entry would match every path and exclude the
                            ' whole assembly.
                            If datos_RUTAS_excluidas(x) = "" Or datos_RUTAS_excluidas(x) = " " Then
                                Continue For ' Simula un ciclo del For. Es decir, ya no ejecuta

                            End If

                            pos = InStr(LCase(fullname), LCase(datos_RUTAS_excluidas(x)))

                            If pos > 0 Then
                                ' A match skips this component and its whole subtree, because the
                                ' recursive call is never reached. The test is a case-insensitive
                                ' substring match, so "\old" also matches a path containing
                                ' "\Older\".
                                GoTo siguiente_hijo ' Sale del ciclo del loop
                            Else
                                Continue For ' Simula un ciclo del For. Es decir, ya no ejecuta
                            End If

                        Next
                    End If
                Catch ex As Exception

                End Try


                ' This is read again outside the Try. When swModel is Nothing this line throws,
                ' and the outer Catch drops the child and its subtree.
                fullname = swModel.GetPathName

                Dim ncarpeta As String


                Dim configuraciones_hijo As String = ""

                Try

                    configuraciones_hijo = swChildComp.ReferencedConfiguration

                Catch ex As Exception
                    configuraciones_hijo = ""
                End Try


                ' When the path is empty, Filename and Extension keep the previous component's
                ' values, and the row below uses them.
                If fullname <> "" Then
                    filelocation = Path.GetDirectoryName(fullname) 'carpeta donde está el archivo
                    Debug.Print("Carpeta Documento: " + filelocation)
                    filenamewithext = Path.GetFileName(fullname)
                    Debug.Print("filenamewithext: ;" & filenamewithext)
                    Filename = Path.GetFileNameWithoutExtension(fullname)
                    Debug.Print("Filename: ;" & Filename)
                    Extension = Path.GetExtension(fullname)
                    System.Diagnostics.Debug.Print("Extension: ;" & Extension)

                End If


                ' Obtener el tipo de documento si es un assy, part o drawing
                Select Case LCase(Extension)
                    Case ".sldasm"
                        valor_type_swModel = "assy"
                        ' Ver cual es el Extension
                        ncarpeta = "assy"
                    Case ".sldprt"
                        valor_type_swModel = "part"
                        ' ncarpeta is set only for assemblies and parts. For drawings or other
                        ' extensions it stays Nothing when passed to obtener_formato_draw.
                        ncarpeta = "part"
                    Case ".slddrw"
                        valor_type_swModel = "draw"

                End Select


                ' Verifica el checkbox de elementos únicos de la ventana de preferencias
                If Check_ELEMENTOS_UNICOS.Checked Then
                    Try


                        Dim dv As New DataView(dataSetArbol.Tables("TablaArbol"))


                        ' 1.- Que el identificador del elemento sea distinto. Aunque sean dos elementos con el mismo
                        ' nombre de archivo
                        ' 2.- Si están chequeados los dos
                        ' 3.- Que todo sea distinto a uno de linea, si los parámetros coinciden, no inserta una nueva linea
                        For Each fila As DataRowView In dv

                            ' A row is a duplicate only when the path, referenced configuration
                            ' and parent id all match, so the same part under another parent is
                            ' still listed. A duplicate also skips its subtree.
                            If fullname = fila("FullName").ToString.Trim And configuraciones_hijo = fila("SWconfigName").ToString.Trim And identificador_padre_sup = fila("IdentificadorPadre").ToString.Trim Then

                                GoTo siguiente_hijo 'Ya no inserta la fila porque ya está presente en el DataSet
                            End If


                        Next
                    Catch ex As Exception

                    End Try
                End If

                ' The id is taken before the drawing filter below. With
                ' Check_componentes_con_plano on, a part without a drawing still uses up an id,
                ' and its children attach to that id.
                INDENTIFICADOR_NODO = INDENTIFICADOR_NODO + 1


                ' Name2 without "/" marks a top-level component. "Base-1" splits into one element
                ' and "Sub-1/Bolt-1" into two. Top-level rows get parent id 1, and since the
                ' parameter is reassigned, later siblings in this same call keep 1.
                Dim nodos As Object = Split(swChildComp.Name2, "/")  ' Splits using slash.
                Try
                    If nodos.LENGTH = 1 Then
                        identificador_padre_sup = 1
                    End If

                Catch ex As Exception

                End Try

                ' Row text, e.g. file "Bracket" with configuration "Default" gives
                ' "Bracket>>Default".
                Dim elpadre = Filename + ">>" + configuraciones_hijo


                Dim nombre_rut_dibujo = OBTENER_DRAWING_NAME(swModel)


                If Check_componentes_con_plano.Checked Then

                    If LCase(Variables_Globales.Extension) = ".sldasm" Then

                        InsertarDataRow(elpadre, INDENTIFICADOR_NODO,
                                        identificador_padre_sup, configuraciones_hijo, valor_type_swModel, fullname)


                    Else
                        ' part
                        If File.Exists(nombre_rut_dibujo) Then
                            InsertarDataRow(elpadre, INDENTIFICADOR_NODO,
                                            identificador_padre_sup, configuraciones_hijo, valor_type_swModel, fullname)
                        End If

                    End If

                Else
                    InsertarDataRow(elpadre, INDENTIFICADOR_NODO,
                                    identificador_padre_sup, configuraciones_hijo, valor_type_swModel, fullname)

                End If

                nodo_padre_con_dibujo = INDENTIFICADOR_NODO


                '' Antes de entrar de nuevo en la recursividad, extrae todos los dibujos
                '' y si son más de uno, los va metiendo al TreeView
                'obtiene las rutas de los drawings
                If File.Exists(nombre_rut_dibujo) Then

                    ' If the drawing cannot be opened, hojas stays empty and no sheet rows are
                    ' added, but the children are still recursed under the component.
                    Dim hojas() As Object = New Object() {}

                    obtener_cantidad_hojas_draw(nombre_rut_dibujo, hojas)

                    nodo_padre = nodo_padre_con_dibujo

                    For x = 0 To UBound(hojas)
                        Dim elpadre_hoja = configuraciones_hijo
                        valor_type_swModel = "draw"


                        Try
                            elpadre_hoja = hojas(x)
                        Catch ex As Exception

                        End Try

                        ' Sheet row text, e.g. "Bracket>>Sheet1". Each sheet row hangs under the
                        ' component's id held in nodo_padre_con_dibujo.
                        elpadre = Path.GetFileNameWithoutExtension(nombre_rut_dibujo) & ">>" & elpadre_hoja

                        Variables_Globales.Filename = Path.GetFileNameWithoutExtension(nombre_rut_dibujo)

                        INDENTIFICADOR_NODO = INDENTIFICADOR_NODO + 1

                        ' V_id_nodo collects the ids of sheet rows only.
                        ReDim Preserve V_id_nodo(contador_vector_id_nodo)
                        V_id_nodo(contador_vector_id_nodo) = INDENTIFICADOR_NODO
                        contador_vector_id_nodo = contador_vector_id_nodo + 1

                        InsertarDataRow(elpadre, INDENTIFICADOR_NODO,
                                        nodo_padre_con_dibujo, elpadre_hoja, valor_type_swModel, nombre_rut_dibujo)

                        ' Children recursed below still attach to the component, not to any of its
                        ' sheets.
                        nodo_padre = nodo_padre_con_dibujo
                    Next


                Else

                    nodo_padre = INDENTIFICADOR_NODO
                End If


                'obtiene el formato del dibujo si existe
                If File.Exists(nombre_rut_dibujo) Then
                    ' Verifica si el nombre está en el vector de rutas de planos excluidos

                    Try
                        ' The comparison is an exact, case-sensitive path match. A listed drawing
                        ' skips obtener_formato_draw and the progress step, but its component is
                        ' still recursed.
                        If ruta_planos Is Nothing Then
                            Exit Try ' Si no hay nada en el vector ruta_planos del tipo String
                        End If


                        Dim elcontador As Integer = 0
                        For elcontador = 0 To UBound(ruta_planos)
                            '
                            If nombre_rut_dibujo = ruta_planos(elcontador) Then
                                GoTo siguiente_componente
                            End If

                        Next elcontador

                    Catch ex As Exception
                    End Try


predeterminado_formato:
                    obtener_formato_draw(nombre_rut_dibujo, ncarpeta)
                End If

                Try

                    ' Once Value reaches Maximum, the next increment throws
                    ' ArgumentOutOfRangeException. That exception is swallowed, so the bar stays
                    ' full and the walk goes on.
                    ProgressBar.Value = ProgressBar.Value + 1

                    ProgressBar.Refresh()

                Catch ex As Exception

                End Try

siguiente_componente:


                ' Re-usa en la recursividad el mismo método, con el mismo hijo
                Debug.Print(swChildComp.Name)
                TraverseComponent(swChildComp, nLevel + 1, nodo_padre)

            Catch ex As Exception

            End Try

siguiente_hijo:
        Next j
    End Sub
#End Region

    Sub llenar_combobox_configuraciones(ByVal swmodel As ModelDoc2, ByVal combo As ComboBox)


        'swmodel es el @modelo de la solución

        Dim configNames As Object

        Try
            ' A failure before Clear leaves the combo as it was. If AddRange fails, the combo
            ' stays empty.
            Dim swconfig As Configuration = swmodel.GetActiveConfiguration


            configname = swconfig.Name

            Dim swconmngr As SolidWorks.Interop.sldworks.ConfigurationManager = swmodel.ConfigurationManager

            configNames = swmodel.GetConfigurationNames

            Try
                combo.Items.Clear()
            Catch ex As Exception

            End Try

            combo.Items.AddRange(configNames)

            ' Shows the active configuration as the current choice.
            combo.Text = configname
        Catch ex As Exception

        End Try

    End Sub


    Private Sub ClearBackColor()
        Dim MyNodes As System.Windows.Forms.TreeNodeCollection = TreeView1.Nodes
        For Each myNode As TreeNode In MyNodes
            ClearRecursive(myNode)
        Next
    End Sub
    Private Sub ClearRecursive(ByVal treeNode As TreeNode)
        ' Only descendants are reset; root nodes keep their color.
        For Each tn As TreeNode In treeNode.Nodes
            tn.BackColor = Color.White
            ClearRecursive(tn)
        Next
    End Sub

    Private Sub btnFindNode_Click(sender As Object, e As EventArgs) Handles btnFindNode.Click
        ClearBackColor()
        Try

            ' Matches the node Name (key) only below the first root node. With an empty tree,
            ' Nodes(0) throws and the error is swallowed. Each match is selected in turn, so the
            ' last one stays selected.
            Dim tnArray As TreeNode() = TreeView1.Nodes(0).Nodes.Find(txtNodeSearch.Text, True)
            For a As Integer = 0 To tnArray.Length - 1
                TreeView1.SelectedNode = tnArray(a)
                TreeView1.SelectedNode.BackColor = Color.Yellow
            Next
        Catch
        End Try
    End Sub

    Private WithEvents txtNodeSearch As System.Windows.Forms.TextBox

    Private Sub btnNodeTextSearch_Click(sender As Object, e As EventArgs) Handles btnNodeTextSearch.Click
        ' Earlier highlights are not cleared first, unlike the tag search, so yellow marks add up.
        FindByText()
    End Sub
    Private Sub FindByText()
        Dim MyNodes As System.Windows.Forms.TreeNodeCollection = TreeView1.Nodes
        For Each myNode As TreeNode In MyNodes
            FindRecursive(myNode, "text", txtNodeTextSearch, Check_seleccionar_bytext)
        Next
    End Sub
    Private Sub FindRecursive(ByVal treeNode As TreeNode, _
                              ByVal dato_del_nodo As String, _
                              ByVal campo_textbox As TextBox, _
                              ByVal campo_checkbox As CheckBox)

        ' The root passed in is never tested itself, only its descendants.
        For Each tn As TreeNode In treeNode.Nodes

            Dim pos As Integer = 0

            ' 1.- text
            ' 2.- name
            ' 3.- tag

            Select Case dato_del_nodo
                Case Is = "text"
                    ' Empty search text matches every node, since InStr returns 1 for an empty
                    ' search string.
                    pos = InStr(LCase(tn.Text), LCase(campo_textbox.Text))

                Case Is = "name"
                    pos = InStr(LCase(tn.Name), LCase(campo_textbox.Text))
                Case Is = "tag"

                    pos = InStr(LCase(tn.Tag), LCase(campo_textbox.Text))

            End Select

            If pos > 0 Then
                tn.BackColor = Color.Yellow
                ' A matched node's check state follows the checkbox; unmatched nodes are left as
                ' they are.
                If campo_checkbox.Checked = True Then
                    tn.Checked = True
                Else
                    tn.Checked = False
                End If

            End If
            FindRecursive(tn, dato_del_nodo, campo_textbox, campo_checkbox)
        Next
    End Sub

    Private WithEvents txtTagSearch As System.Windows.Forms.TextBox
    Private Sub btnNodeTagSearch_Click(sender As Object, e As EventArgs) Handles btnNodeTagSearch.Click
        ClearBackColor()
        FindByTag()
    End Sub

    Private Sub FindByTag()
        Dim MyNodes As System.Windows.Forms.TreeNodeCollection = TreeView1.Nodes
        For Each myNode As TreeNode In MyNodes
            FindRecursive(myNode, "tag", txtTagSearch, Check_seleccionar_byID)

        Next
    End Sub
    Private Sub FindRecursiveTag(ByVal treeNode As TreeNode)
        For Each tn As TreeNode In treeNode.Nodes
            If tn.Tag.ToString = txtTagSearch.Text Then
                tn.BackColor = Color.Yellow
            End If
            FindRecursiveTag(tn)
        Next
    End Sub
    Private Sub B_clean_bytext_Click(sender As Object, e As EventArgs) Handles B_clean_bytext.Click


        ClearBackColor()
        Dim MyNodes As System.Windows.Forms.TreeNodeCollection = TreeView1.Nodes

        For Each myNode As TreeNode In MyNodes
            SelectAllNodes(myNode, False)

        Next
    End Sub

    Private Sub B_clean_byid_Click(sender As Object, e As EventArgs)
        ClearBackColor()
        Dim MyNodes As System.Windows.Forms.TreeNodeCollection = TreeView1.Nodes

        For Each myNode As TreeNode In MyNodes
            SelectAllNodes(myNode, False)

        Next
    End Sub

    Private Sub SelectAllNodes(ByVal Nodo As TreeNode,
                           ByVal Checked As Boolean)


        ' Sets this node and every descendant to the same state.
        Nodo.Checked = Checked
        For Each SubNode As TreeNode In Nodo.Nodes
            SelectAllNodes(SubNode, Checked)
        Next SubNode

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick


    End Sub




    ''' <summary>
    ''' Retorna un array con las hojas del dibujo
    ''' </summary>
    ''' <param name="drawingname"></param>
    ''' <param name="hojas"></param>
    ''' <remarks></remarks>
    Public Sub obtener_cantidad_hojas_draw(ByVal drawingname As String, ByRef hojas() As Object)
        Dim nombre_hoja_dibujo As Long
        Dim NOMBRE_DEL_DOCUMENTO = drawingname
        swClassFact = CreateObject("SwDocumentMgr.SwDMClassFactory")
        swDocMgr = swClassFact.GetApplication(sLicenseKey)
        Dim nRetVal As SwDmDocumentOpenError
        ' The third argument True requests read-only access. On failure nRetVal holds the open
        ' error and the result is Nothing.
        Dim swDocument As SwDMDocument13 = swDocMgr.GetDocument(NOMBRE_DEL_DOCUMENTO,
                                                                SwDmDocumentType.swDmDocumentDrawing, True, nRetVal)


        If swDocument Is Nothing Then
            ' Actually, the operation did not succeed;
            ' it is not necessary to call CloseDoc
            Exit Sub
        End If


        Dim swDocument2 As SwDMDocument10
        swDocument2 = swDocument

        nombre_hoja_dibujo = swDocument.GetSheetCount()
        Dim return_array = swDocument.GetSheetNames
        Dim nombre As String

        Dim aa = 0

        For xx As Integer = LBound(return_array) To UBound(return_array)

            Dim swSheet = ""

            nombre = return_array(xx)

            'nombre que tiene la hoja draw de acuerdo a su forma
            Dim result = swDocument.GetSheetFormatPath(nombre, swSheet)

            Debug.Print(nombre + " ---- " + swSheet + vbCrLf)

            ' hojas is rebuilt from index 0. Its final length equals the number of sheet names, in
            ' the order GetSheetNames returns them.
            ReDim Preserve hojas(aa)
            hojas(aa) = nombre

            Debug.Print(nombre + " ---- " + swSheet + vbCrLf)

            aa = aa + 1
        Next xx

        ' Reached only after a successful open, so every opened document is closed here.
        swDocument.CloseDoc()

    End Sub

End Class
