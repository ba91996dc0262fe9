' A Windows Forms dialog that moves files between a local folder tree and a remote tree and fills
' its name fields from the document open in SolidWorks. On load it copies saved connection
' settings into shared variables and text boxes, then reads the active document. Both TreeViews
' share one set of handlers, and each handler branches on the sender's Name, so renaming either
' control makes its branch stop running without any error. A left-button drag turns on drop for
' the other tree only. The drop handler calls download or upload, while the two buttons call
' downupload and then generar_qr.
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports System.Net.FtpClient
Imports SolidWorks.Interop.swconst

Partial Public Class F_Filebox_QR
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents r_pc_file As System.Windows.Forms.RadioButton
    Friend WithEvents R_Active_model As System.Windows.Forms.RadioButton
    Friend WithEvents B_save_settings As System.Windows.Forms.Button
    Friend WithEvents ContextMenu_ftp_local As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents C_CAMPOS As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents C_tipo_Archivo As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents T_nombre_en_ftp As System.Windows.Forms.TextBox
    Private WithEvents B_erase_nombre_ftp As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents T_new_ftp_folder As System.Windows.Forms.TextBox
    Private WithEvents B_delete_file_ftp As System.Windows.Forms.Button
    Friend WithEvents ContextMenu_ftp_remoto As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Menu_ftp_remoto_Download As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_ftp_remoto_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imprimirDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents dlImprimir As System.Windows.Forms.PrintDialog
    Friend WithEvents L_cuota_ftp_apli As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents B_copy As System.Windows.Forms.Button
    Private WithEvents B_borrar_url_qr As System.Windows.Forms.Button

    ''' <summary>
    ''' The order matters: the transfer buttons start disabled and the settings are loaded first,
    ''' and cargar_modelo runs last so it can still force local-file mode. Every failure in this
    ''' handler is swallowed without a message.
    ''' </summary>
    Private Sub F_Filebox_QR_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        txtEscalaPixel.Text = "4"
        b_download.Enabled = False
        b_upload.Enabled = False
        Try
            limpiar_cache()
        Catch ex As Exception
        End Try
        Try
            C_tipo_Archivo.Text = "SolidWorks"
        Catch ex As Exception
        End Try
        Try
        Catch ex As Exception
        End Try

        Try
            ' Reading settings has its own Try, so if it fails the text boxes below are still
            ' filled, using whatever values the shared variables already held.
            Try
                With My.Settings
                    DOMAIN_FPT = .Domain_ftp
                    host_FPT = .Host_ftp
                    USER_FPT = .user_ftp
                    pass_FPT = .Pass_ftp
                End With
            Catch ex As Exception
            End Try
            T_Domain_ftp.Text = DOMAIN_FPT
            T_host_ftp.Text = host_FPT
            T_user_ftp.Text = USER_FPT
            T_pass_ftp.Text = pass_FPT
        Catch ex As Exception
        End Try

        filesystem_local.HideSelection = False
        filesystem_remoto.HideSelection = False

        cargar_modelo()
    End Sub

    ''' <summary>
    ''' Takes the SolidWorks application from swapp2 and reads its active document. With no active
    ''' document it warns the user, checks r_pc_file and disables R_Active_model, so only local
    ''' files can be chosen. Nothing below runs for a missing model.
    ''' </summary>
    Public Sub cargar_modelo()

        Try
            swApp = swapp2
            swmodel = swApp.ActiveDoc
            If swmodel Is Nothing Then
                respuesta = swApp.SendMsgToUser2("No Existe ningún documento activo, solo podrá subir archivos desde el explorador", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                r_pc_file.Checked = True
                R_Active_model.Enabled = False
            End If
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try

        Try
            If swmodel IsNot Nothing Then
                ' modelo_inicial keeps the document that was active when the form opened, even if
                ' another document becomes active later.
                modelo_inicial = swmodel
                tipo_doc = swmodel.GetType

                Try
                    C_CAMPOS.SelectedItem = "Valores Especiales"
                    C_VALORES_ESPECIALES.SelectedItem = "Model Name"
                Catch ex As Exception

                End Try
                Try
                Catch ex As Exception
                End Try

                ' For a path such as C:\p\Bracket.SLDPRT, ruta_modelo_Actual becomes
                ' Bracket.SLDPRT, T_modelo_Actual shows Bracket and extension_modelo is .SLDPRT.
                swfilename = swmodel.GetPathName
                ruta_modelo_Actual = System.IO.Path.GetFileName(swmodel.GetPathName)
                T_modelo_Actual.Text = System.IO.Path.GetFileNameWithoutExtension(swmodel.GetPathName())
                extension_modelo = System.IO.Path.GetExtension(swmodel.GetPathName)
                Try
                    T_VALORES_ESPECIALES.Text = System.IO.Path.GetFileNameWithoutExtension(swmodel.GetPathName())
                    ' The model name is appended to the text already there, not put in its place,
                    ' so a second call for Bracket would leave BracketBracket.
                    T_nombre_en_ftp.Text = T_nombre_en_ftp.Text & T_VALORES_ESPECIALES.Text
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Splits the width between the two trees after reserving 50 pixels. For example, a filesystems
    ''' width of 650 gives (650 - 50) / 2 = 300 pixels for each tree. Fix truncates an odd
    ''' half-pixel before CInt.
    ''' </summary>
    Private Sub contenedor_Resize(sender As Object, e As System.EventArgs) Handles contenedor.Resize
        Try
            filesystems.Height = contenedor.Height - 20
            Dim unidosdcompo As Double
            unidosdcompo = (filesystems.Width - 50) / 2
            filesystem_local.Width = CInt(Fix(unidosdcompo))
            filesystem_remoto.Width = CInt(Fix(unidosdcompo))
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try
    End Sub

#Region "Drag and Drop"

    ''' <summary>
    ''' Fills the node that is about to expand by passing it to fs_local for the local tree or to
    ''' ftp for the remote tree.
    ''' </summary>
    Private Sub filesystem_BeforeExpand(sender As Object, e As System.Windows.Forms.TreeViewCancelEventArgs) Handles filesystem_local.BeforeExpand, filesystem_remoto.BeforeExpand
        Try
            Dim appTree As TreeView = CType(sender, TreeView)
            Select Case appTree.Name
                Case "filesystem_local"
                    fs_local.expandir(e.Node)
                Case "filesystem_remoto"
                    ftp.expandir(e.Node)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only a left-button drag starts a transfer. Drop is allowed only on the opposite tree, so a
    ''' node can never be dropped onto its own tree. The payload is SelectedNode, which
    ''' seleccionarItem set on mouse down.
    ''' </summary>
    Private Sub itemDrag(sender As Object, e As System.Windows.Forms.ItemDragEventArgs) Handles filesystem_local.ItemDrag, filesystem_remoto.ItemDrag
        Try

            If e.Button = Windows.Forms.MouseButtons.Left Then
                Dim appTree As TreeView = CType(sender, TreeView)
                Select Case appTree.Name
                    Case "filesystem_local"
                        filesystem_local.AllowDrop = False
                        filesystem_remoto.AllowDrop = True
                        ' DoDragDrop blocks until the node is dropped or the drag is cancelled.
                        DoDragDrop(filesystem_local.SelectedNode, DragDropEffects.Copy)
                    Case "filesystem_remoto"
                        filesystem_local.AllowDrop = True
                        filesystem_remoto.AllowDrop = False
                        DoDragDrop(filesystem_remoto.SelectedNode, DragDropEffects.Copy)
                    Case Else
                        filesystem_local.AllowDrop = False
                        filesystem_remoto.AllowDrop = False

                End Select

            End If

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the node under the pointer on a left-button press, so that itemDrag drags the node
    ''' the user actually grabbed.
    ''' </summary>
    Private Sub seleccionarItem(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles filesystem_local.MouseDown, filesystem_remoto.MouseDown

        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then

                Dim appTree As TreeView = CType(sender, TreeView)
                Dim selectedPoint As System.Drawing.Point = appTree.PointToClient(New Point(e.X, e.Y))
                ' MouseDown coordinates are already relative to the tree, so they go to GetNodeAt
                ' unchanged. Pressing on empty space sets SelectedNode to Nothing.
                Dim selectedNode As TreeNode = appTree.GetNodeAt(New Point(e.X, e.Y))
                appTree.SelectedNode = selectedNode
            End If

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try
    End Sub

    Private Sub dragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles filesystem_local.DragEnter, filesystem_remoto.DragEnter
        Try
            ' Accepts whatever effect the source offers, which is Copy from itemDrag. Only the
            ' AllowDrop flags decide which tree can receive the drop.
            e.Effect = e.AllowedEffect
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try
    End Sub

    Private Sub dragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles filesystem_local.DragOver, filesystem_remoto.DragOver
        Try
            ' Focus on the targeted TreeView
            Dim appTree As TreeView = CType(sender, TreeView)
            appTree.Focus()
            ' Drag coordinates are in screen space, so they must be converted before the hit test.
            ' The hovered node becomes SelectedNode, and dragDrop uses that node as the target.
            Dim selectedPoint As System.Drawing.Point = appTree.PointToClient(New Point(e.X, e.Y))
            Dim selectedNode As TreeNode = appTree.GetNodeAt(selectedPoint)
            If Not selectedNode Is Nothing Then
                appTree.SelectedNode = selectedNode
            End If
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try
    End Sub

    ''' <summary>
    ''' The tree that receives the drop sets the direction: a drop on the local tree means the node
    ''' came from the remote tree, so it is downloaded; a drop on the remote tree uploads it. The
    ''' dragged node is passed first and the target node second. Nothing happens if either node is
    ''' Nothing.
    ''' </summary>
    Private Sub dragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles filesystem_local.DragDrop, filesystem_remoto.DragDrop
        Try
            Dim appTree As TreeView = CType(sender, TreeView)

            'get dragged node
            Dim dragNode As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)

            ' Retrieve the target node from the TreeView
            Dim targetNode As TreeNode = appTree.SelectedNode
            If dragNode IsNot Nothing AndAlso targetNode IsNot Nothing Then
                Select Case appTree.Name
                    Case "filesystem_local"
                        download(dragNode, targetNode)
                    Case "filesystem_remoto"
                        upload(dragNode, targetNode)
                End Select

            End If
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try
        'Deshabilitar drop
        filesystem_local.AllowDrop = False
        filesystem_remoto.AllowDrop = False
    End Sub
#End Region

#Region "Upload Download"
    ''' <summary>
    ''' One handler serves both buttons and maps the button's Name to the string that downupload
    ''' expects.
    ''' </summary>
    Private Sub b_downupload(sender As Object, e As System.EventArgs) Handles b_upload.Click, b_download.Click
        Try
            Dim appbutton As Button = CType(sender, Button)
            Select Case appbutton.Name
                Case "b_upload"
                    downupload("upload")
                Case "b_download"
                    downupload("download")

            End Select
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try
        Try
            ' generar_qr runs after every click, even when the transfer has failed, and any error
            ' it raises is ignored.
            generar_qr()
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
