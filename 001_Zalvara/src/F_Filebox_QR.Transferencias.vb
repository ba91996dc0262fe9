' Moves files between a local folder tree and a remote FTP tree, and fills a combo box with
' property names read from the active SolidWorks model. downupload is the single entry point for a
' transfer. It checks the connection, the upload source type, the remote root and the storage
' quota, asks about overwriting, then hands off to upload or download. Folder nodes are recognised
' by their Tag: remote folders end in "/" and local folders end in "\". conectar_ftp must run
' before any transfer, because it builds the Fs and Ftp helpers that every other method uses. The
' Check_FTP_Appli handler switches the global credentials between the application's own FTP
' account and the user's saved settings.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports SolidWorks.Interop
Partial Public Class F_Filebox_QR
    Inherits System.Windows.Forms.Form


#Region "Declaraciones"
    ''' <summary>
    ''' Local tree helper, rebuilt around filesystem_local on every conectar_ftp call and refreshed
    ''' after downloads and by the actualizar button.
    ''' </summary>
    Private fs_local As Fs
    ''' <summary>
    ''' Remote tree helper, replaced on each conectar_ftp call; it stays Nothing when construction
    ''' throws, so calls on it raise exceptions that the surrounding Catch blocks report or swallow.
    ''' </summary>
    Private ftp As Ftp

    ''' <summary>
    ''' Path of the active model, filled by the C_CAMPOS handler and used to look up the open
    ''' document.
    ''' </summary>
    Private sDocFileName As String
    Private Configuration As SolidWorks.Interop.sldworks.Configuration
    Private SWMODEL_TEMP_QR As SolidWorks.Interop.sldworks.ModelDoc2
    ''' <summary>
    ''' Name of the active configuration, reset to empty before each lookup; it selects which custom
    ''' properties getProperties returns.
    ''' </summary>
    Private CONF_REF_MODEL_QR As String
    ''' <summary>
    ''' Extension appended to the typed FTP name when upload_model sends the active model.
    ''' </summary>
    Private Extension_salida As String

    Friend WithEvents L_Estado As System.Windows.Forms.Label
    Friend WithEvents Check_FTP_Appli As System.Windows.Forms.CheckBox
    Friend WithEvents T_user_ftp As System.Windows.Forms.TextBox
    Friend WithEvents T_pass_ftp As System.Windows.Forms.TextBox
    Friend WithEvents T_host_ftp As System.Windows.Forms.TextBox
    Friend WithEvents consola As System.Windows.Forms.TextBox
    Private WithEvents actualizar As System.Windows.Forms.Button
    Private WithEvents b_download As System.Windows.Forms.Button
    Friend WithEvents filesystem_remoto As System.Windows.Forms.TreeView
    Friend WithEvents filesystem_local As System.Windows.Forms.TreeView
    Friend WithEvents contenedor As System.Windows.Forms.Panel
    Friend WithEvents T_Domain_ftp As System.Windows.Forms.TextBox
    Friend WithEvents C_VALORES_ESPECIALES As System.Windows.Forms.ComboBox
#End Region

#Region "FTP Functions"

    'Funciones genericas
    Sub downupload(ByVal accion As String)

        ' Both selections are captured up front; if either is Nothing, the checks below still run
        ' but the transfer step does nothing.
        Dim local As Windows.Forms.TreeNode = Me.filesystem_local.SelectedNode
        Dim remoto As Windows.Forms.TreeNode = Me.filesystem_remoto.SelectedNode
        Dim tamaño As Double


        Try
            ' A failed connection check stops here, before any other validation or any FTP
            ' traffic.
            If comprobar_conexion_ftp() = False Then
                Me.Focus()
                Return
            End If

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Return
        End Try


        'comprobamos que tirpo de archivo se va usr si es local o del modelo activo
        Try
            ' Uploads through this path must come from a file picked on the PC; the active model
            ' is sent by upload_model instead.
            If Me.r_pc_file.Checked = False And accion = "upload" Then

                respuesta = swApp.SendMsgToUser2("Seleccione Pc File en el tipo de archivo a subir", SwConst.swMessageBoxIcon_e.swMbStop, SwConst.swMessageBoxBtn_e.swMbOk)
                Me.Focus()
                Return


            End If
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Return
        End Try

        'comprobamos que no intenta subir ficheros a la cabecera FTP
        Try
            If Me.Check_FTP_Appli.Checked = True Then
                If accion = "upload" Then
                    ' With the application account, the remote root node has text "\"; if no
                    ' remote node is selected this line throws, and the Catch below returns
                    ' without any message.
                    If Me.filesystem_remoto.SelectedNode.Text = "\" Then
                        respuesta = swApp.SendMsgToUser2("No se pueden subir elementos en el directorio raíz de FileBoxQR", SwConst.swMessageBoxIcon_e.swMbStop, SwConst.swMessageBoxBtn_e.swMbOk)
                        Me.Focus()
                        Return
                    End If
                End If
            End If

        Catch ex As Exception

            Me.Focus()
            Return
        End Try


        'comprobacion de cuota de ftp
        tamaño = 0
        ' The quota is the total size of the client's folder, e.g. id_cliente "42" gives
        ' "/FileboxQr-42"; it is checked before downloads as well as uploads.
        tamaño = Me.ftp.obtener_tamaño_ftp("/FileboxQr" & "-" & Variables_Globales.id_cliente)

        'cuota a 100 megas
        'cuota sin limite si el cliente es 118
        If Variables_Globales.id_cliente <> "118" Then
            ' The limit is 100,000,000 bytes, and a size of exactly that still passes because the
            ' test is strictly greater; client "118" skips the limit.
            If tamaño > 100000000 Then
                respuesta = swApp.SendMsgToUser2("Ha superado su cuota máxima de almacenamiento en FileBoxQr", SwConst.swMessageBoxIcon_e.swMbStop, SwConst.swMessageBoxBtn_e.swMbOk)
                respuesta = swApp.SendMsgToUser2("Si deseas más espacio contactacta con: info@proveedor.example", SwConst.swMessageBoxIcon_e.swMbStop, SwConst.swMessageBoxBtn_e.swMbOk)
                Me.Focus()
                Return
            End If
        End If

        'hacemos el upload / download
        Try
            If (local IsNot Nothing) AndAlso (remoto IsNot Nothing) Then

                Select Case accion
                    Case "upload"

                        'comprobacion de archivos repetidos  
                        Try
                            ' The typed FTP name is used only for this duplicate check; upload
                            ' sends the local file under the path held in its own Tag.
                            Dim archivo As String = Me.T_nombre_en_ftp.Text
                            Dim padre As Windows.Forms.TreeNode = remoto
                            ' When a file node is selected, the check looks in its parent folder,
                            ' so the path tested is that folder's tree path, "\" and the typed
                            ' name.
                            If Not padre.Tag.ToString.Substring(padre.Tag.ToString.Length - 1) = "/" Then padre = padre.Parent
                            ' Any exception during the duplicate check is swallowed by the empty
                            ' Catch, and the upload proceeds as if no duplicate existed.
                            If Me.ftp.existe_file(padre.FullPath & "\" & archivo) Then
                                respuesta = swApp.SendMsgToUser2("El fichero ya existe, desea reemplazarlo?", SwConst.swMessageBoxIcon_e.swMbQuestion, SwConst.swMessageBoxBtn_e.swMbYesNo)
                                ' Yes falls through to the upload and overwrites; any other answer
                                ' cancels the whole operation.
                                If respuesta = DialogResult.Yes Then 'ACTUALIZAR
                                Else
                                    'SI NO SE SUSTITUYE CANCELAMOS LA OPERACION.
                                    Me.Focus()
                                    Return
                                End If
                            End If
                        Catch ex As Exception
                        End Try

                        Me.upload(local, remoto)

                    Case "download"
                        Me.download(remoto, local)
                End Select
            End If
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
        End Try


    End Sub

    ''' <summary>
    ''' Uploads one local file, chosen by the origin node's Tag, into the remote folder chosen by
    ''' the destination node. The tree is disabled and the wait cursor shown while it runs, and
    ''' every exit path restores both.
    ''' </summary>
    Private Sub upload(ByVal origen As Windows.Forms.TreeNode, ByVal destino As Windows.Forms.TreeNode)
        Try
            Me.contenedor.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            ' A selected remote file is replaced by its parent folder node, so the upload always
            ' targets a folder Tag ending in "/".
            If Not destino.Tag.ToString.Substring(destino.Tag.ToString.Length - 1) = "/" Then destino = destino.Parent

            Dim local As String = origen.Tag.ToString
            Dim remoto As String = destino.Tag.ToString
            Console.WriteLine("upload " & local & " -> " & remoto)

            Dim subida_ok As Boolean = True
            ' Local Tags ending in "\" are folders; they are refused, so only single files go up
            ' this way.
            If Not origen.Tag.ToString.Substring(origen.Tag.ToString.Length - 1) = "\" Then
                subida_ok = Me.ftp.upload_fichero(local, remoto)
            Else
                respuesta = swApp.SendMsgToUser2("No se pueden subir Carpetas al directorio FTP", SwConst.swMessageBoxIcon_e.swMbStop, SwConst.swMessageBoxBtn_e.swMbOk)
                ' The early return skips the restore at the end, so the UI is re-enabled here as
                ' well.
                Me.contenedor.Enabled = True
                Me.Cursor = Cursors.Default
                Me.Focus()
                Return
            End If

            ' The remote folder is reloaded so the new entry shows, even when upload_fichero
            ' returned False.
            Me.ftp.actualizar(destino)
            Me.contenedor.Enabled = True
            Me.Cursor = Cursors.Default
            ' A failed upload has already shown its error, so it is not reported as finished.
            If subida_ok Then respuesta = swApp.SendMsgToUser2("Subida finalizada", SwConst.swMessageBoxIcon_e.swMbInformation, SwConst.swMessageBoxBtn_e.swMbOk)
            Me.Focus()
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
            Me.contenedor.Enabled = True
            Me.Cursor = Cursors.Default
            Return
        End Try

    End Sub

    ''' <summary>
    ''' Uploads a path string rather than a tree node; the remote file name is the typed name plus
    ''' Extension_salida, e.g. "pieza" and ".pdf" give "pieza.pdf". Unlike upload, it sends a path
    ''' ending in "\" as a whole folder through upload_carpeta.
    ''' </summary>
    Private Sub upload_model(ByVal origen As String, ByVal destino As Windows.Forms.TreeNode)
        Try
            Me.contenedor.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            If Not destino.Tag.ToString.Substring(destino.Tag.ToString.Length - 1) = "/" Then destino = destino.Parent

            Dim local As String = origen
            Dim remoto As String = destino.Tag.ToString

            Console.WriteLine("upload " & local & " -> " & remoto)

            Dim subida_ok As Boolean = True
            If Not local.ToString.Substring(local.ToString.Length - 1) = "\" Then

                Try
                    ' An exception from upload_fichero_model is swallowed here, and subida_ok
                    ' keeps its True default.
                    subida_ok = Me.ftp.upload_fichero_model(local, remoto, Me.T_nombre_en_ftp.Text & Extension_salida)

                Catch ex As Exception
                End Try
            Else
                Me.ftp.upload_carpeta(local, remoto)
            End If

            Me.ftp.actualizar(destino)

            Me.contenedor.Enabled = True
            Me.Cursor = Cursors.Default

            ' A failed upload has already shown its error, so it is not reported as finished.
            If subida_ok Then respuesta = swApp.SendMsgToUser2("Subida finalizada", SwConst.swMessageBoxIcon_e.swMbInformation, SwConst.swMessageBoxBtn_e.swMbOk)
            Me.Focus()
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
            Me.contenedor.Enabled = True
            Me.Cursor = Cursors.Default
            Return
        End Try

    End Sub

    ''' <summary>
    ''' Downloads the selected remote file or folder into a local folder picked by this order: a
    ''' special-folder name, the Desktop, then the selected local folder. The array holds names of
    ''' Environment.SpecialFolder members, matched against the last segment of the local node's Tag.
    ''' </summary>
    Private Sub download(ByVal origen As Windows.Forms.TreeNode, ByVal destino As Windows.Forms.TreeNode)
        Dim archivos() As String = {"AdminTools", "ApplicationData", "CDBurning", _
    "CommonAdminTools", "CommonApplicationData", "CommonDesktopDirectory", "CommonDocuments", _
    "CommonMusic", "CommonOemLinks", "CommonPictures", "CommonProgramFiles", _
    "CommonProgramFilesX86", "CommonPrograms", "CommonStartMenu", "CommonStartup", _
    "CommonTemplates", "CommonVideos", "Cookies", "Desktop", "DesktopDirectory", "Favorites", "Fonts", "History", "InternetCache", "LocalApplicationData", "LocalizedResources", "MyComputer", "MyDocuments", "MyMusic", "MyPictures", "MyVideos", "Personal", "ProgramFiles", "ProgramFilesX86", "Programs", "Recent", "ProgramFilesX86", "Resources", "SendTo", "StartMenu", "Startup", "System", "SystemX86", "Templates", "UserProfile", "Windows"}

        Try
            Me.contenedor.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            ' Desktop is the default destination; the "Escritorio"/"Desktop" branch below relies
            ' on it.
            Dim destino_local As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            Dim ruta_descarga As String
            Dim hasta_nombre_archivo As String

            Try
                hasta_nombre_archivo = destino.Tag.ToString()
                hasta_nombre_archivo = System.IO.Path.GetFileName(destino.Tag.ToString())
            Catch ex As Exception

            End Try


            ' The matching name is read as an Environment.SpecialFolder and passed to
            ' GetFolderPath. If that throws, the error is swallowed and the loop keeps looking.
            For Variables_Globales.i = 0 To UBound(archivos)
                If System.IO.Path.GetFileName(destino.Tag.ToString) = archivos(Variables_Globales.i) Then
                    Try
                        destino_local = Environment.GetFolderPath([Enum].Parse(GetType(Environment.SpecialFolder), archivos(Variables_Globales.i)))
                        ruta_descarga = destino_local & "\"
                        ' Jumps straight to the transfer, bypassing the node-text checks and the
                        ' parent-folder resolution.
                        GoTo 1

                    Catch ex As Exception
                        'Esto se produce por ejemplo con Recent
                    End Try

                End If
            Next


            ' Desktop nodes are matched by their visible text in Spanish or English; "Mi
            ' Pc"/"MyComputer" is compared case-insensitively and refused as a destination.
            If destino.Text = "Escritorio" Or destino.Text = "Desktop" Then
                ruta_descarga = destino_local & "\"
            ElseIf LCase(destino.Text) = LCase("Mi Pc") Or LCase(destino.Text) = LCase("MyComputer") Then

                respuesta = swApp.SendMsgToUser2("No se puede descargar el archivo en la ruta local seleccionada", SwConst.swMessageBoxIcon_e.swMbInformation, SwConst.swMessageBoxBtn_e.swMbOk)
                Me.contenedor.Enabled = True
                Me.Cursor = Cursors.Default
                Me.Focus()
                Return
            Else


                ' A selected local file is replaced by its parent folder; a top-level node with no
                ' parent leaves destino as Nothing and is refused below.
                If Not destino.Tag.ToString.Substring(destino.Tag.ToString.Length - 1) = "\" Then
                    destino = destino.Parent
                Else
                End If

                If destino Is Nothing Then
                    respuesta = swApp.SendMsgToUser2("No se puede descargar el archivo en la ruta local seleccionada", SwConst.swMessageBoxIcon_e.swMbInformation, SwConst.swMessageBoxBtn_e.swMbOk)
                    Me.contenedor.Enabled = True
                    Me.Cursor = Cursors.Default
                    Me.Focus()
                    Return
                End If

                ' The folder Tag already ends in "\", so files land directly inside it.
                ruta_descarga = destino.Tag.ToString
            End If

