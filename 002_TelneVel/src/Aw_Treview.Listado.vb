' Builds and manages the component tree of the active SolidWorks assembly and the list of drawings
' to print or save. The fill button checks that the active document is an assembly and stores it
' in SWMODEL_INICIAL. It then reads the excluded folders and rebuilds the tree through
' LLENAR_TREEVIEW_LOAD, which runs borrar_Datos and then cargar_doc_generar_arbol. Last, it resets
' the image cache folder and renders a preview of the active configuration. The parallel arrays
' ruta_planos, nombre_hoja_plano, formato_plano, name_impresora_plano and the V_ arrays share one
' index i per drawing, and the list-loading code matches them against DataGridView1 rows. Nearly
' every step sits in its own empty Try/Catch, so a failure is swallowed and the following steps
' still run.
Imports SW = SolidWorks.Interop.sldworks
Imports SWconst = SolidWorks.Interop.swconst
Imports System.IO
Imports EdmLib
Imports System.Threading

Partial Public Class Aw_Treview

    Inherits System.Windows.Forms.Form

#Region "Borrar datos del treeview"
    ''' <summary>
    ''' Resets the grid, dataset, list data, per-drawing arrays and tree in separate Try blocks, so
    ''' a failure in one reset does not stop the others.
    ''' </summary>
    Public Sub borrar_Datos()

        Try
            Me.DataGridView1.DataSource = Nothing
            Me.DataGridView1.Rows.Clear()
            dataSetArbol.Clear()
        Catch ex As Exception
        End Try

        Try
            borrrar_datos_listview_y_dataset()
        Catch ex As Exception
        End Try

        Try
            ' ReDim to (0) leaves one empty element rather than an empty array, so UBound is 0 and
            ' loops from 0 To UBound(ruta_planos) still run once, for index 0.
            ReDim ruta_planos(0)
            ReDim nombre_hoja_plano(0)
            ReDim formato_plano(0)
            ReDim name_impresora_plano(0)
            ReDim name_plano_con_impresora(0)
            ReDim añadir_plano_a_listview(0)
            ReDim tipo_doc_listview(0)

        Catch ex As Exception
        End Try



        Try
            TreeView1.Nodes.Clear()
        Catch ex As Exception
        End Try


        ' Each top-level node present here gets a single "cargando..." child, which gives it an
        ' expand sign without loading its real children yet.
        Try
            'iteramos por cada nodo pare general, es decir para cada hijo de primera generación de la raíz.
            Dim nodes As TreeNodeCollection = TreeView1.Nodes
            For Each n As TreeNode In nodes
                Dim isExpanded As Boolean = n.IsExpanded
                n.Collapse()
                ' Borramos los nodos
                n.Nodes.Clear()
                ' Añadimos al NODRO PADRE,  un tag y un subnodo con el texto "cargando..." para que parezca
                'que tiene nodos hijos y se visualice el "+"
                'esto hay que eliminarlo en el evento y añadir los subnodos de verdad a través de un thread
                Dim cargando As New TreeNode("cargando...")
                cargando.Tag = "cargando..."
                n.Nodes.Add(cargando)
                ' Expanding and then collapsing only the nodes that were collapsed restores the
                ' state saved in isExpanded before the Collapse above.
                n.Expand()
                If Not isExpanded Then
                    n.Collapse()
                End If
            Next


        Catch ex As Exception
        End Try


    End Sub

