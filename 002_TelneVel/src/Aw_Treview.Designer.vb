Partial Class Aw_Treview
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aw_Treview))
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ImagenesPeque = New System.Windows.Forms.ImageList(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.aa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.identificador = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.id_padre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SWconfigname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Doctype = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PathName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Formato = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Print = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gbxSearchByText = New System.Windows.Forms.GroupBox
        Me.B_clean_bytext = New System.Windows.Forms.Button
        Me.Check_seleccionar_bytext = New System.Windows.Forms.CheckBox
        Me.btnNodeTextSearch = New System.Windows.Forms.Button
        Me.txtNodeTextSearch = New System.Windows.Forms.TextBox
        Me.label3 = New System.Windows.Forms.Label
        Me.cbListViewCombo = New System.Windows.Forms.ComboBox
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.Check_seleccionar_byID = New System.Windows.Forms.CheckBox
        Me.btnNodeTagSearch = New System.Windows.Forms.Button
        Me.txtTagSearch = New System.Windows.Forms.TextBox
        Me.label4 = New System.Windows.Forms.Label
        Me.gbxNodeSearch = New System.Windows.Forms.GroupBox
        Me.B_clean_byName = New System.Windows.Forms.Button
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.btnFindNode = New System.Windows.Forms.Button
        Me.txtNodeSearch = New System.Windows.Forms.TextBox
        Me.label5 = New System.Windows.Forms.Label
        Me.gbxNodeInfo = New System.Windows.Forms.GroupBox
        Me.txtText = New System.Windows.Forms.TextBox
        Me.label7 = New System.Windows.Forms.Label
        Me.txtParentName = New System.Windows.Forms.TextBox
        Me.label2 = New System.Windows.Forms.Label
        Me.txtTag = New System.Windows.Forms.TextBox
        Me.label6 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.label1 = New System.Windows.Forms.Label
        Me.ListView1 = New Control_ListView_heredado.MyListView
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.T_configname_swmodel = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.T_model_actual = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.B_RUTAS = New System.Windows.Forms.Button
        Me.Check_ELEMENTOS_UNICOS = New System.Windows.Forms.CheckBox
        Me.Check_toolbox = New System.Windows.Forms.CheckBox
        Me.Check_cambios_tiempo_real = New System.Windows.Forms.CheckBox
        Me.Check_componentes_con_plano = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.C_configuraciones = New System.Windows.Forms.ComboBox
        Me.B_CONF = New System.Windows.Forms.Button
        Me.B_Reload_Modelo = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.B_EXPAND_ALL = New System.Windows.Forms.Button
        Me.B_COLLAPSE_ALL = New System.Windows.Forms.Button
        Me.B_llenar_treeview = New System.Windows.Forms.Button
        Me.B_cargar_planos = New System.Windows.Forms.Button
        Me.B_MARCAR_TODOS_TREE = New System.Windows.Forms.Button
        Me.B_DESMARCAR_TODOS_TREE = New System.Windows.Forms.Button
        Me.B_SELECT_ALL_LISTVIEW = New System.Windows.Forms.Button
        Me.B_DESMARCAR_TODOS_LISTVIEW = New System.Windows.Forms.Button
        Me.B_START1 = New System.Windows.Forms.Button
        Me.B_START2 = New System.Windows.Forms.Button
        Me.B_open = New System.Windows.Forms.Button
        Me.txtTextoQR2 = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.T_PG_MODELO = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.C_PG_MODELO = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.T_VALORES_ESPECIALES = New System.Windows.Forms.TextBox
        Me.C_PP_MODELO = New System.Windows.Forms.ComboBox
        Me.T_PP_MODELO = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.C_VALORES_ESPECIALES = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.b_seleccionar_ruta = New System.Windows.Forms.RadioButton
        Me.T_nueva_ruta = New System.Windows.Forms.TextBox
        Me.b_misma_ubic__doc_abierto = New System.Windows.Forms.RadioButton
        Me.b_misma_ubicacion = New System.Windows.Forms.RadioButton
        Me.C_IDIOMA = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.c_acotacion = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTextoQR = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Check_print_ALL_color = New System.Windows.Forms.CheckBox
        Me.Check_print_color = New System.Windows.Forms.CheckBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.C_exportar_hojas_separadas = New System.Windows.Forms.CheckBox
        Me.Check_PRINT = New System.Windows.Forms.CheckBox
        Me.Check_PDF = New System.Windows.Forms.CheckBox
        Me.Check_DWG = New System.Windows.Forms.CheckBox
        Me.Check_DXF = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Check_rutas_excluidas = New System.Windows.Forms.CheckBox
        Me.Check_insertar_qr = New System.Windows.Forms.CheckBox
        Me.Check_imagen_previa = New System.Windows.Forms.CheckBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.btGenerarQR = New System.Windows.Forms.Button
        Me.imgQR = New System.Windows.Forms.PictureBox
        Me.Group_configuracion_qr = New System.Windows.Forms.GroupBox
        Me.btGuardarQR = New System.Windows.Forms.Button
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.N_y = New System.Windows.Forms.NumericUpDown
        Me.N_x = New System.Windows.Forms.NumericUpDown
        Me.N_tamaño = New System.Windows.Forms.NumericUpDown
        Me.Label50 = New System.Windows.Forms.Label
        Me.N_MARGEN = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.b_personalizado = New System.Windows.Forms.RadioButton
        Me.B_SUP_IZQ = New System.Windows.Forms.RadioButton
        Me.B_INF_DCHA = New System.Windows.Forms.RadioButton
        Me.B_INF_IZQ = New System.Windows.Forms.RadioButton
        Me.B_SUP_DCHA = New System.Windows.Forms.RadioButton
        Me.opForzarUTF = New System.Windows.Forms.CheckBox
        Me.pColorQR = New System.Windows.Forms.Panel
        Me.pColorFondo = New System.Windows.Forms.Panel
        Me.btColorQR = New System.Windows.Forms.Button
        Me.btColorFondo = New System.Windows.Forms.Button
        Me.txtEscalaPixel = New System.Windows.Forms.MaskedTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lsNivelCorreccion = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.R_guardado_plano_nombre_doc_hoja = New System.Windows.Forms.RadioButton
        Me.R_guardado_plano_nombre_doc = New System.Windows.Forms.RadioButton
        Me.R_personalizado = New System.Windows.Forms.RadioButton
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.GroupBox_personalizado = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.B_AÑADIR_caracter_personalizado = New System.Windows.Forms.Button
        Me.T_caracter_personalizado = New System.Windows.Forms.TextBox
        Me.B_AÑADIR_PG_MODELO = New System.Windows.Forms.Button
        Me.B_borrar_txt_guardado = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.C_VALORES_ESPECIALES2 = New System.Windows.Forms.ComboBox
        Me.T_PG_MODELO2 = New System.Windows.Forms.TextBox
        Me.T_VALORES_ESPECIALES2 = New System.Windows.Forms.TextBox
        Me.B_AÑADIR_VALOR_ESPECIAL = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.C_PG_MODELO2 = New System.Windows.Forms.ComboBox
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxSearchByText.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.gbxNodeSearch.SuspendLayout()
        Me.gbxNodeInfo.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_configuracion_qr.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        CType(Me.N_y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_x, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_tamaño, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_MARGEN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox_personalizado.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.CheckBoxes = True
        Me.TreeView1.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(301, 402)
        Me.TreeView1.TabIndex = 0
        '
        'ImagenesPeque
        '
        Me.ImagenesPeque.ImageStream = CType(resources.GetObject("ImagenesPeque.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImagenesPeque.TransparentColor = System.Drawing.Color.Transparent
        Me.ImagenesPeque.Images.SetKeyName(0, "Drawings - small.bmp")
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.aa, Me.identificador, Me.id_padre, Me.SWconfigname, Me.Doctype, Me.PathName, Me.Col_Formato, Me.Print})
        Me.DataGridView1.Location = New System.Drawing.Point(53, 165)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(30, 38)
        Me.DataGridView1.TabIndex = 2
        Me.DataGridView1.Visible = False
        '
        'aa
        '
        Me.aa.HeaderText = "Nombre"
        Me.aa.Name = "aa"
        Me.aa.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.aa.Width = 150
        '
        'identificador
        '
        Me.identificador.HeaderText = "ID"
        Me.identificador.Name = "identificador"
        '
        'id_padre
        '
        Me.id_padre.HeaderText = "Id_Padre"
        Me.id_padre.Name = "id_padre"
        '
        'SWconfigname
        '
        Me.SWconfigname.HeaderText = "Configname"
        Me.SWconfigname.Name = "SWconfigname"
        Me.SWconfigname.Width = 200
        '
        'Doctype
        '
        Me.Doctype.HeaderText = "Doctype"
        Me.Doctype.Name = "Doctype"
        '
        'PathName
        '
        Me.PathName.HeaderText = "PathName"
        Me.PathName.Name = "PathName"
        Me.PathName.Width = 350
        '
        'Col_Formato
        '
        Me.Col_Formato.HeaderText = "Formato"
        Me.Col_Formato.Items.AddRange(New Object() {"A4", "A3", "A2", "A1", "A0"})
        Me.Col_Formato.Name = "Col_Formato"
        Me.Col_Formato.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_Formato.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Print
        '
        Me.Print.HeaderText = "Print"
        Me.Print.Name = "Print"
        '
        'gbxSearchByText
        '
        Me.gbxSearchByText.Controls.Add(Me.B_clean_bytext)
        Me.gbxSearchByText.Controls.Add(Me.Check_seleccionar_bytext)
        Me.gbxSearchByText.Controls.Add(Me.btnNodeTextSearch)
        Me.gbxSearchByText.Controls.Add(Me.txtNodeTextSearch)
        Me.gbxSearchByText.Controls.Add(Me.label3)
        Me.gbxSearchByText.Location = New System.Drawing.Point(4, 21)
        Me.gbxSearchByText.Name = "gbxSearchByText"
        Me.gbxSearchByText.Size = New System.Drawing.Size(318, 77)
        Me.gbxSearchByText.TabIndex = 3
        Me.gbxSearchByText.TabStop = False
        Me.gbxSearchByText.Text = "Node Search (By Component Name)"
        '
        'B_clean_bytext
        '
        Me.B_clean_bytext.BackColor = System.Drawing.Color.White
        Me.B_clean_bytext.Image = CType(resources.GetObject("B_clean_bytext.Image"), System.Drawing.Image)
        Me.B_clean_bytext.Location = New System.Drawing.Point(269, 17)
        Me.B_clean_bytext.Name = "B_clean_bytext"
        Me.B_clean_bytext.Size = New System.Drawing.Size(42, 39)
        Me.B_clean_bytext.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.B_clean_bytext, "Limpiar búsqueda")
        Me.B_clean_bytext.UseVisualStyleBackColor = False
        '
        'Check_seleccionar_bytext
        '
        Me.Check_seleccionar_bytext.AutoSize = True
        Me.Check_seleccionar_bytext.Location = New System.Drawing.Point(40, 48)
        Me.Check_seleccionar_bytext.Name = "Check_seleccionar_bytext"
        Me.Check_seleccionar_bytext.Size = New System.Drawing.Size(84, 18)
        Me.Check_seleccionar_bytext.TabIndex = 8
        Me.Check_seleccionar_bytext.Text = "Seleccionar"
        Me.Check_seleccionar_bytext.UseVisualStyleBackColor = True
        '
        'btnNodeTextSearch
        '
        Me.btnNodeTextSearch.BackColor = System.Drawing.Color.White
        Me.btnNodeTextSearch.Image = CType(resources.GetObject("btnNodeTextSearch.Image"), System.Drawing.Image)
        Me.btnNodeTextSearch.Location = New System.Drawing.Point(222, 17)
        Me.btnNodeTextSearch.Name = "btnNodeTextSearch"
        Me.btnNodeTextSearch.Size = New System.Drawing.Size(42, 39)
        Me.btnNodeTextSearch.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.btnNodeTextSearch, "Buscar")
        Me.btnNodeTextSearch.UseVisualStyleBackColor = False
        '
        'txtNodeTextSearch
        '
        Me.txtNodeTextSearch.Location = New System.Drawing.Point(40, 18)
        Me.txtNodeTextSearch.Name = "txtNodeTextSearch"
        Me.txtNodeTextSearch.Size = New System.Drawing.Size(171, 22)
        Me.txtNodeTextSearch.TabIndex = 6
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(6, 22)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(31, 14)
        Me.label3.TabIndex = 5
        Me.label3.Text = "Text:"
        '
        'cbListViewCombo
        '
        Me.cbListViewCombo.FormattingEnabled = True
        Me.cbListViewCombo.Location = New System.Drawing.Point(4, 402)
        Me.cbListViewCombo.Margin = New System.Windows.Forms.Padding(2)
        Me.cbListViewCombo.Name = "cbListViewCombo"
        Me.cbListViewCombo.Size = New System.Drawing.Size(92, 21)
        Me.cbListViewCombo.TabIndex = 13
        Me.cbListViewCombo.Visible = False
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.Check_seleccionar_byID)
        Me.groupBox1.Controls.Add(Me.btnNodeTagSearch)
        Me.groupBox1.Controls.Add(Me.txtTagSearch)
        Me.groupBox1.Controls.Add(Me.label4)
        Me.groupBox1.Location = New System.Drawing.Point(151, 8)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(54, 34)
        Me.groupBox1.TabIndex = 6
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Node Search (By Id)"
        Me.groupBox1.Visible = False
        '
        'Check_seleccionar_byID
        '
        Me.Check_seleccionar_byID.AutoSize = True
        Me.Check_seleccionar_byID.Location = New System.Drawing.Point(331, 20)
        Me.Check_seleccionar_byID.Name = "Check_seleccionar_byID"
        Me.Check_seleccionar_byID.Size = New System.Drawing.Size(82, 17)
        Me.Check_seleccionar_byID.TabIndex = 14
        Me.Check_seleccionar_byID.Text = "Seleccionar"
        Me.Check_seleccionar_byID.UseVisualStyleBackColor = True
        '
        'btnNodeTagSearch
        '
        Me.btnNodeTagSearch.Location = New System.Drawing.Point(250, 16)
        Me.btnNodeTagSearch.Name = "btnNodeTagSearch"
        Me.btnNodeTagSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnNodeTagSearch.TabIndex = 7
        Me.btnNodeTagSearch.Text = "Find"
        Me.btnNodeTagSearch.UseVisualStyleBackColor = True
        '
        'txtTagSearch
        '
        Me.txtTagSearch.Location = New System.Drawing.Point(50, 19)
        Me.txtTagSearch.Name = "txtTagSearch"
        Me.txtTagSearch.Size = New System.Drawing.Size(188, 20)
        Me.txtTagSearch.TabIndex = 6
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(6, 22)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(19, 13)
        Me.label4.TabIndex = 5
        Me.label4.Text = "Id:"
        '
        'gbxNodeSearch
        '
        Me.gbxNodeSearch.Controls.Add(Me.B_clean_byName)
        Me.gbxNodeSearch.Controls.Add(Me.CheckBox2)
        Me.gbxNodeSearch.Controls.Add(Me.btnFindNode)
        Me.gbxNodeSearch.Controls.Add(Me.txtNodeSearch)
        Me.gbxNodeSearch.Controls.Add(Me.label5)
        Me.gbxNodeSearch.Location = New System.Drawing.Point(218, 8)
        Me.gbxNodeSearch.Name = "gbxNodeSearch"
        Me.gbxNodeSearch.Size = New System.Drawing.Size(49, 26)
        Me.gbxNodeSearch.TabIndex = 5
        Me.gbxNodeSearch.TabStop = False
        Me.gbxNodeSearch.Text = "Node Search (By Name)"
        Me.gbxNodeSearch.Visible = False
        '
        'B_clean_byName
        '
        Me.B_clean_byName.Location = New System.Drawing.Point(330, 20)
        Me.B_clean_byName.Name = "B_clean_byName"
        Me.B_clean_byName.Size = New System.Drawing.Size(75, 23)
        Me.B_clean_byName.TabIndex = 17
        Me.B_clean_byName.Text = "Clean"
        Me.B_clean_byName.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(411, 24)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(82, 17)
        Me.CheckBox2.TabIndex = 16
        Me.CheckBox2.Text = "Seleccionar"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'btnFindNode
        '
        Me.btnFindNode.Location = New System.Drawing.Point(250, 20)
        Me.btnFindNode.Name = "btnFindNode"
        Me.btnFindNode.Size = New System.Drawing.Size(75, 23)
        Me.btnFindNode.TabIndex = 7
        Me.btnFindNode.Text = "Find"
        Me.btnFindNode.UseVisualStyleBackColor = True
        '
        'txtNodeSearch
        '
        Me.txtNodeSearch.Location = New System.Drawing.Point(50, 21)
        Me.txtNodeSearch.Name = "txtNodeSearch"
        Me.txtNodeSearch.Size = New System.Drawing.Size(188, 20)
        Me.txtNodeSearch.TabIndex = 6
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(6, 24)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(38, 13)
        Me.label5.TabIndex = 5
        Me.label5.Text = "Name:"
        '
        'gbxNodeInfo
        '
        Me.gbxNodeInfo.Controls.Add(Me.txtText)
        Me.gbxNodeInfo.Controls.Add(Me.label7)
        Me.gbxNodeInfo.Controls.Add(Me.txtParentName)
        Me.gbxNodeInfo.Controls.Add(Me.label2)
        Me.gbxNodeInfo.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.gbxNodeInfo.Location = New System.Drawing.Point(3, 520)
        Me.gbxNodeInfo.Name = "gbxNodeInfo"
        Me.gbxNodeInfo.Size = New System.Drawing.Size(328, 78)
        Me.gbxNodeInfo.TabIndex = 4
        Me.gbxNodeInfo.TabStop = False
        Me.gbxNodeInfo.Text = "Información nodo seleccionado"
        '
        'txtText
        '
        Me.txtText.Enabled = False
        Me.txtText.Location = New System.Drawing.Point(82, 48)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(199, 22)
        Me.txtText.TabIndex = 8
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(39, 50)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(31, 14)
        Me.label7.TabIndex = 6
        Me.label7.Text = "Text:"
        '
        'txtParentName
        '
        Me.txtParentName.Enabled = False
        Me.txtParentName.Location = New System.Drawing.Point(82, 20)
        Me.txtParentName.Name = "txtParentName"
        Me.txtParentName.Size = New System.Drawing.Size(199, 22)
        Me.txtParentName.TabIndex = 5
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(2, 22)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(77, 14)
        Me.label2.TabIndex = 1
        Me.label2.Text = "Parent Name:"
        '
        'txtTag
        '
        Me.txtTag.Enabled = False
        Me.txtTag.Location = New System.Drawing.Point(83, 123)
        Me.txtTag.Name = "txtTag"
        Me.txtTag.Size = New System.Drawing.Size(41, 20)
        Me.txtTag.TabIndex = 9
        Me.txtTag.Visible = False
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(89, 106)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(21, 13)
        Me.label6.TabIndex = 7
        Me.label6.Text = "ID:"
        Me.label6.Visible = False
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(89, 173)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(38, 20)
        Me.txtName.TabIndex = 4
        Me.txtName.Visible = False
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(97, 152)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(32, 13)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Path:"
        Me.label1.Visible = False
        '
        'ListView1
        '
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.LabelEdit = True
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(2)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowItemToolTips = True
        Me.ListView1.Size = New System.Drawing.Size(995, 356)
        Me.ListView1.TabIndex = 12
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.T_configname_swmodel)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.T_model_actual)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 441)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(328, 73)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Información documento activo"
        '
        'T_configname_swmodel
        '
        Me.T_configname_swmodel.Enabled = False
        Me.T_configname_swmodel.Location = New System.Drawing.Point(88, 46)
        Me.T_configname_swmodel.Name = "T_configname_swmodel"
        Me.T_configname_swmodel.Size = New System.Drawing.Size(235, 22)
        Me.T_configname_swmodel.TabIndex = 15
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 14)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Configuración:"
        '
        'T_model_actual
        '
        Me.T_model_actual.Enabled = False
        Me.T_model_actual.Location = New System.Drawing.Point(88, 17)
        Me.T_model_actual.Name = "T_model_actual"
        Me.T_model_actual.Size = New System.Drawing.Size(235, 22)
        Me.T_model_actual.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 14)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Modelo:"
        '
        'B_RUTAS
        '
        Me.B_RUTAS.BackColor = System.Drawing.Color.White
        Me.B_RUTAS.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.B_RUTAS.Location = New System.Drawing.Point(268, 121)
        Me.B_RUTAS.Name = "B_RUTAS"
        Me.B_RUTAS.Size = New System.Drawing.Size(107, 23)
        Me.B_RUTAS.TabIndex = 273
        Me.B_RUTAS.Text = "Rutas exluidas"
        Me.B_RUTAS.UseVisualStyleBackColor = False
        '
        'Check_ELEMENTOS_UNICOS
        '
        Me.Check_ELEMENTOS_UNICOS.AutoSize = True
        Me.Check_ELEMENTOS_UNICOS.Checked = True
        Me.Check_ELEMENTOS_UNICOS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_ELEMENTOS_UNICOS.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Check_ELEMENTOS_UNICOS.Location = New System.Drawing.Point(7, 50)
        Me.Check_ELEMENTOS_UNICOS.Name = "Check_ELEMENTOS_UNICOS"
        Me.Check_ELEMENTOS_UNICOS.Size = New System.Drawing.Size(188, 18)
        Me.Check_ELEMENTOS_UNICOS.TabIndex = 77
        Me.Check_ELEMENTOS_UNICOS.Text = "Cargar sólo elementos únicos"
        Me.Check_ELEMENTOS_UNICOS.UseVisualStyleBackColor = True
        '
        'Check_toolbox
        '
        Me.Check_toolbox.AutoSize = True
        Me.Check_toolbox.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Check_toolbox.Location = New System.Drawing.Point(267, 50)
        Me.Check_toolbox.Name = "Check_toolbox"
        Me.Check_toolbox.Size = New System.Drawing.Size(106, 18)
        Me.Check_toolbox.TabIndex = 76
        Me.Check_toolbox.Text = "Incluir ToolBox"
        Me.Check_toolbox.UseVisualStyleBackColor = True
        '
        'Check_cambios_tiempo_real
        '
        Me.Check_cambios_tiempo_real.AutoSize = True
        Me.Check_cambios_tiempo_real.Checked = True
        Me.Check_cambios_tiempo_real.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_cambios_tiempo_real.Location = New System.Drawing.Point(7, 23)
        Me.Check_cambios_tiempo_real.Name = "Check_cambios_tiempo_real"
        Me.Check_cambios_tiempo_real.Size = New System.Drawing.Size(149, 18)
        Me.Check_cambios_tiempo_real.TabIndex = 14
        Me.Check_cambios_tiempo_real.Text = "Cambios en tiempo real"
        Me.Check_cambios_tiempo_real.UseVisualStyleBackColor = True
        '
        'Check_componentes_con_plano
        '
        Me.Check_componentes_con_plano.AutoSize = True
        Me.Check_componentes_con_plano.Location = New System.Drawing.Point(166, 21)
        Me.Check_componentes_con_plano.Name = "Check_componentes_con_plano"
        Me.Check_componentes_con_plano.Size = New System.Drawing.Size(220, 18)
        Me.Check_componentes_con_plano.TabIndex = 13
        Me.Check_componentes_con_plano.Text = "Mostrar sólo componentes con plano"
        Me.Check_componentes_con_plano.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(61, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Configuración:"
        Me.Label9.Visible = False
        '
        'C_configuraciones
        '
        Me.C_configuraciones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_configuraciones.FormattingEnabled = True
        Me.C_configuraciones.Location = New System.Drawing.Point(64, 75)
        Me.C_configuraciones.Name = "C_configuraciones"
        Me.C_configuraciones.Size = New System.Drawing.Size(69, 21)
        Me.C_configuraciones.TabIndex = 11
        Me.C_configuraciones.Visible = False
        '
        'B_CONF
        '
        Me.B_CONF.BackColor = System.Drawing.Color.White
        Me.B_CONF.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_CONF.Image = CType(resources.GetObject("B_CONF.Image"), System.Drawing.Image)
        Me.B_CONF.Location = New System.Drawing.Point(59, 13)
        Me.B_CONF.Name = "B_CONF"
        Me.B_CONF.Size = New System.Drawing.Size(45, 45)
        Me.B_CONF.TabIndex = 255
        Me.ToolTip1.SetToolTip(Me.B_CONF, "Printer Config")
        Me.B_CONF.UseVisualStyleBackColor = False
        '
        'B_Reload_Modelo
        '
        Me.B_Reload_Modelo.BackColor = System.Drawing.Color.White
        Me.B_Reload_Modelo.Image = CType(resources.GetObject("B_Reload_Modelo.Image"), System.Drawing.Image)
        Me.B_Reload_Modelo.Location = New System.Drawing.Point(1368, 188)
        Me.B_Reload_Modelo.Name = "B_Reload_Modelo"
        Me.B_Reload_Modelo.Size = New System.Drawing.Size(44, 44)
        Me.B_Reload_Modelo.TabIndex = 215
        Me.ToolTip1.SetToolTip(Me.B_Reload_Modelo, "Reload Active Document")
        Me.B_Reload_Modelo.UseVisualStyleBackColor = False
        Me.B_Reload_Modelo.Visible = False
        '
        'B_EXPAND_ALL
        '
        Me.B_EXPAND_ALL.BackColor = System.Drawing.Color.White
        Me.B_EXPAND_ALL.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_EXPAND_ALL.Image = CType(resources.GetObject("B_EXPAND_ALL.Image"), System.Drawing.Image)
        Me.B_EXPAND_ALL.Location = New System.Drawing.Point(307, 7)
        Me.B_EXPAND_ALL.Name = "B_EXPAND_ALL"
        Me.B_EXPAND_ALL.Size = New System.Drawing.Size(44, 44)
        Me.B_EXPAND_ALL.TabIndex = 258
        Me.ToolTip1.SetToolTip(Me.B_EXPAND_ALL, "Expandir Nodos")
        Me.B_EXPAND_ALL.UseVisualStyleBackColor = False
        '
        'B_COLLAPSE_ALL
        '
        Me.B_COLLAPSE_ALL.BackColor = System.Drawing.Color.White
        Me.B_COLLAPSE_ALL.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_COLLAPSE_ALL.Image = CType(resources.GetObject("B_COLLAPSE_ALL.Image"), System.Drawing.Image)
        Me.B_COLLAPSE_ALL.Location = New System.Drawing.Point(307, 60)
        Me.B_COLLAPSE_ALL.Name = "B_COLLAPSE_ALL"
        Me.B_COLLAPSE_ALL.Size = New System.Drawing.Size(44, 44)
        Me.B_COLLAPSE_ALL.TabIndex = 259
        Me.ToolTip1.SetToolTip(Me.B_COLLAPSE_ALL, "Colapsar Nodos")
        Me.B_COLLAPSE_ALL.UseVisualStyleBackColor = False
        '
        'B_llenar_treeview
        '
        Me.B_llenar_treeview.BackColor = System.Drawing.Color.White
        Me.B_llenar_treeview.Image = CType(resources.GetObject("B_llenar_treeview.Image"), System.Drawing.Image)
        Me.B_llenar_treeview.Location = New System.Drawing.Point(307, 219)
        Me.B_llenar_treeview.Name = "B_llenar_treeview"
        Me.B_llenar_treeview.Size = New System.Drawing.Size(44, 44)
        Me.B_llenar_treeview.TabIndex = 260
        Me.ToolTip1.SetToolTip(Me.B_llenar_treeview, "Llenar TreeView")
        Me.B_llenar_treeview.UseVisualStyleBackColor = False
        '
        'B_cargar_planos
        '
        Me.B_cargar_planos.BackColor = System.Drawing.Color.White
        Me.B_cargar_planos.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_cargar_planos.Image = CType(resources.GetObject("B_cargar_planos.Image"), System.Drawing.Image)
        Me.B_cargar_planos.Location = New System.Drawing.Point(307, 272)
        Me.B_cargar_planos.Name = "B_cargar_planos"
        Me.B_cargar_planos.Size = New System.Drawing.Size(44, 44)
        Me.B_cargar_planos.TabIndex = 261
        Me.ToolTip1.SetToolTip(Me.B_cargar_planos, "Listar Planos para imprimir")
        Me.B_cargar_planos.UseVisualStyleBackColor = False
        '
        'B_MARCAR_TODOS_TREE
        '
        Me.B_MARCAR_TODOS_TREE.BackColor = System.Drawing.Color.White
        Me.B_MARCAR_TODOS_TREE.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_MARCAR_TODOS_TREE.Image = CType(resources.GetObject("B_MARCAR_TODOS_TREE.Image"), System.Drawing.Image)
        Me.B_MARCAR_TODOS_TREE.Location = New System.Drawing.Point(307, 113)
        Me.B_MARCAR_TODOS_TREE.Name = "B_MARCAR_TODOS_TREE"
        Me.B_MARCAR_TODOS_TREE.Size = New System.Drawing.Size(44, 44)
        Me.B_MARCAR_TODOS_TREE.TabIndex = 264
        Me.ToolTip1.SetToolTip(Me.B_MARCAR_TODOS_TREE, " Marcar Todos los nodos")
        Me.B_MARCAR_TODOS_TREE.UseVisualStyleBackColor = False
        '
        'B_DESMARCAR_TODOS_TREE
        '
        Me.B_DESMARCAR_TODOS_TREE.BackColor = System.Drawing.Color.White
        Me.B_DESMARCAR_TODOS_TREE.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_DESMARCAR_TODOS_TREE.Image = CType(resources.GetObject("B_DESMARCAR_TODOS_TREE.Image"), System.Drawing.Image)
        Me.B_DESMARCAR_TODOS_TREE.Location = New System.Drawing.Point(307, 166)
        Me.B_DESMARCAR_TODOS_TREE.Name = "B_DESMARCAR_TODOS_TREE"
        Me.B_DESMARCAR_TODOS_TREE.Size = New System.Drawing.Size(44, 44)
        Me.B_DESMARCAR_TODOS_TREE.TabIndex = 265
        Me.ToolTip1.SetToolTip(Me.B_DESMARCAR_TODOS_TREE, "Desmarcar todos los nodos")
        Me.B_DESMARCAR_TODOS_TREE.UseVisualStyleBackColor = False
        '
        'B_SELECT_ALL_LISTVIEW
        '
        Me.B_SELECT_ALL_LISTVIEW.BackColor = System.Drawing.Color.White
        Me.B_SELECT_ALL_LISTVIEW.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_SELECT_ALL_LISTVIEW.Image = CType(resources.GetObject("B_SELECT_ALL_LISTVIEW.Image"), System.Drawing.Image)
        Me.B_SELECT_ALL_LISTVIEW.Location = New System.Drawing.Point(1368, 7)
        Me.B_SELECT_ALL_LISTVIEW.Name = "B_SELECT_ALL_LISTVIEW"
        Me.B_SELECT_ALL_LISTVIEW.Size = New System.Drawing.Size(44, 44)
        Me.B_SELECT_ALL_LISTVIEW.TabIndex = 266
        Me.ToolTip1.SetToolTip(Me.B_SELECT_ALL_LISTVIEW, " Marcar Todos los planos")
        Me.B_SELECT_ALL_LISTVIEW.UseVisualStyleBackColor = False
        '
        'B_DESMARCAR_TODOS_LISTVIEW
        '
        Me.B_DESMARCAR_TODOS_LISTVIEW.BackColor = System.Drawing.Color.White
        Me.B_DESMARCAR_TODOS_LISTVIEW.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_DESMARCAR_TODOS_LISTVIEW.Image = CType(resources.GetObject("B_DESMARCAR_TODOS_LISTVIEW.Image"), System.Drawing.Image)
        Me.B_DESMARCAR_TODOS_LISTVIEW.Location = New System.Drawing.Point(1368, 57)
        Me.B_DESMARCAR_TODOS_LISTVIEW.Name = "B_DESMARCAR_TODOS_LISTVIEW"
        Me.B_DESMARCAR_TODOS_LISTVIEW.Size = New System.Drawing.Size(44, 44)
        Me.B_DESMARCAR_TODOS_LISTVIEW.TabIndex = 267
        Me.ToolTip1.SetToolTip(Me.B_DESMARCAR_TODOS_LISTVIEW, " Desmarcar Todos los planos")
        Me.B_DESMARCAR_TODOS_LISTVIEW.UseVisualStyleBackColor = False
        '
        'B_START1
        '
        Me.B_START1.BackColor = System.Drawing.Color.White
        Me.B_START1.Image = CType(resources.GetObject("B_START1.Image"), System.Drawing.Image)
        Me.B_START1.Location = New System.Drawing.Point(8, 12)
        Me.B_START1.Name = "B_START1"
        Me.B_START1.Size = New System.Drawing.Size(45, 45)
        Me.B_START1.TabIndex = 216
        Me.ToolTip1.SetToolTip(Me.B_START1, "Iniciar")
        Me.B_START1.UseVisualStyleBackColor = False
        '
        'B_START2
        '
        Me.B_START2.BackColor = System.Drawing.Color.White
        Me.B_START2.Image = CType(resources.GetObject("B_START2.Image"), System.Drawing.Image)
        Me.B_START2.Location = New System.Drawing.Point(3, 56)
        Me.B_START2.Name = "B_START2"
        Me.B_START2.Size = New System.Drawing.Size(44, 44)
        Me.B_START2.TabIndex = 270
        Me.ToolTip1.SetToolTip(Me.B_START2, "Reload Active Document")
        Me.B_START2.UseVisualStyleBackColor = False
        Me.B_START2.Visible = False
        '
        'B_open
        '
        Me.B_open.BackColor = System.Drawing.Color.White
        Me.B_open.Image = CType(resources.GetObject("B_open.Image"), System.Drawing.Image)
        Me.B_open.Location = New System.Drawing.Point(307, 325)
        Me.B_open.Name = "B_open"
        Me.B_open.Size = New System.Drawing.Size(44, 44)
        Me.B_open.TabIndex = 273
        Me.ToolTip1.SetToolTip(Me.B_open, "Abrir documento seleccionado en el árbol")
        Me.B_open.UseVisualStyleBackColor = False
        '
        'txtTextoQR2
        '
        Me.txtTextoQR2.Location = New System.Drawing.Point(101, 100)
        Me.txtTextoQR2.Name = "txtTextoQR2"
        Me.txtTextoQR2.ReadOnly = True
        Me.txtTextoQR2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTextoQR2.Size = New System.Drawing.Size(346, 22)
        Me.txtTextoQR2.TabIndex = 279
        Me.ToolTip1.SetToolTip(Me.txtTextoQR2, "Los nombres de los campos van entre corchetes")
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.T_PG_MODELO)
        Me.GroupBox4.Controls.Add(Me.CheckBox1)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Controls.Add(Me.C_PG_MODELO)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.T_VALORES_ESPECIALES)
        Me.GroupBox4.Controls.Add(Me.C_PP_MODELO)
        Me.GroupBox4.Controls.Add(Me.T_PP_MODELO)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.Label57)
        Me.GroupBox4.Controls.Add(Me.C_VALORES_ESPECIALES)
        Me.GroupBox4.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.GroupBox4.Location = New System.Drawing.Point(1082, 691)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(256, 99)
        Me.GroupBox4.TabIndex = 256
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Node Search (By Custom Property)"
        Me.GroupBox4.Visible = False
        '
        'T_PG_MODELO
        '
        Me.T_PG_MODELO.Enabled = False
        Me.T_PG_MODELO.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.T_PG_MODELO.Location = New System.Drawing.Point(250, 46)
        Me.T_PG_MODELO.Name = "T_PG_MODELO"
        Me.T_PG_MODELO.Size = New System.Drawing.Size(135, 22)
        Me.T_PG_MODELO.TabIndex = 281
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(331, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(84, 18)
        Me.CheckBox1.TabIndex = 14
        Me.CheckBox1.Text = "Seleccionar"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(7, 26)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(146, 14)
        Me.Label58.TabIndex = 280
        Me.Label58.Text = "Propiedad General Modelo"
        '
        'C_PG_MODELO
        '
        Me.C_PG_MODELO.BackColor = System.Drawing.Color.White
        Me.C_PG_MODELO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_PG_MODELO.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.C_PG_MODELO.FormattingEnabled = True
        Me.C_PG_MODELO.Location = New System.Drawing.Point(8, 46)
        Me.C_PG_MODELO.Name = "C_PG_MODELO"
        Me.C_PG_MODELO.Size = New System.Drawing.Size(227, 22)
        Me.C_PG_MODELO.TabIndex = 279
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(250, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Find"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'T_VALORES_ESPECIALES
        '
        Me.T_VALORES_ESPECIALES.Enabled = False
        Me.T_VALORES_ESPECIALES.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.T_VALORES_ESPECIALES.Location = New System.Drawing.Point(249, 146)
        Me.T_VALORES_ESPECIALES.Name = "T_VALORES_ESPECIALES"
        Me.T_VALORES_ESPECIALES.Size = New System.Drawing.Size(135, 22)
        Me.T_VALORES_ESPECIALES.TabIndex = 278
        '
        'C_PP_MODELO
        '
        Me.C_PP_MODELO.BackColor = System.Drawing.Color.White
        Me.C_PP_MODELO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_PP_MODELO.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.C_PP_MODELO.FormattingEnabled = True
        Me.C_PP_MODELO.Location = New System.Drawing.Point(7, 97)
        Me.C_PP_MODELO.Name = "C_PP_MODELO"
        Me.C_PP_MODELO.Size = New System.Drawing.Size(227, 22)
        Me.C_PP_MODELO.TabIndex = 273
        '
        'T_PP_MODELO
        '
        Me.T_PP_MODELO.Enabled = False
        Me.T_PP_MODELO.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.T_PP_MODELO.Location = New System.Drawing.Point(249, 97)
        Me.T_PP_MODELO.Name = "T_PP_MODELO"
        Me.T_PP_MODELO.Size = New System.Drawing.Size(135, 22)
        Me.T_PP_MODELO.TabIndex = 277
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(6, 77)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(179, 14)
        Me.Label56.TabIndex = 274
        Me.Label56.Text = "Propiedad Personalizada Modelo"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(6, 127)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(100, 14)
        Me.Label57.TabIndex = 276
        Me.Label57.Text = "Valores Especiales"
        '
        'C_VALORES_ESPECIALES
        '
        Me.C_VALORES_ESPECIALES.BackColor = System.Drawing.Color.White
        Me.C_VALORES_ESPECIALES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_VALORES_ESPECIALES.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.C_VALORES_ESPECIALES.FormattingEnabled = True
        Me.C_VALORES_ESPECIALES.Location = New System.Drawing.Point(7, 147)
        Me.C_VALORES_ESPECIALES.Name = "C_VALORES_ESPECIALES"
        Me.C_VALORES_ESPECIALES.Size = New System.Drawing.Size(227, 22)
        Me.C_VALORES_ESPECIALES.TabIndex = 275
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.gbxSearchByText)
        Me.GroupBox5.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 600)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(328, 107)
        Me.GroupBox5.TabIndex = 257
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Búsqueda"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ListView1)
        Me.Panel1.Controls.Add(Me.cbListViewCombo)
        Me.Panel1.Location = New System.Drawing.Point(362, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 360)
        Me.Panel1.TabIndex = 262
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.White
        Me.GroupBox6.Controls.Add(Me.BrowseButton)
        Me.GroupBox6.Controls.Add(Me.b_seleccionar_ruta)
        Me.GroupBox6.Controls.Add(Me.T_nueva_ruta)
        Me.GroupBox6.Controls.Add(Me.b_misma_ubic__doc_abierto)
        Me.GroupBox6.Controls.Add(Me.b_misma_ubicacion)
        Me.GroupBox6.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.GroupBox6.Location = New System.Drawing.Point(714, 361)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(648, 68)
        Me.GroupBox6.TabIndex = 263
        Me.GroupBox6.TabStop = False
        '
        'BrowseButton
        '
        Me.BrowseButton.BackColor = System.Drawing.Color.White
        Me.BrowseButton.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.BrowseButton.Location = New System.Drawing.Point(515, 35)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(88, 23)
        Me.BrowseButton.TabIndex = 13
        Me.BrowseButton.Text = "Explorar"
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'b_seleccionar_ruta
        '
        Me.b_seleccionar_ruta.AutoSize = True
        Me.b_seleccionar_ruta.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_seleccionar_ruta.Location = New System.Drawing.Point(5, 39)
        Me.b_seleccionar_ruta.Name = "b_seleccionar_ruta"
        Me.b_seleccionar_ruta.Size = New System.Drawing.Size(109, 18)
        Me.b_seleccionar_ruta.TabIndex = 18
        Me.b_seleccionar_ruta.Text = "Seleccionar Ruta"
        Me.b_seleccionar_ruta.UseVisualStyleBackColor = True
        '
        'T_nueva_ruta
        '
        Me.T_nueva_ruta.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_nueva_ruta.Location = New System.Drawing.Point(118, 37)
        Me.T_nueva_ruta.Name = "T_nueva_ruta"
        Me.T_nueva_ruta.Size = New System.Drawing.Size(391, 21)
        Me.T_nueva_ruta.TabIndex = 12
        '
        'b_misma_ubic__doc_abierto
        '
        Me.b_misma_ubic__doc_abierto.AutoSize = True
        Me.b_misma_ubic__doc_abierto.Checked = True
        Me.b_misma_ubic__doc_abierto.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_misma_ubic__doc_abierto.Location = New System.Drawing.Point(291, 14)
        Me.b_misma_ubic__doc_abierto.Name = "b_misma_ubic__doc_abierto"
        Me.b_misma_ubic__doc_abierto.Size = New System.Drawing.Size(299, 18)
        Me.b_misma_ubic__doc_abierto.TabIndex = 18
        Me.b_misma_ubic__doc_abierto.TabStop = True
        Me.b_misma_ubic__doc_abierto.Text = "Guardar pdf / dwg en la misma ubicación  doc abierto"
        Me.b_misma_ubic__doc_abierto.UseVisualStyleBackColor = True
        '
        'b_misma_ubicacion
        '
        Me.b_misma_ubicacion.AutoSize = True
        Me.b_misma_ubicacion.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_misma_ubicacion.Location = New System.Drawing.Point(6, 14)
        Me.b_misma_ubicacion.Name = "b_misma_ubicacion"
        Me.b_misma_ubicacion.Size = New System.Drawing.Size(273, 18)
        Me.b_misma_ubicacion.TabIndex = 17
        Me.b_misma_ubicacion.Text = "Guardar pdf / dwg en la ubicación de cada plano"
        Me.b_misma_ubicacion.UseVisualStyleBackColor = True
        '
        'C_IDIOMA
        '
        Me.C_IDIOMA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_IDIOMA.FormattingEnabled = True
        Me.C_IDIOMA.Location = New System.Drawing.Point(1376, 152)
        Me.C_IDIOMA.Name = "C_IDIOMA"
        Me.C_IDIOMA.Size = New System.Drawing.Size(26, 21)
        Me.C_IDIOMA.TabIndex = 13
        Me.C_IDIOMA.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(1412, 154)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 15)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Idioma"
        Me.Label10.Visible = False
        '
        'c_acotacion
        '
        Me.c_acotacion.AutoSize = True
        Me.c_acotacion.Checked = True
        Me.c_acotacion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.c_acotacion.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_acotacion.Location = New System.Drawing.Point(1376, 128)
        Me.c_acotacion.Name = "c_acotacion"
        Me.c_acotacion.Size = New System.Drawing.Size(79, 18)
        Me.c_acotacion.TabIndex = 19
        Me.c_acotacion.Text = "Acotación"
        Me.c_acotacion.UseVisualStyleBackColor = True
        Me.c_acotacion.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(278, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(147, 15)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "ORDEN DE FABRICACIÓN"
        '
        'txtTextoQR
        '
        Me.txtTextoQR.Location = New System.Drawing.Point(273, 49)
        Me.txtTextoQR.Name = "txtTextoQR"
        Me.txtTextoQR.Size = New System.Drawing.Size(201, 22)
        Me.txtTextoQR.TabIndex = 11
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Check_print_ALL_color)
        Me.GroupBox8.Controls.Add(Me.Check_print_color)
        Me.GroupBox8.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.GroupBox8.Location = New System.Drawing.Point(1067, 607)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(203, 74)
        Me.GroupBox8.TabIndex = 269
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Opciones Impresión"
        '
        'Check_print_ALL_color
        '
        Me.Check_print_ALL_color.AutoSize = True
        Me.Check_print_ALL_color.Location = New System.Drawing.Point(7, 45)
        Me.Check_print_ALL_color.Name = "Check_print_ALL_color"
        Me.Check_print_ALL_color.Size = New System.Drawing.Size(194, 18)
        Me.Check_print_ALL_color.TabIndex = 14
        Me.Check_print_ALL_color.Text = "Imprimir todas las vistas  a Color"
        Me.Check_print_ALL_color.UseVisualStyleBackColor = True
        '
        'Check_print_color
        '
        Me.Check_print_color.AutoSize = True
        Me.Check_print_color.Location = New System.Drawing.Point(6, 21)
        Me.Check_print_color.Name = "Check_print_color"
        Me.Check_print_color.Size = New System.Drawing.Size(193, 18)
        Me.Check_print_color.TabIndex = 13
        Me.Check_print_color.Text = "Imprimir vista Isométrica a Color"
        Me.Check_print_color.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.C_exportar_hojas_separadas)
        Me.GroupBox9.Controls.Add(Me.groupBox1)
        Me.GroupBox9.Controls.Add(Me.gbxNodeSearch)
        Me.GroupBox9.Location = New System.Drawing.Point(3, 106)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(51, 53)
        Me.GroupBox9.TabIndex = 270
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "GroupBox9"
        Me.GroupBox9.Visible = False
        '
        'C_exportar_hojas_separadas
        '
        Me.C_exportar_hojas_separadas.AutoSize = True
        Me.C_exportar_hojas_separadas.Location = New System.Drawing.Point(12, 54)
        Me.C_exportar_hojas_separadas.Name = "C_exportar_hojas_separadas"
        Me.C_exportar_hojas_separadas.Size = New System.Drawing.Size(145, 17)
        Me.C_exportar_hojas_separadas.TabIndex = 15
        Me.C_exportar_hojas_separadas.Text = "Exportar hojas separadas"
        Me.C_exportar_hojas_separadas.UseVisualStyleBackColor = True
        Me.C_exportar_hojas_separadas.Visible = False
        '
        'Check_PRINT
        '
        Me.Check_PRINT.AutoSize = True
        Me.Check_PRINT.Location = New System.Drawing.Point(13, 19)
        Me.Check_PRINT.Name = "Check_PRINT"
        Me.Check_PRINT.Size = New System.Drawing.Size(70, 18)
        Me.Check_PRINT.TabIndex = 20
        Me.Check_PRINT.Text = "Imprimir"
        Me.Check_PRINT.UseVisualStyleBackColor = True
        '
        'Check_PDF
        '
        Me.Check_PDF.AutoSize = True
        Me.Check_PDF.Location = New System.Drawing.Point(112, 20)
        Me.Check_PDF.Name = "Check_PDF"
        Me.Check_PDF.Size = New System.Drawing.Size(91, 18)
        Me.Check_PDF.TabIndex = 21
        Me.Check_PDF.Text = "Exportar Pdf"
        Me.Check_PDF.UseVisualStyleBackColor = True
        '
        'Check_DWG
        '
        Me.Check_DWG.AutoSize = True
        Me.Check_DWG.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.Check_DWG.Location = New System.Drawing.Point(112, 39)
        Me.Check_DWG.Name = "Check_DWG"
        Me.Check_DWG.Size = New System.Drawing.Size(95, 18)
        Me.Check_DWG.TabIndex = 22
        Me.Check_DWG.Text = "Exportar dwg"
        Me.Check_DWG.UseVisualStyleBackColor = True
        '
        'Check_DXF
        '
        Me.Check_DXF.AutoSize = True
        Me.Check_DXF.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.Check_DXF.Location = New System.Drawing.Point(13, 39)
        Me.Check_DXF.Name = "Check_DXF"
        Me.Check_DXF.Size = New System.Drawing.Size(90, 18)
        Me.Check_DXF.TabIndex = 217
        Me.Check_DXF.Text = "Exportar dxf"
        Me.Check_DXF.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Check_PRINT)
        Me.GroupBox7.Controls.Add(Me.Check_DXF)
        Me.GroupBox7.Controls.Add(Me.Check_PDF)
        Me.GroupBox7.Controls.Add(Me.Check_DWG)
        Me.GroupBox7.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.GroupBox7.Location = New System.Drawing.Point(372, 365)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(213, 64)
        Me.GroupBox7.TabIndex = 271
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Acciones"
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(3, 416)
        Me.ProgressBar.Margin = New System.Windows.Forms.Padding(2)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(286, 20)
        Me.ProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar.TabIndex = 272
        Me.ProgressBar.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.B_CONF)
        Me.GroupBox10.Controls.Add(Me.B_START1)
        Me.GroupBox10.Location = New System.Drawing.Point(591, 365)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(117, 65)
        Me.GroupBox10.TabIndex = 274
        Me.GroupBox10.TabStop = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.B_RUTAS)
        Me.GroupBox11.Controls.Add(Me.Check_rutas_excluidas)
        Me.GroupBox11.Controls.Add(Me.Check_insertar_qr)
        Me.GroupBox11.Controls.Add(Me.Check_toolbox)
        Me.GroupBox11.Controls.Add(Me.Check_imagen_previa)
        Me.GroupBox11.Controls.Add(Me.Check_cambios_tiempo_real)
        Me.GroupBox11.Controls.Add(Me.Check_ELEMENTOS_UNICOS)
        Me.GroupBox11.Controls.Add(Me.Check_componentes_con_plano)
        Me.GroupBox11.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.GroupBox11.Location = New System.Drawing.Point(1067, 443)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(388, 155)
        Me.GroupBox11.TabIndex = 275
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Opciones Generales"
        '
        'Check_rutas_excluidas
        '
        Me.Check_rutas_excluidas.AutoSize = True
        Me.Check_rutas_excluidas.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Check_rutas_excluidas.Location = New System.Drawing.Point(6, 98)
        Me.Check_rutas_excluidas.Name = "Check_rutas_excluidas"
        Me.Check_rutas_excluidas.Size = New System.Drawing.Size(299, 32)
        Me.Check_rutas_excluidas.TabIndex = 275
        Me.Check_rutas_excluidas.Text = "No cargar los componentes que se encuentren en " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "alguna" & _
            " de las ruta excluidas"
        Me.Check_rutas_excluidas.UseVisualStyleBackColor = True
        '
        'Check_insertar_qr
        '
        Me.Check_insertar_qr.AutoSize = True
        Me.Check_insertar_qr.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Check_insertar_qr.Location = New System.Drawing.Point(269, 74)
        Me.Check_insertar_qr.Name = "Check_insertar_qr"
        Me.Check_insertar_qr.Size = New System.Drawing.Size(87, 18)
        Me.Check_insertar_qr.TabIndex = 276
        Me.Check_insertar_qr.Text = "Insertar QR"
        Me.Check_insertar_qr.UseVisualStyleBackColor = True
        '
        'Check_imagen_previa
        '
        Me.Check_imagen_previa.AutoSize = True
        Me.Check_imagen_previa.Checked = True
        Me.Check_imagen_previa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_imagen_previa.Location = New System.Drawing.Point(7, 74)
        Me.Check_imagen_previa.Name = "Check_imagen_previa"
        Me.Check_imagen_previa.Size = New System.Drawing.Size(264, 18)
        Me.Check_imagen_previa.TabIndex = 274
        Me.Check_imagen_previa.Text = "Mostrar imagen preliminar nodo seleccionado"
        Me.Check_imagen_previa.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtTag)
        Me.GroupBox12.Controls.Add(Me.Label9)
        Me.GroupBox12.Controls.Add(Me.txtName)
        Me.GroupBox12.Controls.Add(Me.label6)
        Me.GroupBox12.Controls.Add(Me.label1)
        Me.GroupBox12.Controls.Add(Me.C_configuraciones)
        Me.GroupBox12.Controls.Add(Me.GroupBox9)
        Me.GroupBox12.Controls.Add(Me.DataGridView1)
        Me.GroupBox12.Controls.Add(Me.B_START2)
        Me.GroupBox12.Location = New System.Drawing.Point(1092, 804)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(78, 44)
        Me.GroupBox12.TabIndex = 276
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "GroupBox12"
        Me.GroupBox12.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.Location = New System.Drawing.Point(3, 717)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(215, 193)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 282
        Me.PictureBox3.TabStop = False
        '
        'btGenerarQR
        '
        Me.btGenerarQR.BackColor = System.Drawing.Color.White
        Me.btGenerarQR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btGenerarQR.Image = CType(resources.GetObject("btGenerarQR.Image"), System.Drawing.Image)
        Me.btGenerarQR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGenerarQR.Location = New System.Drawing.Point(375, 92)
        Me.btGenerarQR.Name = "btGenerarQR"
        Me.btGenerarQR.Size = New System.Drawing.Size(99, 37)
        Me.btGenerarQR.TabIndex = 283
        Me.btGenerarQR.Text = "&Generar QR"
        Me.btGenerarQR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btGenerarQR.UseVisualStyleBackColor = False
        '
        'imgQR
        '
        Me.imgQR.BackColor = System.Drawing.Color.White
        Me.imgQR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgQR.Location = New System.Drawing.Point(480, 49)
        Me.imgQR.Name = "imgQR"
        Me.imgQR.Size = New System.Drawing.Size(183, 167)
        Me.imgQR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgQR.TabIndex = 284
        Me.imgQR.TabStop = False
        '
        'Group_configuracion_qr
        '
        Me.Group_configuracion_qr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_configuracion_qr.Controls.Add(Me.btGuardarQR)
        Me.Group_configuracion_qr.Controls.Add(Me.GroupBox22)
        Me.Group_configuracion_qr.Controls.Add(Me.opForzarUTF)
        Me.Group_configuracion_qr.Controls.Add(Me.imgQR)
        Me.Group_configuracion_qr.Controls.Add(Me.btGenerarQR)
        Me.Group_configuracion_qr.Controls.Add(Me.pColorQR)
        Me.Group_configuracion_qr.Controls.Add(Me.pColorFondo)
        Me.Group_configuracion_qr.Controls.Add(Me.btColorQR)
        Me.Group_configuracion_qr.Controls.Add(Me.btColorFondo)
        Me.Group_configuracion_qr.Controls.Add(Me.txtEscalaPixel)
        Me.Group_configuracion_qr.Controls.Add(Me.Label11)
        Me.Group_configuracion_qr.Controls.Add(Me.Label13)
        Me.Group_configuracion_qr.Controls.Add(Me.lsNivelCorreccion)
        Me.Group_configuracion_qr.Controls.Add(Me.txtTextoQR)
        Me.Group_configuracion_qr.Controls.Add(Me.Label14)
        Me.Group_configuracion_qr.Enabled = False
        Me.Group_configuracion_qr.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.Group_configuracion_qr.Location = New System.Drawing.Point(356, 645)
        Me.Group_configuracion_qr.Name = "Group_configuracion_qr"
        Me.Group_configuracion_qr.Size = New System.Drawing.Size(705, 251)
        Me.Group_configuracion_qr.TabIndex = 285
        Me.Group_configuracion_qr.TabStop = False
        Me.Group_configuracion_qr.Text = "Configuración QR "
        '
        'btGuardarQR
        '
        Me.btGuardarQR.BackColor = System.Drawing.Color.White
        Me.btGuardarQR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btGuardarQR.Image = CType(resources.GetObject("btGuardarQR.Image"), System.Drawing.Image)
        Me.btGuardarQR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGuardarQR.Location = New System.Drawing.Point(262, 91)
        Me.btGuardarQR.Name = "btGuardarQR"
        Me.btGuardarQR.Size = New System.Drawing.Size(99, 37)
        Me.btGuardarQR.TabIndex = 286
        Me.btGuardarQR.Text = "G&uardar QR"
        Me.btGuardarQR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btGuardarQR.UseVisualStyleBackColor = False
        '
        'GroupBox22
        '
        Me.GroupBox22.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox22.BackColor = System.Drawing.Color.White
        Me.GroupBox22.Controls.Add(Me.Label52)
        Me.GroupBox22.Controls.Add(Me.Label51)
        Me.GroupBox22.Controls.Add(Me.N_y)
        Me.GroupBox22.Controls.Add(Me.N_x)
        Me.GroupBox22.Controls.Add(Me.N_tamaño)
        Me.GroupBox22.Controls.Add(Me.Label50)
        Me.GroupBox22.Controls.Add(Me.N_MARGEN)
        Me.GroupBox22.Controls.Add(Me.Label15)
        Me.GroupBox22.Controls.Add(Me.b_personalizado)
        Me.GroupBox22.Controls.Add(Me.B_SUP_IZQ)
        Me.GroupBox22.Controls.Add(Me.B_INF_DCHA)
        Me.GroupBox22.Controls.Add(Me.B_INF_IZQ)
        Me.GroupBox22.Controls.Add(Me.B_SUP_DCHA)
        Me.GroupBox22.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(8, 139)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(453, 106)
        Me.GroupBox22.TabIndex = 285
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Posición QR en plano"
        Me.GroupBox22.UseCompatibleTextRendering = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(327, 81)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(14, 14)
        Me.Label52.TabIndex = 256
        Me.Label52.Text = "Y"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(247, 81)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(14, 14)
        Me.Label51.TabIndex = 255
        Me.Label51.Text = "X"
        '
        'N_y
        '
        Me.N_y.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_y.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.N_y.Location = New System.Drawing.Point(348, 74)
        Me.N_y.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.N_y.Name = "N_y"
        Me.N_y.Size = New System.Drawing.Size(54, 22)
        Me.N_y.TabIndex = 254
        '
        'N_x
        '
        Me.N_x.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_x.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.N_x.Location = New System.Drawing.Point(264, 74)
        Me.N_x.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.N_x.Name = "N_x"
        Me.N_x.Size = New System.Drawing.Size(54, 22)
        Me.N_x.TabIndex = 253
        '
        'N_tamaño
        '
        Me.N_tamaño.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_tamaño.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.N_tamaño.Location = New System.Drawing.Point(347, 42)
        Me.N_tamaño.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.N_tamaño.Name = "N_tamaño"
        Me.N_tamaño.Size = New System.Drawing.Size(54, 22)
        Me.N_tamaño.TabIndex = 252
        Me.N_tamaño.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(334, 21)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(80, 14)
        Me.Label50.TabIndex = 251
        Me.Label50.Text = "Tamaño (mm)"
        '
        'N_MARGEN
        '
        Me.N_MARGEN.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_MARGEN.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.N_MARGEN.Location = New System.Drawing.Point(264, 42)
        Me.N_MARGEN.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.N_MARGEN.Name = "N_MARGEN"
        Me.N_MARGEN.Size = New System.Drawing.Size(54, 22)
        Me.N_MARGEN.TabIndex = 250
        Me.N_MARGEN.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(262, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 14)
        Me.Label15.TabIndex = 249
        Me.Label15.Text = "Margen"
        '
        'b_personalizado
        '
        Me.b_personalizado.AutoSize = True
        Me.b_personalizado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_personalizado.Location = New System.Drawing.Point(135, 76)
        Me.b_personalizado.Name = "b_personalizado"
        Me.b_personalizado.Size = New System.Drawing.Size(101, 20)
        Me.b_personalizado.TabIndex = 248
        Me.b_personalizado.Text = "Personalizado"
        Me.b_personalizado.UseCompatibleTextRendering = True
        Me.b_personalizado.UseVisualStyleBackColor = True
        '
        'B_SUP_IZQ
        '
        Me.B_SUP_IZQ.AutoSize = True
        Me.B_SUP_IZQ.Checked = True
        Me.B_SUP_IZQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_SUP_IZQ.Location = New System.Drawing.Point(7, 21)
        Me.B_SUP_IZQ.Name = "B_SUP_IZQ"
        Me.B_SUP_IZQ.Size = New System.Drawing.Size(123, 20)
        Me.B_SUP_IZQ.TabIndex = 247
        Me.B_SUP_IZQ.TabStop = True
        Me.B_SUP_IZQ.Text = "Superior Izquierda"
        Me.B_SUP_IZQ.UseCompatibleTextRendering = True
        Me.B_SUP_IZQ.UseVisualStyleBackColor = True
        '
        'B_INF_DCHA
        '
        Me.B_INF_DCHA.AutoSize = True
        Me.B_INF_DCHA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_INF_DCHA.Location = New System.Drawing.Point(135, 48)
        Me.B_INF_DCHA.Name = "B_INF_DCHA"
        Me.B_INF_DCHA.Size = New System.Drawing.Size(111, 20)
        Me.B_INF_DCHA.TabIndex = 72
        Me.B_INF_DCHA.Text = "Inferior Derecha"
        Me.B_INF_DCHA.UseCompatibleTextRendering = True
        Me.B_INF_DCHA.UseVisualStyleBackColor = True
        '
        'B_INF_IZQ
        '
        Me.B_INF_IZQ.AutoSize = True
        Me.B_INF_IZQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_INF_IZQ.Location = New System.Drawing.Point(7, 48)
        Me.B_INF_IZQ.Name = "B_INF_IZQ"
        Me.B_INF_IZQ.Size = New System.Drawing.Size(115, 20)
        Me.B_INF_IZQ.TabIndex = 71
        Me.B_INF_IZQ.Text = "Inferior Izquierda"
        Me.B_INF_IZQ.UseCompatibleTextRendering = True
        Me.B_INF_IZQ.UseVisualStyleBackColor = True
        '
        'B_SUP_DCHA
        '
        Me.B_SUP_DCHA.AutoSize = True
        Me.B_SUP_DCHA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_SUP_DCHA.Location = New System.Drawing.Point(135, 21)
        Me.B_SUP_DCHA.Name = "B_SUP_DCHA"
        Me.B_SUP_DCHA.Size = New System.Drawing.Size(119, 20)
        Me.B_SUP_DCHA.TabIndex = 70
        Me.B_SUP_DCHA.Text = "Superior Derecha"
        Me.B_SUP_DCHA.UseCompatibleTextRendering = True
        Me.B_SUP_DCHA.UseVisualStyleBackColor = True
        '
        'opForzarUTF
        '
        Me.opForzarUTF.AutoSize = True
        Me.opForzarUTF.Checked = True
        Me.opForzarUTF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opForzarUTF.Location = New System.Drawing.Point(150, 48)
        Me.opForzarUTF.Name = "opForzarUTF"
        Me.opForzarUTF.Size = New System.Drawing.Size(91, 18)
        Me.opForzarUTF.TabIndex = 35
        Me.opForzarUTF.Text = "Forzar UTF-8"
        Me.opForzarUTF.UseVisualStyleBackColor = True
        '
        'pColorQR
        '
        Me.pColorQR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pColorQR.Location = New System.Drawing.Point(96, 102)
        Me.pColorQR.Name = "pColorQR"
        Me.pColorQR.Size = New System.Drawing.Size(75, 20)
        Me.pColorQR.TabIndex = 34
        '
        'pColorFondo
        '
        Me.pColorFondo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pColorFondo.Location = New System.Drawing.Point(96, 75)
        Me.pColorFondo.Name = "pColorFondo"
        Me.pColorFondo.Size = New System.Drawing.Size(75, 20)
        Me.pColorFondo.TabIndex = 33
        '
        'btColorQR
        '
        Me.btColorQR.BackColor = System.Drawing.Color.White
        Me.btColorQR.Location = New System.Drawing.Point(15, 99)
        Me.btColorQR.Name = "btColorQR"
        Me.btColorQR.Size = New System.Drawing.Size(75, 23)
        Me.btColorQR.TabIndex = 32
        Me.btColorQR.Text = "Color QR"
        Me.btColorQR.UseVisualStyleBackColor = False
        '
        'btColorFondo
        '
        Me.btColorFondo.BackColor = System.Drawing.Color.White
        Me.btColorFondo.Location = New System.Drawing.Point(15, 73)
        Me.btColorFondo.Name = "btColorFondo"
        Me.btColorFondo.Size = New System.Drawing.Size(75, 23)
        Me.btColorFondo.TabIndex = 31
        Me.btColorFondo.Text = "Color fondo"
        Me.btColorFondo.UseVisualStyleBackColor = False
        '
        'txtEscalaPixel
        '
        Me.txtEscalaPixel.Location = New System.Drawing.Point(107, 46)
        Me.txtEscalaPixel.Mask = "99"
        Me.txtEscalaPixel.Name = "txtEscalaPixel"
        Me.txtEscalaPixel.Size = New System.Drawing.Size(25, 22)
        Me.txtEscalaPixel.TabIndex = 30
        Me.txtEscalaPixel.Text = "4"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(24, 49)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 14)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Escala del pixel"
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
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(105, 14)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Nivel de corrección"
        '
        'R_guardado_plano_nombre_doc_hoja
        '
        Me.R_guardado_plano_nombre_doc_hoja.AutoSize = True
        Me.R_guardado_plano_nombre_doc_hoja.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_guardado_plano_nombre_doc_hoja.Location = New System.Drawing.Point(162, 23)
        Me.R_guardado_plano_nombre_doc_hoja.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_guardado_plano_nombre_doc_hoja.Name = "R_guardado_plano_nombre_doc_hoja"
        Me.R_guardado_plano_nombre_doc_hoja.Size = New System.Drawing.Size(208, 18)
        Me.R_guardado_plano_nombre_doc_hoja.TabIndex = 72
        Me.R_guardado_plano_nombre_doc_hoja.Text = "Nombre Documento - Nombre Hoja"
        Me.R_guardado_plano_nombre_doc_hoja.UseVisualStyleBackColor = True
        '
        'R_guardado_plano_nombre_doc
        '
        Me.R_guardado_plano_nombre_doc.AutoSize = True
        Me.R_guardado_plano_nombre_doc.Checked = True
        Me.R_guardado_plano_nombre_doc.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_guardado_plano_nombre_doc.Location = New System.Drawing.Point(9, 23)
        Me.R_guardado_plano_nombre_doc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_guardado_plano_nombre_doc.Name = "R_guardado_plano_nombre_doc"
        Me.R_guardado_plano_nombre_doc.Size = New System.Drawing.Size(130, 18)
        Me.R_guardado_plano_nombre_doc.TabIndex = 74
        Me.R_guardado_plano_nombre_doc.TabStop = True
        Me.R_guardado_plano_nombre_doc.Text = "Nombre Documento"
        Me.R_guardado_plano_nombre_doc.UseVisualStyleBackColor = True
        '
        'R_personalizado
        '
        Me.R_personalizado.AutoSize = True
        Me.R_personalizado.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_personalizado.Location = New System.Drawing.Point(405, 23)
        Me.R_personalizado.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_personalizado.Name = "R_personalizado"
        Me.R_personalizado.Size = New System.Drawing.Size(98, 18)
        Me.R_personalizado.TabIndex = 272
        Me.R_personalizado.Text = "Personalizado"
        Me.R_personalizado.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.GroupBox_personalizado)
        Me.GroupBox14.Controls.Add(Me.R_personalizado)
        Me.GroupBox14.Controls.Add(Me.R_guardado_plano_nombre_doc)
        Me.GroupBox14.Controls.Add(Me.R_guardado_plano_nombre_doc_hoja)
        Me.GroupBox14.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(361, 435)
        Me.GroupBox14.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox14.Size = New System.Drawing.Size(700, 210)
        Me.GroupBox14.TabIndex = 287
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Opciones Nombre guardado"
        '
        'GroupBox_personalizado
        '
        Me.GroupBox_personalizado.Controls.Add(Me.Button2)
        Me.GroupBox_personalizado.Controls.Add(Me.Label21)
        Me.GroupBox_personalizado.Controls.Add(Me.Label16)
        Me.GroupBox_personalizado.Controls.Add(Me.Label17)
        Me.GroupBox_personalizado.Controls.Add(Me.B_AÑADIR_caracter_personalizado)
        Me.GroupBox_personalizado.Controls.Add(Me.T_caracter_personalizado)
        Me.GroupBox_personalizado.Controls.Add(Me.B_AÑADIR_PG_MODELO)
        Me.GroupBox_personalizado.Controls.Add(Me.B_borrar_txt_guardado)
        Me.GroupBox_personalizado.Controls.Add(Me.Label19)
        Me.GroupBox_personalizado.Controls.Add(Me.txtTextoQR2)
        Me.GroupBox_personalizado.Controls.Add(Me.C_VALORES_ESPECIALES2)
        Me.GroupBox_personalizado.Controls.Add(Me.T_PG_MODELO2)
        Me.GroupBox_personalizado.Controls.Add(Me.T_VALORES_ESPECIALES2)
        Me.GroupBox_personalizado.Controls.Add(Me.B_AÑADIR_VALOR_ESPECIAL)
        Me.GroupBox_personalizado.Controls.Add(Me.Label20)
        Me.GroupBox_personalizado.Controls.Add(Me.C_PG_MODELO2)
        Me.GroupBox_personalizado.Enabled = False
        Me.GroupBox_personalizado.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_personalizado.Location = New System.Drawing.Point(6, 41)
        Me.GroupBox_personalizado.Name = "GroupBox_personalizado"
        Me.GroupBox_personalizado.Size = New System.Drawing.Size(683, 162)
        Me.GroupBox_personalizado.TabIndex = 293
        Me.GroupBox_personalizado.TabStop = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.Button2.Location = New System.Drawing.Point(494, 94)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(183, 23)
        Me.Button2.TabIndex = 299
        Me.Button2.Text = "Actualizar Nombres de Guardado"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Candara", 7.0!)
        Me.Label21.Location = New System.Drawing.Point(4, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(431, 26)
        Me.Label21.TabIndex = 298
        Me.Label21.Text = "* Los valores de este listado proceden del archivo properties.txt de la configura" & _
            "ción de SolidWorks " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Herramientas>Opciones>Ubic.de ar" & _
            "chivos> Archivos de propiedades personalizadas"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(7, 106)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 14)
        Me.Label16.TabIndex = 297
        Me.Label16.Text = "Nuevo Nombre"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 73)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(125, 14)
        Me.Label17.TabIndex = 296
        Me.Label17.Text = "Caracter personalizado"
        '
        'B_AÑADIR_caracter_personalizado
        '
        Me.B_AÑADIR_caracter_personalizado.BackColor = System.Drawing.Color.White
        Me.B_AÑADIR_caracter_personalizado.Image = CType(resources.GetObject("B_AÑADIR_caracter_personalizado.Image"), System.Drawing.Image)
        Me.B_AÑADIR_caracter_personalizado.Location = New System.Drawing.Point(301, 67)
        Me.B_AÑADIR_caracter_personalizado.Name = "B_AÑADIR_caracter_personalizado"
        Me.B_AÑADIR_caracter_personalizado.Size = New System.Drawing.Size(31, 27)
        Me.B_AÑADIR_caracter_personalizado.TabIndex = 295
        Me.B_AÑADIR_caracter_personalizado.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.B_AÑADIR_caracter_personalizado.UseVisualStyleBackColor = False
        '
        'T_caracter_personalizado
        '
        Me.T_caracter_personalizado.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.T_caracter_personalizado.Location = New System.Drawing.Point(156, 70)
        Me.T_caracter_personalizado.Name = "T_caracter_personalizado"
        Me.T_caracter_personalizado.Size = New System.Drawing.Size(135, 22)
        Me.T_caracter_personalizado.TabIndex = 294
        '
        'B_AÑADIR_PG_MODELO
        '
        Me.B_AÑADIR_PG_MODELO.BackColor = System.Drawing.Color.White
        Me.B_AÑADIR_PG_MODELO.Image = CType(resources.GetObject("B_AÑADIR_PG_MODELO.Image"), System.Drawing.Image)
        Me.B_AÑADIR_PG_MODELO.Location = New System.Drawing.Point(638, 30)
        Me.B_AÑADIR_PG_MODELO.Name = "B_AÑADIR_PG_MODELO"
        Me.B_AÑADIR_PG_MODELO.Size = New System.Drawing.Size(31, 27)
        Me.B_AÑADIR_PG_MODELO.TabIndex = 292
        Me.B_AÑADIR_PG_MODELO.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.B_AÑADIR_PG_MODELO.UseVisualStyleBackColor = False
        '
        'B_borrar_txt_guardado
        '
        Me.B_borrar_txt_guardado.BackColor = System.Drawing.Color.White
        Me.B_borrar_txt_guardado.Image = CType(resources.GetObject("B_borrar_txt_guardado.Image"), System.Drawing.Image)
        Me.B_borrar_txt_guardado.Location = New System.Drawing.Point(457, 92)
        Me.B_borrar_txt_guardado.Name = "B_borrar_txt_guardado"
        Me.B_borrar_txt_guardado.Size = New System.Drawing.Size(31, 27)
        Me.B_borrar_txt_guardado.TabIndex = 280
        Me.B_borrar_txt_guardado.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.B_borrar_txt_guardado.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 14)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 14)
        Me.Label19.TabIndex = 284
        Me.Label19.Text = "Valores Especiales"
        '
        'C_VALORES_ESPECIALES2
        '
        Me.C_VALORES_ESPECIALES2.BackColor = System.Drawing.Color.White
        Me.C_VALORES_ESPECIALES2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_VALORES_ESPECIALES2.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.C_VALORES_ESPECIALES2.FormattingEnabled = True
        Me.C_VALORES_ESPECIALES2.Location = New System.Drawing.Point(7, 34)
        Me.C_VALORES_ESPECIALES2.Name = "C_VALORES_ESPECIALES2"
        Me.C_VALORES_ESPECIALES2.Size = New System.Drawing.Size(134, 22)
        Me.C_VALORES_ESPECIALES2.TabIndex = 283
        '
        'T_PG_MODELO2
        '
        Me.T_PG_MODELO2.Enabled = False
        Me.T_PG_MODELO2.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.T_PG_MODELO2.Location = New System.Drawing.Point(498, 35)
        Me.T_PG_MODELO2.Name = "T_PG_MODELO2"
        Me.T_PG_MODELO2.Size = New System.Drawing.Size(135, 22)
        Me.T_PG_MODELO2.TabIndex = 291
        '
        'T_VALORES_ESPECIALES2
        '
        Me.T_VALORES_ESPECIALES2.Enabled = False
        Me.T_VALORES_ESPECIALES2.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.T_VALORES_ESPECIALES2.Location = New System.Drawing.Point(159, 33)
        Me.T_VALORES_ESPECIALES2.Name = "T_VALORES_ESPECIALES2"
        Me.T_VALORES_ESPECIALES2.Size = New System.Drawing.Size(135, 22)
        Me.T_VALORES_ESPECIALES2.TabIndex = 287
        '
        'B_AÑADIR_VALOR_ESPECIAL
        '
        Me.B_AÑADIR_VALOR_ESPECIAL.BackColor = System.Drawing.Color.White
        Me.B_AÑADIR_VALOR_ESPECIAL.Image = CType(resources.GetObject("B_AÑADIR_VALOR_ESPECIAL.Image"), System.Drawing.Image)
        Me.B_AÑADIR_VALOR_ESPECIAL.Location = New System.Drawing.Point(301, 28)
        Me.B_AÑADIR_VALOR_ESPECIAL.Name = "B_AÑADIR_VALOR_ESPECIAL"
        Me.B_AÑADIR_VALOR_ESPECIAL.Size = New System.Drawing.Size(31, 27)
        Me.B_AÑADIR_VALOR_ESPECIAL.TabIndex = 288
        Me.B_AÑADIR_VALOR_ESPECIAL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.B_AÑADIR_VALOR_ESPECIAL.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(345, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(158, 14)
        Me.Label20.TabIndex = 290
        Me.Label20.Text = "Propiedad General de Plano*"
        '
        'C_PG_MODELO2
        '
        Me.C_PG_MODELO2.BackColor = System.Drawing.Color.White
        Me.C_PG_MODELO2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_PG_MODELO2.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.C_PG_MODELO2.FormattingEnabled = True
        Me.C_PG_MODELO2.Location = New System.Drawing.Point(346, 35)
        Me.C_PG_MODELO2.Name = "C_PG_MODELO2"
        Me.C_PG_MODELO2.Size = New System.Drawing.Size(134, 22)
        Me.C_PG_MODELO2.TabIndex = 289
        '
        'Aw_Treview
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1464, 914)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.Group_configuracion_qr)
        Me.Controls.Add(Me.c_acotacion)
        Me.Controls.Add(Me.B_Reload_Modelo)
        Me.Controls.Add(Me.C_IDIOMA)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.B_open)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.B_llenar_treeview)
        Me.Controls.Add(Me.B_DESMARCAR_TODOS_LISTVIEW)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.B_SELECT_ALL_LISTVIEW)
        Me.Controls.Add(Me.B_cargar_planos)
        Me.Controls.Add(Me.B_DESMARCAR_TODOS_TREE)
        Me.Controls.Add(Me.B_MARCAR_TODOS_TREE)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.B_COLLAPSE_ALL)
        Me.Controls.Add(Me.B_EXPAND_ALL)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.gbxNodeInfo)
        Me.Controls.Add(Me.TreeView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Aw_Treview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Treeview Print"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxSearchByText.ResumeLayout(False)
        Me.gbxSearchByText.PerformLayout()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.gbxNodeSearch.ResumeLayout(False)
        Me.gbxNodeSearch.PerformLayout()
        Me.gbxNodeInfo.ResumeLayout(False)
        Me.gbxNodeInfo.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_configuracion_qr.ResumeLayout(False)
        Me.Group_configuracion_qr.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        CType(Me.N_y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_x, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_tamaño, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_MARGEN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox_personalizado.ResumeLayout(False)
        Me.GroupBox_personalizado.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