1:          Dim remoto As String = origen.Tag.ToString

            Console.WriteLine("download " & ruta_descarga & " <- " & remoto)

            Dim descarga_ok As Boolean
            Try
                ' Remote Tags ending in "/" are folders and are fetched recursively through
                ' download_carpeta; anything else is fetched as one file.
                If Not origen.Tag.ToString.Substring(origen.Tag.ToString.Length - 1) = "/" Then
                    descarga_ok = Me.ftp.download_fichero(remoto, ruta_descarga)
                Else
                    descarga_ok = Me.ftp.download_carpeta(remoto, ruta_descarga)
                End If
            Catch ex As Exception
                ' Any exception during the transfer shows one generic message suggesting another
                ' local path, and the actual error text is not shown.
                respuesta = swApp.SendMsgToUser2("Error descargando en la ruta seleccionada, pruebe otra", SwConst.swMessageBoxIcon_e.swMbInformation, SwConst.swMessageBoxBtn_e.swMbOk)
                Me.contenedor.Enabled = True
                Me.Cursor = Cursors.Default
                Me.Focus()
                Return
            End Try

            ' Reloads the local node so the downloaded items appear; after the GoTo jump this is
            ' the originally selected node.
            Me.fs_local.actualizar(destino)

            Me.contenedor.Enabled = True
            Me.Cursor = Cursors.Default


            ' A failed download has already shown its error, so it is not reported as finished.
            If descarga_ok Then respuesta = swApp.SendMsgToUser2("Descarga finalizada", SwConst.swMessageBoxIcon_e.swMbInformation, SwConst.swMessageBoxBtn_e.swMbOk)

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
            Me.contenedor.Enabled = True
            Me.Cursor = Cursors.Default
            Me.Focus()

        End Try

    End Sub

    ''' <summary>
    ''' Reloads whichever tree nodes are selected; if a helper is still Nothing because no
    ''' connection was made, the resulting exception is shown as a warning.
    ''' </summary>
    Private Sub actualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles actualizar.Click

        Try
            If Me.filesystem_local.SelectedNode IsNot Nothing Then Me.fs_local.actualizar(Me.filesystem_local.SelectedNode)
            If Me.filesystem_remoto.SelectedNode IsNot Nothing Then Me.ftp.actualizar(Me.filesystem_remoto.SelectedNode)
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
            Return
        End Try

    End Sub

    ''' <summary>
    ''' When checked, the user's typed connection is saved first so it can be restored later, and
    ''' the global credentials are switched to the *_APPLI values. When unchecked, the globals are
    ''' reloaded from My.Settings and the fields become editable again.
    ''' </summary>
    Private Sub Check_FTP_Appli_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_FTP_Appli.CheckedChanged
        Try

            If Me.Check_FTP_Appli.Checked = True Then


                Try

                    With My.Settings()
                        .Domain_ftp = Me.T_Domain_ftp.Text
                        .Host_ftp = Me.T_host_ftp.Text

                        .user_ftp = Me.T_user_ftp.Text
                        .Pass_ftp = Me.T_pass_ftp.Text
                        .Save()
                    End With

                Catch ex As Exception
                    respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
                End Try

                Variables_Globales.DOMAIN_FPT = Variables_Globales.DOMAIN_FPT_APPLI
                Variables_Globales.host_FPT = Variables_Globales.host_FPT_APPLI
                Variables_Globales.USER_FPT = Variables_Globales.USER_FPT_APPLI
                Variables_Globales.pass_FPT = Variables_Globales.pass_FPT_APPLI

                ' Only the domain box shows the application value; the host, user and password
                ' boxes keep the user's text but are masked and locked.
                Me.T_Domain_ftp.Text = Variables_Globales.DOMAIN_FPT
                Me.T_host_ftp.UseSystemPasswordChar = True
                Me.T_user_ftp.UseSystemPasswordChar = True
                Me.T_pass_ftp.UseSystemPasswordChar = True

                Me.T_Domain_ftp.Enabled = False
                Me.T_host_ftp.Enabled = False
                Me.T_user_ftp.Enabled = False
                Me.T_pass_ftp.Enabled = False


            Else


                Me.L_cuota_ftp_apli.Visible = False

                ' The globals are cleared first, so a failure reading My.Settings leaves them
                ' empty rather than holding the application account.
                Variables_Globales.DOMAIN_FPT = ""
                Variables_Globales.host_FPT = ""
                Variables_Globales.USER_FPT = ""
                Variables_Globales.pass_FPT = ""
                Me.T_host_ftp.UseSystemPasswordChar = False
                Me.T_user_ftp.UseSystemPasswordChar = False
                Me.T_pass_ftp.UseSystemPasswordChar = False


                Try
                    With My.Settings()
                        Variables_Globales.DOMAIN_FPT = .Domain_ftp
                        Variables_Globales.host_FPT = .Host_ftp
                        Variables_Globales.USER_FPT = .user_ftp
                        Variables_Globales.pass_FPT = .Pass_ftp
                    End With
                Catch ex As Exception
                    respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
                End Try

                Me.T_Domain_ftp.Text = Variables_Globales.DOMAIN_FPT
                Me.T_host_ftp.Text = Variables_Globales.host_FPT
                Me.T_user_ftp.Text = Variables_Globales.USER_FPT
                Me.T_pass_ftp.Text = Variables_Globales.pass_FPT

                Me.T_Domain_ftp.Enabled = True
                Me.T_host_ftp.Enabled = True
                Me.T_user_ftp.Enabled = True
                Me.T_pass_ftp.Enabled = True

            End If

            Try
                ' The handler only reconnects when a connection already exists; the first
                ' connection is still made through B_Conect_ftp.
                If ftp IsNot Nothing Then
                    If ftp IsNot Nothing Then Call conectar_ftp()
                End If
            Catch ex As Exception
                respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
                Return
            End Try

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
            Return
        End Try


    End Sub

    Private Sub B_save_settings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_save_settings.Click

        ' Saving is ignored while the application account is active, so the stored settings keep
        ' the user's own connection.
        If Me.Check_FTP_Appli.Checked = True Then
            Exit Sub
        End If


        Try
            With My.Settings()
                .Domain_ftp = Me.T_Domain_ftp.Text
                .Host_ftp = Me.T_host_ftp.Text

                .user_ftp = Me.T_user_ftp.Text
                .Pass_ftp = Me.T_pass_ftp.Text
                .Save()
            End With
            respuesta = swApp.SendMsgToUser2("Conexión FTP guardada", SwConst.swMessageBoxIcon_e.swMbInformation, SwConst.swMessageBoxBtn_e.swMbOk)
            Me.Focus()
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Return

        End Try

    End Sub

    Private Sub B_Conect_ftp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Conect_ftp.Click

        conectar_ftp()

    End Sub

    ''' <summary>
    ''' With the application account, the global credentials were already set by the checkbox
    ''' handler; otherwise they are copied from the text boxes. Both helpers are rebuilt on every
    ''' call.
    ''' </summary>
    Sub conectar_ftp()

        Try
            If Me.Check_FTP_Appli.Checked = True Then
                Variables_Globales.usar_ftp_appli = True
            Else
                Variables_Globales.usar_ftp_appli = False
                Variables_Globales.DOMAIN_FPT = Me.T_Domain_ftp.Text
                Variables_Globales.host_FPT = Me.T_host_ftp.Text
                Variables_Globales.USER_FPT = Me.T_user_ftp.Text
                Variables_Globales.pass_FPT = Me.T_pass_ftp.Text
            End If

            Try
                fs_local = New Fs(Me.filesystem_local)
                fs_local.iniciar()
            Catch ex As Exception
                respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
            End Try

            Try
                If ftp IsNot Nothing Then
                    ' ftp is cleared and assigned only after the constructor succeeds, so a failed
                    ' connection leaves it Nothing and the red status below applies.
                    ftp = Nothing
                End If
                Try
                    Dim ftp_temp As Ftp = Nothing
                    ftp_temp = New Ftp(Me.filesystem_remoto, Variables_Globales.host_FPT, Variables_Globales.USER_FPT, Variables_Globales.pass_FPT)
                    ftp = ftp_temp

                Catch ex As Exception
                    Me.L_Estado.Text = "Not connected"
                    Me.L_Estado.ForeColor = Color.Red
                End Try


                If ftp IsNot Nothing Then
                    Me.L_Estado.Text = "Connect"
                    Me.L_Estado.ForeColor = Color.Green


                    ' The quota label and the download button are updated only after a successful
                    ' connection.
                    calcular_cuota_ftp_zalvara()
                    Me.b_download.Enabled = True


                Else
                    Me.L_Estado.Text = "Not connected"
                    Me.L_Estado.ForeColor = Color.Red
                End If

            Catch ex As Exception

            End Try

            Try
                ' With ftp Nothing this throws, and the empty Catch also skips attaching both
                ' context menus.
                ftp.consola = Me.consola

                Me.filesystem_local.ContextMenuStrip = Me.ContextMenu_ftp_local
                Me.filesystem_remoto.ContextMenuStrip = Me.ContextMenu_ftp_remoto

            Catch ex As Exception

            End Try


            Try
                ' Reloads the remote selection under the new connection so the tree reflects the
                ' current account.
                If Me.filesystem_remoto.SelectedNode IsNot Nothing Then
                    ftp.actualizar(Me.filesystem_remoto.SelectedNode)
                    Me.filesystem_remoto.Refresh()
                End If
            Catch ex As Exception

            End Try


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the used space only for the application account, e.g. 13,107,200 bytes gives "Ocupados
    ''' 12.5 Megas, de 100 MB"; any failure leaves the label unchanged.
    ''' </summary>
    Sub calcular_cuota_ftp_zalvara()
        Dim tamaño As Double

        Try
            If Me.Check_FTP_Appli.Checked = True Then
                tamaño = 0
                tamaño = Me.ftp.obtener_tamaño_ftp("\FileboxQr" & "-" & Variables_Globales.id_cliente)
                tamaño = Me.BytesToMegabytes(tamaño)
                Me.L_cuota_ftp_apli.Text = "Ocupados " & " " & tamaño & " " & "Megas" & ", " & "de 100 MB"
                Me.L_cuota_ftp_apli.Visible = True
            Else
                Me.L_cuota_ftp_apli.Visible = False
            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Conversiones Tamaño Fichero"

    ''' <summary>
    ''' Divides by 1024 twice, e.g. 1,572,864 bytes gives 1.5, and rounds to two decimals by
    ''' formatting and letting the assignment convert the text back to Double.
    ''' </summary>
    Function BytesToMegabytes(ByVal Bytes As Double) As Double
        Try

            Dim Megabytes As Double
            Megabytes = Bytes / 1024 / 1024
            BytesToMegabytes = Strings.Format((Megabytes), "###,###,##0.00")

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
            Return Nothing
        End Try

    End Function

