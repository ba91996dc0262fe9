' Shows the preview image of a part, assembly or drawing configuration in a picture box, and keeps
' the form's tree, grid and list view in step with the nodes the user ticks. The preview is read
' through the Document Manager, written once to a bitmap in the cache folder, and always shown
' from that file. Ticking a node runs TreeView1_AfterCheck, which resets the add-flags array,
' updates the grid row, mirrors the state onto same-named nodes, children and parent, and can
' refill the list. The two list builders read parallel arrays that share one index per drawing
' sheet: path, sheet name, format, paper, printer, copies, fit, quality, type, row and node id.
Imports System.IO
Imports System.Threading.Thread
Imports SolidWorks.Interop.swdocumentmgr
Imports SolidWorks.Interop.sldworks
Imports System.Drawing.Printing
Imports System.Security.Permissions
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Aw_Treview
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The preview goes document, then configuration, then bitmap, then cache file, then picture
    ''' box. Each stage sits in its own Try, so a failed read still leads to the cache lookup and
    ''' the document close.
    ''' </summary>
    Public Sub CREAR_IMAGEN_DE_DOC(ByVal swfilename As String, ByVal configname As String)
        Dim swClassFact As SwDMClassFactory
        Dim nWarnings As SwDmDocumentOpenError
        Dim swDocMgr As SwDMApplication
        Dim swDoc13 As SwDMDocument13
        Try
            ' sDocFileName, nDocType and the swDoc10, swCfgMgr and swCfg handles are form fields,
            ' so after this call they hold the last document opened.
            sDocFileName = swfilename
            ' The type test uses the lowercased file extension only, in the order part,
            ' assembly, drawing.
            If LCase(Path.GetExtension(sDocFileName)) = ".sldprt" Then
                nDocType = SwDmDocumentType.swDmDocumentPart
            ElseIf LCase(Path.GetExtension(sDocFileName)) = ".sldasm" Then
                nDocType = SwDmDocumentType.swDmDocumentAssembly
            ElseIf LCase(Path.GetExtension(sDocFileName)) = ".slddrw" Then
                nDocType = SwDmDocumentType.swDmDocumentDrawing
            Else
                ' For any other extension the method returns before touching the picture box, so
                ' the box keeps the previous image.
                nDocType = 0
                Exit Sub
            End If
            'Open the document
            Try

                swClassFact = CreateObject("SwDocumentMgr.SwDMClassFactory")
                ' The Document Manager is reached through its COM class factory and the form's
                ' license key, not through a running SolidWorks session.
                swDocMgr = swClassFact.GetApplication(sLicenseKey)
                swDoc13 = swDocMgr.GetDocument(sDocFileName, nDocType, True, nWarnings)
                Debug.Print("File = " & swDoc13.FullName)

                swDoc10 = swDoc13
                swCfgMgr = swDoc10.ConfigurationManager
                vCfgNameArr = swCfgMgr.GetConfigurationNames

                ' If configname is not among the document's configurations, swCfg is not set and
                ' GetPreviewBitmap throws. The inner Catch swallows that, and image stays Nothing.
                swCfg = swCfgMgr.GetConfigurationByName(configname)
                Try

                    pPreview = swCfg.GetPreviewBitmap(nRetVal)

                    image = Support.IPictureDispToImage(pPreview)


                Catch ex As Exception

                End Try


            Catch ex As Exception

            End Try


            Try
                Dim cache_preview As String
                ' The name keeps the extension and a code of the whole path, so a part and an assembly,
                ' or two folders, with the same name and configuration get one preview each.
                cache_preview = carpeta_cache & "\" & Path.GetFileName(swfilename) & "-" & configname & "-" & Hex(LCase(swfilename).GetHashCode()) & ".bmp"
                cache_preview = Path.GetFullPath(cache_preview) ' GDI+ under Mono takes "/" only

                ' An existing cache file is kept and shown as it is, so a preview is written only
                ' when no file with that name exists yet.
                If File.Exists(cache_preview) Then

                Else
                    ' If no preview was read, image is Nothing and nothing is saved; the
                    ' document is still closed below.
                    If image IsNot Nothing Then image.Save(cache_preview, System.Drawing.Imaging.ImageFormat.Bmp)
                End If


                Try
                    Debug.Print("    Preview stream  = " & swDoc10.PreviewStreamName)
                Catch ex As Exception

                End Try


                Try

                    'This may or may not shutdown Solidworks depending
                    ' on whether or not other documents are open in SW
                    swDoc13.CloseDoc()
                    swDoc10.CloseDoc()


                Catch ex As Exception

                End Try

                Try


                    ' The box is cleared and the old bitmap disposed before the file is loaded
                    ' again, so it does not keep a disposed image.
                    If IMAGE2 IsNot Nothing Then
                        PictureBox3.Image = Nothing
                        IMAGE2.Dispose()
                    End If
                    IMAGE2 = System.Drawing.Bitmap.FromFile(cache_preview)
                    PictureBox3.Image = IMAGE2

                Catch ex As Exception

                End Try


            Catch ex As Exception

            End Try


            ' This clears the shared image, so a later call whose preview read fails cannot save
            ' this document's bitmap under another name.
            image = Nothing


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Expands every descendant depth-first, one level per recursive call, not only the direct
    ''' children.
    ''' </summary>
    Public Sub EXPANDIR_SUBNODOS(ByVal nodeParent As TreeNode)
        For Each nodeChild As TreeNode In nodeParent.Nodes

            nodeChild.Expand()
            If nodeChild.Nodes.Count > 0 Then
                EXPANDIR_SUBNODOS(nodeChild)
            End If
        Next
    End Sub
#Region "MARCAR_DESMARCAR_TODO"

    ''' <summary>
    ''' The tag string "1" marks the node whose state drives grid row 0. All other tags skip that
    ''' block but still get the mirroring, parent update and list refill.
    ''' </summary>
    Private Sub TreeView1_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterCheck


        ' colapsar_todo is True while CheckAll unticks the whole tree below, so those bulk changes
        ' do not each rerun this handler.
        If colapsar_todo = True Then Exit Sub



        ' The handler detaches itself so that the Checked changes it makes on other nodes do not
        ' re-enter it. It reattaches at the end.
        RemoveHandler TreeView1.AfterCheck, AddressOf TreeView1_AfterCheck

        Try

            ' The flags end with one False entry per path. With three paths, the array is first
            ' sized 0..3 and then shrunk one slot at a time to 0..2. If ruta_planos is Nothing,
            ' Length throws and a single False entry remains.
            ReDim añadir_plano_a_listview(0)
            ReDim añadir_plano_a_listview(ruta_planos.Length)
            For i = 0 To UBound(añadir_plano_a_listview) - 1
                ReDim Preserve añadir_plano_a_listview(i)
                añadir_plano_a_listview(i) = False
            Next


        Catch ex As Exception

        End Try


        Dim nodo As TreeNode = e.Node
        Dim texto As String = nodo.Text
        Dim tipo As Object = nodo.Tag.ToString


        ' tipo holds the tag as a string, so the late-bound compare converts it to a number. Only
        ' a tag such as "1" passes, and tipo - 1 then selects grid row 0.
        If tipo = 1 Then
            If nodo.Checked = False Then
                Dim Nods = TreeView1.Nodes
                colapsar_todo = True
                ' After the bulk untick, nodo points at the first root. Its Name gives the
                ' extension, and its Checked state is what gets mirrored below.
                nodo = TreeView1.Nodes(0)
                For Each n As TreeNode In Nods
                    CheckAll(n, False)
                Next
                colapsar_todo = False
            End If
            Extension = Path.GetExtension(nodo.Name)

            If nodo.Checked = True Then
                ' The comparison is case-sensitive, so a name ending ".SLDDRW" does not mark the
                ' row for printing.
                If Extension = ".slddrw" Then

                    Try
                        DataGridView1.Rows(tipo - 1).Cells("Print").Value = "True"
                        DataGridView1.Rows(tipo - 1).Visible = True
                    Catch ex As Exception

                    End Try

                End If
            Else

                Try
                    DataGridView1.Rows(tipo - 1).Cells("Print").Value = "False"
                    DataGridView1.Rows(tipo - 1).Visible = False
                Catch ex As Exception

                End Try

            End If

        End If
        Try
            For Each nd As TreeNode In Me.TreeView1.Nodes
                ' Every node in the tree whose text matches the ticked node takes the same checked
                ' state.
                marcar_los_nodos_iguales(nd, texto, nodo.Checked)
            Next

        Catch ex As Exception

        End Try


        Try

            Dim dt_arbol_nodos As New DataView(dataSetArbol.Tables("TablaArbol"))


            ' Set while the parent is being updated below, this makes the parent's own change skip
            ' the push-down to its children.
            If CheckingFromChildNode Then
                Exit Sub
            End If
            TreeView1.BeginUpdate() ' Begin update

            If e.Node.Nodes.Count <> 0 Then
                ' A ticked or unticked node passes its state to all its child nodes.
                MarcarDesmarcarSubNodos(e.Node.Nodes, e.Node.Checked)
            End If

1:
            If Me.Check_cambios_tiempo_real.Checked Then
                cambios_tiempo_real = True
            Else
                cambios_tiempo_real = False
            End If


            If e.Node.Parent IsNot Nothing Then

                ' A parent stays ticked while at least one child is ticked. With two of three
                ' children ticked, count is 2 and the parent is ticked. When the last child is
                ' unticked, count is 0 and the parent is unticked.
                Dim count As Integer = e.Node.Parent.Nodes.OfType(Of TreeNode)().Count(Function(pre) pre.Checked)
                'checks parentnode if any child node is checked
                CheckingFromChildNode = True
                e.Node.Parent.Checked = count > 0
                CheckingFromChildNode = False

            End If
            Try
                If nodo.Checked = True Then
                    nodo.ExpandAll()
                End If
            Catch ex As Exception

            End Try

            If Me.Check_cambios_tiempo_real.Checked Then
                cambios_tiempo_real = True
            Else
                cambios_tiempo_real = False
            End If


        Catch ex As Exception

        End Try

        Try


            ' The list is rebuilt on every tick only while the real-time option is checked.
            ' Otherwise it waits for an explicit load.
            If cambios_tiempo_real Then
                LLENAR_LISTVIEW_CON_MARCADOS_ARBOL_DEF()
            End If


        Catch ex As Exception

        End Try


        TreeView1.EndUpdate()

        AddHandler TreeView1.AfterCheck, AddressOf TreeView1_AfterCheck
    End Sub
#End Region
    '--------------------------------RECORRER EL  ARRAY PARA AÑADIR A LISTVIEW---------------------------
    Public Sub RECORRER_VECTOR_RUTA_PLANOS_PARA_AÑADIR()
        ' The list is cleared first, so it ends with exactly one item per True flag, in path
        ' order.
        borrrar_datos_listview_y_dataset()
        For i = 0 To UBound(añadir_plano_a_listview)
            Debug.Print(añadir_plano_a_listview(i))
            If añadir_plano_a_listview(i) Then
                Dim item As ListViewItem
                item = ListView1.Items.Add(System.IO.Path.GetFileName(ruta_planos(i)))

                Try
                    item.SubItems.Add(nombre_hoja_plano(i))
                Catch ex As Exception
                    item.SubItems.Add("")
                End Try

                Dim formato_hoja_solo_numero_papel
                Try

                    ' Only the text before the first ";" is shown, so "12;A" gives "12".
                    formato_hoja_solo_numero_papel = Split(formato_plano(i), ";")
                    formato_hoja_solo_numero_papel = formato_hoja_solo_numero_papel(0)
                    item.SubItems.Add(formato_hoja_solo_numero_papel)

                Catch ex As Exception
                    item.SubItems.Add("")
                End Try

                item.SubItems.Add(V_TAMAÑO_PAPEL(i))

                Try
                    item.SubItems.Add(name_impresora_plano(i))

                Catch ex As Exception
                    item.SubItems.Add("")
                End Try


                item.SubItems.Add(V_COPIAS(i))
                item.SubItems.Add(V_AJUSTAR_PAPEL(i))
                item.SubItems.Add(V_ALTA_CALIDAD(i))
                item.SubItems.Add(tipo_doc_listview(i))
                item.Checked = True
                ' Item columns are positional: full path, grid row and node id come last, after
                ' the print settings.
                item.SubItems.Add(ruta_planos(i))
                item.SubItems.Add(V_fila_listview(i))

                item.SubItems.Add(V_id_nodo(i))

            End If
        Next
    End Sub
    'AÑADIR PARA INSPECCION------------------------------------------------------------------------------------------------

    Public Sub nuevo_modulo_cargar_los_marcados()
        Dim tagSelected As TreeNode

        Try
            For Each tagSelected In Me.TreeView1.Nodes
                nuevo_modulo_añadir_nodos_a_listview(tagSelected, tagSelected.Text, tagSelected.Checked)
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Only the direct children of n are visited. texto_a_comparar and marcado are not read.
    ''' </summary>
    Public Sub nuevo_modulo_añadir_nodos_a_listview(n As TreeNode, texto_a_comparar As String, marcado As Boolean)
        For Each no As TreeNode In n.Nodes
            Dim item As ListViewItem

            id_nodo = no.Tag
            Dim Doctype_nodo As String
            Doctype_nodo = DEVOLVER_INFO_NODO(id_nodo, "Doctype")


            If LCase(Doctype_nodo) = "draw" Then
                Dim texto_completo As String = ""
                Dim texto_completo_split_nombredoc As String = ""
                Dim texto_completo_split_nombrehoja As String = ""

                texto_completo = no.Text
                Dim tamaño_de_sujetos
                ' Drawing node text is "document>>sheet". Text without ">>" makes index 1 throw
                ' out of this method, which ends the caller's loop over the remaining roots.
                tamaño_de_sujetos = Split(texto_completo, ">>")
                texto_completo_split_nombredoc = tamaño_de_sujetos(0)
                texto_completo_split_nombrehoja = tamaño_de_sujetos(1)

                Extension = Path.GetExtension(texto_completo_split_nombredoc)

                If no.Checked = True Then


                    ' Each path entry whose file name and sheet match, ignoring case, adds its own
                    ' item, so duplicate entries give duplicate rows. These items have no node-id
                    ' column.
                    For i = 0 To UBound(ruta_planos)
                        If LCase(texto_completo_split_nombredoc & ".slddrw") <> LCase(System.IO.Path.GetFileName(ruta_planos(i))) OrElse
                                LCase(texto_completo_split_nombrehoja) <> LCase(nombre_hoja_plano(i)) Then Continue For

                        item = ListView1.Items.Add(System.IO.Path.GetFileName(ruta_planos(i)))




                        Try
                            item.SubItems.Add(nombre_hoja_plano(i))
                        Catch ex As Exception
                            item.SubItems.Add("")
                        End Try

                        Dim formato_hoja_solo_numero_papel
                        Try

                            formato_hoja_solo_numero_papel = Split(formato_plano(i), ";")
                            formato_hoja_solo_numero_papel = formato_hoja_solo_numero_papel(0)
                            item.SubItems.Add(formato_hoja_solo_numero_papel)

                        Catch ex As Exception
                            item.SubItems.Add("")
                        End Try

                        item.SubItems.Add(V_TAMAÑO_PAPEL(i))

                        Try
                            item.SubItems.Add(name_impresora_plano(i))

                        Catch ex As Exception
                            item.SubItems.Add("")
                        End Try


                        item.SubItems.Add(V_COPIAS(i))
                        item.SubItems.Add(V_AJUSTAR_PAPEL(i))
                        item.SubItems.Add(V_ALTA_CALIDAD(i))
                        item.SubItems.Add(tipo_doc_listview(i))
                        item.Checked = True
                        item.SubItems.Add(ruta_planos(i))
                        item.SubItems.Add(V_fila_listview(i))

                    Next
                Else
                    ' Items are removed from the end backwards, so RemoveAt never shifts an index
                    ' that is still to be checked.
                    For x = ListView1.Items.Count - 1 To 0 Step -1
                        Try


                            If LCase(texto_completo_split_nombredoc & ".slddrw") = LCase(ListView1.Items(x).SubItems(0).Text) And
                                    LCase(texto_completo_split_nombrehoja) = LCase(ListView1.Items(x).SubItems(1).Text) Then

                                ListView1.Items.RemoveAt(x)

                            End If
                        Catch ex As Exception

                        End Try
                    Next
                End If

            End If


        Next


    End Sub
End Class
