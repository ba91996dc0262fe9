Imports System.IO
Imports System.ComponentModel
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swdocumentmgr

' Routines and handlers the form calls and the designer names (constructor, list loading, name
' builder, run/cancel, in-place edit). Columns: 0 file, 1 configuration/sheet, 2 part number/format,
' 3 description, 4 output name, 5 full path, 6 folder.
Partial Public Class F_EXPORT_TOOL_V2

    ''' <summary>
    ''' Hit-test result for the cell being edited in place. It is Nothing whenever no edit is
    ''' pending, so the box's Leave handler writes nothing back.
    ''' </summary>
    Private ht As ListViewHitTestInfo 'celda que se edita con TextBoxLvItem

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "cargar listado"
    ''' <summary>Rebuilds the list from the active document or, in folder mode, from the folder.</summary>
    Public Sub cargar_documento()
        ' Returns at once while inicial is set, leaving the list as it was.
        If inicial Then Exit Sub
        MyListView.Items.Clear()
        MyListView.Columns.Clear()
        ' The seven columns are rebuilt on every reload, each 140 pixels wide, in the order that
        ' other code reads by index.
        For Each titulo_columna As String In {"Archivo", "Configuración / Hoja", "Nº pieza / Formato", "Descripción", "Nombre guardado", "Ruta", "Carpeta"}
            MyListView.Columns.Add(titulo_columna, 140)
        Next
        ' The three drawing-sheet arrays are cleared here because obtener_formato_draw only
        ' appends to them; without this, sheets from an earlier load would reappear as rows.
        ruta_planos = Nothing : nombre_hoja_plano = Nothing : formato_plano = Nothing
        If R_seleccionar_carpeta.Checked Then
            cargar_carpeta()
        Else
            swApp = swapp2
            swmodel = swApp.ActiveDoc
            If swmodel Is Nothing Then Exit Sub
            ' Choose maps GetType 1, 2 and 3 to "pieza", "ensamblaje" and "dibujo". Any other
            ' value gives Nothing, so none of the cases below runs.
            tipo_de_documento = Choose(swmodel.GetType, "pieza", "ensamblaje", "dibujo")
            Select Case tipo_de_documento
                Case "pieza" : PIEZA()
                Case "ensamblaje" : ENSAMBLAJE()
                Case "dibujo" : dibujo()
            End Select
        End If
        ' Rows are loaded with default output names, so in custom mode they are overwritten right
        ' after loading.
        If R_personalizado.Checked Then actualizar_nombres_en_listado()
    End Sub

    ''' <summary>Lists the folder's documents of the chosen kind: one row per model (active
    ''' configuration), one row per drawing sheet.</summary>
    Sub cargar_carpeta()
        If Not Directory.Exists(T_ruta_ensamblaje.Text) Then Exit Sub
        ' Each radio button picks its own extension filter. With none of the three ticked, both
        ' assemblies and parts are listed.
        Dim filtros As String() = If(R_planos_carpeta.Checked, {"*.slddrw"}, If(R_piezas_carpeta.Checked, {"*.sldprt"}, If(R_soloensamblaje_carpeta.Checked, {"*.sldasm"}, {"*.sldasm", "*.sldprt"})))
        For Each filtro As String In filtros
            For Each fi As FileInfo In recorrerDir(New DirectoryInfo(T_ruta_ensamblaje.Text), filtro, Check_incluir_subcarpetas.Checked)
                drawingname = fi.FullName
                ' In drawing mode a file only adds its sheets to the parallel arrays. Those rows
                ' are added after this loop.
                If R_planos_carpeta.Checked Then obtener_formato_draw() : Continue For
                Dim swDoc As SwDMDocument13 = abrir_documento_dcmngr(fi.FullName)
                If swDoc Is Nothing Then Continue For
                ' The configuration name is read before the document handle is closed on the next
                ' line.
                Dim conf As String = swDoc.ConfigurationManager.GetActiveConfigurationName
                swDoc.CloseDoc()
                ' Adds a row of file name, configuration, blank part number and description,
                ' output name, full path and folder. For example, "Bracket.sldprt" in
                ' configuration "Default" gives "Bracket-Default", or just "Bracket" when
                ' R_guardado_plano_nombre_doc is ticked.
                MyListView.Items.Add(fi.Name).SubItems.AddRange({conf, "", "", Path.GetFileNameWithoutExtension(fi.Name) & If(R_guardado_plano_nombre_doc.Checked, "", "-" & conf), fi.FullName, fi.DirectoryName})
            Next
        Next
        ' When no sheets were collected, ruta_planos is Nothing and the upper bound of -1 skips
        ' the loop.
        For n As Integer = 0 To If(ruta_planos Is Nothing, -1, UBound(ruta_planos))
            Dim nombre As String = Path.GetFileNameWithoutExtension(ruta_planos(n))
            ' One row per sheet. Sheet "Hoja1" of "Plano.slddrw" gets the output name
            ' "Plano-Hoja1", or "Plano" with the document-name option.
            MyListView.Items.Add(Path.GetFileName(ruta_planos(n))).SubItems.AddRange({nombre_hoja_plano(n), formato_plano(n), "", nombre & If(R_guardado_plano_nombre_doc.Checked, "", "-" & nombre_hoja_plano(n)), ruta_planos(n), Path.GetDirectoryName(ruta_planos(n))})
        Next
    End Sub

    ''' <summary>Adds one entry per sheet of drawingname (read with the Document Manager) to
    ''' ruta_planos, nombre_hoja_plano and formato_plano (paper size name), which stay the same length.</summary>
    Public Sub obtener_formato_draw()
        Dim swDrawing As SwDMDocument13 = abrir_documento_dcmngr(drawingname)
        If swDrawing Is Nothing Then Exit Sub
        For Each sheetname As String In swDrawing.GetSheetNames
            Dim propiedades As Object = Nothing
            swDrawing.GetSheetProperties(sheetname, propiedades)
            ' n is the current length, so each ReDim Preserve grows all three arrays by one and
            ' fills the same index. This keeps the arrays aligned.
            Dim n As Integer = If(ruta_planos Is Nothing, 0, ruta_planos.Length)
            ReDim Preserve ruta_planos(n) : ruta_planos(n) = drawingname
            ReDim Preserve nombre_hoja_plano(n) : nombre_hoja_plano(n) = sheetname
            ' The first sheet property indexes the list of paper names. For example, 8 gives "A3"
            ' and 12 gives "UserDefined".
            ReDim Preserve formato_plano(n) : formato_plano(n) = Split("A;A;B;C;D;E;A4;A4;A3;A2;A1;A0;UserDefined", ";")(CInt(propiedades(0)))
        Next
        swDrawing.CloseDoc()
    End Sub

    ''' <summary>Opens a part, assembly or drawing read-only with the Document Manager (Nothing if it fails).</summary>
    Function abrir_documento_dcmngr(ByVal ruta As String) As SwDMDocument13
        ' A new Document Manager class factory is created by ProgID on every call.
        Dim swClassFact As SwDMClassFactory = CreateObject("SwDocumentMgr.SwDMClassFactory")
        Dim nRet As SwDmDocumentOpenError
        ' The lower-cased extension chooses the document type: .sldprt gives 1, .sldasm 2 and
        ' .slddrw 3. Any other extension gives IndexOf -1, so the type is 0.
        Dim tipo As SwDmDocumentType = Array.IndexOf({".sldprt", ".sldasm", ".slddrw"}, LCase(Path.GetExtension(ruta))) + 1
        ' The True argument opens the document read-only. Callers test the result for Nothing, and
        ' nRet is not read.
        Return swClassFact.GetApplication(sLicenseKey).GetDocument(ruta, tipo, True, nRet)
    End Function

    ''' <summary>Value of a custom property read with the Document Manager: PG from the document,
    ''' PP from the configuration. Empty if the document or property is missing.</summary>
    Function obtener_documento_dcmngr(ByVal ruta As String, ByVal configuracion As String, ByVal propiedad As String, ByVal tipo_campo As String) As String
        Dim swDoc As SwDMDocument13 = abrir_documento_dcmngr(ruta)
        If swDoc Is Nothing Then Return ""
        Dim tipo_propiedad As SwDmCustomInfoType
        Dim valor As String = ""
        Try
            ' PG reads a document-level custom property. Any other prefix reads the property of
            ' the named configuration.
            If tipo_campo = "PG" Then
                valor = swDoc.GetCustomProperty(propiedad, tipo_propiedad)
            Else
                ' Any exception while reading, such as a missing configuration, is swallowed and
                ' leaves valor empty.
                valor = swDoc.ConfigurationManager.GetConfigurationByName(configuracion).GetCustomProperty(propiedad, tipo_propiedad)
            End If
        Catch ex As Exception
        End Try
        ' The document is closed right after the single read, so every token costs one open and
        ' close.
        swDoc.CloseDoc()
        Return valor
    End Function
