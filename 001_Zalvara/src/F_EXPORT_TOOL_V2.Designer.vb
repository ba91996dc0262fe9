Partial Class F_EXPORT_TOOL_V2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_EXPORT_TOOL_V2))
        Me.MyListView = New Control_ListView_heredado.MyListView
        Me.B_DESMARCAR_TODOS_TREE = New System.Windows.Forms.Button
        Me.B_MARCAR_TODOS_TREE = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.GroupBox_personalizado = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.B_AÑADIR_caracter_personalizado = New System.Windows.Forms.Button
        Me.T_caracter_personalizado = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.B_actualizar_nombres_guardado = New System.Windows.Forms.Button
        Me.B_AÑADIR_PG_MODELO = New System.Windows.Forms.Button
        Me.B_borrar_txt_guardado = New System.Windows.Forms.Button
        Me.Label57 = New System.Windows.Forms.Label
        Me.txtTextoQR = New System.Windows.Forms.TextBox
        Me.C_VALORES_ESPECIALES = New System.Windows.Forms.ComboBox
        Me.T_PG_MODELO = New System.Windows.Forms.TextBox
        Me.T_VALORES_ESPECIALES = New System.Windows.Forms.TextBox
        Me.B_AÑADIR_VALOR_ESPECIAL = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.C_PG_MODELO = New System.Windows.Forms.ComboBox
        Me.B_AÑADIR_PP_MODELO = New System.Windows.Forms.Button
        Me.T_PP_MODELO = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.C_PP_MODELO = New System.Windows.Forms.ComboBox
        Me.R_personalizado = New System.Windows.Forms.RadioButton
        Me.R_guardado_plano_nombre_doc = New System.Windows.Forms.RadioButton
        Me.R_guardado_plano_nombre_doc_hoja = New System.Windows.Forms.RadioButton
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.GroupBox_opciones_carpeta = New System.Windows.Forms.GroupBox
        Me.Check_incluir_subcarpetas = New System.Windows.Forms.CheckBox
        Me.R_planos_carpeta = New System.Windows.Forms.RadioButton
        Me.BrowseButton_carpeta = New System.Windows.Forms.Button
        Me.T_ruta_ensamblaje = New System.Windows.Forms.TextBox
        Me.R_piezas_carpeta = New System.Windows.Forms.RadioButton
        Me.R_ensamblajes_y_piezas_carpetas = New System.Windows.Forms.RadioButton
        Me.R_soloensamblaje_carpeta = New System.Windows.Forms.RadioButton
        Me.R_seleccionar_carpeta = New System.Windows.Forms.RadioButton
        Me.GroupBox_modelo = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Check_planos = New System.Windows.Forms.CheckBox
        Me.R_modelo_actual = New System.Windows.Forms.RadioButton
        Me.GroupBox_opciones = New System.Windows.Forms.GroupBox
        Me.Check_toolbox = New System.Windows.Forms.CheckBox
        Me.R_todo = New System.Windows.Forms.RadioButton
        Me.R_piezas = New System.Windows.Forms.RadioButton
        Me.R_solo_sup = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.R_ubi_personalizada = New System.Windows.Forms.RadioButton
        Me.lInfo = New System.Windows.Forms.Label
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.btCancelarProceso = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.B_MARCAR_todos2 = New System.Windows.Forms.Button
        Me.B_DESMARCAR_TODOS2 = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.B_cargar_listado = New System.Windows.Forms.Button
        Me.Check_reemplazar_archivo = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.B_INICIAR = New System.Windows.Forms.Button
        Me.B_SALIR = New System.Windows.Forms.Button
        Me.b_seleccionar_ruta = New System.Windows.Forms.RadioButton
        Me.T_nueva_ruta = New System.Windows.Forms.TextBox
        Me.b_misma_ubic_doc = New System.Windows.Forms.RadioButton
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.R_hojas_mismo_archivo = New System.Windows.Forms.RadioButton
        Me.R_hojas_separadas = New System.Windows.Forms.RadioButton
        Me.CheckedListBox_dibujo = New System.Windows.Forms.CheckedListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckedListBox_MODEL = New System.Windows.Forms.CheckedListBox
        Me.TITULO = New System.Windows.Forms.Label
        Me.hiloSegundoPlano = New System.ComponentModel.BackgroundWorker
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox_personalizado.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox_opciones_carpeta.SuspendLayout()
        Me.GroupBox_modelo.SuspendLayout()
        Me.GroupBox_opciones.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyListView
        '
        Me.MyListView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MyListView.CheckBoxes = True
        Me.MyListView.Font = New System.Drawing.Font("Candara", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyListView.GridLines = True
        Me.MyListView.HideSelection = False
        Me.MyListView.Location = New System.Drawing.Point(0, 28)
        Me.MyListView.MaximumSize = New System.Drawing.Size(1000, 250)
        Me.MyListView.MinimumSize = New System.Drawing.Size(1000, 250)
        Me.MyListView.Name = "MyListView"
        Me.MyListView.Size = New System.Drawing.Size(1000, 250)
        Me.MyListView.TabIndex = 57
        Me.MyListView.UseCompatibleStateImageBehavior = False
        Me.MyListView.View = System.Windows.Forms.View.Details
        '
        'B_DESMARCAR_TODOS_TREE
        '
        Me.B_DESMARCAR_TODOS_TREE.BackColor = System.Drawing.Color.White
        Me.B_DESMARCAR_TODOS_TREE.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_DESMARCAR_TODOS_TREE.Image = CType(resources.GetObject("B_DESMARCAR_TODOS_TREE.Image"), System.Drawing.Image)
        Me.B_DESMARCAR_TODOS_TREE.Location = New System.Drawing.Point(1028, 78)
        Me.B_DESMARCAR_TODOS_TREE.Name = "B_DESMARCAR_TODOS_TREE"
        Me.B_DESMARCAR_TODOS_TREE.Size = New System.Drawing.Size(44, 44)
        Me.B_DESMARCAR_TODOS_TREE.TabIndex = 269
        Me.B_DESMARCAR_TODOS_TREE.UseVisualStyleBackColor = False
        '
        'B_MARCAR_TODOS_TREE
        '
        Me.B_MARCAR_TODOS_TREE.BackColor = System.Drawing.Color.White
        Me.B_MARCAR_TODOS_TREE.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_MARCAR_TODOS_TREE.Image = CType(resources.GetObject("B_MARCAR_TODOS_TREE.Image"), System.Drawing.Image)
        Me.B_MARCAR_TODOS_TREE.Location = New System.Drawing.Point(1028, 28)
        Me.B_MARCAR_TODOS_TREE.Name = "B_MARCAR_TODOS_TREE"
        Me.B_MARCAR_TODOS_TREE.Size = New System.Drawing.Size(44, 44)
        Me.B_MARCAR_TODOS_TREE.TabIndex = 268
        Me.B_MARCAR_TODOS_TREE.UseVisualStyleBackColor = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.GroupBox_personalizado)
        Me.GroupBox8.Controls.Add(Me.R_personalizado)
        Me.GroupBox8.Controls.Add(Me.R_guardado_plano_nombre_doc)
        Me.GroupBox8.Controls.Add(Me.R_guardado_plano_nombre_doc_hoja)
        Me.GroupBox8.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(18, 383)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox8.Size = New System.Drawing.Size(1050, 294)
        Me.GroupBox8.TabIndex = 270
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Opciones Nombre guardado"
        '
        'GroupBox_personalizado
        '
        Me.GroupBox_personalizado.Controls.Add(Me.Label21)
        Me.GroupBox_personalizado.Controls.Add(Me.Label5)
        Me.GroupBox_personalizado.Controls.Add(Me.Label4)
        Me.GroupBox_personalizado.Controls.Add(Me.B_AÑADIR_caracter_personalizado)
        Me.GroupBox_personalizado.Controls.Add(Me.T_caracter_personalizado)
        Me.GroupBox_personalizado.Controls.Add(Me.Label2)
        Me.GroupBox_personalizado.Controls.Add(Me.B_actualizar_nombres_guardado)
        Me.GroupBox_personalizado.Controls.Add(Me.B_AÑADIR_PG_MODELO)
        Me.GroupBox_personalizado.Controls.Add(Me.B_borrar_txt_guardado)
        Me.GroupBox_personalizado.Controls.Add(Me.Label57)
        Me.GroupBox_personalizado.Controls.Add(Me.txtTextoQR)
        Me.GroupBox_personalizado.Controls.Add(Me.C_VALORES_ESPECIALES)
        Me.GroupBox_personalizado.Controls.Add(Me.T_PG_MODELO)
        Me.GroupBox_personalizado.Controls.Add(Me.T_VALORES_ESPECIALES)
        Me.GroupBox_personalizado.Controls.Add(Me.B_AÑADIR_VALOR_ESPECIAL)
        Me.GroupBox_personalizado.Controls.Add(Me.Label3)
        Me.GroupBox_personalizado.Controls.Add(Me.C_PG_MODELO)
        Me.GroupBox_personalizado.Controls.Add(Me.B_AÑADIR_PP_MODELO)
        Me.GroupBox_personalizado.Controls.Add(Me.T_PP_MODELO)
        Me.GroupBox_personalizado.Controls.Add(Me.Label56)
        Me.GroupBox_personalizado.Controls.Add(Me.C_PP_MODELO)
        Me.GroupBox_personalizado.Enabled = False
        Me.GroupBox_personalizado.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_personalizado.Location = New System.Drawing.Point(6, 50)
        Me.GroupBox_personalizado.Name = "GroupBox_personalizado"
        Me.GroupBox_personalizado.Size = New System.Drawing.Size(1007, 239)
        Me.GroupBox_personalizado.TabIndex = 293
        Me.GroupBox_personalizado.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(622, 28)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(320, 68)
        Me.Label21.TabIndex = 299
        Me.Label21.Text = "* Los valores de estos  listados proceden del archivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "properties.txt de" & _
            " la configuración de SolidWorks" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Herramientas>Opciones>Ubic.de arch" & _
            "ivos>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Archivos de propiedades personalizadas"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(175, 211)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 16)
        Me.Label5.TabIndex = 297
        Me.Label5.Text = "Nuevo Nombre"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(130, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 296
        Me.Label4.Text = "Caracter personalizado"
        '
        'B_AÑADIR_caracter_personalizado
        '
        Me.B_AÑADIR_caracter_personalizado.BackColor = System.Drawing.Color.White
        Me.B_AÑADIR_caracter_personalizado.Image = CType(resources.GetObject("B_AÑADIR_caracter_personalizado.Image"), System.Drawing.Image)
        Me.B_AÑADIR_caracter_personalizado.Location = New System.Drawing.Point(420, 168)
        Me.B_AÑADIR_caracter_personalizado.Name = "B_AÑADIR_caracter_personalizado"
        Me.B_AÑADIR_caracter_personalizado.Size = New System.Drawing.Size(31, 27)
        Me.B_AÑADIR_caracter_personalizado.TabIndex = 295
        Me.B_AÑADIR_caracter_personalizado.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.B_AÑADIR_caracter_personalizado.UseVisualStyleBackColor = False
        '
        'T_caracter_personalizado
        '
        Me.T_caracter_personalizado.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.T_caracter_personalizado.Location = New System.Drawing.Point(279, 173)
        Me.T_caracter_personalizado.Name = "T_caracter_personalizado"
        Me.T_caracter_personalizado.Size = New System.Drawing.Size(135, 22)
        Me.T_caracter_personalizado.TabIndex = 294
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(730, 203)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(207, 17)
        Me.Label2.TabIndex = 293
        Me.Label2.Text = "Actualizar Nombres de Guardado"
        '
        'B_actualizar_nombres_guardado
        '
        Me.B_actualizar_nombres_guardado.BackColor = System.Drawing.Color.White
        Me.B_actualizar_nombres_guardado.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.B_actualizar_nombres_guardado.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_actualizar_nombres_guardado.Image = CType(resources.GetObject("B_actualizar_nombres_guardado.Image"), System.Drawing.Image)
        Me.B_actualizar_nombres_guardado.Location = New System.Drawing.Point(943, 186)
        Me.B_actualizar_nombres_guardado.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_actualizar_nombres_guardado.Name = "B_actualizar_nombres_guardado"
        Me.B_actualizar_nombres_guardado.Size = New System.Drawing.Size(44, 44)
        Me.B_actualizar_nombres_guardado.TabIndex = 83
        Me.B_actualizar_nombres_guardado.UseVisualStyleBackColor = False
        '
        'B_AÑADIR_PG_MODELO
        '
        Me.B_AÑADIR_PG_MODELO.BackColor = System.Drawing.Color.White
        Me.B_AÑADIR_PG_MODELO.Image = CType(resources.GetObject("B_AÑADIR_PG_MODELO.Image"), System.Drawing.Image)
        Me.B_AÑADIR_PG_MODELO.Location = New System.Drawing.Point(420, 79)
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
        Me.B_borrar_txt_guardado.Location = New System.Drawing.Point(664, 200)
        Me.B_borrar_txt_guardado.Name = "B_borrar_txt_guardado"
        Me.B_borrar_txt_guardado.Size = New System.Drawing.Size(31, 27)
        Me.B_borrar_txt_guardado.TabIndex = 280
        Me.B_borrar_txt_guardado.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.B_borrar_txt_guardado.UseVisualStyleBackColor = False
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(35, 14)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(104, 16)
        Me.Label57.TabIndex = 284
        Me.Label57.Text = "Valores Especiales"
        '
        'txtTextoQR
        '
        Me.txtTextoQR.Location = New System.Drawing.Point(278, 205)
        Me.txtTextoQR.Name = "txtTextoQR"
        Me.txtTextoQR.ReadOnly = True
        Me.txtTextoQR.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTextoQR.Size = New System.Drawing.Size(373, 21)
        Me.txtTextoQR.TabIndex = 279
        '
        'C_VALORES_ESPECIALES
        '
        Me.C_VALORES_ESPECIALES.BackColor = System.Drawing.Color.White
        Me.C_VALORES_ESPECIALES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_VALORES_ESPECIALES.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.C_VALORES_ESPECIALES.FormattingEnabled = True
        Me.C_VALORES_ESPECIALES.Location = New System.Drawing.Point(36, 34)
        Me.C_VALORES_ESPECIALES.Name = "C_VALORES_ESPECIALES"
        Me.C_VALORES_ESPECIALES.Size = New System.Drawing.Size(227, 22)
        Me.C_VALORES_ESPECIALES.TabIndex = 283
        '
        'T_PG_MODELO
        '
        Me.T_PG_MODELO.Enabled = False
        Me.T_PG_MODELO.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.T_PG_MODELO.Location = New System.Drawing.Point(280, 84)
        Me.T_PG_MODELO.Name = "T_PG_MODELO"
        Me.T_PG_MODELO.Size = New System.Drawing.Size(135, 22)
        Me.T_PG_MODELO.TabIndex = 291
        '
        'T_VALORES_ESPECIALES
        '
        Me.T_VALORES_ESPECIALES.Enabled = False
        Me.T_VALORES_ESPECIALES.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.T_VALORES_ESPECIALES.Location = New System.Drawing.Point(278, 33)
        Me.T_VALORES_ESPECIALES.Name = "T_VALORES_ESPECIALES"
        Me.T_VALORES_ESPECIALES.Size = New System.Drawing.Size(135, 22)
        Me.T_VALORES_ESPECIALES.TabIndex = 287
        '
        'B_AÑADIR_VALOR_ESPECIAL
        '
        Me.B_AÑADIR_VALOR_ESPECIAL.BackColor = System.Drawing.Color.White
        Me.B_AÑADIR_VALOR_ESPECIAL.Image = CType(resources.GetObject("B_AÑADIR_VALOR_ESPECIAL.Image"), System.Drawing.Image)
        Me.B_AÑADIR_VALOR_ESPECIAL.Location = New System.Drawing.Point(420, 28)
        Me.B_AÑADIR_VALOR_ESPECIAL.Name = "B_AÑADIR_VALOR_ESPECIAL"
        Me.B_AÑADIR_VALOR_ESPECIAL.Size = New System.Drawing.Size(31, 27)
        Me.B_AÑADIR_VALOR_ESPECIAL.TabIndex = 288
        Me.B_AÑADIR_VALOR_ESPECIAL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.B_AÑADIR_VALOR_ESPECIAL.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(37, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(213, 16)
        Me.Label3.TabIndex = 290
        Me.Label3.Text = "Propiedad General Modelo / Planos *"
        '
        'C_PG_MODELO
        '
        Me.C_PG_MODELO.BackColor = System.Drawing.Color.White
        Me.C_PG_MODELO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_PG_MODELO.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.C_PG_MODELO.FormattingEnabled = True
        Me.C_PG_MODELO.Location = New System.Drawing.Point(38, 84)
        Me.C_PG_MODELO.Name = "C_PG_MODELO"
        Me.C_PG_MODELO.Size = New System.Drawing.Size(227, 22)
        Me.C_PG_MODELO.TabIndex = 289
        '
        'B_AÑADIR_PP_MODELO
        '
        Me.B_AÑADIR_PP_MODELO.BackColor = System.Drawing.Color.White
        Me.B_AÑADIR_PP_MODELO.Image = CType(resources.GetObject("B_AÑADIR_PP_MODELO.Image"), System.Drawing.Image)
        Me.B_AÑADIR_PP_MODELO.Location = New System.Drawing.Point(420, 130)
        Me.B_AÑADIR_PP_MODELO.Name = "B_AÑADIR_PP_MODELO"
        Me.B_AÑADIR_PP_MODELO.Size = New System.Drawing.Size(31, 27)
        Me.B_AÑADIR_PP_MODELO.TabIndex = 286
        Me.B_AÑADIR_PP_MODELO.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.B_AÑADIR_PP_MODELO.UseVisualStyleBackColor = False
        '
        'T_PP_MODELO
        '
        Me.T_PP_MODELO.Enabled = False
        Me.T_PP_MODELO.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.T_PP_MODELO.Location = New System.Drawing.Point(279, 135)
        Me.T_PP_MODELO.Name = "T_PP_MODELO"
        Me.T_PP_MODELO.Size = New System.Drawing.Size(135, 22)
        Me.T_PP_MODELO.TabIndex = 285
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(36, 115)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(199, 16)
        Me.Label56.TabIndex = 282
        Me.Label56.Text = "Propiedad Personalizada Modelo *"
        '
        'C_PP_MODELO
        '
        Me.C_PP_MODELO.BackColor = System.Drawing.Color.White
        Me.C_PP_MODELO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_PP_MODELO.Font = New System.Drawing.Font("Candara", 9.0!)
        Me.C_PP_MODELO.FormattingEnabled = True
        Me.C_PP_MODELO.Location = New System.Drawing.Point(37, 135)
        Me.C_PP_MODELO.Name = "C_PP_MODELO"
        Me.C_PP_MODELO.Size = New System.Drawing.Size(227, 22)
        Me.C_PP_MODELO.TabIndex = 281
        '
        'R_personalizado
        '
        Me.R_personalizado.AutoSize = True
        Me.R_personalizado.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_personalizado.Location = New System.Drawing.Point(405, 23)
        Me.R_personalizado.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_personalizado.Name = "R_personalizado"
        Me.R_personalizado.Size = New System.Drawing.Size(101, 20)
        Me.R_personalizado.TabIndex = 272
        Me.R_personalizado.Text = "Personalizado"
        Me.R_personalizado.UseVisualStyleBackColor = True
        '
        'R_guardado_plano_nombre_doc
        '
        Me.R_guardado_plano_nombre_doc.AutoSize = True
        Me.R_guardado_plano_nombre_doc.Checked = True
        Me.R_guardado_plano_nombre_doc.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_guardado_plano_nombre_doc.Location = New System.Drawing.Point(9, 23)
        Me.R_guardado_plano_nombre_doc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_guardado_plano_nombre_doc.Name = "R_guardado_plano_nombre_doc"
        Me.R_guardado_plano_nombre_doc.Size = New System.Drawing.Size(136, 20)
        Me.R_guardado_plano_nombre_doc.TabIndex = 74
        Me.R_guardado_plano_nombre_doc.TabStop = True
        Me.R_guardado_plano_nombre_doc.Text = "Nombre Documento"
        Me.R_guardado_plano_nombre_doc.UseVisualStyleBackColor = True
        '
        'R_guardado_plano_nombre_doc_hoja
        '
        Me.R_guardado_plano_nombre_doc_hoja.AutoSize = True
        Me.R_guardado_plano_nombre_doc_hoja.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_guardado_plano_nombre_doc_hoja.Location = New System.Drawing.Point(162, 23)
        Me.R_guardado_plano_nombre_doc_hoja.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_guardado_plano_nombre_doc_hoja.Name = "R_guardado_plano_nombre_doc_hoja"
        Me.R_guardado_plano_nombre_doc_hoja.Size = New System.Drawing.Size(217, 20)
        Me.R_guardado_plano_nombre_doc_hoja.TabIndex = 72
        Me.R_guardado_plano_nombre_doc_hoja.Text = "Nombre Documento - Nombre Hoja"
        Me.R_guardado_plano_nombre_doc_hoja.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.GroupBox_opciones_carpeta)
        Me.GroupBox7.Controls.Add(Me.R_seleccionar_carpeta)
        Me.GroupBox7.Location = New System.Drawing.Point(411, 278)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox7.Size = New System.Drawing.Size(657, 95)
        Me.GroupBox7.TabIndex = 273
        Me.GroupBox7.TabStop = False
        '
        'GroupBox_opciones_carpeta
        '
        Me.GroupBox_opciones_carpeta.Controls.Add(Me.Check_incluir_subcarpetas)
        Me.GroupBox_opciones_carpeta.Controls.Add(Me.R_planos_carpeta)
        Me.GroupBox_opciones_carpeta.Controls.Add(Me.BrowseButton_carpeta)
        Me.GroupBox_opciones_carpeta.Controls.Add(Me.T_ruta_ensamblaje)
        Me.GroupBox_opciones_carpeta.Controls.Add(Me.R_piezas_carpeta)
        Me.GroupBox_opciones_carpeta.Controls.Add(Me.R_ensamblajes_y_piezas_carpetas)
        Me.GroupBox_opciones_carpeta.Controls.Add(Me.R_soloensamblaje_carpeta)
        Me.GroupBox_opciones_carpeta.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_opciones_carpeta.Location = New System.Drawing.Point(145, 10)
        Me.GroupBox_opciones_carpeta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox_opciones_carpeta.Name = "GroupBox_opciones_carpeta"
        Me.GroupBox_opciones_carpeta.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox_opciones_carpeta.Size = New System.Drawing.Size(504, 77)
        Me.GroupBox_opciones_carpeta.TabIndex = 79
        Me.GroupBox_opciones_carpeta.TabStop = False
        Me.GroupBox_opciones_carpeta.Text = "Opciones"
        '
        'Check_incluir_subcarpetas
        '
        Me.Check_incluir_subcarpetas.AutoSize = True
        Me.Check_incluir_subcarpetas.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.Check_incluir_subcarpetas.Location = New System.Drawing.Point(363, 50)
        Me.Check_incluir_subcarpetas.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Check_incluir_subcarpetas.Name = "Check_incluir_subcarpetas"
        Me.Check_incluir_subcarpetas.Size = New System.Drawing.Size(131, 20)
        Me.Check_incluir_subcarpetas.TabIndex = 83
        Me.Check_incluir_subcarpetas.Text = "Incluir Subcarpetas"
        Me.Check_incluir_subcarpetas.UseVisualStyleBackColor = True
        '
        'R_planos_carpeta
        '
        Me.R_planos_carpeta.AutoSize = True
        Me.R_planos_carpeta.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_planos_carpeta.Location = New System.Drawing.Point(299, 49)
        Me.R_planos_carpeta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_planos_carpeta.Name = "R_planos_carpeta"
        Me.R_planos_carpeta.Size = New System.Drawing.Size(61, 20)
        Me.R_planos_carpeta.TabIndex = 82
        Me.R_planos_carpeta.Text = "Planos"
        Me.R_planos_carpeta.UseVisualStyleBackColor = True
        '
        'BrowseButton_carpeta
        '
        Me.BrowseButton_carpeta.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BrowseButton_carpeta.BackColor = System.Drawing.Color.White
        Me.BrowseButton_carpeta.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.BrowseButton_carpeta.Location = New System.Drawing.Point(418, 23)
        Me.BrowseButton_carpeta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BrowseButton_carpeta.Name = "BrowseButton_carpeta"
        Me.BrowseButton_carpeta.Size = New System.Drawing.Size(72, 24)
        Me.BrowseButton_carpeta.TabIndex = 81
        Me.BrowseButton_carpeta.Text = "Examinar..."
        Me.BrowseButton_carpeta.UseVisualStyleBackColor = False
        '
        'T_ruta_ensamblaje
        '
        Me.T_ruta_ensamblaje.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_ruta_ensamblaje.Location = New System.Drawing.Point(11, 22)
        Me.T_ruta_ensamblaje.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T_ruta_ensamblaje.Name = "T_ruta_ensamblaje"
        Me.T_ruta_ensamblaje.Size = New System.Drawing.Size(401, 21)
        Me.T_ruta_ensamblaje.TabIndex = 80
        '
        'R_piezas_carpeta
        '
        Me.R_piezas_carpeta.AutoSize = True
        Me.R_piezas_carpeta.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_piezas_carpeta.Location = New System.Drawing.Point(234, 49)
        Me.R_piezas_carpeta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_piezas_carpeta.Name = "R_piezas_carpeta"
        Me.R_piezas_carpeta.Size = New System.Drawing.Size(59, 20)
        Me.R_piezas_carpeta.TabIndex = 73
        Me.R_piezas_carpeta.Text = "Piezas"
        Me.R_piezas_carpeta.UseVisualStyleBackColor = True
        '
        'R_ensamblajes_y_piezas_carpetas
        '
        Me.R_ensamblajes_y_piezas_carpetas.AutoSize = True
        Me.R_ensamblajes_y_piezas_carpetas.Checked = True
        Me.R_ensamblajes_y_piezas_carpetas.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_ensamblajes_y_piezas_carpetas.Location = New System.Drawing.Point(6, 49)
        Me.R_ensamblajes_y_piezas_carpetas.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_ensamblajes_y_piezas_carpetas.Name = "R_ensamblajes_y_piezas_carpetas"
        Me.R_ensamblajes_y_piezas_carpetas.Size = New System.Drawing.Size(137, 20)
        Me.R_ensamblajes_y_piezas_carpetas.TabIndex = 74
        Me.R_ensamblajes_y_piezas_carpetas.TabStop = True
        Me.R_ensamblajes_y_piezas_carpetas.Text = "Ensamblajes y Piezas"
        Me.R_ensamblajes_y_piezas_carpetas.UseVisualStyleBackColor = True
        '
        'R_soloensamblaje_carpeta
        '
        Me.R_soloensamblaje_carpeta.AutoSize = True
        Me.R_soloensamblaje_carpeta.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_soloensamblaje_carpeta.Location = New System.Drawing.Point(146, 49)
        Me.R_soloensamblaje_carpeta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_soloensamblaje_carpeta.Name = "R_soloensamblaje_carpeta"
        Me.R_soloensamblaje_carpeta.Size = New System.Drawing.Size(92, 20)
        Me.R_soloensamblaje_carpeta.TabIndex = 72
        Me.R_soloensamblaje_carpeta.Text = "Ensamblajes"
        Me.R_soloensamblaje_carpeta.UseVisualStyleBackColor = True
        '
        'R_seleccionar_carpeta
        '
        Me.R_seleccionar_carpeta.AutoSize = True
        Me.R_seleccionar_carpeta.Checked = True
        Me.R_seleccionar_carpeta.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_seleccionar_carpeta.Location = New System.Drawing.Point(6, 26)
        Me.R_seleccionar_carpeta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_seleccionar_carpeta.Name = "R_seleccionar_carpeta"
        Me.R_seleccionar_carpeta.Size = New System.Drawing.Size(137, 20)
        Me.R_seleccionar_carpeta.TabIndex = 75
        Me.R_seleccionar_carpeta.TabStop = True
        Me.R_seleccionar_carpeta.Text = "Seleccionar carpeta"
        Me.R_seleccionar_carpeta.UseVisualStyleBackColor = True
        '
        'GroupBox_modelo
        '
        Me.GroupBox_modelo.Controls.Add(Me.Label6)
        Me.GroupBox_modelo.Controls.Add(Me.Check_planos)
        Me.GroupBox_modelo.Controls.Add(Me.R_modelo_actual)
        Me.GroupBox_modelo.Controls.Add(Me.GroupBox_opciones)
        Me.GroupBox_modelo.Location = New System.Drawing.Point(17, 278)
        Me.GroupBox_modelo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox_modelo.Name = "GroupBox_modelo"
        Me.GroupBox_modelo.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox_modelo.Size = New System.Drawing.Size(390, 95)
        Me.GroupBox_modelo.TabIndex = 272
        Me.GroupBox_modelo.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(27, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 17)
        Me.Label6.TabIndex = 87
        '
        'Check_planos
        '
        Me.Check_planos.AutoSize = True
        Me.Check_planos.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.Check_planos.Location = New System.Drawing.Point(124, 14)
        Me.Check_planos.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Check_planos.Name = "Check_planos"
        Me.Check_planos.Size = New System.Drawing.Size(220, 20)
        Me.Check_planos.TabIndex = 78
        Me.Check_planos.Text = "Encontrar Planos del modelo actual"
        Me.Check_planos.UseVisualStyleBackColor = True
        '
        'R_modelo_actual
        '
        Me.R_modelo_actual.AutoSize = True
        Me.R_modelo_actual.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_modelo_actual.Location = New System.Drawing.Point(9, 14)
        Me.R_modelo_actual.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_modelo_actual.Name = "R_modelo_actual"
        Me.R_modelo_actual.Size = New System.Drawing.Size(106, 20)
        Me.R_modelo_actual.TabIndex = 76
        Me.R_modelo_actual.Text = "Modelo Actual"
        Me.R_modelo_actual.UseVisualStyleBackColor = True
        '
        'GroupBox_opciones
        '
        Me.GroupBox_opciones.Controls.Add(Me.Check_toolbox)
        Me.GroupBox_opciones.Controls.Add(Me.R_todo)
        Me.GroupBox_opciones.Controls.Add(Me.R_piezas)
        Me.GroupBox_opciones.Controls.Add(Me.R_solo_sup)
        Me.GroupBox_opciones.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_opciones.Location = New System.Drawing.Point(3, 34)
        Me.GroupBox_opciones.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox_opciones.Name = "GroupBox_opciones"
        Me.GroupBox_opciones.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox_opciones.Size = New System.Drawing.Size(377, 51)
        Me.GroupBox_opciones.TabIndex = 78
        Me.GroupBox_opciones.TabStop = False
        Me.GroupBox_opciones.Text = "Opciones"
        '
        'Check_toolbox
        '
        Me.Check_toolbox.AutoSize = True
        Me.Check_toolbox.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.Check_toolbox.Location = New System.Drawing.Point(274, 19)
        Me.Check_toolbox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Check_toolbox.Name = "Check_toolbox"
        Me.Check_toolbox.Size = New System.Drawing.Size(101, 20)
        Me.Check_toolbox.TabIndex = 75
        Me.Check_toolbox.Text = "Incluir ToolBox"
        Me.Check_toolbox.UseVisualStyleBackColor = True
        '
        'R_todo
        '
        Me.R_todo.AutoSize = True
        Me.R_todo.Checked = True
        Me.R_todo.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_todo.Location = New System.Drawing.Point(7, 20)
        Me.R_todo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_todo.Name = "R_todo"
        Me.R_todo.Size = New System.Drawing.Size(53, 20)
        Me.R_todo.TabIndex = 74
        Me.R_todo.TabStop = True
        Me.R_todo.Text = "Todo"
        Me.R_todo.UseVisualStyleBackColor = True
        '
        'R_piezas
        '
        Me.R_piezas.AutoSize = True
        Me.R_piezas.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_piezas.Location = New System.Drawing.Point(179, 20)
        Me.R_piezas.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_piezas.Name = "R_piezas"
        Me.R_piezas.Size = New System.Drawing.Size(84, 20)
        Me.R_piezas.TabIndex = 73
        Me.R_piezas.Text = "Solo Piezas"
        Me.R_piezas.UseVisualStyleBackColor = True
        '
        'R_solo_sup
        '
        Me.R_solo_sup.AutoSize = True
        Me.R_solo_sup.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.R_solo_sup.Location = New System.Drawing.Point(65, 20)
        Me.R_solo_sup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_solo_sup.Name = "R_solo_sup"
        Me.R_solo_sup.Size = New System.Drawing.Size(105, 20)
        Me.R_solo_sup.TabIndex = 72
        Me.R_solo_sup.Text = "Solo Nivel Sup."
        Me.R_solo_sup.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.R_ubi_personalizada)
        Me.GroupBox5.Controls.Add(Me.lInfo)
        Me.GroupBox5.Controls.Add(Me.ProgressBar)
        Me.GroupBox5.Controls.Add(Me.btCancelarProceso)
        Me.GroupBox5.Controls.Add(Me.GroupBox3)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.Check_reemplazar_archivo)
        Me.GroupBox5.Controls.Add(Me.GroupBox4)
        Me.GroupBox5.Controls.Add(Me.b_seleccionar_ruta)
        Me.GroupBox5.Controls.Add(Me.T_nueva_ruta)
        Me.GroupBox5.Controls.Add(Me.b_misma_ubic_doc)
        Me.GroupBox5.Controls.Add(Me.BrowseButton)
        Me.GroupBox5.Controls.Add(Me.GroupBox2)
        Me.GroupBox5.Controls.Add(Me.GroupBox1)
        Me.GroupBox5.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(20, 681)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox5.Size = New System.Drawing.Size(1028, 248)
        Me.GroupBox5.TabIndex = 271
        Me.GroupBox5.TabStop = False
        '
        'R_ubi_personalizada
        '
        Me.R_ubi_personalizada.AutoSize = True
        Me.R_ubi_personalizada.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_ubi_personalizada.Location = New System.Drawing.Point(478, 20)
        Me.R_ubi_personalizada.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_ubi_personalizada.Name = "R_ubi_personalizada"
        Me.R_ubi_personalizada.Size = New System.Drawing.Size(114, 20)
        Me.R_ubi_personalizada.TabIndex = 302
        Me.R_ubi_personalizada.Text = "Ruta Guardado"
        Me.R_ubi_personalizada.UseVisualStyleBackColor = True
        '
        'lInfo
        '
        Me.lInfo.AutoSize = True
        Me.lInfo.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lInfo.ForeColor = System.Drawing.Color.Red
        Me.lInfo.Location = New System.Drawing.Point(687, 216)
        Me.lInfo.Name = "lInfo"
        Me.lInfo.Size = New System.Drawing.Size(95, 15)
        Me.lInfo.TabIndex = 301
        Me.lInfo.Text = "PROCESANDO..."
        Me.lInfo.Visible = False
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(474, 214)
        Me.ProgressBar.Margin = New System.Windows.Forms.Padding(2)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(205, 20)
        Me.ProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar.TabIndex = 300
        Me.ProgressBar.Visible = False
        '
        'btCancelarProceso
        '
        Me.btCancelarProceso.Enabled = False
        Me.btCancelarProceso.Location = New System.Drawing.Point(536, 165)
        Me.btCancelarProceso.Name = "btCancelarProceso"
        Me.btCancelarProceso.Size = New System.Drawing.Size(135, 32)
        Me.btCancelarProceso.TabIndex = 287
        Me.btCancelarProceso.Text = "Cancelar proceso"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.B_MARCAR_todos2)
        Me.GroupBox3.Controls.Add(Me.B_DESMARCAR_TODOS2)
        Me.GroupBox3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(690, 129)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(114, 70)
        Me.GroupBox3.TabIndex = 82
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Seleccionar"
        '
        'B_MARCAR_todos2
        '
        Me.B_MARCAR_todos2.BackColor = System.Drawing.Color.White
        Me.B_MARCAR_todos2.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_MARCAR_todos2.Image = CType(resources.GetObject("B_MARCAR_todos2.Image"), System.Drawing.Image)
        Me.B_MARCAR_todos2.Location = New System.Drawing.Point(14, 19)
        Me.B_MARCAR_todos2.Name = "B_MARCAR_todos2"
        Me.B_MARCAR_todos2.Size = New System.Drawing.Size(44, 44)
        Me.B_MARCAR_todos2.TabIndex = 268
        Me.B_MARCAR_todos2.UseVisualStyleBackColor = False
        '
        'B_DESMARCAR_TODOS2
        '
        Me.B_DESMARCAR_TODOS2.BackColor = System.Drawing.Color.White
        Me.B_DESMARCAR_TODOS2.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_DESMARCAR_TODOS2.Image = CType(resources.GetObject("B_DESMARCAR_TODOS2.Image"), System.Drawing.Image)
        Me.B_DESMARCAR_TODOS2.Location = New System.Drawing.Point(64, 19)
        Me.B_DESMARCAR_TODOS2.Name = "B_DESMARCAR_TODOS2"
        Me.B_DESMARCAR_TODOS2.Size = New System.Drawing.Size(44, 44)
        Me.B_DESMARCAR_TODOS2.TabIndex = 269
        Me.B_DESMARCAR_TODOS2.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.B_cargar_listado)
        Me.GroupBox6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(813, 129)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox6.Size = New System.Drawing.Size(97, 70)
        Me.GroupBox6.TabIndex = 79
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Actualizar"
        '
        'B_cargar_listado
        '
        Me.B_cargar_listado.BackColor = System.Drawing.Color.White
        Me.B_cargar_listado.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.B_cargar_listado.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_cargar_listado.Image = CType(resources.GetObject("B_cargar_listado.Image"), System.Drawing.Image)
        Me.B_cargar_listado.Location = New System.Drawing.Point(25, 18)
        Me.B_cargar_listado.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_cargar_listado.Name = "B_cargar_listado"
        Me.B_cargar_listado.Size = New System.Drawing.Size(44, 44)
        Me.B_cargar_listado.TabIndex = 83
        Me.B_cargar_listado.UseVisualStyleBackColor = False
        '
        'Check_reemplazar_archivo
        '
        Me.Check_reemplazar_archivo.AutoSize = True
        Me.Check_reemplazar_archivo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_reemplazar_archivo.Location = New System.Drawing.Point(478, 133)
        Me.Check_reemplazar_archivo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Check_reemplazar_archivo.Name = "Check_reemplazar_archivo"
        Me.Check_reemplazar_archivo.Size = New System.Drawing.Size(198, 20)
        Me.Check_reemplazar_archivo.TabIndex = 81
        Me.Check_reemplazar_archivo.Text = "Sobreescribir archivos existentes"
        Me.Check_reemplazar_archivo.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.B_INICIAR)
        Me.GroupBox4.Controls.Add(Me.B_SALIR)
        Me.GroupBox4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(908, 129)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(112, 70)
        Me.GroupBox4.TabIndex = 77
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Acciones"
        '
        'B_INICIAR
        '
        Me.B_INICIAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_INICIAR.BackColor = System.Drawing.Color.White
        Me.B_INICIAR.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.B_INICIAR.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_INICIAR.Image = CType(resources.GetObject("B_INICIAR.Image"), System.Drawing.Image)
        Me.B_INICIAR.Location = New System.Drawing.Point(8, 18)
        Me.B_INICIAR.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_INICIAR.Name = "B_INICIAR"
        Me.B_INICIAR.Size = New System.Drawing.Size(44, 44)
        Me.B_INICIAR.TabIndex = 74
        Me.B_INICIAR.UseVisualStyleBackColor = False
        '
        'B_SALIR
        '
        Me.B_SALIR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_SALIR.BackColor = System.Drawing.Color.White
        Me.B_SALIR.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_SALIR.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_SALIR.Image = CType(resources.GetObject("B_SALIR.Image"), System.Drawing.Image)
        Me.B_SALIR.Location = New System.Drawing.Point(62, 18)
        Me.B_SALIR.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_SALIR.Name = "B_SALIR"
        Me.B_SALIR.Size = New System.Drawing.Size(44, 44)
        Me.B_SALIR.TabIndex = 75
        Me.B_SALIR.UseVisualStyleBackColor = False
        '
        'b_seleccionar_ruta
        '
        Me.b_seleccionar_ruta.AutoSize = True
        Me.b_seleccionar_ruta.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_seleccionar_ruta.Location = New System.Drawing.Point(478, 72)
        Me.b_seleccionar_ruta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.b_seleccionar_ruta.Name = "b_seleccionar_ruta"
        Me.b_seleccionar_ruta.Size = New System.Drawing.Size(118, 20)
        Me.b_seleccionar_ruta.TabIndex = 71
        Me.b_seleccionar_ruta.Text = "Seleccionar Ruta"
        Me.b_seleccionar_ruta.UseVisualStyleBackColor = True
        '
        'T_nueva_ruta
        '
        Me.T_nueva_ruta.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_nueva_ruta.Location = New System.Drawing.Point(478, 98)
        Me.T_nueva_ruta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T_nueva_ruta.Name = "T_nueva_ruta"
        Me.T_nueva_ruta.Size = New System.Drawing.Size(452, 21)
        Me.T_nueva_ruta.TabIndex = 69
        '
        'b_misma_ubic_doc
        '
        Me.b_misma_ubic_doc.AutoSize = True
        Me.b_misma_ubic_doc.Checked = True
        Me.b_misma_ubic_doc.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_misma_ubic_doc.Location = New System.Drawing.Point(478, 48)
        Me.b_misma_ubic_doc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.b_misma_ubic_doc.Name = "b_misma_ubic_doc"
        Me.b_misma_ubic_doc.Size = New System.Drawing.Size(282, 20)
        Me.b_misma_ubic_doc.TabIndex = 72
        Me.b_misma_ubic_doc.TabStop = True
        Me.b_misma_ubic_doc.Text = "Guardar en la misma ubicación  que el modelo"
        Me.b_misma_ubic_doc.UseVisualStyleBackColor = True
        '
        'BrowseButton
        '
        Me.BrowseButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BrowseButton.BackColor = System.Drawing.Color.White
        Me.BrowseButton.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.Location = New System.Drawing.Point(939, 92)
        Me.BrowseButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(72, 24)
        Me.BrowseButton.TabIndex = 70
        Me.BrowseButton.Text = "Examinar..."
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.R_hojas_mismo_archivo)
        Me.GroupBox2.Controls.Add(Me.R_hojas_separadas)
        Me.GroupBox2.Controls.Add(Me.CheckedListBox_dibujo)
        Me.GroupBox2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(261, 21)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(205, 219)
        Me.GroupBox2.TabIndex = 61
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DRAWING"
        '
        'R_hojas_mismo_archivo
        '
        Me.R_hojas_mismo_archivo.AutoSize = True
        Me.R_hojas_mismo_archivo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_hojas_mismo_archivo.Location = New System.Drawing.Point(6, 170)
        Me.R_hojas_mismo_archivo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_hojas_mismo_archivo.Name = "R_hojas_mismo_archivo"
        Me.R_hojas_mismo_archivo.Size = New System.Drawing.Size(153, 20)
        Me.R_hojas_mismo_archivo.TabIndex = 306
        Me.R_hojas_mismo_archivo.Text = "Hojas en mismo archivo"
        Me.R_hojas_mismo_archivo.UseVisualStyleBackColor = True
        '
        'R_hojas_separadas
        '
        Me.R_hojas_separadas.AutoSize = True
        Me.R_hojas_separadas.Checked = True
        Me.R_hojas_separadas.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_hojas_separadas.Location = New System.Drawing.Point(5, 142)
        Me.R_hojas_separadas.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.R_hojas_separadas.Name = "R_hojas_separadas"
        Me.R_hojas_separadas.Size = New System.Drawing.Size(181, 20)
        Me.R_hojas_separadas.TabIndex = 305
        Me.R_hojas_separadas.TabStop = True
        Me.R_hojas_separadas.Text = "Hojas en archivos separados"
        Me.R_hojas_separadas.UseVisualStyleBackColor = True
        '
        'CheckedListBox_dibujo
        '
        Me.CheckedListBox_dibujo.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        Me.CheckedListBox_dibujo.FormattingEnabled = True
        Me.CheckedListBox_dibujo.Items.AddRange(New Object() {"PDF document -.pdf", "EDRAWING -.edrw", "JPEG -.jpg", "DWG -.dwg", "DXF - .dxf"})
        Me.CheckedListBox_dibujo.Location = New System.Drawing.Point(10, 27)
        Me.CheckedListBox_dibujo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckedListBox_dibujo.Name = "CheckedListBox_dibujo"
        Me.CheckedListBox_dibujo.Size = New System.Drawing.Size(179, 106)
        Me.CheckedListBox_dibujo.TabIndex = 59
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckedListBox_MODEL)
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(21, 21)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(233, 219)
        Me.GroupBox1.TabIndex = 60
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "MODEL"
        '
        'CheckedListBox_MODEL
        '
        Me.CheckedListBox_MODEL.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        Me.CheckedListBox_MODEL.FormattingEnabled = True
        Me.CheckedListBox_MODEL.Items.AddRange(New Object() {"STEP - .step", "PARASOLID - .X_T", "IGES - .igs", "ACIS - .sat", "STL - .stl", "JPEG - .jpg", "BITMAP - .bmp", "EDRAWING - .e*", "PDF document - .pdf", "3D PDF document - .3dpdf"})
        Me.CheckedListBox_MODEL.Location = New System.Drawing.Point(10, 27)
        Me.CheckedListBox_MODEL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckedListBox_MODEL.Name = "CheckedListBox_MODEL"
        Me.CheckedListBox_MODEL.Size = New System.Drawing.Size(213, 174)
        Me.CheckedListBox_MODEL.TabIndex = 59
        '
        'TITULO
        '
        Me.TITULO.AutoSize = True
        Me.TITULO.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TITULO.Location = New System.Drawing.Point(12, 9)
        Me.TITULO.Name = "TITULO"
        Me.TITULO.Size = New System.Drawing.Size(92, 16)
        Me.TITULO.TabIndex = 294
        Me.TITULO.Text = "Listado piezas:"
        '
        'hiloSegundoPlano
        '
        Me.hiloSegundoPlano.WorkerSupportsCancellation = True
        '
        'F_EXPORT_TOOL_V2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1084, 932)
        Me.Controls.Add(Me.TITULO)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox_modelo)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.B_DESMARCAR_TODOS_TREE)
        Me.Controls.Add(Me.B_MARCAR_TODOS_TREE)
        Me.Controls.Add(Me.MyListView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1100, 971)
        Me.MinimumSize = New System.Drawing.Size(1100, 971)
        Me.Name = "F_EXPORT_TOOL_V2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export Tool"
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox_personalizado.ResumeLayout(False)
        Me.GroupBox_personalizado.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox_opciones_carpeta.ResumeLayout(False)
        Me.GroupBox_opciones_carpeta.PerformLayout()
        Me.GroupBox_modelo.ResumeLayout(False)
        Me.GroupBox_modelo.PerformLayout()
        Me.GroupBox_opciones.ResumeLayout(False)
        Me.GroupBox_opciones.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
