Partial Class F_Configurador_Ixdaza
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Configurador_Ixdaza))
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.C_FAMILIA = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.C_POSIBLES_MOTORES = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.R_motor_horizontal = New System.Windows.Forms.RadioButton()
        Me.R_motor_vertical = New System.Windows.Forms.RadioButton()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.C_TAMBOR = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.T_MOTOR = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.T_PESO = New System.Windows.Forms.TextBox()
        Me.N_TEMPERATURA = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.R_frecuencia_50 = New System.Windows.Forms.RadioButton()
        Me.R_frecuencia_60 = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.C_MARCO = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.C_MOTOR = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.C_BASTIDOR = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.C_TIPO_TEMPERATURA = New System.Windows.Forms.ComboBox()
        Me.N_Ancho = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C_ESPESOR = New System.Windows.Forms.ComboBox()
        Me.N_Alto = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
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
        Me.b_seleccionar_ruta = New System.Windows.Forms.RadioButton()
        Me.T_nueva_ruta = New System.Windows.Forms.TextBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.T_CODIGO = New System.Windows.Forms.TextBox()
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
        Me.btn_Update = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.btn_new = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.T_password = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbServidores = New System.Windows.Forms.ComboBox()
        Me.T_user_name = New System.Windows.Forms.TextBox()
        Me.listaBasesDatos = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.L_Estado = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.B_Conectar = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Lista_Tablas = New System.Windows.Forms.ComboBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.bcancel = New System.Windows.Forms.Button()
        Me.BoK = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.N_ESPESOR_PANEL = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.N_MUELLES = New System.Windows.Forms.NumericUpDown()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.N_LADO_MOTOR = New System.Windows.Forms.NumericUpDown()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.N_ESPACIO_HUECO_PANEL = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.N_TIPO_INCRUSTADA = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.N_INCUSTRADA = New System.Windows.Forms.NumericUpDown()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.N_ANCHO_LUZ_INCRUSTADA = New System.Windows.Forms.NumericUpDown()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.N_ALTO_LUZ_INCRUSTADA = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.N_GAP_DINTEL_GUIA = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.N_ALTURA_DINTEL = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.N_TEMPERATURA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.N_Ancho, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_Alto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.N_CANTIDAD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.N_ESPESOR_PANEL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.N_MUELLES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_LADO_MOTOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_ESPACIO_HUECO_PANEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_TIPO_INCRUSTADA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_INCUSTRADA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_ANCHO_LUZ_INCRUSTADA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_ALTO_LUZ_INCRUSTADA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_GAP_DINTEL_GUIA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_ALTURA_DINTEL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.C_FAMILIA)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.C_POSIBLES_MOTORES)
        Me.GroupBox7.Controls.Add(Me.GroupBox3)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.C_TAMBOR)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.T_MOTOR)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Controls.Add(Me.T_PESO)
        Me.GroupBox7.Controls.Add(Me.N_TEMPERATURA)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.GroupBox2)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.C_MARCO)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.C_MOTOR)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.C_BASTIDOR)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.C_TIPO_TEMPERATURA)
        Me.GroupBox7.Controls.Add(Me.N_Ancho)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.C_ESPESOR)
        Me.GroupBox7.Controls.Add(Me.N_Alto)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Location = New System.Drawing.Point(14, 5)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox7.Size = New System.Drawing.Size(987, 397)
        Me.GroupBox7.TabIndex = 225
        Me.GroupBox7.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(33, 25)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 24)
        Me.Label2.TabIndex = 221
        Me.Label2.Text = "FAMILIA:"
        '
        'C_FAMILIA
        '
        Me.C_FAMILIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_FAMILIA.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_FAMILIA.FormattingEnabled = True
        Me.C_FAMILIA.Location = New System.Drawing.Point(122, 22)
        Me.C_FAMILIA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.C_FAMILIA.Name = "C_FAMILIA"
        Me.C_FAMILIA.Size = New System.Drawing.Size(228, 32)
        Me.C_FAMILIA.TabIndex = 220
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(648, 180)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(182, 24)
        Me.Label27.TabIndex = 219
        Me.Label27.Text = "POSIBLES MOTORES:"
        '
        'C_POSIBLES_MOTORES
        '
        Me.C_POSIBLES_MOTORES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_POSIBLES_MOTORES.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_POSIBLES_MOTORES.FormattingEnabled = True
        Me.C_POSIBLES_MOTORES.Location = New System.Drawing.Point(650, 220)
        Me.C_POSIBLES_MOTORES.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.C_POSIBLES_MOTORES.Name = "C_POSIBLES_MOTORES"
        Me.C_POSIBLES_MOTORES.Size = New System.Drawing.Size(200, 32)
        Me.C_POSIBLES_MOTORES.TabIndex = 218
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.R_motor_horizontal)
        Me.GroupBox3.Controls.Add(Me.R_motor_vertical)
        Me.GroupBox3.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(30, 314)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Size = New System.Drawing.Size(327, 62)
        Me.GroupBox3.TabIndex = 217
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "DISPOSICION MOTOR"
        '
        'R_motor_horizontal
        '
        Me.R_motor_horizontal.AutoSize = True
        Me.R_motor_horizontal.Checked = True
        Me.R_motor_horizontal.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_motor_horizontal.ForeColor = System.Drawing.Color.Black
        Me.R_motor_horizontal.Location = New System.Drawing.Point(28, 23)
        Me.R_motor_horizontal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.R_motor_horizontal.Name = "R_motor_horizontal"
        Me.R_motor_horizontal.Size = New System.Drawing.Size(122, 28)
        Me.R_motor_horizontal.TabIndex = 42
        Me.R_motor_horizontal.TabStop = True
        Me.R_motor_horizontal.Text = "Horizontal"
        Me.R_motor_horizontal.UseVisualStyleBackColor = True
        '
        'R_motor_vertical
        '
        Me.R_motor_vertical.AutoSize = True
        Me.R_motor_vertical.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_motor_vertical.ForeColor = System.Drawing.Color.Black
        Me.R_motor_vertical.Location = New System.Drawing.Point(192, 23)
        Me.R_motor_vertical.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.R_motor_vertical.Name = "R_motor_vertical"
        Me.R_motor_vertical.Size = New System.Drawing.Size(96, 28)
        Me.R_motor_vertical.TabIndex = 43
        Me.R_motor_vertical.TabStop = True
        Me.R_motor_vertical.Text = "Vertical"
        Me.R_motor_vertical.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(33, 263)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(89, 24)
        Me.Label26.TabIndex = 216
        Me.Label26.Text = "TAMBOR:"
        '
        'C_TAMBOR
        '
        Me.C_TAMBOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_TAMBOR.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_TAMBOR.FormattingEnabled = True
        Me.C_TAMBOR.Items.AddRange(New Object() {"ffnl08", "ffnl12"})
        Me.C_TAMBOR.Location = New System.Drawing.Point(122, 262)
        Me.C_TAMBOR.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.C_TAMBOR.Name = "C_TAMBOR"
        Me.C_TAMBOR.Size = New System.Drawing.Size(228, 32)
        Me.C_TAMBOR.TabIndex = 215
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label25.Location = New System.Drawing.Point(402, 180)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(218, 24)
        Me.Label25.TabIndex = 214
        Me.Label25.Text = "MOTOR RECOMENDADO"
        '
        'T_MOTOR
        '
        Me.T_MOTOR.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_MOTOR.Location = New System.Drawing.Point(405, 222)
        Me.T_MOTOR.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.T_MOTOR.Name = "T_MOTOR"
        Me.T_MOTOR.Size = New System.Drawing.Size(210, 31)
        Me.T_MOTOR.TabIndex = 213
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label15.Location = New System.Drawing.Point(618, 32)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 24)
        Me.Label15.TabIndex = 212
        Me.Label15.Text = "PESO"
        '
        'T_PESO
        '
        Me.T_PESO.Enabled = False
        Me.T_PESO.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_PESO.Location = New System.Drawing.Point(686, 22)
        Me.T_PESO.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.T_PESO.Name = "T_PESO"
        Me.T_PESO.Size = New System.Drawing.Size(180, 31)
        Me.T_PESO.TabIndex = 211
        '
        'N_TEMPERATURA
        '
        Me.N_TEMPERATURA.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_TEMPERATURA.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.N_TEMPERATURA.Location = New System.Drawing.Point(504, 28)
        Me.N_TEMPERATURA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_TEMPERATURA.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.N_TEMPERATURA.Name = "N_TEMPERATURA"
        Me.N_TEMPERATURA.Size = New System.Drawing.Size(87, 31)
        Me.N_TEMPERATURA.TabIndex = 210
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(360, 31)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(135, 24)
        Me.Label21.TabIndex = 209
        Me.Label21.Text = "TEMPERATURA"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.R_frecuencia_50)
        Me.GroupBox2.Controls.Add(Me.R_frecuencia_60)
        Me.GroupBox2.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(650, 300)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(327, 62)
        Me.GroupBox2.TabIndex = 208
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "FRECUENCIA"
        '
        'R_frecuencia_50
        '
        Me.R_frecuencia_50.AutoSize = True
        Me.R_frecuencia_50.Checked = True
        Me.R_frecuencia_50.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_frecuencia_50.ForeColor = System.Drawing.Color.Black
        Me.R_frecuencia_50.Location = New System.Drawing.Point(28, 23)
        Me.R_frecuencia_50.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.R_frecuencia_50.Name = "R_frecuencia_50"
        Me.R_frecuencia_50.Size = New System.Drawing.Size(80, 28)
        Me.R_frecuencia_50.TabIndex = 42
        Me.R_frecuencia_50.TabStop = True
        Me.R_frecuencia_50.Text = "50 Hz"
        Me.R_frecuencia_50.UseVisualStyleBackColor = True
        '
        'R_frecuencia_60
        '
        Me.R_frecuencia_60.AutoSize = True
        Me.R_frecuencia_60.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_frecuencia_60.ForeColor = System.Drawing.Color.Black
        Me.R_frecuencia_60.Location = New System.Drawing.Point(192, 23)
        Me.R_frecuencia_60.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.R_frecuencia_60.Name = "R_frecuencia_60"
        Me.R_frecuencia_60.Size = New System.Drawing.Size(80, 28)
        Me.R_frecuencia_60.TabIndex = 43
        Me.R_frecuencia_60.TabStop = True
        Me.R_frecuencia_60.Text = "60 Hz"
        Me.R_frecuencia_60.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(33, 218)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 24)
        Me.Label16.TabIndex = 195
        Me.Label16.Text = "MARCO:"
        '
        'C_MARCO
        '
        Me.C_MARCO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_MARCO.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_MARCO.FormattingEnabled = True
        Me.C_MARCO.Location = New System.Drawing.Point(122, 217)
        Me.C_MARCO.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.C_MARCO.Name = "C_MARCO"
        Me.C_MARCO.Size = New System.Drawing.Size(228, 32)
        Me.C_MARCO.TabIndex = 194
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(404, 289)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(113, 24)
        Me.Label14.TabIndex = 187
        Me.Label14.Text = "REF. MOTOR"
        '
        'C_MOTOR
        '
        Me.C_MOTOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_MOTOR.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_MOTOR.FormattingEnabled = True
        Me.C_MOTOR.Location = New System.Drawing.Point(405, 326)
        Me.C_MOTOR.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.C_MOTOR.Name = "C_MOTOR"
        Me.C_MOTOR.Size = New System.Drawing.Size(205, 32)
        Me.C_MOTOR.TabIndex = 186
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(15, 169)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 24)
        Me.Label13.TabIndex = 185
        Me.Label13.Text = "BASTIDOR:"
        '
        'C_BASTIDOR
        '
        Me.C_BASTIDOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_BASTIDOR.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_BASTIDOR.FormattingEnabled = True
        Me.C_BASTIDOR.Location = New System.Drawing.Point(122, 168)
        Me.C_BASTIDOR.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.C_BASTIDOR.Name = "C_BASTIDOR"
        Me.C_BASTIDOR.Size = New System.Drawing.Size(228, 32)
        Me.C_BASTIDOR.TabIndex = 184
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(58, 75)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 24)
        Me.Label12.TabIndex = 183
        Me.Label12.Text = "TIPO:"
        '
        'C_TIPO_TEMPERATURA
        '
        Me.C_TIPO_TEMPERATURA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_TIPO_TEMPERATURA.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_TIPO_TEMPERATURA.FormattingEnabled = True
        Me.C_TIPO_TEMPERATURA.Location = New System.Drawing.Point(122, 71)
        Me.C_TIPO_TEMPERATURA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.C_TIPO_TEMPERATURA.Name = "C_TIPO_TEMPERATURA"
        Me.C_TIPO_TEMPERATURA.Size = New System.Drawing.Size(228, 32)
        Me.C_TIPO_TEMPERATURA.TabIndex = 182
        '
        'N_Ancho
        '
        Me.N_Ancho.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_Ancho.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.N_Ancho.Location = New System.Drawing.Point(504, 74)
        Me.N_Ancho.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_Ancho.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.N_Ancho.Name = "N_Ancho"
        Me.N_Ancho.Size = New System.Drawing.Size(114, 31)
        Me.N_Ancho.TabIndex = 176
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(26, 122)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 24)
        Me.Label4.TabIndex = 174
        Me.Label4.Text = "ESPESOR:"
        '
        'C_ESPESOR
        '
        Me.C_ESPESOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_ESPESOR.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_ESPESOR.FormattingEnabled = True
        Me.C_ESPESOR.Location = New System.Drawing.Point(122, 120)
        Me.C_ESPESOR.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.C_ESPESOR.Name = "C_ESPESOR"
        Me.C_ESPESOR.Size = New System.Drawing.Size(228, 32)
        Me.C_ESPESOR.TabIndex = 173
        '
        'N_Alto
        '
        Me.N_Alto.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_Alto.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.N_Alto.Location = New System.Drawing.Point(504, 123)
        Me.N_Alto.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_Alto.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.N_Alto.Name = "N_Alto"
        Me.N_Alto.Size = New System.Drawing.Size(114, 31)
        Me.N_Alto.TabIndex = 64
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(402, 131)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 24)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "ALTO LUZ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(382, 82)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 24)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "ANCHO LUZ"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button6.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(14, 929)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(112, 35)
        Me.Button6.TabIndex = 224
        Me.Button6.Text = "RECUPERAR"
        Me.Button6.UseVisualStyleBackColor = False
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
        Me.GroupBox5.Location = New System.Drawing.Point(14, 714)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox5.Size = New System.Drawing.Size(987, 203)
        Me.GroupBox5.TabIndex = 223
        Me.GroupBox5.TabStop = False
        '
        'btnSaveToExcel
        '
        Me.btnSaveToExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveToExcel.BackColor = System.Drawing.Color.White
        Me.btnSaveToExcel.Image = CType(resources.GetObject("btnSaveToExcel.Image"), System.Drawing.Image)
        Me.btnSaveToExcel.Location = New System.Drawing.Point(290, 108)
        Me.btnSaveToExcel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSaveToExcel.Name = "btnSaveToExcel"
        Me.btnSaveToExcel.Size = New System.Drawing.Size(81, 80)
        Me.btnSaveToExcel.TabIndex = 212
        Me.btnSaveToExcel.UseVisualStyleBackColor = False
        '
        'B_recovery
        '
        Me.B_recovery.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_recovery.BackColor = System.Drawing.Color.White
        Me.B_recovery.Image = CType(resources.GetObject("B_recovery.Image"), System.Drawing.Image)
        Me.B_recovery.Location = New System.Drawing.Point(189, 106)
        Me.B_recovery.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_recovery.Name = "B_recovery"
        Me.B_recovery.Size = New System.Drawing.Size(81, 80)
        Me.B_recovery.TabIndex = 211
        Me.B_recovery.UseVisualStyleBackColor = False
        '
        'B_ISO_SAVE
        '
        Me.B_ISO_SAVE.BackColor = System.Drawing.Color.White
        Me.B_ISO_SAVE.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ISO_SAVE.Image = CType(resources.GetObject("B_ISO_SAVE.Image"), System.Drawing.Image)
        Me.B_ISO_SAVE.Location = New System.Drawing.Point(14, 111)
        Me.B_ISO_SAVE.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_ISO_SAVE.Name = "B_ISO_SAVE"
        Me.B_ISO_SAVE.Size = New System.Drawing.Size(74, 75)
        Me.B_ISO_SAVE.TabIndex = 210
        Me.B_ISO_SAVE.UseVisualStyleBackColor = False
        '
        'B_ABRIR_ARCHIVO_kv
        '
        Me.B_ABRIR_ARCHIVO_kv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_ABRIR_ARCHIVO_kv.BackColor = System.Drawing.Color.White
        Me.B_ABRIR_ARCHIVO_kv.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ABRIR_ARCHIVO_kv.Image = CType(resources.GetObject("B_ABRIR_ARCHIVO_kv.Image"), System.Drawing.Image)
        Me.B_ABRIR_ARCHIVO_kv.Location = New System.Drawing.Point(106, 26)
        Me.B_ABRIR_ARCHIVO_kv.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_ABRIR_ARCHIVO_kv.Name = "B_ABRIR_ARCHIVO_kv"
        Me.B_ABRIR_ARCHIVO_kv.Size = New System.Drawing.Size(74, 75)
        Me.B_ABRIR_ARCHIVO_kv.TabIndex = 209
        Me.B_ABRIR_ARCHIVO_kv.UseVisualStyleBackColor = False
        '
        'B_GP_kv
        '
        Me.B_GP_kv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_GP_kv.BackColor = System.Drawing.Color.White
        Me.B_GP_kv.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_GP_kv.Image = CType(resources.GetObject("B_GP_kv.Image"), System.Drawing.Image)
        Me.B_GP_kv.Location = New System.Drawing.Point(454, 20)
        Me.B_GP_kv.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_GP_kv.Name = "B_GP_kv"
        Me.B_GP_kv.Size = New System.Drawing.Size(74, 75)
        Me.B_GP_kv.TabIndex = 208
        Me.B_GP_kv.UseVisualStyleBackColor = False
        '
        'B_export_dxf_kv
        '
        Me.B_export_dxf_kv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_export_dxf_kv.BackColor = System.Drawing.Color.White
        Me.B_export_dxf_kv.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_export_dxf_kv.Image = CType(resources.GetObject("B_export_dxf_kv.Image"), System.Drawing.Image)
        Me.B_export_dxf_kv.Location = New System.Drawing.Point(372, 22)
        Me.B_export_dxf_kv.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_export_dxf_kv.Name = "B_export_dxf_kv"
        Me.B_export_dxf_kv.Size = New System.Drawing.Size(74, 75)
        Me.B_export_dxf_kv.TabIndex = 207
        Me.B_export_dxf_kv.UseVisualStyleBackColor = False
        '
        'B_Imprimir_Planos_kv
        '
        Me.B_Imprimir_Planos_kv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_Imprimir_Planos_kv.BackColor = System.Drawing.Color.White
        Me.B_Imprimir_Planos_kv.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_Imprimir_Planos_kv.Image = CType(resources.GetObject("B_Imprimir_Planos_kv.Image"), System.Drawing.Image)
        Me.B_Imprimir_Planos_kv.Location = New System.Drawing.Point(290, 26)
        Me.B_Imprimir_Planos_kv.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_Imprimir_Planos_kv.Name = "B_Imprimir_Planos_kv"
        Me.B_Imprimir_Planos_kv.Size = New System.Drawing.Size(74, 75)
        Me.B_Imprimir_Planos_kv.TabIndex = 206
        Me.B_Imprimir_Planos_kv.UseVisualStyleBackColor = False
        '
        'B_GENERAR
        '
        Me.B_GENERAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_GENERAR.BackColor = System.Drawing.Color.White
        Me.B_GENERAR.Image = CType(resources.GetObject("B_GENERAR.Image"), System.Drawing.Image)
        Me.B_GENERAR.Location = New System.Drawing.Point(9, 22)
        Me.B_GENERAR.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_GENERAR.Name = "B_GENERAR"
        Me.B_GENERAR.Size = New System.Drawing.Size(81, 80)
        Me.B_GENERAR.TabIndex = 201
        Me.B_GENERAR.UseVisualStyleBackColor = False
        '
        'B_buscar
        '
        Me.B_buscar.BackColor = System.Drawing.Color.White
        Me.B_buscar.Image = CType(resources.GetObject("B_buscar.Image"), System.Drawing.Image)
        Me.B_buscar.Location = New System.Drawing.Point(106, 111)
        Me.B_buscar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_buscar.Name = "B_buscar"
        Me.B_buscar.Size = New System.Drawing.Size(74, 75)
        Me.B_buscar.TabIndex = 204
        Me.B_buscar.UseVisualStyleBackColor = False
        '
        'B_conf
        '
        Me.B_conf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_conf.BackColor = System.Drawing.Color.White
        Me.B_conf.Image = CType(resources.GetObject("B_conf.Image"), System.Drawing.Image)
        Me.B_conf.Location = New System.Drawing.Point(189, 26)
        Me.B_conf.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_conf.Name = "B_conf"
        Me.B_conf.Size = New System.Drawing.Size(81, 80)
        Me.B_conf.TabIndex = 200
        Me.B_conf.UseVisualStyleBackColor = False
        '
        'b_seleccionar_ruta
        '
        Me.b_seleccionar_ruta.AutoSize = True
        Me.b_seleccionar_ruta.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_seleccionar_ruta.Location = New System.Drawing.Point(754, 932)
        Me.b_seleccionar_ruta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.b_seleccionar_ruta.Name = "b_seleccionar_ruta"
        Me.b_seleccionar_ruta.Size = New System.Drawing.Size(161, 26)
        Me.b_seleccionar_ruta.TabIndex = 222
        Me.b_seleccionar_ruta.Text = "Seleccionar Ruta"
        Me.b_seleccionar_ruta.UseVisualStyleBackColor = True
        '
        'T_nueva_ruta
        '
        Me.T_nueva_ruta.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_nueva_ruta.Location = New System.Drawing.Point(927, 931)
        Me.T_nueva_ruta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.T_nueva_ruta.Name = "T_nueva_ruta"
        Me.T_nueva_ruta.Size = New System.Drawing.Size(751, 29)
        Me.T_nueva_ruta.TabIndex = 220
        '
        'BrowseButton
        '
        Me.BrowseButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BrowseButton.BackColor = System.Drawing.Color.White
        Me.BrowseButton.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.Location = New System.Drawing.Point(1714, 925)
        Me.BrowseButton.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(114, 43)
        Me.BrowseButton.TabIndex = 221
        Me.BrowseButton.Text = "Examinar..."
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.T_CODIGO)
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
        Me.GroupBox4.Location = New System.Drawing.Point(1024, 151)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox4.Size = New System.Drawing.Size(550, 731)
        Me.GroupBox4.TabIndex = 219
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "PEDIDO"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(18, 69)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 24)
        Me.Label6.TabIndex = 218
        Me.Label6.Text = "CODIGO"
        '
        'T_CODIGO
        '
        Me.T_CODIGO.Enabled = False
        Me.T_CODIGO.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_CODIGO.Location = New System.Drawing.Point(141, 60)
        Me.T_CODIGO.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.T_CODIGO.Name = "T_CODIGO"
        Me.T_CODIGO.Size = New System.Drawing.Size(300, 31)
        Me.T_CODIGO.TabIndex = 217
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.R_ESTANDARD_SI)
        Me.GroupBox8.Controls.Add(Me.R_ESTANDARD_NO)
        Me.GroupBox8.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(141, 608)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox8.Size = New System.Drawing.Size(327, 62)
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
        Me.R_ESTANDARD_SI.Location = New System.Drawing.Point(28, 23)
        Me.R_ESTANDARD_SI.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.R_ESTANDARD_SI.Name = "R_ESTANDARD_SI"
        Me.R_ESTANDARD_SI.Size = New System.Drawing.Size(49, 28)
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
        Me.R_ESTANDARD_NO.Location = New System.Drawing.Point(192, 23)
        Me.R_ESTANDARD_NO.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.R_ESTANDARD_NO.Name = "R_ESTANDARD_NO"
        Me.R_ESTANDARD_NO.Size = New System.Drawing.Size(61, 28)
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
        Me.Label24.Location = New System.Drawing.Point(10, 568)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(103, 24)
        Me.Label24.TabIndex = 215
        Me.Label24.Text = "F ENTREGA"
        '
        'F_ENTREGA
        '
        Me.F_ENTREGA.Location = New System.Drawing.Point(142, 563)
        Me.F_ENTREGA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.F_ENTREGA.Name = "F_ENTREGA"
        Me.F_ENTREGA.Size = New System.Drawing.Size(298, 31)
        Me.F_ENTREGA.TabIndex = 214
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Candara", 10.125!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(10, 523)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(103, 26)
        Me.Label23.TabIndex = 213
        Me.Label23.Text = "F. PEDIDO"
        '
        'F_PEDIDO
        '
        Me.F_PEDIDO.Location = New System.Drawing.Point(141, 514)
        Me.F_PEDIDO.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.F_PEDIDO.Name = "F_PEDIDO"
        Me.F_PEDIDO.Size = New System.Drawing.Size(298, 31)
        Me.F_PEDIDO.TabIndex = 212
        '
        'N_CANTIDAD
        '
        Me.N_CANTIDAD.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_CANTIDAD.Location = New System.Drawing.Point(142, 469)
        Me.N_CANTIDAD.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_CANTIDAD.Name = "N_CANTIDAD"
        Me.N_CANTIDAD.Size = New System.Drawing.Size(180, 31)
        Me.N_CANTIDAD.TabIndex = 211
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(10, 482)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(105, 24)
        Me.Label22.TabIndex = 210
        Me.Label22.Text = "CANTIDAD:"
        '
        'C_PROVEEDOR
        '
        Me.C_PROVEEDOR.DisplayMember = "CLIENTE"
        Me.C_PROVEEDOR.Font = New System.Drawing.Font("Candara", 8.25!)
        Me.C_PROVEEDOR.FormattingEnabled = True
        Me.C_PROVEEDOR.Location = New System.Drawing.Point(142, 278)
        Me.C_PROVEEDOR.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.C_PROVEEDOR.Name = "C_PROVEEDOR"
        Me.C_PROVEEDOR.Size = New System.Drawing.Size(334, 29)
        Me.C_PROVEEDOR.TabIndex = 208
        Me.C_PROVEEDOR.ValueMember = "ID"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(18, 283)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 22)
        Me.Label20.TabIndex = 209
        Me.Label20.Text = "PROVEEDOR"
        '
        'C_REFERENCIA
        '
        Me.C_REFERENCIA.DisplayMember = "CLIENTE"
        Me.C_REFERENCIA.Font = New System.Drawing.Font("Candara", 8.25!)
        Me.C_REFERENCIA.FormattingEnabled = True
        Me.C_REFERENCIA.Location = New System.Drawing.Point(141, 168)
        Me.C_REFERENCIA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.C_REFERENCIA.Name = "C_REFERENCIA"
        Me.C_REFERENCIA.Size = New System.Drawing.Size(334, 29)
        Me.C_REFERENCIA.TabIndex = 207
        Me.C_REFERENCIA.ValueMember = "ID"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(18, 183)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 22)
        Me.Label19.TabIndex = 206
        Me.Label19.Text = "REFERENCIA"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(18, 378)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(124, 22)
        Me.Label18.TabIndex = 205
        Me.Label18.Text = "COMENTARIOS"
        '
        'T_COMENTARIOS
        '
        Me.T_COMENTARIOS.Location = New System.Drawing.Point(141, 374)
        Me.T_COMENTARIOS.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.T_COMENTARIOS.Name = "T_COMENTARIOS"
        Me.T_COMENTARIOS.Size = New System.Drawing.Size(330, 78)
        Me.T_COMENTARIOS.TabIndex = 204
        Me.T_COMENTARIOS.Text = ""
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(484, 205)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(52, 54)
        Me.Button4.TabIndex = 203
        Me.Button4.UseVisualStyleBackColor = False
        '
        'C_PEDIDO
        '
        Me.C_PEDIDO.DisplayMember = "CLIENTE"
        Me.C_PEDIDO.Font = New System.Drawing.Font("Candara", 8.25!)
        Me.C_PEDIDO.FormattingEnabled = True
        Me.C_PEDIDO.Location = New System.Drawing.Point(141, 112)
        Me.C_PEDIDO.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.C_PEDIDO.Name = "C_PEDIDO"
        Me.C_PEDIDO.Size = New System.Drawing.Size(334, 29)
        Me.C_PEDIDO.TabIndex = 177
        Me.C_PEDIDO.ValueMember = "ID"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Button1.Location = New System.Drawing.Point(411, 683)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 35)
        Me.Button1.TabIndex = 176
        Me.Button1.Text = "Eliminar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'B_AÑADIR
        '
        Me.B_AÑADIR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_AÑADIR.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.B_AÑADIR.Font = New System.Drawing.Font("Calibri", 7.0!)
        Me.B_AÑADIR.Location = New System.Drawing.Point(290, 683)
        Me.B_AÑADIR.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_AÑADIR.Name = "B_AÑADIR"
        Me.B_AÑADIR.Size = New System.Drawing.Size(112, 35)
        Me.B_AÑADIR.TabIndex = 175
        Me.B_AÑADIR.Text = "AÑADIR"
        Me.B_AÑADIR.UseVisualStyleBackColor = False
        '
        'C_CLIENTE
        '
        Me.C_CLIENTE.DisplayMember = "CLIENTE"
        Me.C_CLIENTE.Font = New System.Drawing.Font("Candara", 8.25!)
        Me.C_CLIENTE.FormattingEnabled = True
        Me.C_CLIENTE.Location = New System.Drawing.Point(141, 220)
        Me.C_CLIENTE.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.C_CLIENTE.Name = "C_CLIENTE"
        Me.C_CLIENTE.Size = New System.Drawing.Size(334, 29)
        Me.C_CLIENTE.TabIndex = 66
        Me.C_CLIENTE.ValueMember = "ID"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(18, 229)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(72, 22)
        Me.Label34.TabIndex = 67
        Me.Label34.Text = "CLIENTE"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(18, 332)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(79, 22)
        Me.Label17.TabIndex = 65
        Me.Label17.Text = "NOMBRE"
        '
        'T_NOMBRE
        '
        Me.T_NOMBRE.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_NOMBRE.Location = New System.Drawing.Point(141, 326)
        Me.T_NOMBRE.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.T_NOMBRE.Name = "T_NOMBRE"
        Me.T_NOMBRE.Size = New System.Drawing.Size(334, 29)
        Me.T_NOMBRE.TabIndex = 64
        '
        'label_oferta
        '
        Me.label_oferta.AutoSize = True
        Me.label_oferta.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_oferta.Location = New System.Drawing.Point(18, 128)
        Me.label_oferta.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label_oferta.Name = "label_oferta"
        Me.label_oferta.Size = New System.Drawing.Size(68, 22)
        Me.label_oferta.TabIndex = 63
        Me.label_oferta.Text = "PEDIDO"
        '
        'btn_Update
        '
        Me.btn_Update.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_Update.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btn_Update.Location = New System.Drawing.Point(252, 929)
        Me.btn_Update.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Update.Name = "btn_Update"
        Me.btn_Update.Size = New System.Drawing.Size(112, 35)
        Me.btn_Update.TabIndex = 217
        Me.btn_Update.Text = "GUARDAR"
        Me.btn_Update.UseVisualStyleBackColor = False
        '
        'btn_delete
        '
        Me.btn_delete.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_delete.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btn_delete.Location = New System.Drawing.Point(374, 929)
        Me.btn_delete.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(112, 35)
        Me.btn_delete.TabIndex = 216
        Me.btn_delete.Text = "ELIMINAR"
        Me.btn_delete.UseVisualStyleBackColor = False
        '
        'btn_new
        '
        Me.btn_new.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_new.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btn_new.Location = New System.Drawing.Point(130, 929)
        Me.btn_new.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_new.Name = "btn_new"
        Me.btn_new.Size = New System.Drawing.Size(112, 35)
        Me.btn_new.TabIndex = 215
        Me.btn_new.Text = "NUEVO"
        Me.btn_new.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.T_password)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.cmbServidores)
        Me.GroupBox1.Controls.Add(Me.T_user_name)
        Me.GroupBox1.Controls.Add(Me.listaBasesDatos)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(1815, 925)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(92, 51)
        Me.GroupBox1.TabIndex = 214
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SQL CONNEXION"
        Me.GroupBox1.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Font = New System.Drawing.Font("Calibri", 7.0!)
        Me.CheckBox1.Location = New System.Drawing.Point(326, 106)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(120, 21)
        Me.CheckBox1.TabIndex = 21
        Me.CheckBox1.Text = "Show Password"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'T_password
        '
        Me.T_password.Enabled = False
        Me.T_password.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.T_password.Location = New System.Drawing.Point(166, 103)
        Me.T_password.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.T_password.Name = "T_password"
        Me.T_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.T_password.Size = New System.Drawing.Size(148, 27)
        Me.T_password.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Label8.Location = New System.Drawing.Point(34, 158)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 19)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "BD Name:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Label9.Location = New System.Drawing.Point(34, 115)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 19)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Password:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Label10.Location = New System.Drawing.Point(34, 31)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 19)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Server Name:"
        '
        'cmbServidores
        '
        Me.cmbServidores.Enabled = False
        Me.cmbServidores.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.cmbServidores.FormattingEnabled = True
        Me.cmbServidores.Location = New System.Drawing.Point(166, 18)
        Me.cmbServidores.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbServidores.Name = "cmbServidores"
        Me.cmbServidores.Size = New System.Drawing.Size(424, 27)
        Me.cmbServidores.TabIndex = 10
        '
        'T_user_name
        '
        Me.T_user_name.Enabled = False
        Me.T_user_name.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.T_user_name.Location = New System.Drawing.Point(166, 60)
        Me.T_user_name.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.T_user_name.Name = "T_user_name"
        Me.T_user_name.Size = New System.Drawing.Size(148, 27)
        Me.T_user_name.TabIndex = 15
        '
        'listaBasesDatos
        '
        Me.listaBasesDatos.Enabled = False
        Me.listaBasesDatos.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.listaBasesDatos.FormattingEnabled = True
        Me.listaBasesDatos.Location = New System.Drawing.Point(166, 146)
        Me.listaBasesDatos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.listaBasesDatos.Name = "listaBasesDatos"
        Me.listaBasesDatos.Size = New System.Drawing.Size(424, 27)
        Me.listaBasesDatos.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Label11.Location = New System.Drawing.Point(34, 75)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 19)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "User Name:"
        '
        'L_Estado
        '
        Me.L_Estado.AutoSize = True
        Me.L_Estado.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.L_Estado.ForeColor = System.Drawing.Color.Red
        Me.L_Estado.Location = New System.Drawing.Point(214, 38)
        Me.L_Estado.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.L_Estado.Name = "L_Estado"
        Me.L_Estado.Size = New System.Drawing.Size(103, 19)
        Me.L_Estado.TabIndex = 20
        Me.L_Estado.Text = "Not connected"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(153, 38)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 19)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "State:"
        '
        'B_Conectar
        '
        Me.B_Conectar.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.B_Conectar.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.B_Conectar.ForeColor = System.Drawing.Color.Blue
        Me.B_Conectar.Location = New System.Drawing.Point(351, 31)
        Me.B_Conectar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_Conectar.Name = "B_Conectar"
        Me.B_Conectar.Size = New System.Drawing.Size(102, 35)
        Me.B_Conectar.TabIndex = 18
        Me.B_Conectar.Text = "Connect"
        Me.B_Conectar.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Label7.Location = New System.Drawing.Point(16, 89)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 19)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Table Name:"
        '
        'Lista_Tablas
        '
        Me.Lista_Tablas.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.Lista_Tablas.FormattingEnabled = True
        Me.Lista_Tablas.Location = New System.Drawing.Point(136, 85)
        Me.Lista_Tablas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Lista_Tablas.Name = "Lista_Tablas"
        Me.Lista_Tablas.Size = New System.Drawing.Size(314, 27)
        Me.Lista_Tablas.TabIndex = 8
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridView1.Location = New System.Drawing.Point(0, 988)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1906, 338)
        Me.DataGridView1.TabIndex = 213
        '
        'bcancel
        '
        Me.bcancel.BackColor = System.Drawing.Color.White
        Me.bcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bcancel.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bcancel.ForeColor = System.Drawing.Color.Black
        Me.bcancel.Location = New System.Drawing.Point(608, 929)
        Me.bcancel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.bcancel.Name = "bcancel"
        Me.bcancel.Size = New System.Drawing.Size(112, 35)
        Me.bcancel.TabIndex = 212
        Me.bcancel.Text = "CANCELAR"
        Me.bcancel.UseVisualStyleBackColor = False
        '
        'BoK
        '
        Me.BoK.BackColor = System.Drawing.Color.White
        Me.BoK.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BoK.ForeColor = System.Drawing.Color.Black
        Me.BoK.Location = New System.Drawing.Point(492, 929)
        Me.BoK.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BoK.Name = "BoK"
        Me.BoK.Size = New System.Drawing.Size(112, 35)
        Me.BoK.TabIndex = 211
        Me.BoK.Text = "ACEPTAR"
        Me.BoK.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Lista_Tablas)
        Me.GroupBox6.Controls.Add(Me.L_Estado)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.B_Conectar)
        Me.GroupBox6.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(1029, 20)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox6.Size = New System.Drawing.Size(468, 129)
        Me.GroupBox6.TabIndex = 226
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "SQL CONNEXION"
        '
        'N_ESPESOR_PANEL
        '
        Me.N_ESPESOR_PANEL.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_ESPESOR_PANEL.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.N_ESPESOR_PANEL.Location = New System.Drawing.Point(226, 151)
        Me.N_ESPESOR_PANEL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_ESPESOR_PANEL.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.N_ESPESOR_PANEL.Name = "N_ESPESOR_PANEL"
        Me.N_ESPESOR_PANEL.Size = New System.Drawing.Size(96, 31)
        Me.N_ESPESOR_PANEL.TabIndex = 228
        Me.N_ESPESOR_PANEL.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(3, 154)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(147, 24)
        Me.Label28.TabIndex = 227
        Me.Label28.Text = "ESPESOR_PANEL"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.N_MUELLES)
        Me.GroupBox9.Controls.Add(Me.Label38)
        Me.GroupBox9.Controls.Add(Me.N_LADO_MOTOR)
        Me.GroupBox9.Controls.Add(Me.Label37)
        Me.GroupBox9.Controls.Add(Me.N_ESPACIO_HUECO_PANEL)
        Me.GroupBox9.Controls.Add(Me.Label36)
        Me.GroupBox9.Controls.Add(Me.N_TIPO_INCRUSTADA)
        Me.GroupBox9.Controls.Add(Me.Label35)
        Me.GroupBox9.Controls.Add(Me.N_INCUSTRADA)
        Me.GroupBox9.Controls.Add(Me.Label33)
        Me.GroupBox9.Controls.Add(Me.N_ANCHO_LUZ_INCRUSTADA)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Controls.Add(Me.N_ALTO_LUZ_INCRUSTADA)
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Controls.Add(Me.N_GAP_DINTEL_GUIA)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.N_ALTURA_DINTEL)
        Me.GroupBox9.Controls.Add(Me.Label29)
        Me.GroupBox9.Controls.Add(Me.N_ESPESOR_PANEL)
        Me.GroupBox9.Controls.Add(Me.Label28)
        Me.GroupBox9.Location = New System.Drawing.Point(18, 429)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox9.Size = New System.Drawing.Size(986, 271)
        Me.GroupBox9.TabIndex = 229
        Me.GroupBox9.TabStop = False
        '
        'N_MUELLES
        '
        Me.N_MUELLES.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_MUELLES.Location = New System.Drawing.Point(782, 69)
        Me.N_MUELLES.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_MUELLES.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.N_MUELLES.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_MUELLES.Name = "N_MUELLES"
        Me.N_MUELLES.Size = New System.Drawing.Size(96, 31)
        Me.N_MUELLES.TabIndex = 246
        Me.N_MUELLES.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(644, 72)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(85, 24)
        Me.Label38.TabIndex = 245
        Me.Label38.Text = "MUELLES"
        '
        'N_LADO_MOTOR
        '
        Me.N_LADO_MOTOR.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_LADO_MOTOR.Location = New System.Drawing.Point(782, 22)
        Me.N_LADO_MOTOR.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_LADO_MOTOR.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.N_LADO_MOTOR.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_LADO_MOTOR.Name = "N_LADO_MOTOR"
        Me.N_LADO_MOTOR.Size = New System.Drawing.Size(96, 31)
        Me.N_LADO_MOTOR.TabIndex = 244
        Me.N_LADO_MOTOR.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(644, 25)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(132, 24)
        Me.Label37.TabIndex = 243
        Me.Label37.Text = "LADO_MOTOR"
        '
        'N_ESPACIO_HUECO_PANEL
        '
        Me.N_ESPACIO_HUECO_PANEL.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_ESPACIO_HUECO_PANEL.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.N_ESPACIO_HUECO_PANEL.Location = New System.Drawing.Point(542, 163)
        Me.N_ESPACIO_HUECO_PANEL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_ESPACIO_HUECO_PANEL.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.N_ESPACIO_HUECO_PANEL.Name = "N_ESPACIO_HUECO_PANEL"
        Me.N_ESPACIO_HUECO_PANEL.Size = New System.Drawing.Size(96, 31)
        Me.N_ESPACIO_HUECO_PANEL.TabIndex = 242
        Me.N_ESPACIO_HUECO_PANEL.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(332, 163)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(215, 24)
        Me.Label36.TabIndex = 241
        Me.Label36.Text = "ESPACIO_HUECO_PANEL"
        '
        'N_TIPO_INCRUSTADA
        '
        Me.N_TIPO_INCRUSTADA.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_TIPO_INCRUSTADA.Location = New System.Drawing.Point(542, 111)
        Me.N_TIPO_INCRUSTADA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_TIPO_INCRUSTADA.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.N_TIPO_INCRUSTADA.Name = "N_TIPO_INCRUSTADA"
        Me.N_TIPO_INCRUSTADA.Size = New System.Drawing.Size(96, 31)
        Me.N_TIPO_INCRUSTADA.TabIndex = 240
        Me.N_TIPO_INCRUSTADA.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(332, 114)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(167, 24)
        Me.Label35.TabIndex = 239
        Me.Label35.Text = "TIPO_INCRUSTADA"
        '
        'N_INCUSTRADA
        '
        Me.N_INCUSTRADA.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_INCUSTRADA.Location = New System.Drawing.Point(542, 60)
        Me.N_INCUSTRADA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_INCUSTRADA.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_INCUSTRADA.Name = "N_INCUSTRADA"
        Me.N_INCUSTRADA.Size = New System.Drawing.Size(96, 31)
        Me.N_INCUSTRADA.TabIndex = 238
        Me.N_INCUSTRADA.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(332, 69)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(119, 24)
        Me.Label33.TabIndex = 237
        Me.Label33.Text = "INCUSTRADA"
        '
        'N_ANCHO_LUZ_INCRUSTADA
        '
        Me.N_ANCHO_LUZ_INCRUSTADA.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_ANCHO_LUZ_INCRUSTADA.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.N_ANCHO_LUZ_INCRUSTADA.Location = New System.Drawing.Point(226, 60)
        Me.N_ANCHO_LUZ_INCRUSTADA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_ANCHO_LUZ_INCRUSTADA.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.N_ANCHO_LUZ_INCRUSTADA.Name = "N_ANCHO_LUZ_INCRUSTADA"
        Me.N_ANCHO_LUZ_INCRUSTADA.Size = New System.Drawing.Size(96, 31)
        Me.N_ANCHO_LUZ_INCRUSTADA.TabIndex = 236
        Me.N_ANCHO_LUZ_INCRUSTADA.Value = New Decimal(New Integer() {800, 0, 0, 0})
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(3, 62)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(231, 24)
        Me.Label32.TabIndex = 235
        Me.Label32.Text = "ANCHO_LUZ_INCRUSTADA"
        '
        'N_ALTO_LUZ_INCRUSTADA
        '
        Me.N_ALTO_LUZ_INCRUSTADA.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_ALTO_LUZ_INCRUSTADA.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.N_ALTO_LUZ_INCRUSTADA.Location = New System.Drawing.Point(226, 15)
        Me.N_ALTO_LUZ_INCRUSTADA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_ALTO_LUZ_INCRUSTADA.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.N_ALTO_LUZ_INCRUSTADA.Name = "N_ALTO_LUZ_INCRUSTADA"
        Me.N_ALTO_LUZ_INCRUSTADA.Size = New System.Drawing.Size(96, 31)
        Me.N_ALTO_LUZ_INCRUSTADA.TabIndex = 234
        Me.N_ALTO_LUZ_INCRUSTADA.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(3, 18)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(210, 24)
        Me.Label31.TabIndex = 233
        Me.Label31.Text = "ALTO_LUZ_INCRUSTADA"
        '
        'N_GAP_DINTEL_GUIA
        '
        Me.N_GAP_DINTEL_GUIA.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_GAP_DINTEL_GUIA.Location = New System.Drawing.Point(542, 15)
        Me.N_GAP_DINTEL_GUIA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_GAP_DINTEL_GUIA.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_GAP_DINTEL_GUIA.Name = "N_GAP_DINTEL_GUIA"
        Me.N_GAP_DINTEL_GUIA.Size = New System.Drawing.Size(96, 31)
        Me.N_GAP_DINTEL_GUIA.TabIndex = 232
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(332, 25)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(164, 24)
        Me.Label30.TabIndex = 231
        Me.Label30.Text = "GAP_DINTEL-GUIA"
        '
        'N_ALTURA_DINTEL
        '
        Me.N_ALTURA_DINTEL.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_ALTURA_DINTEL.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.N_ALTURA_DINTEL.Location = New System.Drawing.Point(226, 108)
        Me.N_ALTURA_DINTEL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.N_ALTURA_DINTEL.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.N_ALTURA_DINTEL.Name = "N_ALTURA_DINTEL"
        Me.N_ALTURA_DINTEL.Size = New System.Drawing.Size(96, 31)
        Me.N_ALTURA_DINTEL.TabIndex = 230
        Me.N_ALTURA_DINTEL.Value = New Decimal(New Integer() {5880, 0, 0, 0})
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(3, 111)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(144, 24)
        Me.Label29.TabIndex = 229
        Me.Label29.Text = "ALTURA_DINTEL"
        '
        'F_Configurador_Ixdaza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1906, 1326)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.b_seleccionar_ruta)
        Me.Controls.Add(Me.T_nueva_ruta)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btn_Update)
        Me.Controls.Add(Me.btn_delete)
        Me.Controls.Add(Me.btn_new)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.bcancel)
        Me.Controls.Add(Me.BoK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MinimumSize = New System.Drawing.Size(1920, 1354)
        Me.Name = "F_Configurador_Ixdaza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.N_TEMPERATURA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.N_Ancho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_Alto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.N_CANTIDAD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.N_ESPESOR_PANEL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.N_MUELLES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_LADO_MOTOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_ESPACIO_HUECO_PANEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_TIPO_INCRUSTADA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_INCUSTRADA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_ANCHO_LUZ_INCRUSTADA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_ALTO_LUZ_INCRUSTADA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_GAP_DINTEL_GUIA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_ALTURA_DINTEL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