#End Region

#Region "nombre de guardado personalizado"
    ''' <summary>With R_personalizado, writes into column 4 of every row the name built from the
    ''' tokens in txtTextoQR (PG[..]*, PP[..]*, VE[FileName|ConfigName/Sheet]*, CP[..]*).</summary>
    Sub actualizar_nombres_en_listado()
        If Not R_personalizado.Checked Then Exit Sub
        ' Every token ends with "*", so the split leaves an empty last element. That is why the
        ' loop stops at UBound - 1.
        Dim vector_nuevo_nombre() As String = Split(txtTextoQR.Text, "*")
        For Each fila As ListViewItem In MyListView.Items
            Dim variable_nuevo As String = ""
            For n As Integer = 0 To UBound(vector_nuevo_nombre) - 1
                ' At least four characters are needed for a two-letter prefix plus "[" and "]".
                ' Shorter pieces are ignored.
                If Len(vector_nuevo_nombre(n)) < 4 Then Continue For
                ' Mid from position 4 with length Len - 4 strips the prefix and brackets.
                ' "PG[Material]" (12 characters) gives prefix "PG" and name "Material".
                variable_nuevo &= CAMBIAR_NOMBRE_GUARDADO_LISTADO(fila.SubItems(5).Text, fila.SubItems(1).Text, Mid(vector_nuevo_nombre(n), 4, Len(vector_nuevo_nombre(n)) - 4), Strings.Left(vector_nuevo_nombre(n), 2))
            Next
            ' This overwrites any name edited by hand in column 4.
            fila.SubItems(4).Text = variable_nuevo
        Next
    End Sub

    ''' <summary>Text of one token; configname_LISTADO is the row's configuration or, for a drawing, its sheet.</summary>
    Function CAMBIAR_NOMBRE_GUARDADO_LISTADO(ByVal FULLNAME_LISTADO As String, ByVal configname_LISTADO As String, ByVal nombre_propiedad_valor As String, ByVal tipo_campo As String) As String
        ' Unknown prefixes and VE names other than the two handled ones contribute an empty
        ' string.
        Select Case tipo_campo
            Case "PG", "PP"
                Return obtener_documento_dcmngr(FULLNAME_LISTADO, configname_LISTADO, nombre_propiedad_valor, tipo_campo)
            Case "VE"
                If nombre_propiedad_valor = "FileName" Then Return Path.GetFileNameWithoutExtension(FULLNAME_LISTADO)
                If nombre_propiedad_valor = "ConfigName/Sheet" Then Return configname_LISTADO
            Case "CP"
                Return nombre_propiedad_valor
        End Select
        Return ""
    End Function

    Private Sub B_AÑADIR_PG_MODELO_Click(sender As Object, e As EventArgs) Handles B_AÑADIR_PG_MODELO.Click
        ' Each appended token ends with "*" so the parser treats it as complete.
        txtTextoQR.Text = txtTextoQR.Text & T_PG_MODELO.Text & "*"
    End Sub
    Private Sub B_AÑADIR_PP_MODELO_Click(sender As Object, e As EventArgs) Handles B_AÑADIR_PP_MODELO.Click
        txtTextoQR.Text = txtTextoQR.Text & T_PP_MODELO.Text & "*"
    End Sub
    Private Sub B_AÑADIR_VALOR_ESPECIAL_Click(sender As Object, e As EventArgs) Handles B_AÑADIR_VALOR_ESPECIAL.Click
        txtTextoQR.Text = txtTextoQR.Text & T_VALORES_ESPECIALES.Text & "*"
    End Sub
    Private Sub B_AÑADIR_caracter_personalizado_Click(sender As Object, e As EventArgs) Handles B_AÑADIR_caracter_personalizado.Click
        ' CP wraps the typed text in the same bracket form, so it is copied literally into the
        ' name.
        txtTextoQR.Text = txtTextoQR.Text & "CP[" & T_caracter_personalizado.Text & "]*"
    End Sub
    Private Sub B_borrar_txt_guardado_Click(sender As Object, e As EventArgs) Handles B_borrar_txt_guardado.Click
        txtTextoQR.Clear()
    End Sub
    Private Sub C_PG_MODELO_SelectedValueChanged(sender As Object, e As EventArgs) Handles C_PG_MODELO.SelectedValueChanged
        T_PG_MODELO.Text = "PG[" & C_PG_MODELO.Text & "]"
    End Sub
    Private Sub C_PP_MODELO_SelectedValueChanged(sender As Object, e As EventArgs) Handles C_PP_MODELO.SelectedValueChanged
        T_PP_MODELO.Text = "PP[" & C_PP_MODELO.Text & "]"
    End Sub
    Private Sub C_VALORES_ESPECIALES_SelectedValueChanged(sender As Object, e As EventArgs) Handles C_VALORES_ESPECIALES.SelectedValueChanged
        T_VALORES_ESPECIALES.Text = "VE[" & C_VALORES_ESPECIALES.Text & "]"
    End Sub
    Private Sub R_personalizado_CheckedChanged(sender As Object, e As EventArgs) Handles R_personalizado.CheckedChanged
        ' Switching the naming mode always starts with an empty token string.
        txtTextoQR.Clear()
        GroupBox_personalizado.Enabled = R_personalizado.Checked
        If Not R_personalizado.Checked Then Exit Sub
        leer_ruta_propiedades()
        ' Configuration-property tokens are disabled while Check_planos is ticked.
        C_PP_MODELO.Enabled = Not Check_planos.Checked
        T_PP_MODELO.Enabled = Not Check_planos.Checked
    End Sub
    Private Sub B_actualizar_nombres_guardado_Click(sender As Object, e As EventArgs) Handles B_actualizar_nombres_guardado.Click
        actualizar_nombres_en_listado()
    End Sub
#End Region

#Region "marcar, recargar, rutas, opciones"
    Private Sub B_MARCAR_TODOS_TREE_Click(sender As Object, e As EventArgs) Handles B_MARCAR_TODOS_TREE.Click, B_DESMARCAR_TODOS_TREE.Click
        For Each fila As ListViewItem In MyListView.Items
            ' One handler serves both buttons. The sender decides whether rows are ticked or
            ' unticked.
            fila.Checked = sender Is B_MARCAR_TODOS_TREE
        Next
    End Sub
    Private Sub B_MARCAR_todos2_Click(sender As Object, e As EventArgs) Handles B_MARCAR_todos2.Click, B_DESMARCAR_TODOS2.Click
        For Each lista As CheckedListBox In {CheckedListBox_MODEL, CheckedListBox_dibujo}
            For n As Integer = 0 To lista.Items.Count - 1
                ' Same pattern as above, applied to both format lists.
                lista.SetItemChecked(n, sender Is B_MARCAR_todos2)
            Next
        Next
    End Sub
    Private Sub recargar_listado(sender As Object, e As EventArgs) Handles R_todo.CheckedChanged, R_piezas.CheckedChanged, R_solo_sup.CheckedChanged, Check_toolbox.CheckedChanged, Check_planos.CheckedChanged, R_guardado_plano_nombre_doc.CheckedChanged, T_ruta_ensamblaje.TextChanged, Check_incluir_subcarpetas.CheckedChanged, R_ensamblajes_y_piezas_carpetas.CheckedChanged, R_piezas_carpeta.CheckedChanged, R_soloensamblaje_carpeta.CheckedChanged, R_planos_carpeta.CheckedChanged
        ' A radio group raises CheckedChanged for the button losing its check and for the one
        ' gaining it. Skipping the unchecked one makes the list reload once.
        ' R_guardado_plano_nombre_doc is exempt because both of its states change the names.
        If TypeOf sender Is RadioButton AndAlso Not CType(sender, RadioButton).Checked AndAlso sender IsNot R_guardado_plano_nombre_doc Then Exit Sub
        cargar_documento()
    End Sub
    Private Sub BrowseButton_carpeta_Click(sender As Object, e As EventArgs) Handles BrowseButton_carpeta.Click, BrowseButton.Click
        Dim _folderDialog As New FolderBrowserDialog With {.ShowNewFolderButton = True}
        If _folderDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' BrowseButton sets the output folder and selects that mode. The other button sets the
        ' source folder, whose TextChanged reloads the list.
        If sender Is BrowseButton Then b_seleccionar_ruta.Checked = True : T_nueva_ruta.Text = _folderDialog.SelectedPath Else T_ruta_ensamblaje.Text = _folderDialog.SelectedPath
    End Sub
    Private Sub b_seleccionar_ruta_CheckedChanged(sender As Object, e As EventArgs) Handles b_seleccionar_ruta.CheckedChanged, b_misma_ubic_doc.CheckedChanged, R_ubi_personalizada.CheckedChanged
        T_nueva_ruta.Enabled = b_seleccionar_ruta.Checked
    End Sub
    Private Sub T_nueva_ruta_TextChanged(sender As Object, e As EventArgs) Handles T_nueva_ruta.TextChanged, GroupBox5.Enter, MyListView.SelectedIndexChanged
    End Sub
    Private Sub Check_reemplazar_archivo_CheckedChanged(sender As Object, e As EventArgs) Handles Check_reemplazar_archivo.CheckedChanged
        ' The option is copied into a field that exportar reads on the worker thread.
        reemplazar_Archivo = Check_reemplazar_archivo.Checked
    End Sub
    Private Sub R_hojas_mismo_archivo_CheckedChanged(sender As Object, e As EventArgs) Handles R_hojas_mismo_archivo.CheckedChanged, R_hojas_separadas.CheckedChanged
        hojas_mismo_archivo = R_hojas_mismo_archivo.Checked
    End Sub
    Private Sub B_SALIR_Click(sender As Object, e As EventArgs) Handles B_SALIR.Click
        Me.Close()
    End Sub
#End Region

#Region "exportar"
    Private Sub B_INICIAR_Click(sender As Object, e As EventArgs) Handles B_INICIAR.Click
        ' Clicks while the worker is running are ignored.
        If hiloSegundoPlano.IsBusy Then Exit Sub
        ProgressBar.Visible = True : lInfo.Visible = True
        btCancelarProceso.Enabled = True : B_INICIAR.Enabled = False
        ' DoWork then runs iniciar on a background thread, and completion re-enables the buttons.
        hiloSegundoPlano.RunWorkerAsync()
    End Sub
    Private Sub btCancelarProceso_Click(sender As Object, e As EventArgs) Handles btCancelarProceso.Click
        ' CancelAsync sets CancellationPending, which the export loops check before each row and
        ' each format.
        pulsar_cancelar = True
        hiloSegundoPlano.CancelAsync()
    End Sub
    Private Sub hiloSegundoPlano_DoWork(sender As Object, e As DoWorkEventArgs) Handles hiloSegundoPlano.DoWork
        iniciar(CType(sender, BackgroundWorker), e)
    End Sub
    ''' <summary>iniciar hides and shows the form from the worker thread; under Mono that waits forever
    ''' unless it is done on the form's own thread.</summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        ' Calls from other threads are re-sent through Invoke and then run on the form's thread.
        If InvokeRequired Then Invoke(Sub() SetVisibleCore(value)) Else MyBase.SetVisibleCore(value)
    End Sub
    Private Sub hiloSegundoPlano_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles hiloSegundoPlano.RunWorkerCompleted
        ProgressBar.Visible = False : lInfo.Visible = False
        ' Runs after normal completion and after cancellation alike.
        btCancelarProceso.Enabled = False : B_INICIAR.Enabled = True
    End Sub

    ''' <summary>Fills VECTOR_FORMATO_SALIDA with the extension after "-" of each ticked format
    ''' (the drawing list when drawings are exported, the model list otherwise); sets al_menos_uno.</summary>
    Public Sub TIPOS_DE_SALIDA()
        ' In folder mode, the drawing formats apply only to the drawing-folder option. Otherwise
        ' they apply when the active document is a drawing or Check_planos is ticked.
        Dim dibujos As Boolean = If(R_seleccionar_carpeta.Checked, R_planos_carpeta.Checked, tipo_de_documento = "dibujo" Or Check_planos.Checked)
        ' The text after the last "-" is trimmed, so an entry like "STEP - .step" gives ".step".
        VECTOR_FORMATO_SALIDA = (From f In If(dibujos, CheckedListBox_dibujo, CheckedListBox_MODEL).CheckedItems.Cast(Of String)() Select Trim(Split(f, "-").Last)).ToArray
        ' al_menos_uno is False when no format is ticked.
        al_menos_uno = VECTOR_FORMATO_SALIDA.Length > 0
    End Sub

    ''' <summary>Exports each ticked drawing-sheet row: opens (or activates) the drawing of column 5,
    ''' activates the sheet of column 1 and exports it with exportar.</summary>
    Public Sub EXPORTAR_DIBUJOS_DE_PIEZA_Y_ASSEM(ByVal worker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        ' The loop variable is the field item because exportar reads the destination folder and
        ' output name from it.
        For Each item In MyListView.Items
            If worker.CancellationPending Then e.Cancel = True : Exit For
            If Not item.Checked Then Continue For
            ' Column 5 holds the drawing's full path. A row whose document cannot be opened is
            ' skipped.
            swmodel = ABRIR_ARCHIVO_SW(swApp, item.SubItems.Item(5).Text)
            If swmodel Is Nothing Then Continue For
            ' Column 1 holds the sheet name, which is made active so the export contains that
            ' sheet.
            CType(swmodel, DrawingDoc).ActivateSheet(item.SubItems.Item(1).Text)
            exportar(worker, e)
        Next
    End Sub

    Public Sub EXPORTAR_DIBUJOS_CARPETA(ByVal worker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        ' Folder rows carry the same path and sheet columns, so the same routine serves folder
        ' mode.
        EXPORTAR_DIBUJOS_DE_PIEZA_Y_ASSEM(worker, e)
    End Sub

    ''' <summary>Opens the document (or takes it if already open) and makes it the active one.</summary>
    Public Function ABRIR_ARCHIVO_SW(ByVal swApp As SldWorks, ByVal ruta As String) As ModelDoc2
        ' When abrir_archivo returns Nothing, the function returns Nothing and the caller skips
        ' the row.
        If abrir_archivo(swApp, ruta, False) Is Nothing Then Return Nothing
        ' IActivateDoc3 makes the document the active one and returns it. Errors are written to
        ' lErrors.
        Return swApp.IActivateDoc3(ruta, True, lErrors)
    End Function

    Public Function IsFileReadOnly(ByVal ruta As String) As Boolean
        ' Callers check File.Exists before calling this.
        Return New FileInfo(ruta).IsReadOnly
    End Function
