Imports System.IO
Imports SolidWorks.Interop.swdocumentmgr

' The routines the window calls and did not have: the tree table and its rows, the tree built from it,
' the image cache cleaning, the property reads for the save name, and the handlers left unjoined.
Partial Public Class Aw_Treview

    ''' <summary>
    ''' Loads the active document into TablaArbol and the grid (one InsertarDataRow per node), then builds
    ''' the TreeView from the table: Name = path, Tag = id, Text = "file>>config" (or sheet), image 0
    ''' drawing, 1 part, 2 assembly, each node under the node of its parent id.
    ''' </summary>
    Sub cargar_doc_generar_arbol()
        dataSetArbol = New DataSet()
        Dim tabla As DataTable = dataSetArbol.Tables.Add("TablaArbol")
        For Each columna As String In {"NombreNodo", "IdentificadorNodo", "IdentificadorPadre", "SWconfigName", "Doctype", "FullName"}
            tabla.Columns.Add(columna)
        Next

        cargar_documento_Activo()

        Dim nodos As New Dictionary(Of String, TreeNode)
        For Each fila As DataRow In tabla.Rows
            Dim nodo As New TreeNode(fila("NombreNodo").ToString)
            nodo.Name = fila("FullName").ToString
            nodo.Tag = CInt(fila("IdentificadorNodo"))
            nodo.ImageIndex = Array.IndexOf({"draw", "part", "assy"}, fila("Doctype").ToString)
            nodo.SelectedImageIndex = nodo.ImageIndex
            If nodos.ContainsKey(fila("IdentificadorPadre").ToString) Then
                nodos(fila("IdentificadorPadre").ToString).Nodes.Add(nodo)
            Else
                TreeView1.Nodes.Add(nodo)
            End If
            nodos(CStr(nodo.Tag)) = nodo
        Next
    End Sub

    ''' <summary>
    ''' Adds a node row to TablaArbol and its grid row at index id - 1 (the index the check handlers use).
    ''' </summary>
    Sub InsertarDataRow(ByVal texto As String, ByVal id As Integer, ByVal id_padre As Integer, ByVal configuracion_hoja As String, ByVal doctype As String, ByVal fullname As String)
        dataSetArbol.Tables("TablaArbol").Rows.Add(texto, id, id_padre, configuracion_hoja, doctype, fullname)
        While DataGridView1.Rows.Count - If(DataGridView1.AllowUserToAddRows, 1, 0) < id
            DataGridView1.Rows.Add()
        End While
        DataGridView1.Rows(id - 1).SetValues(texto, id, id_padre, configuracion_hoja, doctype, fullname, Nothing, "False")
    End Sub

    ''' <summary>Deletes the cached images of the folder; a file still in use is left.</summary>
    Sub limpiar_cache(ByVal carpeta As String)
        If Not Directory.Exists(carpeta) Then Exit Sub
        For Each archivo As String In Directory.GetFiles(carpeta)
            Try
                File.Delete(archivo)
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Reads a drawing's custom property through the Document Manager into VALOR_PROPIEDAD_PARA_NOMBRE
    ''' ("" when the drawing or the property is missing).
    ''' </summary>
    Sub obtener_PROPIEDADES_PLANO_dcmngr(ByVal FULLNAME_DOC As String, ByVal configuracion As String, ByVal nombre_propiedad As String, ByVal tipo_campo As String)
        VALOR_PROPIEDAD_PARA_NOMBRE = ""
        Dim documento As SwDMDocument13 = abrir_documento_dcmngr(FULLNAME_DOC, SwDmDocumentType.swDmDocumentDrawing)
        If documento Is Nothing Then Exit Sub
        Dim tipo As SwDmCustomInfoType
        VALOR_PROPIEDAD_PARA_NOMBRE = documento.GetCustomProperty(nombre_propiedad, tipo) & ""
        documento.CloseDoc()
    End Sub

    ''' <summary>
    ''' Reads a part's or assembly's custom property through the Document Manager into
    ''' VALOR_PROPIEDAD_PARA_NOMBRE: PP from the given configuration, PG from the document.
    ''' </summary>
    Sub obtener_documento_dcmngr(ByVal FULLNAME_DOC As String, ByVal configuracion As String, ByVal nombre_propiedad As String, ByVal tipo_campo As String)
        VALOR_PROPIEDAD_PARA_NOMBRE = ""
        Dim tipo_doc As SwDmDocumentType = If(LCase(Path.GetExtension(FULLNAME_DOC)) = ".sldasm", SwDmDocumentType.swDmDocumentAssembly, SwDmDocumentType.swDmDocumentPart)
        Dim documento As SwDMDocument13 = abrir_documento_dcmngr(FULLNAME_DOC, tipo_doc)
        If documento Is Nothing Then Exit Sub
        Dim tipo As SwDmCustomInfoType
        Try
            If tipo_campo = "PP" Then
                VALOR_PROPIEDAD_PARA_NOMBRE = documento.ConfigurationManager.GetConfigurationByName(configuracion).GetCustomProperty(nombre_propiedad, tipo) & ""
            Else
                VALOR_PROPIEDAD_PARA_NOMBRE = documento.GetCustomProperty(nombre_propiedad, tipo) & ""
            End If
        Catch ex As Exception
        End Try
        documento.CloseDoc()
    End Sub

    Private Function abrir_documento_dcmngr(ByVal FULLNAME_DOC As String, ByVal tipo_doc As SwDmDocumentType) As SwDMDocument13
        Dim error_apertura As SwDmDocumentOpenError
        Try
            swClassFact = CreateObject("SwDocumentMgr.SwDMClassFactory")
            swDocMgr = swClassFact.GetApplication(sLicenseKey)
            Return swDocMgr.GetDocument(FULLNAME_DOC, tipo_doc, True, error_apertura)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A save-name option changed: the print list is built again so its name column follows it.
    ''' </summary>
    Private Sub R_guardado_plano_nombre_doc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R_guardado_plano_nombre_doc.CheckedChanged, R_guardado_plano_nombre_doc_hoja.CheckedChanged
        If sender.Checked AndAlso ListView1.Items.Count > 0 Then LLENAR_LISTVIEW_CON_MARCADOS_ARBOL_DEF()
    End Sub

    ''' <summary>
    ''' The selected node fills the node fields (B_open reads them) and, when asked, shows its preview.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        txtName.Text = e.Node.Name
        txtTag.Text = e.Node.Tag
        txtText.Text = e.Node.Text
        txtParentName.Text = If(e.Node.Parent Is Nothing, "", e.Node.Parent.Text)
        Configuracion_nodo_seleccionado = DEVOLVER_INFO_NODO(e.Node.Tag, "SWconfigName")
        If Check_imagen_previa.Checked Then CREAR_IMAGEN_DE_DOC(e.Node.Name, Configuracion_nodo_seleccionado)
    End Sub

End Class
