Partial Class F_Filebox_QR
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Filebox_QR))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.opForzarUTF = New System.Windows.Forms.CheckBox()
        Me.pColorQR = New System.Windows.Forms.Panel()
        Me.pColorFondo = New System.Windows.Forms.Panel()
        Me.btColorQR = New System.Windows.Forms.Button()
        Me.btColorFondo = New System.Windows.Forms.Button()
        Me.txtEscalaPixel = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lsNivelCorreccion = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.L_Estado = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTextoQR = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.T_modelo_Actual = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.B_borrar_url_qr = New System.Windows.Forms.Button()
        Me.B_copy = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.B_erase_nombre_ftp = New System.Windows.Forms.Button()
        Me.imgQR = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.T_nombre_en_ftp = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.C_tipo_Archivo = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.C_CAMPOS = New System.Windows.Forms.ComboBox()
        Me.B_AÑADIR_VALOR_ESPECIAL = New System.Windows.Forms.Button()
        Me.T_VALORES_ESPECIALES = New System.Windows.Forms.TextBox()
        Me.C_VALORES_ESPECIALES = New System.Windows.Forms.ComboBox()
        Me.B_act_modelo = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.r_pc_file = New System.Windows.Forms.RadioButton()
        Me.R_Active_model = New System.Windows.Forms.RadioButton()
        Me.btGuardarQR = New System.Windows.Forms.Button()
        Me.btImprimirQR = New System.Windows.Forms.Button()
        Me.B_upload_model = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.L_cuota_ftp_apli = New System.Windows.Forms.Label()
        Me.B_save_settings = New System.Windows.Forms.Button()
        Me.T_Domain_ftp = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.B_Conect_ftp = New System.Windows.Forms.Button()
        Me.Check_FTP_Appli = New System.Windows.Forms.CheckBox()
        Me.T_user_ftp = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.T_pass_ftp = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.T_host_ftp = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.GroupBox_FILE_EXPLORER = New System.Windows.Forms.GroupBox()
        Me.consola = New System.Windows.Forms.TextBox()
        Me.filesystems = New System.Windows.Forms.Panel()
        Me.B_delete_file_ftp = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.T_new_ftp_folder = New System.Windows.Forms.TextBox()
        Me.B_new_folder_ftp = New System.Windows.Forms.Button()
        Me.actualizar = New System.Windows.Forms.Button()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.b_upload = New System.Windows.Forms.Button()
        Me.t_path_ftp_REMOTO = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.b_download = New System.Windows.Forms.Button()
        Me.t_path_ftp_local = New System.Windows.Forms.TextBox()
        Me.GroupBox_FTP_FILE = New System.Windows.Forms.GroupBox()
        Me.filesystem_remoto = New System.Windows.Forms.TreeView()
        Me.GroupBox_LOCAL_FILE = New System.Windows.Forms.GroupBox()
        Me.filesystem_local = New System.Windows.Forms.TreeView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.contenedor = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenu_ftp_local = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_ftp_remoto = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Menu_ftp_remoto_Download = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_ftp_remoto_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.imprimirDoc = New System.Drawing.Printing.PrintDocument()
        Me.dlImprimir = New System.Windows.Forms.PrintDialog()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.imgQR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox_FILE_EXPLORER.SuspendLayout()
        Me.filesystems.SuspendLayout()
        Me.GroupBox_FTP_FILE.SuspendLayout()
        Me.GroupBox_LOCAL_FILE.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.contenedor.SuspendLayout()
        Me.ContextMenu_ftp_local.SuspendLayout()
        Me.ContextMenu_ftp_remoto.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(404, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 14)
        Me.Label4.TabIndex = 305
        Me.Label4.Text = "<<<"
        '
        'opForzarUTF
        '
        Me.opForzarUTF.AutoSize = True
        Me.opForzarUTF.Checked = True
        Me.opForzarUTF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opForzarUTF.Location = New System.Drawing.Point(156, 48)
        Me.opForzarUTF.Name = "opForzarUTF"
        Me.opForzarUTF.Size = New System.Drawing.Size(92, 18)
        Me.opForzarUTF.TabIndex = 35
        Me.opForzarUTF.Text = "Forzar UTF-8"
        Me.opForzarUTF.UseVisualStyleBackColor = True
        '
        'pColorQR
        '
        Me.pColorQR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pColorQR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pColorQR.Location = New System.Drawing.Point(375, 47)
        Me.pColorQR.Name = "pColorQR"
        Me.pColorQR.Size = New System.Drawing.Size(75, 20)
        Me.pColorQR.TabIndex = 34
        '
        'pColorFondo
        '
        Me.pColorFondo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pColorFondo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pColorFondo.Location = New System.Drawing.Point(375, 20)
        Me.pColorFondo.Name = "pColorFondo"
        Me.pColorFondo.Size = New System.Drawing.Size(75, 20)
        Me.pColorFondo.TabIndex = 33
        '
        'btColorQR
        '
        Me.btColorQR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btColorQR.BackColor = System.Drawing.Color.White
        Me.btColorQR.Location = New System.Drawing.Point(294, 44)
        Me.btColorQR.Name = "btColorQR"
        Me.btColorQR.Size = New System.Drawing.Size(75, 23)
        Me.btColorQR.TabIndex = 32
        Me.btColorQR.Text = "Color QR"
        Me.btColorQR.UseVisualStyleBackColor = False
        '
        'btColorFondo
        '
        Me.btColorFondo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btColorFondo.BackColor = System.Drawing.Color.White
        Me.btColorFondo.Location = New System.Drawing.Point(294, 18)
        Me.btColorFondo.Name = "btColorFondo"
        Me.btColorFondo.Size = New System.Drawing.Size(75, 23)
        Me.btColorFondo.TabIndex = 31
        Me.btColorFondo.Text = "Color fondo"
        Me.btColorFondo.UseVisualStyleBackColor = False
        '
        'txtEscalaPixel
        '
        Me.txtEscalaPixel.Location = New System.Drawing.Point(113, 46)
        Me.txtEscalaPixel.Mask = "99"
        Me.txtEscalaPixel.Name = "txtEscalaPixel"
        Me.txtEscalaPixel.Size = New System.Drawing.Size(25, 22)
        Me.txtEscalaPixel.TabIndex = 30
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 14)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Escala del pixel"
        '
        'lsNivelCorreccion
        '
        Me.lsNivelCorreccion.BackColor = System.Drawing.Color.White
        Me.lsNivelCorreccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lsNivelCorreccion.FormattingEnabled = True
        Me.lsNivelCorreccion.Items.AddRange(New Object() {"Bajo (7%)", "Medio (15%)", "Alto (25%)", "Muy alto (30%)"})
        Me.lsNivelCorreccion.Location = New System.Drawing.Point(113, 19)
        Me.lsNivelCorreccion.Name = "lsNivelCorreccion"
        Me.lsNivelCorreccion.Size = New System.Drawing.Size(121, 22)
        Me.lsNivelCorreccion.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 14)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Nivel de corrección"
        '
        'L_Estado
        '
        Me.L_Estado.AutoSize = True
        Me.L_Estado.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.L_Estado.ForeColor = System.Drawing.Color.Red
        Me.L_Estado.Location = New System.Drawing.Point(360, 95)
        Me.L_Estado.Name = "L_Estado"
        Me.L_Estado.Size = New System.Drawing.Size(76, 13)
        Me.L_Estado.TabIndex = 298
        Me.L_Estado.Text = "Not connected"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(319, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 297
        Me.Label5.Text = "State:"
        Me.ToolTip1.SetToolTip(Me.Label5, "State FTP Connection")
        '
        'txtTextoQR
        '
        Me.txtTextoQR.Enabled = False
        Me.txtTextoQR.Location = New System.Drawing.Point(8, 212)
        Me.txtTextoQR.Multiline = True
        Me.txtTextoQR.Name = "txtTextoQR"
        Me.txtTextoQR.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTextoQR.Size = New System.Drawing.Size(373, 69)
        Me.txtTextoQR.TabIndex = 300
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label53.Location = New System.Drawing.Point(9, 195)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(53, 14)
        Me.Label53.TabIndex = 301
        Me.Label53.Text = "Texto Qr:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(11, 137)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 14)
        Me.Label3.TabIndex = 299
        Me.Label3.Text = "Modelo Actual"
        '
        'T_modelo_Actual
        '
        Me.T_modelo_Actual.Enabled = False
        Me.T_modelo_Actual.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_modelo_Actual.Location = New System.Drawing.Point(97, 133)
        Me.T_modelo_Actual.Name = "T_modelo_Actual"
        Me.T_modelo_Actual.Size = New System.Drawing.Size(284, 22)
        Me.T_modelo_Actual.TabIndex = 297
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.opForzarUTF)
        Me.GroupBox1.Controls.Add(Me.pColorQR)
        Me.GroupBox1.Controls.Add(Me.pColorFondo)
        Me.GroupBox1.Controls.Add(Me.btColorQR)
        Me.GroupBox1.Controls.Add(Me.btColorFondo)
        Me.GroupBox1.Controls.Add(Me.txtEscalaPixel)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lsNivelCorreccion)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(920, 76)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(404, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 14)
        Me.Label8.TabIndex = 306
        Me.Label8.Text = ">>>"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox_FILE_EXPLORER)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(926, 883)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "FTP Connection"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.B_borrar_url_qr)
        Me.GroupBox2.Controls.Add(Me.B_copy)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.B_erase_nombre_ftp)
        Me.GroupBox2.Controls.Add(Me.imgQR)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.T_nombre_en_ftp)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.C_tipo_Archivo)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.C_CAMPOS)
        Me.GroupBox2.Controls.Add(Me.B_AÑADIR_VALOR_ESPECIAL)
        Me.GroupBox2.Controls.Add(Me.T_VALORES_ESPECIALES)
        Me.GroupBox2.Controls.Add(Me.C_VALORES_ESPECIALES)
        Me.GroupBox2.Controls.Add(Me.txtTextoQR)
        Me.GroupBox2.Controls.Add(Me.Label53)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.B_act_modelo)
        Me.GroupBox2.Controls.Add(Me.T_modelo_Actual)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.MinimumSize = New System.Drawing.Size(800, 150)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(920, 293)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        '
        'B_borrar_url_qr
        '
        Me.B_borrar_url_qr.BackColor = System.Drawing.Color.White
        Me.B_borrar_url_qr.Image = CType(resources.GetObject("B_borrar_url_qr.Image"), System.Drawing.Image)
        Me.B_borrar_url_qr.Location = New System.Drawing.Point(388, 252)
        Me.B_borrar_url_qr.Name = "B_borrar_url_qr"
        Me.B_borrar_url_qr.Size = New System.Drawing.Size(40, 36)
        Me.B_borrar_url_qr.TabIndex = 321
        Me.ToolTip1.SetToolTip(Me.B_borrar_url_qr, "url text")
        Me.B_borrar_url_qr.UseVisualStyleBackColor = False
        '
        'B_copy
        '
        Me.B_copy.BackColor = System.Drawing.Color.White
        Me.B_copy.Image = CType(resources.GetObject("B_copy.Image"), System.Drawing.Image)
        Me.B_copy.Location = New System.Drawing.Point(388, 212)
        Me.B_copy.Margin = New System.Windows.Forms.Padding(2)
        Me.B_copy.Name = "B_copy"
        Me.B_copy.Size = New System.Drawing.Size(40, 36)
        Me.B_copy.TabIndex = 322
        Me.B_copy.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.B_copy, "Copy url text")
        Me.B_copy.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label15.Location = New System.Drawing.Point(94, 193)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(258, 14)
        Me.Label15.TabIndex = 321
        Me.Label15.Text = "(Sin espacios ni carácteres no válidos, ""/"", ""-"")"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(790, 214)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 14)
        Me.Label14.TabIndex = 320
        Me.Label14.Text = "QR Image"
        '
        'B_erase_nombre_ftp
        '
        Me.B_erase_nombre_ftp.BackColor = System.Drawing.Color.White
        Me.B_erase_nombre_ftp.Image = CType(resources.GetObject("B_erase_nombre_ftp.Image"), System.Drawing.Image)
        Me.B_erase_nombre_ftp.Location = New System.Drawing.Point(387, 165)
        Me.B_erase_nombre_ftp.Name = "B_erase_nombre_ftp"
        Me.B_erase_nombre_ftp.Size = New System.Drawing.Size(25, 26)
        Me.B_erase_nombre_ftp.TabIndex = 319
        Me.ToolTip1.SetToolTip(Me.B_erase_nombre_ftp, "Delete ftp filename ")
        Me.B_erase_nombre_ftp.UseVisualStyleBackColor = False
        '
        'imgQR
        '
        Me.imgQR.BackColor = System.Drawing.Color.White
        Me.imgQR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgQR.Location = New System.Drawing.Point(716, 12)
        Me.imgQR.MaximumSize = New System.Drawing.Size(195, 195)
        Me.imgQR.MinimumSize = New System.Drawing.Size(195, 195)
        Me.imgQR.Name = "imgQR"
        Me.imgQR.Size = New System.Drawing.Size(195, 195)
        Me.imgQR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgQR.TabIndex = 16
        Me.imgQR.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label12.Location = New System.Drawing.Point(8, 169)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 14)
        Me.Label12.TabIndex = 318
        Me.Label12.Text = "Nombre en FTP"
        '
        'T_nombre_en_ftp
        '
        Me.T_nombre_en_ftp.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_nombre_en_ftp.Location = New System.Drawing.Point(97, 165)
        Me.T_nombre_en_ftp.Name = "T_nombre_en_ftp"
        Me.T_nombre_en_ftp.Size = New System.Drawing.Size(284, 22)
        Me.T_nombre_en_ftp.TabIndex = 317
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(455, 135)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(162, 14)
        Me.Label11.TabIndex = 316
        Me.Label11.Text = "Formato  Salida del Modelo:"
        '
        'C_tipo_Archivo
        '
        Me.C_tipo_Archivo.BackColor = System.Drawing.Color.White
        Me.C_tipo_Archivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_tipo_Archivo.FormattingEnabled = True
        Me.C_tipo_Archivo.Items.AddRange(New Object() {"SolidWorks", "Pdf", "Pdf 3D", "Edrawings", "Imagen", "Html"})
        Me.C_tipo_Archivo.Location = New System.Drawing.Point(455, 157)
        Me.C_tipo_Archivo.Name = "C_tipo_Archivo"
        Me.C_tipo_Archivo.Size = New System.Drawing.Size(229, 22)
        Me.C_tipo_Archivo.TabIndex = 315
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(455, 185)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(121, 14)
        Me.Label10.TabIndex = 314
        Me.Label10.Text = "Campos Adicionales:"
        '
        'C_CAMPOS
        '
        Me.C_CAMPOS.BackColor = System.Drawing.Color.White
        Me.C_CAMPOS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_CAMPOS.FormattingEnabled = True
        Me.C_CAMPOS.Items.AddRange(New Object() {"Propiedad General Modelo", "Propiedad Personalizada Modelo", "Valores Especiales"})
        Me.C_CAMPOS.Location = New System.Drawing.Point(455, 205)
        Me.C_CAMPOS.Name = "C_CAMPOS"
        Me.C_CAMPOS.Size = New System.Drawing.Size(232, 22)
        Me.C_CAMPOS.TabIndex = 313
        '
        'B_AÑADIR_VALOR_ESPECIAL
        '
        Me.B_AÑADIR_VALOR_ESPECIAL.BackColor = System.Drawing.Color.White
        Me.B_AÑADIR_VALOR_ESPECIAL.Image = CType(resources.GetObject("B_AÑADIR_VALOR_ESPECIAL.Image"), System.Drawing.Image)
        Me.B_AÑADIR_VALOR_ESPECIAL.Location = New System.Drawing.Point(692, 260)
        Me.B_AÑADIR_VALOR_ESPECIAL.Name = "B_AÑADIR_VALOR_ESPECIAL"
        Me.B_AÑADIR_VALOR_ESPECIAL.Size = New System.Drawing.Size(25, 26)
        Me.B_AÑADIR_VALOR_ESPECIAL.TabIndex = 308
        Me.B_AÑADIR_VALOR_ESPECIAL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.B_AÑADIR_VALOR_ESPECIAL.UseVisualStyleBackColor = False
        '
        'T_VALORES_ESPECIALES
        '
        Me.T_VALORES_ESPECIALES.Enabled = False
        Me.T_VALORES_ESPECIALES.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_VALORES_ESPECIALES.Location = New System.Drawing.Point(455, 264)
        Me.T_VALORES_ESPECIALES.Name = "T_VALORES_ESPECIALES"
        Me.T_VALORES_ESPECIALES.Size = New System.Drawing.Size(232, 22)
        Me.T_VALORES_ESPECIALES.TabIndex = 307
        '
        'C_VALORES_ESPECIALES
        '
        Me.C_VALORES_ESPECIALES.BackColor = System.Drawing.Color.White
        Me.C_VALORES_ESPECIALES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_VALORES_ESPECIALES.FormattingEnabled = True
        Me.C_VALORES_ESPECIALES.Location = New System.Drawing.Point(455, 234)
        Me.C_VALORES_ESPECIALES.Name = "C_VALORES_ESPECIALES"
        Me.C_VALORES_ESPECIALES.Size = New System.Drawing.Size(232, 22)
        Me.C_VALORES_ESPECIALES.TabIndex = 305
        '
        'B_act_modelo
        '
        Me.B_act_modelo.BackColor = System.Drawing.Color.White
        Me.B_act_modelo.Image = CType(resources.GetObject("B_act_modelo.Image"), System.Drawing.Image)
        Me.B_act_modelo.Location = New System.Drawing.Point(389, 133)
        Me.B_act_modelo.Name = "B_act_modelo"
        Me.B_act_modelo.Size = New System.Drawing.Size(25, 26)
        Me.B_act_modelo.TabIndex = 298
        Me.ToolTip1.SetToolTip(Me.B_act_modelo, "Refresh Model")
        Me.B_act_modelo.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Controls.Add(Me.btGuardarQR)
        Me.Panel2.Controls.Add(Me.btImprimirQR)
        Me.Panel2.Controls.Add(Me.B_upload_model)
        Me.Panel2.Location = New System.Drawing.Point(456, 13)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(254, 114)
        Me.Panel2.TabIndex = 293
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.r_pc_file)
        Me.GroupBox4.Controls.Add(Me.R_Active_model)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 11)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(226, 44)
        Me.GroupBox4.TabIndex = 313
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Upload"
        '
        'r_pc_file
        '
        Me.r_pc_file.AutoSize = True
        Me.r_pc_file.Location = New System.Drawing.Point(158, 18)
        Me.r_pc_file.Name = "r_pc_file"
        Me.r_pc_file.Size = New System.Drawing.Size(60, 18)
        Me.r_pc_file.TabIndex = 310
        Me.r_pc_file.Text = "Pc File"
        Me.r_pc_file.UseVisualStyleBackColor = True
        '
        'R_Active_model
        '
        Me.R_Active_model.AutoSize = True
        Me.R_Active_model.Checked = True
        Me.R_Active_model.Location = New System.Drawing.Point(8, 18)
        Me.R_Active_model.Name = "R_Active_model"
        Me.R_Active_model.Size = New System.Drawing.Size(94, 18)
        Me.R_Active_model.TabIndex = 309
        Me.R_Active_model.TabStop = True
        Me.R_Active_model.Text = "Active Model"
        Me.R_Active_model.UseVisualStyleBackColor = True
        '
        'btGuardarQR
        '
        Me.btGuardarQR.BackColor = System.Drawing.Color.White
        Me.btGuardarQR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btGuardarQR.Image = CType(resources.GetObject("btGuardarQR.Image"), System.Drawing.Image)
        Me.btGuardarQR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGuardarQR.Location = New System.Drawing.Point(127, 68)
        Me.btGuardarQR.Name = "btGuardarQR"
        Me.btGuardarQR.Size = New System.Drawing.Size(54, 37)
        Me.btGuardarQR.TabIndex = 296
        Me.btGuardarQR.Text = "QR"
        Me.btGuardarQR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btGuardarQR, "Save QR")
        Me.btGuardarQR.UseVisualStyleBackColor = False
        '
        'btImprimirQR
        '
        Me.btImprimirQR.BackColor = System.Drawing.Color.White
        Me.btImprimirQR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btImprimirQR.Image = CType(resources.GetObject("btImprimirQR.Image"), System.Drawing.Image)
        Me.btImprimirQR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btImprimirQR.Location = New System.Drawing.Point(182, 68)
        Me.btImprimirQR.Name = "btImprimirQR"
        Me.btImprimirQR.Size = New System.Drawing.Size(54, 37)
        Me.btImprimirQR.TabIndex = 295
        Me.btImprimirQR.Text = "QR"
        Me.btImprimirQR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btImprimirQR, "Print QR")
        Me.btImprimirQR.UseVisualStyleBackColor = False
        '
        'B_upload_model
        '
        Me.B_upload_model.BackColor = System.Drawing.Color.White
        Me.B_upload_model.Image = CType(resources.GetObject("B_upload_model.Image"), System.Drawing.Image)
        Me.B_upload_model.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_upload_model.Location = New System.Drawing.Point(6, 68)
        Me.B_upload_model.Name = "B_upload_model"
        Me.B_upload_model.Size = New System.Drawing.Size(119, 37)
        Me.B_upload_model.TabIndex = 304
        Me.B_upload_model.Text = "Upload Model"
        Me.B_upload_model.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.B_upload_model, "Upload Active Model")
        Me.B_upload_model.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.L_cuota_ftp_apli)
        Me.Panel1.Controls.Add(Me.B_save_settings)
        Me.Panel1.Controls.Add(Me.T_Domain_ftp)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.L_Estado)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.B_Conect_ftp)
        Me.Panel1.Controls.Add(Me.Check_FTP_Appli)
        Me.Panel1.Controls.Add(Me.T_user_ftp)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.T_pass_ftp)
        Me.Panel1.Controls.Add(Me.Label60)
        Me.Panel1.Controls.Add(Me.T_host_ftp)
        Me.Panel1.Controls.Add(Me.Label59)
        Me.Panel1.Location = New System.Drawing.Point(6, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(444, 114)
        Me.Panel1.TabIndex = 292
        '
        'L_cuota_ftp_apli
        '
        Me.L_cuota_ftp_apli.AutoSize = True
        Me.L_cuota_ftp_apli.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.L_cuota_ftp_apli.ForeColor = System.Drawing.Color.Black
        Me.L_cuota_ftp_apli.Location = New System.Drawing.Point(129, 95)
        Me.L_cuota_ftp_apli.Name = "L_cuota_ftp_apli"
        Me.L_cuota_ftp_apli.Size = New System.Drawing.Size(62, 13)
        Me.L_cuota_ftp_apli.TabIndex = 302
        Me.L_cuota_ftp_apli.Text = "Cuota libre:"
        Me.L_cuota_ftp_apli.Visible = False
        '
        'B_save_settings
        '
        Me.B_save_settings.BackColor = System.Drawing.Color.White
        Me.B_save_settings.Image = CType(resources.GetObject("B_save_settings.Image"), System.Drawing.Image)
        Me.B_save_settings.Location = New System.Drawing.Point(386, 4)
        Me.B_save_settings.Margin = New System.Windows.Forms.Padding(2)
        Me.B_save_settings.Name = "B_save_settings"
        Me.B_save_settings.Size = New System.Drawing.Size(40, 36)
        Me.B_save_settings.TabIndex = 301
        Me.B_save_settings.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.B_save_settings, "Save Data Connection")
        Me.B_save_settings.UseVisualStyleBackColor = False
        '
        'T_Domain_ftp
        '
        Me.T_Domain_ftp.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Domain_ftp.Location = New System.Drawing.Point(76, 62)
        Me.T_Domain_ftp.Name = "T_Domain_ftp"
        Me.T_Domain_ftp.Size = New System.Drawing.Size(300, 22)
        Me.T_Domain_ftp.TabIndex = 299
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(22, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 14)
        Me.Label9.TabIndex = 300
        Me.Label9.Text = "Domain"
        '
        'B_Conect_ftp
        '
        Me.B_Conect_ftp.BackColor = System.Drawing.Color.White
        Me.B_Conect_ftp.Image = CType(resources.GetObject("B_Conect_ftp.Image"), System.Drawing.Image)
        Me.B_Conect_ftp.Location = New System.Drawing.Point(386, 49)
        Me.B_Conect_ftp.Margin = New System.Windows.Forms.Padding(2)
        Me.B_Conect_ftp.Name = "B_Conect_ftp"
        Me.B_Conect_ftp.Size = New System.Drawing.Size(40, 36)
        Me.B_Conect_ftp.TabIndex = 284
        Me.B_Conect_ftp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.B_Conect_ftp, "Connect Ftp")
        Me.B_Conect_ftp.UseVisualStyleBackColor = False
        '
        'Check_FTP_Appli
        '
        Me.Check_FTP_Appli.AutoSize = True
        Me.Check_FTP_Appli.Location = New System.Drawing.Point(5, 95)
        Me.Check_FTP_Appli.Name = "Check_FTP_Appli"
        Me.Check_FTP_Appli.Size = New System.Drawing.Size(119, 18)
        Me.Check_FTP_Appli.TabIndex = 291
        Me.Check_FTP_Appli.Text = "Free FTP ZalvaRa"
        Me.ToolTip1.SetToolTip(Me.Check_FTP_Appli, "Connect To ZalvaRa Free FTP")
        Me.Check_FTP_Appli.UseVisualStyleBackColor = True
        '
        'T_user_ftp
        '
        Me.T_user_ftp.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_user_ftp.Location = New System.Drawing.Point(76, 31)
        Me.T_user_ftp.Name = "T_user_ftp"
        Me.T_user_ftp.Size = New System.Drawing.Size(123, 22)
        Me.T_user_ftp.TabIndex = 285
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(204, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 14)
        Me.Label2.TabIndex = 290
        Me.Label2.Text = "Password"
        '
        'T_pass_ftp
        '
        Me.T_pass_ftp.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_pass_ftp.Location = New System.Drawing.Point(261, 31)
        Me.T_pass_ftp.Name = "T_pass_ftp"
        Me.T_pass_ftp.Size = New System.Drawing.Size(114, 22)
        Me.T_pass_ftp.TabIndex = 286
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(40, 39)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(30, 14)
        Me.Label60.TabIndex = 289
        Me.Label60.Text = "User"
        '
        'T_host_ftp
        '
        Me.T_host_ftp.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_host_ftp.Location = New System.Drawing.Point(76, 5)
        Me.T_host_ftp.Name = "T_host_ftp"
        Me.T_host_ftp.Size = New System.Drawing.Size(299, 22)
        Me.T_host_ftp.TabIndex = 287
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(3, 11)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(63, 14)
        Me.Label59.TabIndex = 288
        Me.Label59.Text = "Host Name"
        '
        'GroupBox_FILE_EXPLORER
        '
        Me.GroupBox_FILE_EXPLORER.Controls.Add(Me.consola)
        Me.GroupBox_FILE_EXPLORER.Controls.Add(Me.filesystems)
        Me.GroupBox_FILE_EXPLORER.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox_FILE_EXPLORER.Location = New System.Drawing.Point(3, 300)
        Me.GroupBox_FILE_EXPLORER.MinimumSize = New System.Drawing.Size(880, 450)
        Me.GroupBox_FILE_EXPLORER.Name = "GroupBox_FILE_EXPLORER"
        Me.GroupBox_FILE_EXPLORER.Size = New System.Drawing.Size(920, 580)
        Me.GroupBox_FILE_EXPLORER.TabIndex = 8
        Me.GroupBox_FILE_EXPLORER.TabStop = False
        Me.GroupBox_FILE_EXPLORER.Text = "FILE EXPLORER"
        '
        'consola
        '
        Me.consola.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.consola.Location = New System.Drawing.Point(3, 554)
        Me.consola.MinimumSize = New System.Drawing.Size(878, 23)
        Me.consola.Multiline = True
        Me.consola.Name = "consola"
        Me.consola.Size = New System.Drawing.Size(914, 23)
        Me.consola.TabIndex = 7
        '
        'filesystems
        '
        Me.filesystems.Controls.Add(Me.B_delete_file_ftp)
        Me.filesystems.Controls.Add(Me.Label13)
        Me.filesystems.Controls.Add(Me.T_new_ftp_folder)
        Me.filesystems.Controls.Add(Me.Label8)
        Me.filesystems.Controls.Add(Me.Label4)
        Me.filesystems.Controls.Add(Me.B_new_folder_ftp)
        Me.filesystems.Controls.Add(Me.actualizar)
        Me.filesystems.Controls.Add(Me.Label61)
        Me.filesystems.Controls.Add(Me.b_upload)
        Me.filesystems.Controls.Add(Me.t_path_ftp_REMOTO)
        Me.filesystems.Controls.Add(Me.Label1)
        Me.filesystems.Controls.Add(Me.b_download)
        Me.filesystems.Controls.Add(Me.t_path_ftp_local)
        Me.filesystems.Controls.Add(Me.GroupBox_FTP_FILE)
        Me.filesystems.Controls.Add(Me.GroupBox_LOCAL_FILE)
        Me.filesystems.Location = New System.Drawing.Point(3, 19)
        Me.filesystems.MinimumSize = New System.Drawing.Size(737, 400)
        Me.filesystems.Name = "filesystems"
        Me.filesystems.Size = New System.Drawing.Size(879, 529)
        Me.filesystems.TabIndex = 5
        '
        'B_delete_file_ftp
        '
        Me.B_delete_file_ftp.BackColor = System.Drawing.Color.White
        Me.B_delete_file_ftp.Image = CType(resources.GetObject("B_delete_file_ftp.Image"), System.Drawing.Image)
        Me.B_delete_file_ftp.Location = New System.Drawing.Point(430, 197)
        Me.B_delete_file_ftp.Name = "B_delete_file_ftp"
        Me.B_delete_file_ftp.Size = New System.Drawing.Size(37, 38)
        Me.B_delete_file_ftp.TabIndex = 320
        Me.ToolTip1.SetToolTip(Me.B_delete_file_ftp, "Delete")
        Me.B_delete_file_ftp.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(481, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 14)
        Me.Label13.TabIndex = 319
        Me.Label13.Text = "New FTP Folder:"
        '
        'T_new_ftp_folder
        '
        Me.T_new_ftp_folder.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_new_ftp_folder.Location = New System.Drawing.Point(577, 7)
        Me.T_new_ftp_folder.Name = "T_new_ftp_folder"
        Me.T_new_ftp_folder.Size = New System.Drawing.Size(255, 22)
        Me.T_new_ftp_folder.TabIndex = 318
        '
        'B_new_folder_ftp
        '
        Me.B_new_folder_ftp.BackColor = System.Drawing.Color.White
        Me.B_new_folder_ftp.Image = CType(resources.GetObject("B_new_folder_ftp.Image"), System.Drawing.Image)
        Me.B_new_folder_ftp.Location = New System.Drawing.Point(838, 3)
        Me.B_new_folder_ftp.Name = "B_new_folder_ftp"
        Me.B_new_folder_ftp.Size = New System.Drawing.Size(26, 28)
        Me.B_new_folder_ftp.TabIndex = 287
        Me.ToolTip1.SetToolTip(Me.B_new_folder_ftp, "New FTP Folder")
        Me.B_new_folder_ftp.UseVisualStyleBackColor = False
        '
        'actualizar
        '
        Me.actualizar.AllowDrop = True
        Me.actualizar.BackColor = System.Drawing.Color.White
        Me.actualizar.Image = CType(resources.GetObject("actualizar.Image"), System.Drawing.Image)
        Me.actualizar.Location = New System.Drawing.Point(430, 153)
        Me.actualizar.Name = "actualizar"
        Me.actualizar.Size = New System.Drawing.Size(37, 38)
        Me.actualizar.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.actualizar, "Refresh FTP TreeView")
        Me.actualizar.UseVisualStyleBackColor = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(468, 507)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(67, 14)
        Me.Label61.TabIndex = 285
        Me.Label61.Text = "Ftp Location"
        '
        'b_upload
        '
        Me.b_upload.BackColor = System.Drawing.Color.White
        Me.b_upload.Image = CType(resources.GetObject("b_upload.Image"), System.Drawing.Image)
        Me.b_upload.Location = New System.Drawing.Point(430, 110)
        Me.b_upload.Name = "b_upload"
        Me.b_upload.Size = New System.Drawing.Size(37, 38)
        Me.b_upload.TabIndex = 4
        Me.b_upload.Text = ">"
        Me.ToolTip1.SetToolTip(Me.b_upload, "Upload to FTP")
        Me.b_upload.UseVisualStyleBackColor = False
        '
        't_path_ftp_REMOTO
        '
        Me.t_path_ftp_REMOTO.Enabled = False
        Me.t_path_ftp_REMOTO.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_path_ftp_REMOTO.Location = New System.Drawing.Point(554, 501)
        Me.t_path_ftp_REMOTO.Name = "t_path_ftp_REMOTO"
        Me.t_path_ftp_REMOTO.Size = New System.Drawing.Size(313, 22)
        Me.t_path_ftp_REMOTO.TabIndex = 284
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 508)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 14)
        Me.Label1.TabIndex = 286
        Me.Label1.Text = "Local Location"
        '
        'b_download
        '
        Me.b_download.BackColor = System.Drawing.Color.White
        Me.b_download.Image = CType(resources.GetObject("b_download.Image"), System.Drawing.Image)
        Me.b_download.Location = New System.Drawing.Point(430, 66)
        Me.b_download.Name = "b_download"
        Me.b_download.Size = New System.Drawing.Size(37, 38)
        Me.b_download.TabIndex = 3
        Me.b_download.Text = "<"
        Me.ToolTip1.SetToolTip(Me.b_download, "Download from FTP")
        Me.b_download.UseVisualStyleBackColor = False
        '
        't_path_ftp_local
        '
        Me.t_path_ftp_local.Enabled = False
        Me.t_path_ftp_local.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_path_ftp_local.Location = New System.Drawing.Point(90, 504)
        Me.t_path_ftp_local.Name = "t_path_ftp_local"
        Me.t_path_ftp_local.Size = New System.Drawing.Size(308, 22)
        Me.t_path_ftp_local.TabIndex = 283
        '
        'GroupBox_FTP_FILE
        '
        Me.GroupBox_FTP_FILE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_FTP_FILE.Controls.Add(Me.filesystem_remoto)
        Me.GroupBox_FTP_FILE.Location = New System.Drawing.Point(468, 34)
        Me.GroupBox_FTP_FILE.Name = "GroupBox_FTP_FILE"
        Me.GroupBox_FTP_FILE.Size = New System.Drawing.Size(399, 461)
        Me.GroupBox_FTP_FILE.TabIndex = 10
        Me.GroupBox_FTP_FILE.TabStop = False
        Me.GroupBox_FTP_FILE.Text = "Ftp Files"
        '
        'filesystem_remoto
        '
        Me.filesystem_remoto.AllowDrop = True
        Me.filesystem_remoto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.filesystem_remoto.Location = New System.Drawing.Point(3, 18)
        Me.filesystem_remoto.Name = "filesystem_remoto"
        Me.filesystem_remoto.Size = New System.Drawing.Size(393, 440)
        Me.filesystem_remoto.TabIndex = 8
        '
        'GroupBox_LOCAL_FILE
        '
        Me.GroupBox_LOCAL_FILE.Controls.Add(Me.filesystem_local)
        Me.GroupBox_LOCAL_FILE.Location = New System.Drawing.Point(5, 34)
        Me.GroupBox_LOCAL_FILE.Name = "GroupBox_LOCAL_FILE"
        Me.GroupBox_LOCAL_FILE.Size = New System.Drawing.Size(399, 461)
        Me.GroupBox_LOCAL_FILE.TabIndex = 9
        Me.GroupBox_LOCAL_FILE.TabStop = False
        Me.GroupBox_LOCAL_FILE.Text = "Local Files"
        '
        'filesystem_local
        '
        Me.filesystem_local.AllowDrop = True
        Me.filesystem_local.Dock = System.Windows.Forms.DockStyle.Fill
        Me.filesystem_local.Location = New System.Drawing.Point(3, 18)
        Me.filesystem_local.Name = "filesystem_local"
        Me.filesystem_local.Size = New System.Drawing.Size(393, 440)
        Me.filesystem_local.TabIndex = 6
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(934, 910)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(926, 883)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "QR Configuration"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'contenedor
        '
        Me.contenedor.BackColor = System.Drawing.Color.White
        Me.contenedor.Controls.Add(Me.TabControl1)
        Me.contenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contenedor.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.contenedor.Location = New System.Drawing.Point(0, 0)
        Me.contenedor.Name = "contenedor"
        Me.contenedor.Size = New System.Drawing.Size(934, 910)
        Me.contenedor.TabIndex = 6
        '
        'ContextMenu_ftp_local
        '
        Me.ContextMenu_ftp_local.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenu_ftp_local.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem})
        Me.ContextMenu_ftp_local.Name = "ContextMenu_ftp"
        Me.ContextMenu_ftp_local.Size = New System.Drawing.Size(113, 26)
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.OpenToolStripMenuItem.Text = "Upload"
        '
        'ContextMenu_ftp_remoto
        '
        Me.ContextMenu_ftp_remoto.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenu_ftp_remoto.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_ftp_remoto_Download, Me.Menu_ftp_remoto_Delete})
        Me.ContextMenu_ftp_remoto.Name = "ContextMenu_ftp"
        Me.ContextMenu_ftp_remoto.Size = New System.Drawing.Size(129, 48)
        '
        'Menu_ftp_remoto_Download
        '
        Me.Menu_ftp_remoto_Download.Name = "Menu_ftp_remoto_Download"
        Me.Menu_ftp_remoto_Download.Size = New System.Drawing.Size(128, 22)
        Me.Menu_ftp_remoto_Download.Text = "Download"
        '
        'Menu_ftp_remoto_Delete
        '
        Me.Menu_ftp_remoto_Delete.Name = "Menu_ftp_remoto_Delete"
        Me.Menu_ftp_remoto_Delete.Size = New System.Drawing.Size(128, 22)
        Me.Menu_ftp_remoto_Delete.Text = "Delete"
        '
        'dlImprimir
        '
        Me.dlImprimir.UseEXDialog = True
        '
        'F_Filebox_QR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 910)
        Me.Controls.Add(Me.contenedor)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(950, 948)
        Me.MinimumSize = New System.Drawing.Size(950, 948)
        Me.Name = "F_Filebox_QR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filebox QR"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.imgQR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox_FILE_EXPLORER.ResumeLayout(False)
        Me.GroupBox_FILE_EXPLORER.PerformLayout()
        Me.filesystems.ResumeLayout(False)
        Me.filesystems.PerformLayout()
        Me.GroupBox_FTP_FILE.ResumeLayout(False)
        Me.GroupBox_LOCAL_FILE.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.contenedor.ResumeLayout(False)
        Me.ContextMenu_ftp_local.ResumeLayout(False)
        Me.ContextMenu_ftp_remoto.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pColorQR As System.Windows.Forms.Panel
    Friend WithEvents pColorFondo As System.Windows.Forms.Panel
    Friend WithEvents btColorQR As System.Windows.Forms.Button
    Friend WithEvents btColorFondo As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents T_modelo_Actual As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents B_act_modelo As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btGuardarQR As System.Windows.Forms.Button
    Friend WithEvents btImprimirQR As System.Windows.Forms.Button
    Friend WithEvents B_upload_model As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents B_Conect_ftp As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_FILE_EXPLORER As System.Windows.Forms.GroupBox
    Friend WithEvents filesystems As System.Windows.Forms.Panel
    Friend WithEvents B_new_folder_ftp As System.Windows.Forms.Button
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents b_upload As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_FTP_FILE As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_LOCAL_FILE As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents B_AÑADIR_VALOR_ESPECIAL As System.Windows.Forms.Button

End Class