#End Region


    Private Sub B_EXPAND_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_EXPAND_ALL.Click

        Try
            TreeView1.ExpandAll()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Order matters: the active model is validated and stored first, because the tree load and the
    ''' preview both read SWMODEL_INICIAL.
    ''' </summary>
    Private Sub B_llenar_treeview_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_llenar_treeview.Click

        Try

            swModel = swapp.ActiveDoc
            If swModel Is Nothing Then
                Variables_Globales.respuesta = swapp.SendMsgToUser2("No existe documento activo.", swconst.swMessageBoxIcon_e.swMbStop, _
                                                                    swconst.swMessageBoxBtn_e.swMbOk)
                ' Gives focus back to this form after the SolidWorks message box, before leaving
                ' without loading anything.
                Me.Focus()
                Exit Sub
            End If

            ' Parts and drawings are rejected with a warning; only an assembly document goes on to
            ' be loaded.
            If swModel.GetType() <> swconst.swDocumentTypes_e.swDocASSEMBLY Then
                Variables_Globales.respuesta = swapp.SendMsgToUser2("Esta aplicación sólo es aplicable a Ensamblajes",
                    swconst.swMessageBoxIcon_e.swMbWarning, swconst.swMessageBoxBtn_e.swMbOk)
                Me.Focus()
                Exit Sub
            End If

            'ARCHIVO O DOC PRINCIPAL
            SWMODEL_INICIAL = swModel
            'OBTENER RUTA
            Variables_Globales.fullname = SWMODEL_INICIAL.GetPathName

            ruta_archivo_principal = Variables_Globales.fullname

        Catch ex As Exception
        End Try


        'ruta en la q se guardan las carpetas excluidas. Si esta carpeta q buscamos planos se encuentra en esta ruta, no la consultamos
        Variables_Globales.rutas_excluidas = Variables_Globales.tmpPath + "\Rutas excluidas.ini"

        Try
            ' leer_rutas leaves the folders it read in datos_RUTAS, and that result is kept in
            ' datos_RUTAS_excluidas for the later drawing search.
            Variables_Globales.leer_rutas(Variables_Globales.rutas_excluidas)
            Variables_Globales.datos_RUTAS_excluidas = Variables_Globales.datos_RUTAS
        Catch ex As Exception
        End Try

        'Variable que será true cuando no se ha producido ningún cambio de configuración.
        'Cuando es true, no solicitará si deseamos guardar los datos modficados.
        Try
            ' The flag is True only while the tree loads, so configuration changes made by the
            ' load itself are not treated as user edits.
            cargar_sin_cambio_combo_conf = True
            LLENAR_TREEVIEW_LOAD()
            cargar_sin_cambio_combo_conf = False
        Catch ex As Exception
        End Try
        'BORRAR TODAS LAS IMGENES DEL TMP IMAGES
        Try
            carpeta_cache = tmpPath + "\images"
            ' The cache is emptied first, and the next block recreates the images folder if it is
            ' not there afterwards, so the preview has a folder to use.
            limpiar_cache(carpeta_cache)
        Catch ex As Exception
        End Try

        Try
            carpeta_cache = tmpPath + "\images"
            If Directory.Exists(carpeta_cache) Then
            Else
                Directory.CreateDirectory(carpeta_cache)
            End If
        Catch ex As Exception
        End Try

        Try
            ' The preview uses the active configuration of the root assembly, and its name also
            ' becomes the initially selected node configuration.
            Variables_Globales.fullname = SWMODEL_INICIAL.GetPathName
            Variables_Globales.swConfig = SWMODEL_INICIAL.GetActiveConfiguration()
            Configuracion_nodo_seleccionado = Variables_Globales.swConfig.Name
            CREAR_IMAGEN_DE_DOC(Variables_Globales.fullname, Configuracion_nodo_seleccionado)

            Try
                PictureBox3.SizeMode = PictureBoxSizeMode.Zoom
            Catch ex As Exception
            End Try
            Me.Focus()

        Catch ex As Exception
        End Try

    End Sub

#Region "llenado TREEVIEW AL ABRIR-RECARGAR-MODIFICAR COMBO"
    ''' <summary>
    ''' Rebuilds the tree, but only when comprobar_modelo_Actual returns True; otherwise it just
    ''' shows and then hides the progress bar.
    ''' </summary>
    Public Sub LLENAR_TREEVIEW_LOAD()
        ProgressBar.Visible = True
        ProgressBar.Minimum = 1
        ProgressBar.Value = 1
        ProgressBar.Refresh()

        ' Restarts the node-id counter at 0 and the list row at -1 before the tree is rebuilt.
        contador_vector_id_nodo = 0
        Variables_Globales.fila_listview = -1

        Try
            TreeView1.Refresh()
        Catch ex As Exception
        End Try

        If comprobar_modelo_Actual() = True Then

            Try
                Variables_Globales.swassy = SWMODEL_INICIAL
                ' Resolves lightweight components without warning the user, before the tree is
                ' rebuilt from the assembly.
                Variables_Globales.nRetVal = Variables_Globales.swassy.ResolveAllLightWeightComponents(False)
            Catch
            End Try

            'ejecutamos el comando que nos rellena el treeview
            Try
                borrar_Datos()

                Try
                    ' BeginUpdate stops the tree from redrawing during the rebuild, and EndUpdate
                    ' is in Finally so redrawing resumes even if cargar_doc_generar_arbol throws.
                    TreeView1.BeginUpdate()
                Catch ex As Exception
                End Try

                Try
                    cargar_doc_generar_arbol()
                Finally
                    Try
                        TreeView1.EndUpdate()
                    Catch ex As Exception
                    End Try
                End Try
            Catch ex As Exception
            End Try


        Else

        End If


        ProgressBar.Visible = False
        Me.Focus()


    End Sub