#End Region


#Region "FileBoxQR"

    Private Sub C_CAMPOS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_CAMPOS.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Each selection clears the previous property arrays and combo entries, then re-reads the
    ''' active model, so the list always reflects the current document and configuration.
    ''' </summary>
    Private Sub C_CAMPOS_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C_CAMPOS.SelectedValueChanged
        Try
            vector_propiedades_PERSONALIZADAS_MODELO_qr = Nothing
            vector_propiedades_GENERAL_MODELO_qr = Nothing
            Me.C_VALORES_ESPECIALES.Items.Clear()
        Catch ex As Exception

        End Try

        'cargamos configuraciones del modelo
        Me.CONF_REF_MODEL_QR = ""

        Try
            ' If the model has no active configuration, CONF_REF_MODEL_QR stays empty and the
            ' custom-property lookup receives an empty name.
            Me.sDocFileName = swmodel.GetPathName

            Try
                Me.Configuration = swmodel.GetActiveConfiguration
                Me.CONF_REF_MODEL_QR = Me.Configuration.Name
            Catch ex As Exception

            End Try


            ' The open document is looked up by its path; when none is found, the user is warned
            ' and no properties are listed.
            Me.SWMODEL_TEMP_QR = swApp.GetOpenDocumentByName(Me.sDocFileName)
            If SWMODEL_TEMP_QR Is Nothing Then
                respuesta = swApp.SendMsgToUser2("No se encuentra, o no se puede cargar el modelo seleccionado", SwConst.swMessageBoxIcon_e.swMbWarning, SwConst.swMessageBoxBtn_e.swMbOk)
                Return
            End If

        Catch ex As Exception

        End Try



        'busco propiedades
        Try
            ' getProperties gets an empty configuration name for general properties and the active
            ' configuration for custom ones; column 0 of each row holds the property name. UBound
            ' without a dimension gives the last row, and a Nothing result throws, which the empty
            ' Catch turns into an empty list.
            Select Case Me.C_CAMPOS.Text
                Case "Propiedad General Modelo"

                    Me.vector_propiedades_GENERAL_MODELO_qr = getProperties(Me.SWMODEL_TEMP_QR, "")
                    For Variables_Globales.fila = 0 To UBound(vector_propiedades_GENERAL_MODELO_qr) Step 1
                        Debug.Print(vector_propiedades_GENERAL_MODELO_qr(fila, 0))
                        Me.C_VALORES_ESPECIALES.Items.Add(Me.vector_propiedades_GENERAL_MODELO_qr(fila, 0))
                    Next
                Case "Propiedad Personalizada Modelo"
                    Me.vector_propiedades_PERSONALIZADAS_MODELO_qr = getProperties(Me.SWMODEL_TEMP_QR, Me.CONF_REF_MODEL_QR)

                    For Variables_Globales.fila = 0 To UBound(vector_propiedades_PERSONALIZADAS_MODELO_qr) Step 1
                        Debug.Print(vector_propiedades_PERSONALIZADAS_MODELO_qr(fila, 0))
                        Me.C_VALORES_ESPECIALES.Items.Add(Me.vector_propiedades_PERSONALIZADAS_MODELO_qr(fila, 0))
                    Next
                Case "Valores Especiales"
                    Me.C_VALORES_ESPECIALES.Items.Add("Model Name")
                    Me.C_VALORES_ESPECIALES.Items.Add("Configuration Name")

            End Select

        Catch ex As Exception
        End Try
    End Sub


#End Region

End Class
