Partial Class F_Configurador_soldafen
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Configurador_soldafen))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.C_CODIGO_KV = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.T_CODIGO_BUSQUEDA_KV = New System.Windows.Forms.TextBox()
        Me.bcancel = New System.Windows.Forms.Button()
        Me.BoK = New System.Windows.Forms.Button()
        Me.N_Alto = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C_FAMILIA_KV = New System.Windows.Forms.ComboBox()
        Me.N_Ancho = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.L_Estado = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.B_Conectar = New System.Windows.Forms.Button()
        Me.T_password = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbServidores = New System.Windows.Forms.ComboBox()
        Me.T_user_name = New System.Windows.Forms.TextBox()
        Me.listaBasesDatos = New System.Windows.Forms.ComboBox()
        Me.Lista_Tablas = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btn_Update = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.btn_new = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.C_TIPO_KV = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.C_ESPESOR_KV = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.C_ACABADO_KV = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.OptionButtonMD = New System.Windows.Forms.RadioButton()
        Me.OptionButtonMI = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Check_retenedor = New System.Windows.Forms.CheckBox()
        Me.Check_tirador = New System.Windows.Forms.CheckBox()
        Me.Check_cerradura = New System.Windows.Forms.CheckBox()
        Me.check_ojo_buey = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.T_PUERTA = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.C_VARIANTE_KV = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.R_ESTANDARD_SI = New System.Windows.Forms.RadioButton()
        Me.R_ESTANDARD_NO = New System.Windows.Forms.RadioButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.F_ENTREGA = New System.Windows.Forms.DateTimePicker()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.F_PEDIDO = New System.Windows.Forms.DateTimePicker()
        Me.N_CANTIDAD = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.C_PROVEEDOR = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.C_REFERENCIA = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.T_COMENTARIOS = New System.Windows.Forms.RichTextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.C_PEDIDO = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.B_AÑADIR = New System.Windows.Forms.Button()
        Me.C_CLIENTE = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.T_NOMBRE = New System.Windows.Forms.TextBox()
        Me.label_oferta = New System.Windows.Forms.Label()
        Me.b_seleccionar_ruta = New System.Windows.Forms.RadioButton()
        Me.T_nueva_ruta = New System.Windows.Forms.TextBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnSaveToExcel = New System.Windows.Forms.Button()
        Me.B_recovery = New System.Windows.Forms.Button()
        Me.B_ISO_SAVE = New System.Windows.Forms.Button()
        Me.B_ABRIR_ARCHIVO_kv = New System.Windows.Forms.Button()
        Me.B_GP_kv = New System.Windows.Forms.Button()
        Me.B_export_dxf_kv = New System.Windows.Forms.Button()
        Me.B_Imprimir_Planos_kv = New System.Windows.Forms.Button()
        Me.B_GENERAR = New System.Windows.Forms.Button()
        Me.B_buscar = New System.Windows.Forms.Button()
        Me.B_conf = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.OB_Buscar_en_modelos = New System.Windows.Forms.RadioButton()
        Me.OB_Buscar_en_ofertas = New System.Windows.Forms.RadioButton()
        Me.PictureBox_IDIOMAS = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.N_MANETA = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        CType(Me.N_Alto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_Ancho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.N_CANTIDAD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox_IDIOMAS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_MANETA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(322, 69)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 21)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "ANCHO MOLDE"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(16, 282)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 21)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "CODIGO:"
        '
        'C_CODIGO_KV
        '
        Me.C_CODIGO_KV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_CODIGO_KV.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_CODIGO_KV.FormattingEnabled = True
        Me.C_CODIGO_KV.Location = New System.Drawing.Point(120, 272)
        Me.C_CODIGO_KV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.C_CODIGO_KV.Name = "C_CODIGO_KV"
        Me.C_CODIGO_KV.Size = New System.Drawing.Size(160, 27)
        Me.C_CODIGO_KV.TabIndex = 48
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(290, 27)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(155, 21)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "CODIGO BUSQUEDA"
        '
        'T_CODIGO_BUSQUEDA_KV
        '
        Me.T_CODIGO_BUSQUEDA_KV.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_CODIGO_BUSQUEDA_KV.Location = New System.Drawing.Point(446, 23)
        Me.T_CODIGO_BUSQUEDA_KV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.T_CODIGO_BUSQUEDA_KV.Name = "T_CODIGO_BUSQUEDA_KV"
        Me.T_CODIGO_BUSQUEDA_KV.Size = New System.Drawing.Size(161, 27)
        Me.T_CODIGO_BUSQUEDA_KV.TabIndex = 57
        '
        'bcancel
        '
        Me.bcancel.BackColor = System.Drawing.Color.White
        Me.bcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bcancel.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bcancel.ForeColor = System.Drawing.Color.Black
        Me.bcancel.Location = New System.Drawing.Point(541, 622)
        Me.bcancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.bcancel.Name = "bcancel"
        Me.bcancel.Size = New System.Drawing.Size(100, 28)
        Me.bcancel.TabIndex = 60
        Me.bcancel.Text = "CANCELAR"
        Me.bcancel.UseVisualStyleBackColor = False
        '
        'BoK
        '
        Me.BoK.BackColor = System.Drawing.Color.White
        Me.BoK.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BoK.ForeColor = System.Drawing.Color.Black
        Me.BoK.Location = New System.Drawing.Point(439, 622)
        Me.BoK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BoK.Name = "BoK"
        Me.BoK.Size = New System.Drawing.Size(100, 28)
        Me.BoK.TabIndex = 59
        Me.BoK.Text = "ACEPTAR"
        Me.BoK.UseVisualStyleBackColor = False
        '
        'N_Alto
        '
        Me.N_Alto.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_Alto.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.N_Alto.Location = New System.Drawing.Point(450, 98)
        Me.N_Alto.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.N_Alto.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.N_Alto.Name = "N_Alto"
        Me.N_Alto.Size = New System.Drawing.Size(160, 27)
        Me.N_Alto.TabIndex = 64
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(338, 108)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 21)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "ALTO PUERTA"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridView1.Location = New System.Drawing.Point(0, 658)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1712, 282)
        Me.DataGridView1.TabIndex = 172
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(9, 98)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 21)
        Me.Label4.TabIndex = 174
        Me.Label4.Text = "FAMILIA:"
        '
        'C_FAMILIA_KV
        '
        Me.C_FAMILIA_KV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_FAMILIA_KV.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_FAMILIA_KV.FormattingEnabled = True
        Me.C_FAMILIA_KV.Location = New System.Drawing.Point(120, 98)
        Me.C_FAMILIA_KV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.C_FAMILIA_KV.Name = "C_FAMILIA_KV"
        Me.C_FAMILIA_KV.Size = New System.Drawing.Size(160, 27)
        Me.C_FAMILIA_KV.TabIndex = 173
        '
        'N_Ancho
        '
        Me.N_Ancho.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_Ancho.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.N_Ancho.Location = New System.Drawing.Point(450, 59)
        Me.N_Ancho.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.N_Ancho.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.N_Ancho.Name = "N_Ancho"
        Me.N_Ancho.Size = New System.Drawing.Size(160, 27)
        Me.N_Ancho.TabIndex = 176
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.L_Estado)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.B_Conectar)
        Me.GroupBox1.Controls.Add(Me.T_password)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.cmbServidores)
        Me.GroupBox1.Controls.Add(Me.T_user_name)
        Me.GroupBox1.Controls.Add(Me.listaBasesDatos)
        Me.GroupBox1.Controls.Add(Me.Lista_Tablas)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(1149, 14)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(547, 196)
        Me.GroupBox1.TabIndex = 177
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SQL CONNEXION"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Font = New System.Drawing.Font("Calibri", 7.0!)
        Me.CheckBox1.Location = New System.Drawing.Point(290, 85)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(113, 18)
        Me.CheckBox1.TabIndex = 21
        Me.CheckBox1.Text = "Show Password"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'L_Estado
        '
        Me.L_Estado.AutoSize = True
        Me.L_Estado.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.L_Estado.ForeColor = System.Drawing.Color.Red
        Me.L_Estado.Location = New System.Drawing.Point(354, 52)
        Me.L_Estado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L_Estado.Name = "L_Estado"
        Me.L_Estado.Size = New System.Drawing.Size(91, 17)
        Me.L_Estado.TabIndex = 20
        Me.L_Estado.Text = "Not connected"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(299, 52)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 17)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "State:"
        '
        'B_Conectar
        '
        Me.B_Conectar.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.B_Conectar.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.B_Conectar.ForeColor = System.Drawing.Color.Blue
        Me.B_Conectar.Location = New System.Drawing.Point(436, 80)
        Me.B_Conectar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.B_Conectar.Name = "B_Conectar"
        Me.B_Conectar.Size = New System.Drawing.Size(91, 28)
        Me.B_Conectar.TabIndex = 18
        Me.B_Conectar.Text = "Connect"
        Me.B_Conectar.UseVisualStyleBackColor = False
        '
        'T_password
        '
        Me.T_password.Enabled = False
        Me.T_password.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.T_password.Location = New System.Drawing.Point(148, 82)
        Me.T_password.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.T_password.Name = "T_password"
        Me.T_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.T_password.Size = New System.Drawing.Size(132, 24)
        Me.T_password.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Label7.Location = New System.Drawing.Point(30, 160)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 17)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Table Name:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Label8.Location = New System.Drawing.Point(30, 126)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 17)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "BD Name:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Label9.Location = New System.Drawing.Point(30, 92)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 17)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Password:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Label10.Location = New System.Drawing.Point(30, 25)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 17)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Server Name:"
        '
        'cmbServidores
        '
        Me.cmbServidores.Enabled = False
        Me.cmbServidores.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.cmbServidores.FormattingEnabled = True
        Me.cmbServidores.Location = New System.Drawing.Point(148, 14)
        Me.cmbServidores.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbServidores.Name = "cmbServidores"
        Me.cmbServidores.Size = New System.Drawing.Size(377, 23)
        Me.cmbServidores.TabIndex = 10
        '
        'T_user_name
        '
        Me.T_user_name.Enabled = False
        Me.T_user_name.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.T_user_name.Location = New System.Drawing.Point(148, 48)
        Me.T_user_name.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.T_user_name.Name = "T_user_name"
        Me.T_user_name.Size = New System.Drawing.Size(132, 24)
        Me.T_user_name.TabIndex = 15
        '
        'listaBasesDatos
        '
        Me.listaBasesDatos.Enabled = False
        Me.listaBasesDatos.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.listaBasesDatos.FormattingEnabled = True
        Me.listaBasesDatos.Location = New System.Drawing.Point(148, 117)
        Me.listaBasesDatos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.listaBasesDatos.Name = "listaBasesDatos"
        Me.listaBasesDatos.Size = New System.Drawing.Size(377, 23)
        Me.listaBasesDatos.TabIndex = 9
        '
        'Lista_Tablas
        '
        Me.Lista_Tablas.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Lista_Tablas.FormattingEnabled = True
        Me.Lista_Tablas.Location = New System.Drawing.Point(148, 150)
        Me.Lista_Tablas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Lista_Tablas.Name = "Lista_Tablas"
        Me.Lista_Tablas.Size = New System.Drawing.Size(377, 23)
        Me.Lista_Tablas.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Label11.Location = New System.Drawing.Point(30, 60)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 17)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "User Name:"
        '
        'btn_Update
        '
        Me.btn_Update.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_Update.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btn_Update.Location = New System.Drawing.Point(226, 622)
        Me.btn_Update.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_Update.Name = "btn_Update"
        Me.btn_Update.Size = New System.Drawing.Size(100, 28)
        Me.btn_Update.TabIndex = 180
        Me.btn_Update.Text = "GUARDAR"
        Me.btn_Update.UseVisualStyleBackColor = False
        '
        'btn_delete
        '
        Me.btn_delete.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_delete.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btn_delete.Location = New System.Drawing.Point(333, 622)
        Me.btn_delete.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(100, 28)
        Me.btn_delete.TabIndex = 179
        Me.btn_delete.Text = "ELIMINAR"
        Me.btn_delete.UseVisualStyleBackColor = False
        '
        'btn_new
        '
        Me.btn_new.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_new.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btn_new.Location = New System.Drawing.Point(117, 622)
        Me.btn_new.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_new.Name = "btn_new"
        Me.btn_new.Size = New System.Drawing.Size(100, 28)
        Me.btn_new.TabIndex = 178
        Me.btn_new.Text = "NUEVO"
        Me.btn_new.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(9, 59)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 21)
        Me.Label12.TabIndex = 183
        Me.Label12.Text = "TIPO:"
        '
        'C_TIPO_KV
        '
        Me.C_TIPO_KV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_TIPO_KV.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_TIPO_KV.FormattingEnabled = True
        Me.C_TIPO_KV.Location = New System.Drawing.Point(120, 59)
        Me.C_TIPO_KV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.C_TIPO_KV.Name = "C_TIPO_KV"
        Me.C_TIPO_KV.Size = New System.Drawing.Size(160, 27)
        Me.C_TIPO_KV.TabIndex = 182
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(9, 137)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 21)
        Me.Label13.TabIndex = 185
        Me.Label13.Text = "ESPESOR:"
        '
        'C_ESPESOR_KV
        '
        Me.C_ESPESOR_KV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_ESPESOR_KV.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_ESPESOR_KV.FormattingEnabled = True
        Me.C_ESPESOR_KV.Location = New System.Drawing.Point(120, 137)
        Me.C_ESPESOR_KV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.C_ESPESOR_KV.Name = "C_ESPESOR_KV"
        Me.C_ESPESOR_KV.Size = New System.Drawing.Size(160, 27)
        Me.C_ESPESOR_KV.TabIndex = 184
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(360, 186)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(82, 21)
        Me.Label14.TabIndex = 187
        Me.Label14.Text = "ACABADO"
        '
        'C_ACABADO_KV
        '
        Me.C_ACABADO_KV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_ACABADO_KV.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_ACABADO_KV.FormattingEnabled = True
        Me.C_ACABADO_KV.Location = New System.Drawing.Point(450, 176)
        Me.C_ACABADO_KV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.C_ACABADO_KV.Name = "C_ACABADO_KV"
        Me.C_ACABADO_KV.Size = New System.Drawing.Size(160, 27)
        Me.C_ACABADO_KV.TabIndex = 186
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.OptionButtonMD)
        Me.GroupBox2.Controls.Add(Me.OptionButtonMI)
        Me.GroupBox2.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(120, 215)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(172, 50)
        Me.GroupBox2.TabIndex = 190
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "MANO"
        '
        'OptionButtonMD
        '
        Me.OptionButtonMD.AutoSize = True
        Me.OptionButtonMD.Checked = True
        Me.OptionButtonMD.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionButtonMD.ForeColor = System.Drawing.Color.Black
        Me.OptionButtonMD.Location = New System.Drawing.Point(25, 14)
        Me.OptionButtonMD.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.OptionButtonMD.Name = "OptionButtonMD"
        Me.OptionButtonMD.Size = New System.Drawing.Size(56, 25)
        Me.OptionButtonMD.TabIndex = 42
        Me.OptionButtonMD.TabStop = True
        Me.OptionButtonMD.Text = "MD"
        Me.OptionButtonMD.UseVisualStyleBackColor = True
        '
        'OptionButtonMI
        '
        Me.OptionButtonMI.AutoSize = True
        Me.OptionButtonMI.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionButtonMI.ForeColor = System.Drawing.Color.Black
        Me.OptionButtonMI.Location = New System.Drawing.Point(92, 14)
        Me.OptionButtonMI.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.OptionButtonMI.Name = "OptionButtonMI"
        Me.OptionButtonMI.Size = New System.Drawing.Size(50, 25)
        Me.OptionButtonMI.TabIndex = 43
        Me.OptionButtonMI.TabStop = True
        Me.OptionButtonMI.Text = "MI"
        Me.OptionButtonMI.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Check_retenedor)
        Me.GroupBox3.Controls.Add(Me.Check_tirador)
        Me.GroupBox3.Controls.Add(Me.Check_cerradura)
        Me.GroupBox3.Controls.Add(Me.check_ojo_buey)
        Me.GroupBox3.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 306)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(601, 107)
        Me.GroupBox3.TabIndex = 191
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "OPCIONES SH-VH"
        '
        'Check_retenedor
        '
        Me.Check_retenedor.AutoSize = True
        Me.Check_retenedor.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_retenedor.ForeColor = System.Drawing.Color.Black
        Me.Check_retenedor.Location = New System.Drawing.Point(391, 66)
        Me.Check_retenedor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_retenedor.Name = "Check_retenedor"
        Me.Check_retenedor.Size = New System.Drawing.Size(149, 25)
        Me.Check_retenedor.TabIndex = 181
        Me.Check_retenedor.Text = "CON RETENEDOR"
        Me.Check_retenedor.UseVisualStyleBackColor = True
        '
        'Check_tirador
        '
        Me.Check_tirador.AutoSize = True
        Me.Check_tirador.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_tirador.ForeColor = System.Drawing.Color.Black
        Me.Check_tirador.Location = New System.Drawing.Point(391, 34)
        Me.Check_tirador.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_tirador.Name = "Check_tirador"
        Me.Check_tirador.Size = New System.Drawing.Size(128, 25)
        Me.Check_tirador.TabIndex = 180
        Me.Check_tirador.Text = "CON TIRADOR"
        Me.Check_tirador.UseVisualStyleBackColor = True
        '
        'Check_cerradura
        '
        Me.Check_cerradura.AutoSize = True
        Me.Check_cerradura.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_cerradura.ForeColor = System.Drawing.Color.Black
        Me.Check_cerradura.Location = New System.Drawing.Point(25, 66)
        Me.Check_cerradura.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_cerradura.Name = "Check_cerradura"
        Me.Check_cerradura.Size = New System.Drawing.Size(152, 25)
        Me.Check_cerradura.TabIndex = 179
        Me.Check_cerradura.Text = "CON CERRADURA"
        Me.Check_cerradura.UseVisualStyleBackColor = True
        '
        'check_ojo_buey
        '
        Me.check_ojo_buey.AutoSize = True
        Me.check_ojo_buey.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check_ojo_buey.ForeColor = System.Drawing.Color.Black
        Me.check_ojo_buey.Location = New System.Drawing.Point(25, 34)
        Me.check_ojo_buey.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.check_ojo_buey.Name = "check_ojo_buey"
        Me.check_ojo_buey.Size = New System.Drawing.Size(156, 25)
        Me.check_ojo_buey.TabIndex = 178
        Me.check_ojo_buey.Text = "CON OJO DE BUEY"
        Me.check_ojo_buey.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label15.Location = New System.Drawing.Point(371, 276)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 21)
        Me.Label15.TabIndex = 193
        Me.Label15.Text = "PUERTA"
        '
        'T_PUERTA
        '
        Me.T_PUERTA.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_PUERTA.Location = New System.Drawing.Point(450, 272)
        Me.T_PUERTA.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.T_PUERTA.Name = "T_PUERTA"
        Me.T_PUERTA.Size = New System.Drawing.Size(160, 27)
        Me.T_PUERTA.TabIndex = 192
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(9, 176)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(86, 21)
        Me.Label16.TabIndex = 195
        Me.Label16.Text = "VARIANTE:"
        '
        'C_VARIANTE_KV
        '
        Me.C_VARIANTE_KV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_VARIANTE_KV.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_VARIANTE_KV.FormattingEnabled = True
        Me.C_VARIANTE_KV.Location = New System.Drawing.Point(120, 176)
        Me.C_VARIANTE_KV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.C_VARIANTE_KV.Name = "C_VARIANTE_KV"
        Me.C_VARIANTE_KV.Size = New System.Drawing.Size(160, 27)
        Me.C_VARIANTE_KV.TabIndex = 194
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox8)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.F_ENTREGA)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.F_PEDIDO)
        Me.GroupBox4.Controls.Add(Me.N_CANTIDAD)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.C_PROVEEDOR)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.C_REFERENCIA)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.T_COMENTARIOS)
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.C_PEDIDO)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.B_AÑADIR)
        Me.GroupBox4.Controls.Add(Me.C_CLIENTE)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.T_NOMBRE)
        Me.GroupBox4.Controls.Add(Me.label_oferta)
        Me.GroupBox4.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(652, 14)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(489, 585)
        Me.GroupBox4.TabIndex = 196
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "PEDIDO"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.R_ESTANDARD_SI)
        Me.GroupBox8.Controls.Add(Me.R_ESTANDARD_NO)
        Me.GroupBox8.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(120, 420)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox8.Size = New System.Drawing.Size(291, 50)
        Me.GroupBox8.TabIndex = 216
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "ESTANDARD"
        '
        'R_ESTANDARD_SI
        '
        Me.R_ESTANDARD_SI.AutoSize = True
        Me.R_ESTANDARD_SI.Checked = True
        Me.R_ESTANDARD_SI.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_ESTANDARD_SI.ForeColor = System.Drawing.Color.Black
        Me.R_ESTANDARD_SI.Location = New System.Drawing.Point(25, 18)
        Me.R_ESTANDARD_SI.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.R_ESTANDARD_SI.Name = "R_ESTANDARD_SI"
        Me.R_ESTANDARD_SI.Size = New System.Drawing.Size(43, 25)
        Me.R_ESTANDARD_SI.TabIndex = 42
        Me.R_ESTANDARD_SI.TabStop = True
        Me.R_ESTANDARD_SI.Text = "SI"
        Me.R_ESTANDARD_SI.UseVisualStyleBackColor = True
        '
        'R_ESTANDARD_NO
        '
        Me.R_ESTANDARD_NO.AutoSize = True
        Me.R_ESTANDARD_NO.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_ESTANDARD_NO.ForeColor = System.Drawing.Color.Black
        Me.R_ESTANDARD_NO.Location = New System.Drawing.Point(171, 18)
        Me.R_ESTANDARD_NO.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.R_ESTANDARD_NO.Name = "R_ESTANDARD_NO"
        Me.R_ESTANDARD_NO.Size = New System.Drawing.Size(53, 25)
        Me.R_ESTANDARD_NO.TabIndex = 43
        Me.R_ESTANDARD_NO.TabStop = True
        Me.R_ESTANDARD_NO.Text = "NO"
        Me.R_ESTANDARD_NO.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(4, 388)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(88, 21)
        Me.Label24.TabIndex = 215
        Me.Label24.Text = "F ENTREGA"
        '
        'F_ENTREGA
        '
        Me.F_ENTREGA.Location = New System.Drawing.Point(121, 384)
        Me.F_ENTREGA.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.F_ENTREGA.Name = "F_ENTREGA"
        Me.F_ENTREGA.Size = New System.Drawing.Size(265, 27)
        Me.F_ENTREGA.TabIndex = 214
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Candara", 10.125!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(4, 352)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 21)
        Me.Label23.TabIndex = 213
        Me.Label23.Text = "F. PEDIDO"
        '
        'F_PEDIDO
        '
        Me.F_PEDIDO.Location = New System.Drawing.Point(120, 345)
        Me.F_PEDIDO.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.F_PEDIDO.Name = "F_PEDIDO"
        Me.F_PEDIDO.Size = New System.Drawing.Size(265, 27)
        Me.F_PEDIDO.TabIndex = 212
        '
        'N_CANTIDAD
        '
        Me.N_CANTIDAD.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_CANTIDAD.Location = New System.Drawing.Point(121, 309)
        Me.N_CANTIDAD.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.N_CANTIDAD.Name = "N_CANTIDAD"
        Me.N_CANTIDAD.Size = New System.Drawing.Size(160, 27)
        Me.N_CANTIDAD.TabIndex = 211
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(4, 318)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(90, 21)
        Me.Label22.TabIndex = 210
        Me.Label22.Text = "CANTIDAD:"
        '
        'C_PROVEEDOR
        '
        Me.C_PROVEEDOR.DisplayMember = "CLIENTE"
        Me.C_PROVEEDOR.Font = New System.Drawing.Font("Candara", 8.25!)
        Me.C_PROVEEDOR.FormattingEnabled = True
        Me.C_PROVEEDOR.Location = New System.Drawing.Point(121, 156)
        Me.C_PROVEEDOR.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.C_PROVEEDOR.Name = "C_PROVEEDOR"
        Me.C_PROVEEDOR.Size = New System.Drawing.Size(297, 25)
        Me.C_PROVEEDOR.TabIndex = 208
        Me.C_PROVEEDOR.ValueMember = "ID"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(11, 160)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(84, 18)
        Me.Label20.TabIndex = 209
        Me.Label20.Text = "PROVEEDOR"
        '
        'C_REFERENCIA
        '
        Me.C_REFERENCIA.DisplayMember = "CLIENTE"
        Me.C_REFERENCIA.Font = New System.Drawing.Font("Candara", 8.25!)
        Me.C_REFERENCIA.FormattingEnabled = True
        Me.C_REFERENCIA.Location = New System.Drawing.Point(120, 68)
        Me.C_REFERENCIA.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.C_REFERENCIA.Name = "C_REFERENCIA"
        Me.C_REFERENCIA.Size = New System.Drawing.Size(297, 25)
        Me.C_REFERENCIA.TabIndex = 207
        Me.C_REFERENCIA.ValueMember = "ID"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(11, 80)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(83, 18)
        Me.Label19.TabIndex = 206
        Me.Label19.Text = "REFERENCIA"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(11, 236)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 18)
        Me.Label18.TabIndex = 205
        Me.Label18.Text = "COMENTARIOS"
        '
        'T_COMENTARIOS
        '
        Me.T_COMENTARIOS.Location = New System.Drawing.Point(120, 233)
        Me.T_COMENTARIOS.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.T_COMENTARIOS.Name = "T_COMENTARIOS"
        Me.T_COMENTARIOS.Size = New System.Drawing.Size(294, 63)
        Me.T_COMENTARIOS.TabIndex = 204
        Me.T_COMENTARIOS.Text = ""
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(425, 98)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(46, 43)
        Me.Button4.TabIndex = 203
        Me.Button4.UseVisualStyleBackColor = False
        '
        'C_PEDIDO
        '
        Me.C_PEDIDO.DisplayMember = "CLIENTE"
        Me.C_PEDIDO.Font = New System.Drawing.Font("Candara", 8.25!)
        Me.C_PEDIDO.FormattingEnabled = True
        Me.C_PEDIDO.Location = New System.Drawing.Point(120, 23)
        Me.C_PEDIDO.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.C_PEDIDO.Name = "C_PEDIDO"
        Me.C_PEDIDO.Size = New System.Drawing.Size(297, 25)
        Me.C_PEDIDO.TabIndex = 177
        Me.C_PEDIDO.ValueMember = "ID"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Button1.Location = New System.Drawing.Point(365, 546)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 176
        Me.Button1.Text = "Eliminar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'B_AÑADIR
        '
        Me.B_AÑADIR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_AÑADIR.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.B_AÑADIR.Font = New System.Drawing.Font("Calibri", 7.0!)
        Me.B_AÑADIR.Location = New System.Drawing.Point(258, 546)
        Me.B_AÑADIR.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.B_AÑADIR.Name = "B_AÑADIR"
        Me.B_AÑADIR.Size = New System.Drawing.Size(100, 28)
        Me.B_AÑADIR.TabIndex = 175
        Me.B_AÑADIR.Text = "AÑADIR"
        Me.B_AÑADIR.UseVisualStyleBackColor = False
        '
        'C_CLIENTE
        '
        Me.C_CLIENTE.DisplayMember = "CLIENTE"
        Me.C_CLIENTE.Font = New System.Drawing.Font("Candara", 8.25!)
        Me.C_CLIENTE.FormattingEnabled = True
        Me.C_CLIENTE.Location = New System.Drawing.Point(120, 110)
        Me.C_CLIENTE.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.C_CLIENTE.Name = "C_CLIENTE"
        Me.C_CLIENTE.Size = New System.Drawing.Size(297, 25)
        Me.C_CLIENTE.TabIndex = 66
        Me.C_CLIENTE.ValueMember = "ID"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(11, 117)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(57, 18)
        Me.Label34.TabIndex = 67
        Me.Label34.Text = "CLIENTE"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(11, 199)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 18)
        Me.Label17.TabIndex = 65
        Me.Label17.Text = "NOMBRE"
        '
        'T_NOMBRE
        '
        Me.T_NOMBRE.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_NOMBRE.Location = New System.Drawing.Point(120, 194)
        Me.T_NOMBRE.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.T_NOMBRE.Name = "T_NOMBRE"
        Me.T_NOMBRE.Size = New System.Drawing.Size(297, 26)
        Me.T_NOMBRE.TabIndex = 64
        '
        'label_oferta
        '
        Me.label_oferta.AutoSize = True
        Me.label_oferta.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_oferta.Location = New System.Drawing.Point(11, 36)
        Me.label_oferta.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label_oferta.Name = "label_oferta"
        Me.label_oferta.Size = New System.Drawing.Size(55, 18)
        Me.label_oferta.TabIndex = 63
        Me.label_oferta.Text = "PEDIDO"
        '
        'b_seleccionar_ruta
        '
        Me.b_seleccionar_ruta.AutoSize = True
        Me.b_seleccionar_ruta.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_seleccionar_ruta.Location = New System.Drawing.Point(672, 626)
        Me.b_seleccionar_ruta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.b_seleccionar_ruta.Name = "b_seleccionar_ruta"
        Me.b_seleccionar_ruta.Size = New System.Drawing.Size(133, 22)
        Me.b_seleccionar_ruta.TabIndex = 199
        Me.b_seleccionar_ruta.Text = "Seleccionar Ruta"
        Me.b_seleccionar_ruta.UseVisualStyleBackColor = True
        '
        'T_nueva_ruta
        '
        Me.T_nueva_ruta.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_nueva_ruta.Location = New System.Drawing.Point(825, 624)
        Me.T_nueva_ruta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.T_nueva_ruta.Name = "T_nueva_ruta"
        Me.T_nueva_ruta.Size = New System.Drawing.Size(668, 26)
        Me.T_nueva_ruta.TabIndex = 197
        '
        'BrowseButton
        '
        Me.BrowseButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BrowseButton.BackColor = System.Drawing.Color.White
        Me.BrowseButton.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.Location = New System.Drawing.Point(1525, 619)
        Me.BrowseButton.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(101, 34)
        Me.BrowseButton.TabIndex = 198
        Me.BrowseButton.Text = "Examinar..."
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnSaveToExcel)
        Me.GroupBox5.Controls.Add(Me.B_recovery)
        Me.GroupBox5.Controls.Add(Me.B_ISO_SAVE)
        Me.GroupBox5.Controls.Add(Me.B_ABRIR_ARCHIVO_kv)
        Me.GroupBox5.Controls.Add(Me.B_GP_kv)
        Me.GroupBox5.Controls.Add(Me.B_export_dxf_kv)
        Me.GroupBox5.Controls.Add(Me.B_Imprimir_Planos_kv)
        Me.GroupBox5.Controls.Add(Me.B_GENERAR)
        Me.GroupBox5.Controls.Add(Me.B_buscar)
        Me.GroupBox5.Controls.Add(Me.B_conf)
        Me.GroupBox5.Location = New System.Drawing.Point(13, 450)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox5.Size = New System.Drawing.Size(628, 162)
        Me.GroupBox5.TabIndex = 205
        Me.GroupBox5.TabStop = False
        '
        'btnSaveToExcel
        '
        Me.btnSaveToExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveToExcel.BackColor = System.Drawing.Color.White
        Me.btnSaveToExcel.Image = CType(resources.GetObject("btnSaveToExcel.Image"), System.Drawing.Image)
        Me.btnSaveToExcel.Location = New System.Drawing.Point(258, 86)
        Me.btnSaveToExcel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSaveToExcel.Name = "btnSaveToExcel"
        Me.btnSaveToExcel.Size = New System.Drawing.Size(72, 64)
        Me.btnSaveToExcel.TabIndex = 212
        Me.ToolTip1.SetToolTip(Me.btnSaveToExcel, "Export to Excel")
        Me.btnSaveToExcel.UseVisualStyleBackColor = False
        '
        'B_recovery
        '
        Me.B_recovery.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_recovery.BackColor = System.Drawing.Color.White
        Me.B_recovery.Image = CType(resources.GetObject("B_recovery.Image"), System.Drawing.Image)
        Me.B_recovery.Location = New System.Drawing.Point(168, 85)
        Me.B_recovery.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.B_recovery.Name = "B_recovery"
        Me.B_recovery.Size = New System.Drawing.Size(72, 64)
        Me.B_recovery.TabIndex = 211
        Me.ToolTip1.SetToolTip(Me.B_recovery, "Recuperar Modelo")
        Me.B_recovery.UseVisualStyleBackColor = False
        '
        'B_ISO_SAVE
        '
        Me.B_ISO_SAVE.BackColor = System.Drawing.Color.White
        Me.B_ISO_SAVE.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ISO_SAVE.Image = CType(resources.GetObject("B_ISO_SAVE.Image"), System.Drawing.Image)
        Me.B_ISO_SAVE.Location = New System.Drawing.Point(12, 89)
        Me.B_ISO_SAVE.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.B_ISO_SAVE.Name = "B_ISO_SAVE"
        Me.B_ISO_SAVE.Size = New System.Drawing.Size(66, 60)
        Me.B_ISO_SAVE.TabIndex = 210
        Me.ToolTip1.SetToolTip(Me.B_ISO_SAVE, "Guardar")
        Me.B_ISO_SAVE.UseVisualStyleBackColor = False
        '
        'B_ABRIR_ARCHIVO_kv
        '
        Me.B_ABRIR_ARCHIVO_kv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_ABRIR_ARCHIVO_kv.BackColor = System.Drawing.Color.White
        Me.B_ABRIR_ARCHIVO_kv.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ABRIR_ARCHIVO_kv.Image = CType(resources.GetObject("B_ABRIR_ARCHIVO_kv.Image"), System.Drawing.Image)
        Me.B_ABRIR_ARCHIVO_kv.Location = New System.Drawing.Point(94, 21)
        Me.B_ABRIR_ARCHIVO_kv.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.B_ABRIR_ARCHIVO_kv.Name = "B_ABRIR_ARCHIVO_kv"
        Me.B_ABRIR_ARCHIVO_kv.Size = New System.Drawing.Size(66, 60)
        Me.B_ABRIR_ARCHIVO_kv.TabIndex = 209
        Me.B_ABRIR_ARCHIVO_kv.UseVisualStyleBackColor = False
        '
        'B_GP_kv
        '
        Me.B_GP_kv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_GP_kv.BackColor = System.Drawing.Color.White
        Me.B_GP_kv.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_GP_kv.Image = CType(resources.GetObject("B_GP_kv.Image"), System.Drawing.Image)
        Me.B_GP_kv.Location = New System.Drawing.Point(404, 16)
        Me.B_GP_kv.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.B_GP_kv.Name = "B_GP_kv"
        Me.B_GP_kv.Size = New System.Drawing.Size(66, 60)
        Me.B_GP_kv.TabIndex = 208
        Me.B_GP_kv.UseVisualStyleBackColor = False
        '
        'B_export_dxf_kv
        '
        Me.B_export_dxf_kv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_export_dxf_kv.BackColor = System.Drawing.Color.White
        Me.B_export_dxf_kv.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_export_dxf_kv.Image = CType(resources.GetObject("B_export_dxf_kv.Image"), System.Drawing.Image)
        Me.B_export_dxf_kv.Location = New System.Drawing.Point(331, 18)
        Me.B_export_dxf_kv.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.B_export_dxf_kv.Name = "B_export_dxf_kv"
        Me.B_export_dxf_kv.Size = New System.Drawing.Size(66, 60)
        Me.B_export_dxf_kv.TabIndex = 207
        Me.ToolTip1.SetToolTip(Me.B_export_dxf_kv, "Exportar DXF")
        Me.B_export_dxf_kv.UseVisualStyleBackColor = False
        '
        'B_Imprimir_Planos_kv
        '
        Me.B_Imprimir_Planos_kv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_Imprimir_Planos_kv.BackColor = System.Drawing.Color.White
        Me.B_Imprimir_Planos_kv.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_Imprimir_Planos_kv.Image = CType(resources.GetObject("B_Imprimir_Planos_kv.Image"), System.Drawing.Image)
        Me.B_Imprimir_Planos_kv.Location = New System.Drawing.Point(258, 21)
        Me.B_Imprimir_Planos_kv.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.B_Imprimir_Planos_kv.Name = "B_Imprimir_Planos_kv"
        Me.B_Imprimir_Planos_kv.Size = New System.Drawing.Size(66, 60)
        Me.B_Imprimir_Planos_kv.TabIndex = 206
        Me.ToolTip1.SetToolTip(Me.B_Imprimir_Planos_kv, "Imprimir")
        Me.B_Imprimir_Planos_kv.UseVisualStyleBackColor = False
        '
        'B_GENERAR
        '
        Me.B_GENERAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_GENERAR.BackColor = System.Drawing.Color.White
        Me.B_GENERAR.Image = CType(resources.GetObject("B_GENERAR.Image"), System.Drawing.Image)
        Me.B_GENERAR.Location = New System.Drawing.Point(8, 18)
        Me.B_GENERAR.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.B_GENERAR.Name = "B_GENERAR"
        Me.B_GENERAR.Size = New System.Drawing.Size(72, 64)
        Me.B_GENERAR.TabIndex = 201
        Me.B_GENERAR.UseVisualStyleBackColor = False
        '
        'B_buscar
        '
        Me.B_buscar.BackColor = System.Drawing.Color.White
        Me.B_buscar.Image = CType(resources.GetObject("B_buscar.Image"), System.Drawing.Image)
        Me.B_buscar.Location = New System.Drawing.Point(94, 89)
        Me.B_buscar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.B_buscar.Name = "B_buscar"
        Me.B_buscar.Size = New System.Drawing.Size(66, 60)
        Me.B_buscar.TabIndex = 204
        Me.ToolTip1.SetToolTip(Me.B_buscar, "Búsqueda")
        Me.B_buscar.UseVisualStyleBackColor = False
        '
        'B_conf
        '
        Me.B_conf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_conf.BackColor = System.Drawing.Color.White
        Me.B_conf.Image = CType(resources.GetObject("B_conf.Image"), System.Drawing.Image)
        Me.B_conf.Location = New System.Drawing.Point(168, 21)
        Me.B_conf.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.B_conf.Name = "B_conf"
        Me.B_conf.Size = New System.Drawing.Size(72, 64)
        Me.B_conf.TabIndex = 200
        Me.ToolTip1.SetToolTip(Me.B_conf, "Configuración")
        Me.B_conf.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button6.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(13, 622)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 28)
        Me.Button6.TabIndex = 206
        Me.Button6.Text = "RECUPERAR"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.OB_Buscar_en_modelos)
        Me.GroupBox6.Controls.Add(Me.OB_Buscar_en_ofertas)
        Me.GroupBox6.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(320, 215)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox6.Size = New System.Drawing.Size(291, 50)
        Me.GroupBox6.TabIndex = 207
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "BUSCAR EN..."
        '
        'OB_Buscar_en_modelos
        '
        Me.OB_Buscar_en_modelos.AutoSize = True
        Me.OB_Buscar_en_modelos.Checked = True
        Me.OB_Buscar_en_modelos.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OB_Buscar_en_modelos.ForeColor = System.Drawing.Color.Black
        Me.OB_Buscar_en_modelos.Location = New System.Drawing.Point(25, 18)
        Me.OB_Buscar_en_modelos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.OB_Buscar_en_modelos.Name = "OB_Buscar_en_modelos"
        Me.OB_Buscar_en_modelos.Size = New System.Drawing.Size(101, 25)
        Me.OB_Buscar_en_modelos.TabIndex = 42
        Me.OB_Buscar_en_modelos.TabStop = True
        Me.OB_Buscar_en_modelos.Text = "MODELOS"
        Me.OB_Buscar_en_modelos.UseVisualStyleBackColor = True
        '
        'OB_Buscar_en_ofertas
        '
        Me.OB_Buscar_en_ofertas.AutoSize = True
        Me.OB_Buscar_en_ofertas.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OB_Buscar_en_ofertas.ForeColor = System.Drawing.Color.Black
        Me.OB_Buscar_en_ofertas.Location = New System.Drawing.Point(171, 18)
        Me.OB_Buscar_en_ofertas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.OB_Buscar_en_ofertas.Name = "OB_Buscar_en_ofertas"
        Me.OB_Buscar_en_ofertas.Size = New System.Drawing.Size(92, 25)
        Me.OB_Buscar_en_ofertas.TabIndex = 43
        Me.OB_Buscar_en_ofertas.TabStop = True
        Me.OB_Buscar_en_ofertas.Text = "OFERTAS"
        Me.OB_Buscar_en_ofertas.UseVisualStyleBackColor = True
        '
        'PictureBox_IDIOMAS
        '
        Me.PictureBox_IDIOMAS.BackColor = System.Drawing.Color.White
        Me.PictureBox_IDIOMAS.Image = CType(resources.GetObject("PictureBox_IDIOMAS.Image"), System.Drawing.Image)
        Me.PictureBox_IDIOMAS.Location = New System.Drawing.Point(1149, 224)
        Me.PictureBox_IDIOMAS.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox_IDIOMAS.Name = "PictureBox_IDIOMAS"
        Me.PictureBox_IDIOMAS.Size = New System.Drawing.Size(547, 377)
        Me.PictureBox_IDIOMAS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_IDIOMAS.TabIndex = 181
        Me.PictureBox_IDIOMAS.TabStop = False
        '
        'N_MANETA
        '
        Me.N_MANETA.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_MANETA.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.N_MANETA.Location = New System.Drawing.Point(450, 137)
        Me.N_MANETA.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.N_MANETA.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.N_MANETA.Name = "N_MANETA"
        Me.N_MANETA.Size = New System.Drawing.Size(160, 27)
        Me.N_MANETA.TabIndex = 209
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(371, 146)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 21)
        Me.Label21.TabIndex = 208
        Me.Label21.Text = "MANETA"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.N_MANETA)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.GroupBox6)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.C_VARIANTE_KV)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Controls.Add(Me.T_PUERTA)
        Me.GroupBox7.Controls.Add(Me.GroupBox3)
        Me.GroupBox7.Controls.Add(Me.GroupBox2)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.C_ACABADO_KV)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.C_ESPESOR_KV)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.C_TIPO_KV)
        Me.GroupBox7.Controls.Add(Me.N_Ancho)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.C_FAMILIA_KV)
        Me.GroupBox7.Controls.Add(Me.N_Alto)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Controls.Add(Me.T_CODIGO_BUSQUEDA_KV)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.C_CODIGO_KV)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Location = New System.Drawing.Point(13, 14)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox7.Size = New System.Drawing.Size(621, 428)
        Me.GroupBox7.TabIndex = 210
        Me.GroupBox7.TabStop = False
        '
        'F_Configurador_soldafen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1712, 940)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.b_seleccionar_ruta)
        Me.Controls.Add(Me.T_nueva_ruta)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.PictureBox_IDIOMAS)
        Me.Controls.Add(Me.btn_Update)
        Me.Controls.Add(Me.btn_delete)
        Me.Controls.Add(Me.btn_new)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.bcancel)
        Me.Controls.Add(Me.BoK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MinimumSize = New System.Drawing.Size(1709, 953)
        Me.Name = "F_Configurador_soldafen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurador"
        CType(Me.N_Alto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_Ancho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.N_CANTIDAD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox_IDIOMAS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_MANETA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