#End Region

    Private Sub B_COLLAPSE_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_COLLAPSE_ALL.Click
        Try
            TreeView1.CollapseAll()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from the drawings whose grid rows are marked for printing.
    ''' </summary>
    Private Sub B_cargar_planos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_cargar_planos.Click

        'CARGA LISTVIEW FILTRANDO CHECKEADOS DEL ARBOL
        Try
            LLENAR_LISTVIEW_CON_MARCADOS_ARBOL_DEF()
        Catch ex As Exception
        End Try

        Me.Focus()

    End Sub

    ''' <summary>
    ''' For each drawing index i, scans the grid for a row whose Print is "True" and whose PathName
    ''' and SWconfigname equal ruta_planos(i) and nombre_hoja_plano(i). The first match adds one
    ''' ListView item and leaves the row loop, so each drawing adds at most one item. The subitems
    ''' are added in a fixed column order, so reordering these Add calls shifts every later column.
    ''' </summary>
    Sub LLENAR_LISTVIEW_CON_MARCADOS_ARBOL_DEF()
        Try
            borrrar_datos_listview_y_dataset()
        Catch ex As Exception
        End Try


        Try
        Catch ex As Exception
        End Try
        'En la función añadir_nodos_a_listview se ha establecido que al menos haya una unidad
        For Each row As DataGridViewRow In DataGridView1.Rows
            Debug.Print(row.Cells("PathName").Value)
        Next

        For i = 0 To UBound(ruta_planos) Step 1
            Try
                For Each row As DataGridViewRow In DataGridView1.Rows
                    If row.Cells("Print").Value = "True" Then
                        Debug.Print(row.Cells("PathName").Value)

                        If row.Cells("PathName").Value = ruta_planos(i) And _
                            row.Cells("SWconfigname").Value = nombre_hoja_plano(i) Then
                            Dim lista As ListViewItem
                            lista = ListView1.Items.Add(Path.GetFileName(ruta_planos(i)))

                            Try
                                lista.SubItems.Add(nombre_hoja_plano(i))
                            Catch ex As Exception
                                lista.SubItems.Add("")
                            End Try

                            Try
                                Dim strFormatos As Object
                                ' formato_plano holds a ";"-separated list and only its first
                                ' entry is shown; for example, "A4;A3" gives "A4".
                                strFormatos = Split(formato_plano(i), ";")
                                strFormatos = strFormatos(0)


                                lista.SubItems.Add(strFormatos)
                            Catch ex As Exception
                                lista.SubItems.Add("")
                            End Try

                            lista.SubItems.Add(V_TAMAÑO_PAPEL(i))

                            Try
                                lista.SubItems.Add(name_impresora_plano(i))
                            Catch ex As Exception
                                lista.SubItems.Add("")
                            End Try

                            lista.SubItems.Add(V_COPIAS(i))
                            lista.SubItems.Add(V_AJUSTAR_PAPEL(i))
                            lista.SubItems.Add(V_ALTA_CALIDAD(i))
                            lista.SubItems.Add(tipo_doc_listview(i))
                            lista.Checked = True
                            lista.SubItems.Add(ruta_planos(i))
                            lista.SubItems.Add(V_fila_listview(i))
                            lista.SubItems.Add(V_id_nodo(i))

                            '21/07/2011
                            If R_guardado_plano_nombre_doc.Checked = True Then
                                lista.SubItems.Add(Path.GetFileNameWithoutExtension(ruta_planos(i)))
                            End If
                            If R_guardado_plano_nombre_doc_hoja.Checked = True Then
                                lista.SubItems.Add(Path.GetFileNameWithoutExtension(ruta_planos(i)) + "-" + nombre_hoja_plano(i))
                            End If

                            If R_personalizado.Checked = True Then

                                Dim nuevo_nombre_guardado As String = ""
                                Dim parte_cadena_con_numero As String = ""
                                Dim cadena_modificar As String = ""
                                Dim identificador_de_selección As String = ""

                                ' The custom name pattern is split on "*", and the loop stops at
                                ' UBound - 1, so the text after the last "*" is never used.
                                vector_nuevo_nombre = Split(txtTextoQR2.Text, "*")

                                Try
                                    FULLNAME_LISTADO = ruta_planos(i)
                                    Dim caso_especial As Integer

                                    If FULLNAME_LISTADO <> "" Then
                                        Extension = LCase(System.IO.Path.GetExtension(FULLNAME_LISTADO))
                                        Debug.Print("Extension: " + Extension)
                                        ' The extension decides whether nombre_hoja_plano(i) is
                                        ' taken as a configuration name (part or assembly) or as a
                                        ' sheet name (drawing).
                                        Select Case Extension
                                            Case ".sldprt"
                                                caso_especial = 1
                                                configname_LISTADO = nombre_hoja_plano(i)
                                            Case ".sldasm"
                                                caso_especial = 2
                                                configname_LISTADO = nombre_hoja_plano(i)
                                            Case ".slddrw"
                                                caso_especial = 3
                                                NOMBRE_HOJA_LISTADO = nombre_hoja_plano(i)
                                        End Select
                                    End If

                                    nuevo_nombre_guardado = ""
                                    For x = 0 To UBound(vector_nuevo_nombre) - 1
                                        Try
                                            ' Each piece is read as a two-character selector plus
                                            ' a value. For "AB(12)", the selector is "AB" and
                                            ' Mid(s, 4, 6 - 4) gives "12", which drops the third
                                            ' and last characters.
                                            identificador_de_selección = Microsoft.VisualBasic.Left(CStr(vector_nuevo_nombre(x)), 2)
                                            parte_cadena_con_numero = Mid(CStr(vector_nuevo_nombre(x)), 4, _
                                                                          Len(vector_nuevo_nombre(x)) - 4)

                                            cadena_modificar = CAMBIAR_NOMBRE_GUARDADO_LISTADO(FULLNAME_LISTADO,
                                                        configname_LISTADO, parte_cadena_con_numero, identificador_de_selección)
                                            ' The pieces are converted by
                                            ' CAMBIAR_NOMBRE_GUARDADO_LISTADO and joined in
                                            ' pattern order; a piece that throws adds nothing.
                                            nuevo_nombre_guardado += cadena_modificar

                                        Catch ex As Exception
                                        End Try

                                    Next


                                    lista.SubItems.Add(nuevo_nombre_guardado)


                                Catch ex As Exception
                                End Try


                            End If

                            ' Stops at the first matching row, so duplicate grid rows for the same
                            ' drawing and sheet do not add a second item.
                            Exit For
                        End If

                    End If

                Next
            Catch ex As Exception
            End Try

        Next

    End Sub

    ''' <summary>
    ''' Builds a False flag per drawing and then marks drawings through the tree. After ReDim
    ''' (Length), the loop bound is fixed at Length - 1, and each ReDim Preserve (i) trims the
    ''' array. With 3 drawings, the array first gets 4 elements and ends with 3, all False.
    ''' </summary>
    Public Sub cargar_planos()

        Try
            ReDim añadir_plano_a_listview(0)
            ReDim añadir_plano_a_listview(ruta_planos.Length)
            For i = 0 To UBound(añadir_plano_a_listview) - 1 Step 1
                ReDim Preserve añadir_plano_a_listview(i)
                añadir_plano_a_listview(i) = False
            Next
        Catch ex As Exception
        End Try

        Try
            añadir_nodos_a_listview()
        Catch ex As Exception
        End Try
        Me.Focus()

    End Sub

    ''' <summary>
    ''' For every drawing index i, walks every top-level tree node with
    ''' RecorrerNodos_para_añadir_su_plano_si_esta_marcado, passing i. AÑADIR_A_LISTVIEW then runs
    ''' once, after all drawings have been checked.
    ''' </summary>
    Public Sub añadir_nodos_a_listview()

        Dim RUTA As String
        Dim NOMBR_HOJA As String
        'recorremos los nodos de primera generacion q son los padres y llenamos el listview
        For i = 0 To UBound(ruta_planos) Step 1
            'añadimos por cada plano representatido el componente raíz y todos los componentes que pertenezcan a esa ruta
            'volvemos a recorrer todos los componentes y comparamos uno por uno si pertenecen a
            'la misma ruta del plano

            RUTA = ruta_planos(i)
            NOMBR_HOJA = nombre_hoja_plano(i)

            'pasamos los parámetros fila_Listview e id_nodo
            With TreeView1
                For Each nodo_padre As TreeNode In .Nodes
                    RecorrerNodos_para_añadir_su_plano_si_esta_marcado(nodo_padre, i)
                Next
            End With
        Next

        '====AÑADIR FILAS AL LISTVIEW CON TODA LA INFORMACIÓN-----------------------------------------------------
        AÑADIR_A_LISTVIEW()

    End Sub


End Class