#End Region

#Region "editar nombre en el listado"
    Private Sub MyListView_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles MyListView.MouseDoubleClick
        ht = MyListView.HitTest(e.Location)
        ' Only column 4, the output name, can be edited. Any other cell clears ht so that Leave
        ' writes nothing.
        If ht.Item Is Nothing OrElse ht.Item.SubItems.IndexOf(ht.SubItem) <> 4 Then ht = Nothing : Exit Sub
        ' Subitem bounds are relative to the list, so the list's location is added to place the
        ' box over the cell within the parent.
        TextBoxLvItem.Bounds = New Rectangle(ht.SubItem.Bounds.Location + CType(MyListView.Location, Size), ht.SubItem.Bounds.Size)
        TextBoxLvItem.Text = ht.SubItem.Text
        TextBoxLvItem.Visible = True
        TextBoxLvItem.BringToFront()
        TextBoxLvItem.Focus()
    End Sub
    Private Sub TextBoxLvItem_Leave(sender As Object, e As EventArgs) Handles TextBoxLvItem.Leave
        ' The edited text is written back to the cell when focus leaves the box.
        If ht IsNot Nothing Then ht.SubItem.Text = TextBoxLvItem.Text
        ht = Nothing
        TextBoxLvItem.Visible = False
    End Sub
#End Region

End Class
