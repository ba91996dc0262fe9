' Exports or copies the active CAD model, uploads it to the selected remote folder, generates a QR
' for it and clears the temporary folder, along with the tree-view, folder-creation and delete
' handlers that feed and maintain the remote destination. The upload handler runs its checks first
' (connection, source mode, quota, target folder, output name, overwrite), then writes a temporary
' file according to C_tipo_Archivo, then calls upload_model, generar_qr and limpiar_cache in that
' order. The shared fields tmpPath, swmodel_file_name_temp and bret carry state between these
' steps. The AfterSelect handlers set ruta_destino and the path text boxes that the upload relies
' on.
Imports System.Threading
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports System.IO
Imports System.IO.Path
Imports System.Runtime.InteropServices
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorksTools
Imports SolidWorksTools.File

Partial Public Class F_Filebox_QR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Root of the temporary export folder; limpiar_cache assigns it, so names built from it before
    ''' that call start from an unset value.
    ''' </summary>
    Dim tmpPath As String
    ''' <summary>
    ''' Path of the open model on disk; it is closed by this path when a temporary copy cannot be
    ''' saved, and reopened from it afterwards.
    ''' </summary>
    Dim swfilename As String
    ''' <summary>
    ''' Document type passed to OpenDoc6 when the model is reopened after an upload.
    ''' </summary>
    Dim tipo_doc As Integer
    ''' <summary>
    ''' Local file that is actually uploaded: either the temporary export, the model's own path when
    ''' the copy failed, or the HTML produced by F_HTML.
    ''' </summary>
    Dim swmodel_file_name_temp As String
    ''' <summary>
    ''' PDF export options, fetched fresh from the application before each PDF or 3D PDF save.
    ''' </summary>
    Dim swExportPDFData As SolidWorks.Interop.sldworks.ExportPdfData

    ' actualizar: the Button declared in F_Filebox_QR.Transferencias.vb
    Friend WithEvents t_path_ftp_REMOTO As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Filled by the AfterSelect handlers: the remote one holds the destination folder, and the
    ''' local one holds the full path of the selected local node.
    ''' </summary>
    Friend WithEvents t_path_ftp_local As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Each early exit below shows a message and gives focus back to the form, so no upload takes
    ''' place. The checks run in a fixed order: connection, then source mode, then quota and target
    ''' folder, then output name, then overwrite.
    ''' </summary>
    Private Sub B_upload_model_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_upload_model.Click

        Try
            If Not comprobar_conexion_ftp() Then
                Me.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Exit Sub
        End Try


        Try
            ' Only the Active Model source is handled here; uploading a file from the PC goes
            ' through b_upload, which R_Active_model_CheckedChanged enables.
            If r_pc_file.Checked = True Then
                respuesta = swApp.SendMsgToUser2("Seleccione Active Model en el tipo de archivo a subir", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                Me.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Exit Sub
        End Try

        '' Detecto el filesize del nuevo documento para que no supere la cuota
        Try
            ' The quota and root-folder rules apply only in FileBoxQR mode. In plain FTP mode the
            ' upload may target any folder, including the root.
            If Check_FTP_Appli.Checked Then
                Dim filesize2 As Double
                filesize2 = 0
                ' Size of the client's own remote folder, for example "/FileboxQr-42" when
                ' id_cliente is "42".
                filesize2 = ftp.obtener_tamaño_ftp("/FileboxQr-" & id_cliente)
                ' Client "118" skips the quota limit, but the root-folder and destination checks
                ' below still apply to it.
                If Not id_cliente = "118" Then
                    ' The limit is compared in whatever unit obtener_tamaño_ftp returns; a folder
                    ' at exactly 100000000 is still accepted.
                    If filesize2 > 100000000 Then
                        respuesta = swApp.SendMsgToUser2("Ha superado su cuota máxima de almacenamiento en FileBoxQr", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                        respuesta = swApp.SendMsgToUser2("Si deseas más espacio contactacta con: info@soporte.example", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                        Me.Focus()
                        Exit Sub
                    End If
                End If
                If filesystem_remoto.SelectedNode.Text = "\" Then
                    respuesta = swApp.SendMsgToUser2("No se pueden subir archivos al directorio raíz de FileBoxQR", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                    Me.Focus()
                    Exit Sub
                End If

                ''EXCEPCIONES: SI LA RUTA LOCAL ES Y LA DE DESTINO NO ESTAN BIEN ESTABLECIDAS
                Try
                    If ruta_destino = "\" Then
                        respuesta = swApp.SendMsgToUser2("Debes Seleccionar una ruta FTP válida", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                        Me.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception
                    respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                    Me.Focus()
                    Exit Sub
                End Try
            End If

            ''EXCEPCIONES
            Dim nombre As String
            ' Only the name part is tested, so a QR text of "\carpeta\.pdf" gives an empty name
            ' and is rejected.
            nombre = System.IO.Path.GetFileNameWithoutExtension(txtTextoQR.Text)

            If nombre = "" Then
                respuesta = swApp.SendMsgToUser2("Debes indicar un nombre de archivo de salida válido", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                Me.Focus()
                Exit Sub
            End If


            ' Default temporary name, for example tmpPath & "\pieza" & ".pdf". The SolidWorks and
            ' Html cases replace it, while the other cases save to this path.
            swmodel_file_name_temp = tmpPath & "\" & T_nombre_en_ftp.Text & Extension_salida

            'Compruebo si existe previamente el archivo
            Try
                Dim NodoPadre_remoto As TreeNode
                Dim NombreConExtensionModelo As String
                Dim padre As TreeNode
                NodoPadre_remoto = (filesystem_remoto.SelectedNode)
                NombreConExtensionModelo = T_nombre_en_ftp.Text & Extension_salida
                padre = NodoPadre_remoto
                ' A tag ending in "/" marks a remote folder; any other tag is a file, so the
                ' existence check uses the folder that contains it.
                If padre.Tag.ToString.Substring(padre.Tag.ToString.Length - 1) = "/" Then
                Else
                    padre = padre.Parent
                End If
                ' If the user answers No the upload stops. Any exception in this block is
                ' swallowed, so a failed check lets the upload go ahead without asking.
                If ftp.existe_file(padre.FullPath & "\" & NombreConExtensionModelo) Then
                    respuesta = swApp.SendMsgToUser2("El fichero ya existe, desea reemplazarlo?",
                                                               swMessageBoxIcon_e.swMbQuestion,
                                                               swMessageBoxBtn_e.swMbYesNo)
                    If respuesta = swMessageBoxResult_e.swMbHitYes Then

                    Else
                        Me.Focus()
                        Exit Sub
                    End If
                End If
            Catch ex As Exception

            End Try

            'Subo el archivo
            Select Case C_tipo_Archivo.Text
                ' A copy is saved only when the output extension matches the model's own, compared
                ' without case (".SLDPRT" against ".sldprt"). Otherwise the name from above is
                ' kept and no file is written here.
                Case "SolidWorks"
                    'Hay que grabar el fichero en el directorio temporal
                    If LCase(extension_modelo) = LCase(Extension_salida) Then
                        ' SaveAs needs the folder to exist, and limpiar_cache only deletes
                        ' subfolders, so the root folder is recreated here when it is missing.
                        If Not (Directory.Exists(tmpPath)) Then
                            Directory.CreateDirectory(tmpPath)
                        End If
                        swmodel_file_name_temp = tmpPath & "\" & T_nombre_en_ftp.Text & extension_modelo
                        Try
                            ' Copy plus Silent writes the file without changing the document's own
                            ' path, so the open model keeps pointing at swfilename.
                            bret = swmodel.Extension.SaveAs(swmodel_file_name_temp, swSaveAsVersion_e.swSaveAsCurrentVersion,
                                                            swSaveAsOptions_e.swSaveAsOptions_Silent Or swSaveAsOptions_e.swSaveAsOptions_Copy,
                                                            Nothing, nErrors, nWarnings)

                        Catch ex As Exception
                        End Try

                        ' When the copy fails, the document is closed so its saved file on disk
                        ' can be uploaded in its place. The reopen step at the end is triggered by
                        ' this same False bret.
                        If Not bret Then
                            swApp.CloseDoc(swfilename)
                            swmodel_file_name_temp = swfilename
                        Else

                        End If


                    End If

                ' For parts and assemblies no sheet selection is made. Every model type reaches
                ' the SaveAs after the inner Select, which also sets bret for the reopen check.
                Case "Pdf"

                    Dim swExtension As ModelDocExtension
                    swExtension = swmodel.Extension
                    swExportPDFData = swApp.GetExportFileData(swExportDataFileType_e.swExportPdfData)
                    Select Case swmodel.GetType


                        Case swDocumentTypes_e.swDocPART

                        Case swDocumentTypes_e.swDocASSEMBLY

                        Case swDocumentTypes_e.swDocDRAWING

                            ' Each sheet is activated in turn because GetCurrentSheet returns only
                            ' the active one. The loop therefore ends with the last sheet active.
                            Dim swDraw As DrawingDoc
                            swDraw = swmodel

                            Dim swSheet As Sheet
                            Dim swSheetNames As Object
                            Dim i As Integer
                            Dim stTemp As String
                            Dim stArray() As Object
                            Dim myDisp() As DispatchWrapper

                            'Get the sheet names
                            swSheetNames = swDraw.GetSheetNames

                            'Resize the array to the number of sheets
                            ReDim stArray(UBound(swSheetNames))

                            ' UBound gives the last index, so a drawing with three sheets runs i =
                            ' 0 to 2 and fills stArray(0..2).
                            For i = 0 To UBound(swSheetNames) Step 1

                                'Activate the lower sheet
                                boolstatus = swDraw.ActivateSheet(swSheetNames(i))

                                'get the sheet
                                swSheet = swDraw.GetCurrentSheet

                                'Add the current sheet to the array
                                stArray(i) = swSheet

                            Next i

                            'Convert to W dispatch wrapper array
                            myDisp = ObjectArrayToDispatchWrapperArray(stArray)

                            'Set the sheets to Export
                            boolstatus = swExportPDFData.SetSheets(swExportDataSheetsToExport_e.swExportData_ExportSpecifiedSheets, myDisp)


                            'Save the file
                            Try
                                ' Failures of this drawing-only save are ignored; the SaveAs after
                                ' the Select writes the same path again.
                                boolstatus = swExtension.SaveAs(swmodel_file_name_temp, swSaveAsVersion_e.swSaveAsCurrentVersion,
                                                                swSaveAsOptions_e.swSaveAsOptions_Silent,
                                                                swExportPDFData, errors, warnings)

                            Catch ex As Exception

                            End Try

                    End Select

                    swExportPDFData.ExportAs3D = False
                    bret = swExportPDFData.ExportAs3D
                    bret = swmodel.Extension.SaveAs(swmodel_file_name_temp, swSaveAsVersion_e.swSaveAsCurrentVersion,
                                                        0,
                                                        swExportPDFData, errors, warnings)

                ' Same export as Pdf but with the 3D flag on, and with no sheet selection.
                Case "Pdf 3D"

                    swExportPDFData = swApp.GetExportFileData(swExportDataFileType_e.swExportPdfData)
                    swExportPDFData.ExportAs3D = True
                    bret = swExportPDFData.ExportAs3D
                    bret = swmodel.Extension.SaveAs(swmodel_file_name_temp, swSaveAsVersion_e.swSaveAsCurrentVersion,
                                                        0,
                                                        swExportPDFData, errors, warnings)
                Case "Imagen"
                    ' The name at 97 was already built, so this run saves to the name with the
                    ' previous extension. The new value affects only names built afterwards.
                    Extension_salida = ".jpg"

                    bret = swmodel.Extension.SaveAs(swmodel_file_name_temp, swSaveAsVersion_e.swSaveAsCurrentVersion,
                                                            swSaveAsOptions_e.swSaveAsOptions_Silent Or swSaveAsOptions_e.swSaveAsOptions_Copy,
                                                            Nothing, nErrors, nWarnings)
                Case "Edrawings"

                    bret = swmodel.Extension.SaveAs(swmodel_file_name_temp, swSaveAsVersion_e.swSaveAsCurrentVersion,
                                                           swSaveAsOptions_e.swSaveAsOptions_Silent Or swSaveAsOptions_e.swSaveAsOptions_Copy,
                                                           Nothing, nErrors, nWarnings)
                ' The HTML page is produced by F_HTML next to the model. The upload then sends
                ' RUTA_HTML_MODELO_FINAL instead of a temporary file.
                Case "Html"

                    Configuration = swmodel.GetActiveConfiguration
                    ' The drawing number is later used as the file-name prefix that EDITAR_HTML
                    ' searches for images.
                    numero_de_plano = obtener_numero_de_plano(swmodel, Configuration)
                    Dim formulario_html As F_HTML
                    Try

                        Try
                            If formulario_html IsNot Nothing Then
                                formulario_html.Dispose()
                                formulario_html = Nothing
                            End If
                        Catch ex As Exception

                        End Try

                        Try
                            formulario_html = New F_HTML
                            formulario_html.Show() 'Mono: ShowDialog of a form that closes in its own Load never returns; Show runs the same Load
                            ' From here on, the file to upload is the HTML path, whatever
                            ' temporary name was built before.
                            swmodel_file_name_temp = RUTA_HTML_MODELO_FINAL 'F_HTML lo graba junto al modelo
                        Catch ex As Exception
                            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message,
                                   swMessageBoxIcon_e.swMbWarning,
                                   swMessageBoxBtn_e.swMbOk)
                            Exit Sub
                        End Try

                        'espero a que genere todas las capturas del modelo
                        Thread.Sleep(7000)

                        'EDITO el HTML para ponerle las imágenes
                        Try
                            ' Errors while adding images are ignored, so the page is still opened
                            ' and uploaded even without them.
                            EDITAR_HTML(numero_de_plano)
                        Catch ex As Exception
                        End Try

                        'abro el HTML
                        Try


                            Try
                                ' The HTML path is opened with the shell's default handler for
                                ' that file type.
                                Process.Start(RUTA_HTML_MODELO_FINAL)
                            Catch ex As Exception
                                respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & RUTA_HTML_MODELO_FINAL,
                                   swMessageBoxIcon_e.swMbWarning,
                                   swMessageBoxBtn_e.swMbOk)
                            End Try

                        Catch ex As Exception
                        End Try

                    Catch ex As Exception

                    End Try
                    ''
            End Select

            ' Each of the three steps below stops the handler if it throws. An exception in the
            ' upload or the QR step therefore exits before the cache is cleared and before the
            ' reopen below.
            Try
                Call upload_model()
            Catch ex As Exception
                respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                Me.Focus()
                Exit Sub
            End Try

            'GENERO EL QR
            Try
                Call generar_qr()
            Catch ex As Exception
                respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                Me.Focus()
                Exit Sub
            End Try

            'limpio cache
            Try
                ' Clearing runs after the upload, because the temporary file must still exist
                ' while upload_model sends it.
                Call limpiar_cache()
            Catch ex As Exception
                respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                Me.Focus()
            End Try

            ' bret here holds the result of the last SaveAs in whichever case ran. When it is
            ' False the model is opened again from swfilename with tipo_doc, and swmodel is
            ' replaced by the new instance.
            If Not bret Then 'sólo necesito reabrir el documento cuando se ha cerrado
                Try
                    swmodel = swApp.OpenDoc6(swfilename,
                                             tipo_doc,
                                             swOpenDocOptions_e.swOpenDocOptions_Silent,
                                             "",
                                             nErrors, nWarnings)

                Catch ex As Exception
                    respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                    Me.Focus()
                    Exit Sub
                End Try
            Else

            End If

            ''''''''''''''''fin solución al problema de cerrar el modelo
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Exit Sub

        End Try

    End Sub

    '''''''''''''''''''FUNCIONES''''''''''''''
    Public Function comprobar_conexion_ftp() As Boolean
        ' The connection state is read only from the L_Estado label, so the label must read
        ' exactly "Not connected" for the check to fail.
        Try
            'Compruebo la conexión del FTP
            If L_Estado.Text = "Not connected" Then
                respuesta = swApp.SendMsgToUser2("No estás conectado al ftp", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                Return False 'Salgo
            Else
                Return True 'Y continúo
            End If
        Catch ex As Exception
            comprobar_conexion_ftp = False 'Salgo
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Exit Function
        End Try
    End Function

    '************ Begin Copy Section ************************************

    '    ============================================================================
    ' The following functions should be inlcued in your VB.NET Macros
    '    ============================================================================

    Public Function ObjectArrayToDispatchWrapperArray(ByVal Objects() As Object) As DispatchWrapper()
        ' For n objects GetUpperBound(0) is n - 1 and Dim DispAry(n - 1) makes n slots. An empty
        ' array gives -1, so a zero-length array is returned and the loop does not run.
        Dim UpperBound As Integer
        UpperBound = Objects.GetUpperBound(0)
        Dim DispAry(UpperBound) As DispatchWrapper
        Dim i As Integer
        For i = 0 To UpperBound
            DispAry(i) = New DispatchWrapper(Objects(i))
        Next
        Return DispAry
    End Function

    ''' <summary>
    ''' Sets tmpPath to the system temp folder plus "FileboxQr-SwFiles" and deletes every subfolder
    ''' inside it, including their contents. Files placed directly in that folder are kept.
    ''' </summary>
    Public Sub limpiar_cache()

        ' GetTempPath ends with a separator, so this gives something like
        ' "...\Temp\FileboxQr-SwFiles". The same value is written into tmpPath and kept in
        ' ruta_tmp.
        Dim ruta_tmp As String = InlineAssignHelper(tmpPath, Path.GetTempPath & "FileboxQr-" & "SwFiles")
        ''comprobar el temp no se haya borrado
        'Creo si es necesario el directorio temporal
        Try
            If Not (Directory.Exists(ruta_tmp)) Then
                Directory.CreateDirectory(ruta_tmp)
            End If
            'limpio todos los ficheros de las carpetas temporales
            Dim fi() As String = Directory.GetDirectories(ruta_tmp)
            For Each fichero_folder In fi
                Try
                    ' A folder that cannot be deleted, for example one in use, is skipped so the
                    ' rest are still removed.
                    Directory.Delete(fichero_folder, True)
                Catch ex As Exception

                End Try

            Next

        Catch e As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Assigns value to target and returns it, so one expression can both set a field and produce a
    ''' value.
    ''' </summary>
    Private Shared Function InlineAssignHelper(Of T)(ByRef target As T, ByVal value As T) As T
        target = value
        Return value
    End Function

    '************ End Copy Section ************************************

    'desencadena la subida del model
    Public Sub upload_model()
        ' Uses whichever remote node is selected, file or folder, as the target of the
        ' two-argument upload_model overload, and sends it swmodel_file_name_temp.
        Try
            Dim activeNode As TreeNode
            Dim activeNode_remoto As TreeNode
            activeNode = filesystem_local.SelectedNode
            activeNode_remoto = filesystem_remoto.SelectedNode

            ' With no remote node selected or no active model, nothing is uploaded and no message
            ' is shown, so generar_qr still runs after it.
            If Not activeNode_remoto Is Nothing And Not swmodel Is Nothing Then
                upload_model(swmodel_file_name_temp, activeNode_remoto)
            End If
        Catch ex As Exception

            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Exit Sub

        End Try

    End Sub

    '''''funciones relacionadas con el FTP''''''''''''''''''
    Private Sub filesystem_remoto_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles filesystem_remoto.AfterSelect

        '' AÑADIDO ''
        '' Obdetener la ruta del FTP del archivo remoto seleccionado
        Try
            ' A path with an extension is treated as a file, so its parent becomes the
            ' destination. For example, "\Obras\pieza.pdf" gives "\Obras", while the folder
            ' "\Obras" is used as it is.
            Dim ftpfile As Object
            ftpfile = Path.GetExtension(filesystem_remoto.SelectedNode.FullPath.ToString)
            If ftpfile <> "" Then
                t_path_ftp_REMOTO.Text = filesystem_remoto.SelectedNode.Parent.FullPath.ToString
                ruta_destino = t_path_ftp_REMOTO.Text
            Else
                t_path_ftp_REMOTO.Text = filesystem_remoto.SelectedNode.FullPath.ToString
                ruta_destino = t_path_ftp_REMOTO.Text
            End If
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Exit Sub
        End Try

        ''FIN DE LO AÑADIDO

        Try
            ruta_destino = Mid(1, filesystem_remoto.SelectedNode.Text)
        Catch ex As Exception

        End Try
        Try
            ' Rebuilds the composed target path from the newly selected destination.
            crear_ruta_destino()
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
        End Try
    End Sub

    Private Sub filesystem_local_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles filesystem_local.AfterSelect

        ' Only in PC-file mode does choosing a local file fill the remote name. Selecting a
        ' folder, or working in Active Model mode, leaves it unchanged.
        Select Case R_Active_model.Checked
            Case False

                Dim fichero As Object
                fichero = Path.GetExtension(filesystem_local.SelectedNode.FullPath.ToString)
                If fichero <> "" Then
                    ' Setting this text also raises T_nombre_en_ftp_TextChanged, which calls
                    ' crear_ruta_destino as well.
                    T_nombre_en_ftp.Text = Path.GetFileName(filesystem_local.SelectedNode.FullPath.ToString)
                    crear_ruta_destino()
                    ''compongo el nombre del fichero
                Else

                End If
            Case True
                'nada
        End Select

        Try
            ' The path is updated for both files and folders; the exception is ignored when no
            ' node is selected.
            t_path_ftp_local.Text = filesystem_local.SelectedNode.FullPath.ToString
        Catch ex As Exception

        End Try

    End Sub

    Private Sub C_tipo_Archivo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_tipo_Archivo.SelectedIndexChanged

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub B_erase_nombre_ftp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_erase_nombre_ftp.Click
        T_nombre_en_ftp.Clear()
        ' Clearing the name changes the text, so crear_ruta_destino also runs through TextChanged
        ' before this direct call.
        crear_ruta_destino()
    End Sub

    Private Sub B_ERASE_TXT_QR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_borrar_url_qr.Click
        txtTextoQR.Clear()
        ' The target path is rebuilt once the QR text has been emptied.
        crear_ruta_destino()
    End Sub

    Private Sub C_tipo_Archivo_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_tipo_Archivo.SelectedValueChanged

        Try
            ' Changing the output type can change the extension, so the composed target path is
            ' rebuilt.
            crear_ruta_destino()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub B_new_folder_ftp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_new_folder_ftp.Click

        ' Folder creation needs a live connection, just like the upload.
        If Not comprobar_conexion_ftp() Then
            Me.Focus()
            Exit Sub
        End If

        Try
            '' Control de espacio: no puede añadir carpetas en el root de fileboxQR
            If Check_FTP_Appli.Checked Then
                If T_new_ftp_folder.Text = "" Then
                    respuesta = swApp.SendMsgToUser2("Introduce un nombre para la carpeta", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                    Me.Focus()
                    Exit Sub
                End If
                If filesystem_remoto.SelectedNode.Text = "\" Then
                    respuesta = swApp.SendMsgToUser2("No se pueden crear carpetas en el directorio raíz de FileBoxQR", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                    Me.Focus()
                    Exit Sub
                End If
            End If
            'Creo una nueva carpeta padre
            Dim nueva_carpeta As String
            ' The new folder is placed under the selected node's full tree path, for example
            ' "\Obras" & "\" & "Planos".
            nueva_carpeta = filesystem_remoto.SelectedNode.FullPath.ToString & "\" & T_new_ftp_folder.Text
            'compruebo que existe la carpeta
            If ftp.existe_directorio(nueva_carpeta) Then
                respuesta = swApp.SendMsgToUser2("Ya existe la carpeta!", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                Me.Focus()
                Exit Sub

            Else ''si no existe la creo
                Dim FtpClient1 As Utilities.FTP.FTPclient
                ' A separate client is created with the stored host, user and password just to
                ' create the directory.
                FtpClient1 = New Utilities.FTP.FTPclient(host_FPT, USER_FPT, pass_FPT)

                Try
                    FtpClient1.FtpCreateDirectory(nueva_carpeta)
                Catch ex As Exception
                    respuesta = swApp.SendMsgToUser2("Error creando la carpeta: " & ex.Message, swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                    Me.Focus()
                    Exit Sub
                End Try
                'Si crea la carpeta actualizo el TreeView FTP
                Try
                    'actualizo el treeview
                    ftp.actualizar(filesystem_remoto.SelectedNode)
                    respuesta = swApp.SendMsgToUser2("Creada " & nueva_carpeta,
                                              swMessageBoxIcon_e.swMbInformation,
                                              swMessageBoxBtn_e.swMbOk)
                    Me.Focus()

                Catch ex As Exception

                End Try


            End If

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Exit Sub
        End Try


        Try

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Every edit of the remote name rebuilds the composed target path. Errors raised while doing
    ''' so are ignored.
    ''' </summary>
    Private Sub T_nombre_en_ftp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_nombre_en_ftp.TextChanged

        Try
            crear_ruta_destino()
        Catch ex As Exception

        End Try

    End Sub

    'EDITO el HTML: le añado las capturas del modelo (imágenes <numero>*.jpg/.png junto al HTML)
    Private Sub EDITAR_HTML(ByVal numero As String)
        ' Image tags are inserted right before "</body>", and Replace does this at every
        ' occurrence. When no image matches, the file is left unchanged.
        Dim html As String = File.ReadAllText(RUTA_HTML_MODELO_FINAL)
        Dim imagenes As String = ""
        ' This is a prefix match in the HTML's own folder: number "P-100" also picks up
        ' "P-1001.png".
        For Each img As String In Directory.GetFiles(GetDirectoryName(RUTA_HTML_MODELO_FINAL), numero & "*")
            ' Only .jpg and .png files are kept, compared without case, and each is linked by its
            ' bare file name so the page finds it in the same folder.
            If GetExtension(img).ToLower = ".jpg" Or GetExtension(img).ToLower = ".png" Then imagenes &= "<img src=""" & GetFileName(img) & """>" & vbCrLf
        Next
        If imagenes <> "" Then File.WriteAllText(RUTA_HTML_MODELO_FINAL, html.Replace("</body>", imagenes & "</body>"))
    End Sub

    Private Sub B_copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_copy.Click
        ' Clipboard.SetText throws on an empty string, so the copy happens only when there is
        ' text.
        If txtTextoQR.Text <> "" Then Clipboard.SetText(txtTextoQR.Text)
    End Sub

    Private Sub Menu_ftp_remoto_Download_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_ftp_remoto_Download.Click
        ' Both menu items delegate to downupload, which receives the direction as a text value.
        downupload("download")
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        downupload("upload")
    End Sub

    Private Sub R_Active_model_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R_Active_model.CheckedChanged, r_pc_file.CheckedChanged
        ' b_upload is enabled only in PC-file mode. Both radio buttons raise this handler, so it
        ' runs whenever either one changes.
        b_upload.Enabled = r_pc_file.Checked
        ' The target path is rebuilt only once a remote destination has been chosen.
        If ruta_destino IsNot Nothing Then crear_ruta_destino()
    End Sub

    'Borra el fichero o la carpeta remota seleccionada (nunca la raíz, ni en FileBoxQR la carpeta del cliente)
    Private Sub B_delete_file_ftp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_delete_file_ftp.Click, Menu_ftp_remoto_Delete.Click
        If Not comprobar_conexion_ftp() Then Exit Sub
        Dim nodo As TreeNode = filesystem_remoto.SelectedNode
        ' A node with no parent is the tree root. TrimEnd makes "/FileboxQr-7/" and "/FileboxQr-7"
        ' both match the client folder when id_cliente is "7".
        If nodo Is Nothing OrElse nodo.Parent Is Nothing OrElse (Check_FTP_Appli.Checked AndAlso nodo.Tag.ToString.TrimEnd("/"c) = "/FileboxQr-" & id_cliente) Then
            respuesta = swApp.SendMsgToUser2("No se puede borrar el elemento seleccionado", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End If
        respuesta = swApp.SendMsgToUser2("¿Desea borrar " & nodo.Tag.ToString & "?", swMessageBoxIcon_e.swMbQuestion, swMessageBoxBtn_e.swMbYesNo)
        If respuesta <> swMessageBoxResult_e.swMbHitYes Then Exit Sub
        Try
            ' The node's Tag holds the remote path used for deleting. The parent is then refreshed
            ' so that the removed node goes away, and the quota is recalculated.
            ftp.borrar(nodo.Tag.ToString)
            ftp.actualizar(nodo.Parent)
            calcular_cuota_ftp_zalvara()
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try
    End Sub

End Class
