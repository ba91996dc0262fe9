<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_HTML_EXPORT
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_HTML_EXPORT))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.B_EXIT = New System.Windows.Forms.Button()
        Me.B_SAVE = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.Group_SIMPLE = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Group_AVANZADA = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Check_export_normals = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.R_AVANZADA = New System.Windows.Forms.RadioButton()
        Me.R_SIMPLE = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.T_nueva_ruta_plantilla = New System.Windows.Forms.TextBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.Check_plantilla = New System.Windows.Forms.CheckBox()
        Me.Check_navegacion = New System.Windows.Forms.CheckBox()
        Me.Check_arbol = New System.Windows.Forms.CheckBox()
        Me.Check_texturas = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Group_SIMPLE.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_AVANZADA.SuspendLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.B_EXIT)
        Me.Panel1.Controls.Add(Me.B_SAVE)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 696)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(795, 85)
        Me.Panel1.TabIndex = 1
        '
        'B_EXIT
        '
        Me.B_EXIT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_EXIT.BackColor = System.Drawing.Color.White
        Me.B_EXIT.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_EXIT.Image = CType(resources.GetObject("B_EXIT.Image"), System.Drawing.Image)
        Me.B_EXIT.Location = New System.Drawing.Point(703, 8)
        Me.B_EXIT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_EXIT.Name = "B_EXIT"
        Me.B_EXIT.Size = New System.Drawing.Size(77, 72)
        Me.B_EXIT.TabIndex = 214
        Me.B_EXIT.UseVisualStyleBackColor = False
        '
        'B_SAVE
        '
        Me.B_SAVE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_SAVE.BackColor = System.Drawing.Color.White
        Me.B_SAVE.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_SAVE.Image = CType(resources.GetObject("B_SAVE.Image"), System.Drawing.Image)
        Me.B_SAVE.Location = New System.Drawing.Point(620, 8)
        Me.B_SAVE.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_SAVE.Name = "B_SAVE"
        Me.B_SAVE.Size = New System.Drawing.Size(77, 72)
        Me.B_SAVE.TabIndex = 213
        Me.B_SAVE.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(795, 690)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(787, 659)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Calidad"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(781, 653)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "CALIDAD"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.Group_SIMPLE)
        Me.GroupBox2.Controls.Add(Me.Group_AVANZADA)
        Me.GroupBox2.Controls.Add(Me.R_AVANZADA)
        Me.GroupBox2.Controls.Add(Me.R_SIMPLE)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(775, 626)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton4)
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 467)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(758, 148)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(21, 88)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(101, 25)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Face Level"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(21, 49)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(105, 25)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Body Level"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Group_SIMPLE
        '
        Me.Group_SIMPLE.Controls.Add(Me.Label4)
        Me.Group_SIMPLE.Controls.Add(Me.Label3)
        Me.Group_SIMPLE.Controls.Add(Me.Label2)
        Me.Group_SIMPLE.Controls.Add(Me.Label1)
        Me.Group_SIMPLE.Controls.Add(Me.TrackBar1)
        Me.Group_SIMPLE.Location = New System.Drawing.Point(10, 65)
        Me.Group_SIMPLE.Name = "Group_SIMPLE"
        Me.Group_SIMPLE.Size = New System.Drawing.Size(759, 124)
        Me.Group_SIMPLE.TabIndex = 6
        Me.Group_SIMPLE.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(155, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(308, 21)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "CALIDAD DEL MODELO / TAMAÑO FICHERO"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(573, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 21)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "ALTA"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(291, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 21)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "MEDIA"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "BAJA"
        '
        'TrackBar1
        '
        Me.TrackBar1.BackColor = System.Drawing.Color.White
        Me.TrackBar1.Location = New System.Drawing.Point(13, 42)
        Me.TrackBar1.Maximum = 3
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(612, 56)
        Me.TrackBar1.TabIndex = 0
        '
        'Group_AVANZADA
        '
        Me.Group_AVANZADA.Controls.Add(Me.Label5)
        Me.Group_AVANZADA.Controls.Add(Me.Check_export_normals)
        Me.Group_AVANZADA.Controls.Add(Me.TextBox1)
        Me.Group_AVANZADA.Controls.Add(Me.TrackBar2)
        Me.Group_AVANZADA.Location = New System.Drawing.Point(10, 252)
        Me.Group_AVANZADA.Name = "Group_AVANZADA"
        Me.Group_AVANZADA.Size = New System.Drawing.Size(763, 203)
        Me.Group_AVANZADA.TabIndex = 5
        Me.Group_AVANZADA.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 21)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "PRECISIÓN"
        '
        'Check_export_normals
        '
        Me.Check_export_normals.AutoSize = True
        Me.Check_export_normals.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_export_normals.Location = New System.Drawing.Point(14, 31)
        Me.Check_export_normals.Name = "Check_export_normals"
        Me.Check_export_normals.Size = New System.Drawing.Size(162, 25)
        Me.Check_export_normals.TabIndex = 3
        Me.Check_export_normals.Text = "Exportar Normales"
        Me.Check_export_normals.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(641, 112)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(62, 28)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Text = "1"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TrackBar2
        '
        Me.TrackBar2.BackColor = System.Drawing.Color.White
        Me.TrackBar2.Location = New System.Drawing.Point(17, 112)
        Me.TrackBar2.Maximum = 15
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(612, 56)
        Me.TrackBar2.TabIndex = 1
        '
        'R_AVANZADA
        '
        Me.R_AVANZADA.AutoSize = True
        Me.R_AVANZADA.Location = New System.Drawing.Point(10, 208)
        Me.R_AVANZADA.Name = "R_AVANZADA"
        Me.R_AVANZADA.Size = New System.Drawing.Size(109, 25)
        Me.R_AVANZADA.TabIndex = 4
        Me.R_AVANZADA.TabStop = True
        Me.R_AVANZADA.Text = "AVANZADA"
        Me.R_AVANZADA.UseVisualStyleBackColor = True
        '
        'R_SIMPLE
        '
        Me.R_SIMPLE.AutoSize = True
        Me.R_SIMPLE.Location = New System.Drawing.Point(6, 31)
        Me.R_SIMPLE.Name = "R_SIMPLE"
        Me.R_SIMPLE.Size = New System.Drawing.Size(83, 25)
        Me.R_SIMPLE.TabIndex = 3
        Me.R_SIMPLE.TabStop = True
        Me.R_SIMPLE.Text = "SIMPLE"
        Me.R_SIMPLE.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.T_nueva_ruta_plantilla)
        Me.TabPage2.Controls.Add(Me.BrowseButton)
        Me.TabPage2.Controls.Add(Me.Check_plantilla)
        Me.TabPage2.Controls.Add(Me.Check_navegacion)
        Me.TabPage2.Controls.Add(Me.Check_arbol)
        Me.TabPage2.Controls.Add(Me.Check_texturas)
        Me.TabPage2.Location = New System.Drawing.Point(4, 27)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(787, 659)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Varios"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'T_nueva_ruta_plantilla
        '
        Me.T_nueva_ruta_plantilla.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_nueva_ruta_plantilla.Location = New System.Drawing.Point(25, 248)
        Me.T_nueva_ruta_plantilla.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.T_nueva_ruta_plantilla.Name = "T_nueva_ruta_plantilla"
        Me.T_nueva_ruta_plantilla.Size = New System.Drawing.Size(571, 26)
        Me.T_nueva_ruta_plantilla.TabIndex = 71
        '
        'BrowseButton
        '
        Me.BrowseButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BrowseButton.BackColor = System.Drawing.Color.White
        Me.BrowseButton.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.Location = New System.Drawing.Point(604, 234)
        Me.BrowseButton.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(114, 43)
        Me.BrowseButton.TabIndex = 72
        Me.BrowseButton.Text = "Examinar..."
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'Check_plantilla
        '
        Me.Check_plantilla.AutoSize = True
        Me.Check_plantilla.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_plantilla.Location = New System.Drawing.Point(25, 200)
        Me.Check_plantilla.Name = "Check_plantilla"
        Me.Check_plantilla.Size = New System.Drawing.Size(123, 25)
        Me.Check_plantilla.TabIndex = 7
        Me.Check_plantilla.Text = "Usar Plantilla"
        Me.Check_plantilla.UseVisualStyleBackColor = True
        '
        'Check_navegacion
        '
        Me.Check_navegacion.AutoSize = True
        Me.Check_navegacion.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_navegacion.Location = New System.Drawing.Point(25, 141)
        Me.Check_navegacion.Name = "Check_navegacion"
        Me.Check_navegacion.Size = New System.Drawing.Size(265, 25)
        Me.Check_navegacion.TabIndex = 6
        Me.Check_navegacion.Text = "Mostrar Controles de Navegación"
        Me.Check_navegacion.UseVisualStyleBackColor = True
        '
        'Check_arbol
        '
        Me.Check_arbol.AutoSize = True
        Me.Check_arbol.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_arbol.Location = New System.Drawing.Point(25, 87)
        Me.Check_arbol.Name = "Check_arbol"
        Me.Check_arbol.Size = New System.Drawing.Size(237, 25)
        Me.Check_arbol.TabIndex = 5
        Me.Check_arbol.Text = "Exportar Arbol de Ensamblaje"
        Me.Check_arbol.UseVisualStyleBackColor = True
        '
        'Check_texturas
        '
        Me.Check_texturas.AutoSize = True
        Me.Check_texturas.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_texturas.Location = New System.Drawing.Point(25, 36)
        Me.Check_texturas.Name = "Check_texturas"
        Me.Check_texturas.Size = New System.Drawing.Size(152, 25)
        Me.Check_texturas.TabIndex = 4
        Me.Check_texturas.Text = "Exportar Texturas"
        Me.Check_texturas.UseVisualStyleBackColor = True
        '
        'F_HTML_EXPORT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(795, 781)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F_HTML_EXPORT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Group_SIMPLE.ResumeLayout(False)
        Me.Group_SIMPLE.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_AVANZADA.ResumeLayout(False)
        Me.Group_AVANZADA.PerformLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents B_EXIT As System.Windows.Forms.Button
    Friend WithEvents B_SAVE As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Group_SIMPLE As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Group_AVANZADA As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Check_export_normals As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents R_AVANZADA As System.Windows.Forms.RadioButton
    Friend WithEvents R_SIMPLE As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Check_plantilla As System.Windows.Forms.CheckBox
    Friend WithEvents Check_navegacion As System.Windows.Forms.CheckBox
    Friend WithEvents Check_arbol As System.Windows.Forms.CheckBox
    Friend WithEvents Check_texturas As System.Windows.Forms.CheckBox
    Friend WithEvents T_nueva_ruta_plantilla As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
End Class
