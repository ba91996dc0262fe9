Partial Class F_DXF_NEW
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_DXF_NEW))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.B_SALIR = New System.Windows.Forms.Button()
        Me.B_INICIAR = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.B_NINGUNA = New System.Windows.Forms.Button()
        Me.B_todas = New System.Windows.Forms.Button()
        Me.check_bit1 = New System.Windows.Forms.CheckBox()
        Me.check_bit6 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Check_3vistas = New System.Windows.Forms.CheckBox()
        Me.Check_generar_listado_xml = New System.Windows.Forms.CheckBox()
        Me.Check_exportar_pdf_del_plano = New System.Windows.Forms.CheckBox()
        Me.Check_exportar_dxf_de_la_pieza = New System.Windows.Forms.CheckBox()
        Me.Check_exportar_dxf_del_plano = New System.Windows.Forms.CheckBox()
        Me.Check_generar_imagen = New System.Windows.Forms.CheckBox()
        Me.Check_generar_listado_excel = New System.Windows.Forms.CheckBox()
        Me.check_bit7 = New System.Windows.Forms.CheckBox()
        Me.check_bit2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.B_DWG = New System.Windows.Forms.RadioButton()
        Me.B_DXF = New System.Windows.Forms.RadioButton()
        Me.check_bit4 = New System.Windows.Forms.CheckBox()
        Me.check_bit3 = New System.Windows.Forms.CheckBox()
        Me.b_seleccionar_ruta = New System.Windows.Forms.RadioButton()
        Me.T_nueva_ruta = New System.Windows.Forms.TextBox()
        Me.b_misma_ubic_doc = New System.Windows.Forms.RadioButton()
        Me.check_bit5 = New System.Windows.Forms.CheckBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MyListView = New Control_ListView_heredado.MyListView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.R_guardado_exportacion = New System.Windows.Forms.RadioButton()
        Me.R_guardado_exportacion_num_pieza_mat = New System.Windows.Forms.RadioButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.hiloSegundoPlano = New System.ComponentModel.BackgroundWorker()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.B_NINGUNA_OP = New System.Windows.Forms.Button()
        Me.B_todas_OP = New System.Windows.Forms.Button()
        Me.Check_EXPORTAR_STEP = New System.Windows.Forms.CheckBox()
        Me.B_ABRIR_UBICACION = New System.Windows.Forms.Button()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.B_ABRIR_UBICACION)
        Me.GroupBox3.Controls.Add(Me.B_SALIR)
        Me.GroupBox3.Controls.Add(Me.B_INICIAR)
        Me.GroupBox3.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(1126, 275)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(156, 66)
        Me.GroupBox3.TabIndex = 104
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Acciones"
        '
        'B_SALIR
        '
        Me.B_SALIR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_SALIR.BackColor = System.Drawing.Color.White
        Me.B_SALIR.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_SALIR.Image = CType(resources.GetObject("B_SALIR.Image"), System.Drawing.Image)
        Me.B_SALIR.Location = New System.Drawing.Point(53, 20)
        Me.B_SALIR.Name = "B_SALIR"
        Me.B_SALIR.Size = New System.Drawing.Size(40, 40)
        Me.B_SALIR.TabIndex = 62
        Me.B_SALIR.UseVisualStyleBackColor = False
        '
        'B_INICIAR
        '
        Me.B_INICIAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_INICIAR.BackColor = System.Drawing.Color.White
        Me.B_INICIAR.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.B_INICIAR.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_INICIAR.Image = CType(resources.GetObject("B_INICIAR.Image"), System.Drawing.Image)
        Me.B_INICIAR.Location = New System.Drawing.Point(7, 20)
        Me.B_INICIAR.Name = "B_INICIAR"
        Me.B_INICIAR.Size = New System.Drawing.Size(40, 40)
        Me.B_INICIAR.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.B_INICIAR, "Iniciar")
        Me.B_INICIAR.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.B_NINGUNA)
        Me.GroupBox4.Controls.Add(Me.B_todas)
        Me.GroupBox4.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.Location = New System.Drawing.Point(1010, 275)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(108, 66)
        Me.GroupBox4.TabIndex = 103
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Seleccionar"
        '
        'B_NINGUNA
        '
        Me.B_NINGUNA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_NINGUNA.BackColor = System.Drawing.Color.White
        Me.B_NINGUNA.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_NINGUNA.Image = CType(resources.GetObject("B_NINGUNA.Image"), System.Drawing.Image)
        Me.B_NINGUNA.Location = New System.Drawing.Point(62, 20)
        Me.B_NINGUNA.Name = "B_NINGUNA"
        Me.B_NINGUNA.Size = New System.Drawing.Size(40, 40)
        Me.B_NINGUNA.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.B_NINGUNA, "Deseleccionar todas")
        Me.B_NINGUNA.UseVisualStyleBackColor = False
        '
        'B_todas
        '
        Me.B_todas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_todas.BackColor = System.Drawing.Color.White
        Me.B_todas.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_todas.Image = CType(resources.GetObject("B_todas.Image"), System.Drawing.Image)
        Me.B_todas.Location = New System.Drawing.Point(6, 20)
        Me.B_todas.Name = "B_todas"
        Me.B_todas.Size = New System.Drawing.Size(40, 40)
        Me.B_todas.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.B_todas, "Seleccionar Todas")
        Me.B_todas.UseVisualStyleBackColor = False
        '
        'check_bit1
        '
        Me.check_bit1.Checked = True
        Me.check_bit1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.check_bit1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check_bit1.Location = New System.Drawing.Point(7, 25)
        Me.check_bit1.Name = "check_bit1"
        Me.check_bit1.Size = New System.Drawing.Size(100, 18)
        Me.check_bit1.TabIndex = 63
        Me.check_bit1.Text = "Geometría"
        Me.check_bit1.UseVisualStyleBackColor = True
        '
        'check_bit6
        '
        Me.check_bit6.AutoSize = True
        Me.check_bit6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check_bit6.Location = New System.Drawing.Point(257, 49)
        Me.check_bit6.Name = "check_bit6"
        Me.check_bit6.Size = New System.Drawing.Size(188, 21)
        Me.check_bit6.TabIndex = 67
        Me.check_bit6.Text = "Operaciones de biblioteca"
        Me.check_bit6.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.White
        Me.GroupBox5.Controls.Add(Me.Check_EXPORTAR_STEP)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Controls.Add(Me.Check_3vistas)
        Me.GroupBox5.Controls.Add(Me.Check_generar_listado_xml)
        Me.GroupBox5.Controls.Add(Me.Check_exportar_pdf_del_plano)
        Me.GroupBox5.Controls.Add(Me.Check_exportar_dxf_de_la_pieza)
        Me.GroupBox5.Controls.Add(Me.Check_exportar_dxf_del_plano)
        Me.GroupBox5.Controls.Add(Me.Check_generar_imagen)
        Me.GroupBox5.Controls.Add(Me.Check_generar_listado_excel)
        Me.GroupBox5.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox5.Location = New System.Drawing.Point(825, 39)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(592, 164)
        Me.GroupBox5.TabIndex = 102
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Options"
        '
        'Check_3vistas
        '
        Me.Check_3vistas.Checked = True
        Me.Check_3vistas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_3vistas.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_3vistas.Location = New System.Drawing.Point(194, 94)
        Me.Check_3vistas.Name = "Check_3vistas"
        Me.Check_3vistas.Size = New System.Drawing.Size(377, 22)
        Me.Check_3vistas.TabIndex = 107
        Me.Check_3vistas.Text = "Exportar 3 vistas escala 1:1 dxf/dwg"
        Me.Check_3vistas.UseVisualStyleBackColor = True
        '
        'Check_generar_listado_xml
        '
        Me.Check_generar_listado_xml.Checked = True
        Me.Check_generar_listado_xml.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_generar_listado_xml.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_generar_listado_xml.Location = New System.Drawing.Point(6, 21)
        Me.Check_generar_listado_xml.Name = "Check_generar_listado_xml"
        Me.Check_generar_listado_xml.Size = New System.Drawing.Size(168, 18)
        Me.Check_generar_listado_xml.TabIndex = 106
        Me.Check_generar_listado_xml.Text = "Generar listado xml"
        Me.Check_generar_listado_xml.UseVisualStyleBackColor = True
        '
        'Check_exportar_pdf_del_plano
        '
        Me.Check_exportar_pdf_del_plano.Checked = True
        Me.Check_exportar_pdf_del_plano.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_exportar_pdf_del_plano.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_exportar_pdf_del_plano.Location = New System.Drawing.Point(194, 66)
        Me.Check_exportar_pdf_del_plano.Name = "Check_exportar_pdf_del_plano"
        Me.Check_exportar_pdf_del_plano.Size = New System.Drawing.Size(377, 22)
        Me.Check_exportar_pdf_del_plano.TabIndex = 105
        Me.Check_exportar_pdf_del_plano.Text = "Exportar pdf del plano (*tiene que existir el plano)"
        Me.Check_exportar_pdf_del_plano.UseVisualStyleBackColor = True
        '
        'Check_exportar_dxf_de_la_pieza
        '
        Me.Check_exportar_dxf_de_la_pieza.Checked = True
        Me.Check_exportar_dxf_de_la_pieza.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_exportar_dxf_de_la_pieza.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_exportar_dxf_de_la_pieza.Location = New System.Drawing.Point(194, 42)
        Me.Check_exportar_dxf_de_la_pieza.Name = "Check_exportar_dxf_de_la_pieza"
        Me.Check_exportar_dxf_de_la_pieza.Size = New System.Drawing.Size(295, 22)
        Me.Check_exportar_dxf_de_la_pieza.TabIndex = 67
        Me.Check_exportar_dxf_de_la_pieza.Text = "Exportar dxf/dwg desplegada de la pieza"
        Me.Check_exportar_dxf_de_la_pieza.UseVisualStyleBackColor = True
        '
        'Check_exportar_dxf_del_plano
        '
        Me.Check_exportar_dxf_del_plano.Checked = True
        Me.Check_exportar_dxf_del_plano.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_exportar_dxf_del_plano.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_exportar_dxf_del_plano.Location = New System.Drawing.Point(194, 17)
        Me.Check_exportar_dxf_del_plano.Name = "Check_exportar_dxf_del_plano"
        Me.Check_exportar_dxf_del_plano.Size = New System.Drawing.Size(357, 22)
        Me.Check_exportar_dxf_del_plano.TabIndex = 66
        Me.Check_exportar_dxf_del_plano.Text = "Exportar dxf/dwg del plano  (*tiene que existir el plano)"
        Me.Check_exportar_dxf_del_plano.UseVisualStyleBackColor = True
        '
        'Check_generar_imagen
        '
        Me.Check_generar_imagen.Checked = True
        Me.Check_generar_imagen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_generar_imagen.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_generar_imagen.Location = New System.Drawing.Point(6, 48)
        Me.Check_generar_imagen.Name = "Check_generar_imagen"
        Me.Check_generar_imagen.Size = New System.Drawing.Size(130, 18)
        Me.Check_generar_imagen.TabIndex = 65
        Me.Check_generar_imagen.Text = "Generar imagen"
        Me.Check_generar_imagen.UseVisualStyleBackColor = True
        '
        'Check_generar_listado_excel
        '
        Me.Check_generar_listado_excel.Checked = True
        Me.Check_generar_listado_excel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_generar_listado_excel.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_generar_listado_excel.Location = New System.Drawing.Point(12, 140)
        Me.Check_generar_listado_excel.Name = "Check_generar_listado_excel"
        Me.Check_generar_listado_excel.Size = New System.Drawing.Size(168, 18)
        Me.Check_generar_listado_excel.TabIndex = 64
        Me.Check_generar_listado_excel.Text = "Generar listado excel"
        Me.Check_generar_listado_excel.UseVisualStyleBackColor = True
        Me.Check_generar_listado_excel.Visible = False
        '
        'check_bit7
        '
        Me.check_bit7.AutoSize = True
        Me.check_bit7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check_bit7.Location = New System.Drawing.Point(390, 21)
        Me.check_bit7.Name = "check_bit7"
        Me.check_bit7.Size = New System.Drawing.Size(232, 21)
        Me.check_bit7.TabIndex = 68
        Me.check_bit7.Text = "Herramientas de conformar chapa"
        Me.check_bit7.UseVisualStyleBackColor = True
        '
        'check_bit2
        '
        Me.check_bit2.AutoSize = True
        Me.check_bit2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check_bit2.Location = New System.Drawing.Point(7, 48)
        Me.check_bit2.Name = "check_bit2"
        Me.check_bit2.Size = New System.Drawing.Size(115, 21)
        Me.check_bit2.TabIndex = 64
        Me.check_bit2.Text = "Aristas Ocultas"
        Me.check_bit2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.B_DWG)
        Me.GroupBox2.Controls.Add(Me.B_DXF)
        Me.GroupBox2.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(653, 33)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(164, 101)
        Me.GroupBox2.TabIndex = 101
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "File Format"
        '
        'B_DWG
        '
        Me.B_DWG.AutoSize = True
        Me.B_DWG.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_DWG.Location = New System.Drawing.Point(17, 52)
        Me.B_DWG.Name = "B_DWG"
        Me.B_DWG.Size = New System.Drawing.Size(121, 21)
        Me.B_DWG.TabIndex = 69
        Me.B_DWG.Text = "EXPORT TO DWG"
        Me.B_DWG.UseVisualStyleBackColor = True
        '
        'B_DXF
        '
        Me.B_DXF.AutoSize = True
        Me.B_DXF.Checked = True
        Me.B_DXF.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_DXF.Location = New System.Drawing.Point(17, 21)
        Me.B_DXF.Name = "B_DXF"
        Me.B_DXF.Size = New System.Drawing.Size(111, 21)
        Me.B_DXF.TabIndex = 68
        Me.B_DXF.TabStop = True
        Me.B_DXF.Text = "EXPORT TO DXF"
        Me.B_DXF.UseVisualStyleBackColor = True
        '
        'check_bit4
        '
        Me.check_bit4.AutoSize = True
        Me.check_bit4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check_bit4.Location = New System.Drawing.Point(122, 49)
        Me.check_bit4.Name = "check_bit4"
        Me.check_bit4.Size = New System.Drawing.Size(71, 21)
        Me.check_bit4.TabIndex = 66
        Me.check_bit4.Text = "Croquis"
        Me.check_bit4.UseVisualStyleBackColor = True
        '
        'check_bit3
        '
        Me.check_bit3.AutoSize = True
        Me.check_bit3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check_bit3.Location = New System.Drawing.Point(122, 25)
        Me.check_bit3.Name = "check_bit3"
        Me.check_bit3.Size = New System.Drawing.Size(131, 21)
        Me.check_bit3.TabIndex = 65
        Me.check_bit3.Text = "Líneas de pliegue"
        Me.check_bit3.UseVisualStyleBackColor = True
        '
        'b_seleccionar_ruta
        '
        Me.b_seleccionar_ruta.AutoSize = True
        Me.b_seleccionar_ruta.Checked = True
        Me.b_seleccionar_ruta.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_seleccionar_ruta.Location = New System.Drawing.Point(25, 248)
        Me.b_seleccionar_ruta.Name = "b_seleccionar_ruta"
        Me.b_seleccionar_ruta.Size = New System.Drawing.Size(128, 21)
        Me.b_seleccionar_ruta.TabIndex = 99
        Me.b_seleccionar_ruta.TabStop = True
        Me.b_seleccionar_ruta.Text = "Seleccionar Ruta"
        Me.b_seleccionar_ruta.UseVisualStyleBackColor = True
        '
        'T_nueva_ruta
        '
        Me.T_nueva_ruta.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_nueva_ruta.Location = New System.Drawing.Point(153, 247)
        Me.T_nueva_ruta.Name = "T_nueva_ruta"
        Me.T_nueva_ruta.Size = New System.Drawing.Size(1047, 22)
        Me.T_nueva_ruta.TabIndex = 97
        '
        'b_misma_ubic_doc
        '
        Me.b_misma_ubic_doc.AutoSize = True
        Me.b_misma_ubic_doc.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_misma_ubic_doc.Location = New System.Drawing.Point(25, 225)
        Me.b_misma_ubic_doc.Name = "b_misma_ubic_doc"
        Me.b_misma_ubic_doc.Size = New System.Drawing.Size(289, 21)
        Me.b_misma_ubic_doc.TabIndex = 100
        Me.b_misma_ubic_doc.Text = "Guardar en la misma ubicación  que la pieza"
        Me.b_misma_ubic_doc.UseVisualStyleBackColor = True
        Me.b_misma_ubic_doc.Visible = False
        '
        'check_bit5
        '
        Me.check_bit5.AutoSize = True
        Me.check_bit5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check_bit5.Location = New System.Drawing.Point(257, 21)
        Me.check_bit5.Name = "check_bit5"
        Me.check_bit5.Size = New System.Drawing.Size(95, 21)
        Me.check_bit5.TabIndex = 69
        Me.check_bit5.Text = "Envolvente"
        Me.check_bit5.UseVisualStyleBackColor = True
        '
        'BrowseButton
        '
        Me.BrowseButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BrowseButton.BackColor = System.Drawing.Color.White
        Me.BrowseButton.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.Location = New System.Drawing.Point(1206, 241)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(76, 28)
        Me.BrowseButton.TabIndex = 98
        Me.BrowseButton.Text = "Examinar..."
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 16)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Listado piezas:"
        Me.Label1.Visible = False
        '
        'MyListView
        '
        Me.MyListView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyListView.CheckBoxes = True
        Me.MyListView.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyListView.GridLines = True
        Me.MyListView.HideSelection = False
        Me.MyListView.Location = New System.Drawing.Point(1107, 722)
        Me.MyListView.Name = "MyListView"
        Me.MyListView.Size = New System.Drawing.Size(0, 0)
        Me.MyListView.TabIndex = 94
        Me.MyListView.UseCompatibleStateImageBehavior = False
        Me.MyListView.View = System.Windows.Forms.View.Details
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.check_bit5)
        Me.GroupBox1.Controls.Add(Me.check_bit4)
        Me.GroupBox1.Controls.Add(Me.check_bit3)
        Me.GroupBox1.Controls.Add(Me.check_bit7)
        Me.GroupBox1.Controls.Add(Me.check_bit2)
        Me.GroupBox1.Controls.Add(Me.check_bit1)
        Me.GroupBox1.Controls.Add(Me.check_bit6)
        Me.GroupBox1.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(25, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(624, 105)
        Me.GroupBox1.TabIndex = 96
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dwg Options"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.White
        Me.GroupBox6.Controls.Add(Me.R_guardado_exportacion)
        Me.GroupBox6.Controls.Add(Me.R_guardado_exportacion_num_pieza_mat)
        Me.GroupBox6.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox6.Location = New System.Drawing.Point(25, 156)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(465, 63)
        Me.GroupBox6.TabIndex = 105
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Export Filename Options"
        '
        'R_guardado_exportacion
        '
        Me.R_guardado_exportacion.AutoSize = True
        Me.R_guardado_exportacion.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_guardado_exportacion.Location = New System.Drawing.Point(302, 22)
        Me.R_guardado_exportacion.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_guardado_exportacion.Name = "R_guardado_exportacion"
        Me.R_guardado_exportacion.Size = New System.Drawing.Size(119, 20)
        Me.R_guardado_exportacion.TabIndex = 274
        Me.R_guardado_exportacion.Text = "Número de pieza"
        Me.R_guardado_exportacion.UseVisualStyleBackColor = True
        '
        'R_guardado_exportacion_num_pieza_mat
        '
        Me.R_guardado_exportacion_num_pieza_mat.AutoSize = True
        Me.R_guardado_exportacion_num_pieza_mat.Checked = True
        Me.R_guardado_exportacion_num_pieza_mat.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_guardado_exportacion_num_pieza_mat.Location = New System.Drawing.Point(11, 22)
        Me.R_guardado_exportacion_num_pieza_mat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_guardado_exportacion_num_pieza_mat.Name = "R_guardado_exportacion_num_pieza_mat"
        Me.R_guardado_exportacion_num_pieza_mat.Size = New System.Drawing.Size(285, 20)
        Me.R_guardado_exportacion_num_pieza_mat.TabIndex = 273
        Me.R_guardado_exportacion_num_pieza_mat.TabStop = True
        Me.R_guardado_exportacion_num_pieza_mat.Text = "Número de pieza - material - espesor - cantidad"
        Me.R_guardado_exportacion_num_pieza_mat.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToOrderColumns = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Check})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.Location = New System.Drawing.Point(16, 347)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.Size = New System.Drawing.Size(1430, 319)
        Me.DataGridView1.TabIndex = 106
        '
        'Check
        '
        Me.Check.HeaderText = "Check"
        Me.Check.Name = "Check"
        Me.Check.Width = 50
        '
        'hiloSegundoPlano
        '
        Me.hiloSegundoPlano.WorkerSupportsCancellation = True
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(16, 722)
        Me.ProgressBar.Margin = New System.Windows.Forms.Padding(2)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(298, 20)
        Me.ProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar.TabIndex = 273
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(837, 275)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 274
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.B_NINGUNA_OP)
        Me.GroupBox7.Controls.Add(Me.B_todas_OP)
        Me.GroupBox7.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 72)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(108, 66)
        Me.GroupBox7.TabIndex = 108
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Seleccionar"
        '
        'B_NINGUNA_OP
        '
        Me.B_NINGUNA_OP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_NINGUNA_OP.BackColor = System.Drawing.Color.White
        Me.B_NINGUNA_OP.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_NINGUNA_OP.Image = CType(resources.GetObject("B_NINGUNA_OP.Image"), System.Drawing.Image)
        Me.B_NINGUNA_OP.Location = New System.Drawing.Point(62, 20)
        Me.B_NINGUNA_OP.Name = "B_NINGUNA_OP"
        Me.B_NINGUNA_OP.Size = New System.Drawing.Size(40, 40)
        Me.B_NINGUNA_OP.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.B_NINGUNA_OP, "Deseleccionar todas")
        Me.B_NINGUNA_OP.UseVisualStyleBackColor = False
        '
        'B_todas_OP
        '
        Me.B_todas_OP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_todas_OP.BackColor = System.Drawing.Color.White
        Me.B_todas_OP.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_todas_OP.Image = CType(resources.GetObject("B_todas_OP.Image"), System.Drawing.Image)
        Me.B_todas_OP.Location = New System.Drawing.Point(6, 20)
        Me.B_todas_OP.Name = "B_todas_OP"
        Me.B_todas_OP.Size = New System.Drawing.Size(40, 40)
        Me.B_todas_OP.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.B_todas_OP, "Seleccionar Todas")
        Me.B_todas_OP.UseVisualStyleBackColor = False
        '
        'Check_EXPORTAR_STEP
        '
        Me.Check_EXPORTAR_STEP.Checked = True
        Me.Check_EXPORTAR_STEP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_EXPORTAR_STEP.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_EXPORTAR_STEP.Location = New System.Drawing.Point(194, 122)
        Me.Check_EXPORTAR_STEP.Name = "Check_EXPORTAR_STEP"
        Me.Check_EXPORTAR_STEP.Size = New System.Drawing.Size(377, 22)
        Me.Check_EXPORTAR_STEP.TabIndex = 109
        Me.Check_EXPORTAR_STEP.Text = "Exportar STEP"
        Me.Check_EXPORTAR_STEP.UseVisualStyleBackColor = True
        '
        'B_ABRIR_UBICACION
        '
        Me.B_ABRIR_UBICACION.BackColor = System.Drawing.Color.White
        Me.B_ABRIR_UBICACION.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ABRIR_UBICACION.Image = CType(resources.GetObject("B_ABRIR_UBICACION.Image"), System.Drawing.Image)
        Me.B_ABRIR_UBICACION.Location = New System.Drawing.Point(99, 16)
        Me.B_ABRIR_UBICACION.Name = "B_ABRIR_UBICACION"
        Me.B_ABRIR_UBICACION.Size = New System.Drawing.Size(44, 44)
        Me.B_ABRIR_UBICACION.TabIndex = 275
        Me.B_ABRIR_UBICACION.UseVisualStyleBackColor = False
        '
        'F_DXF_NEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1451, 678)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.b_seleccionar_ruta)
        Me.Controls.Add(Me.T_nueva_ruta)
        Me.Controls.Add(Me.b_misma_ubic_doc)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MyListView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1467, 717)
        Me.MinimumSize = New System.Drawing.Size(1467, 717)
        Me.Name = "F_DXF_NEW"
        Me.Text = "Export Sheet Metal to Dxf - Dwg"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
