<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Opciones_Zentevel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Opciones_Zentevel))
        Me.t_ruta_sustituir = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.B_añadir_list1 = New System.Windows.Forms.Button()
        Me.B_eliminar_list1 = New System.Windows.Forms.Button()
        Me.t_ruta_original = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.B_añadir_list2 = New System.Windows.Forms.Button()
        Me.t_ruta_sw_formatos = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.B_eliminar_list2 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        't_ruta_sustituir
        '
        Me.t_ruta_sustituir.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ruta_sustituir.Location = New System.Drawing.Point(276, 49)
        Me.t_ruta_sustituir.Name = "t_ruta_sustituir"
        Me.t_ruta_sustituir.Size = New System.Drawing.Size(184, 22)
        Me.t_ruta_sustituir.TabIndex = 250
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.B_añadir_list1)
        Me.GroupBox2.Controls.Add(Me.t_ruta_sustituir)
        Me.GroupBox2.Controls.Add(Me.B_eliminar_list1)
        Me.GroupBox2.Controls.Add(Me.t_ruta_original)
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 181)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(525, 195)
        Me.GroupBox2.TabIndex = 243
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tipos Formatos"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(273, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 14)
        Me.Label2.TabIndex = 252
        Me.Label2.Text = "Sustituir por"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(63, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 14)
        Me.Label1.TabIndex = 251
        Me.Label1.Text = "Encontrado"
        '
        'B_añadir_list1
        '
        Me.B_añadir_list1.BackColor = System.Drawing.Color.White
        Me.B_añadir_list1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_añadir_list1.Image = CType(resources.GetObject("B_añadir_list1.Image"), System.Drawing.Image)
        Me.B_añadir_list1.Location = New System.Drawing.Point(466, 42)
        Me.B_añadir_list1.Name = "B_añadir_list1"
        Me.B_añadir_list1.Size = New System.Drawing.Size(28, 29)
        Me.B_añadir_list1.TabIndex = 246
        Me.B_añadir_list1.UseVisualStyleBackColor = False
        '
        'B_eliminar_list1
        '
        Me.B_eliminar_list1.BackColor = System.Drawing.Color.White
        Me.B_eliminar_list1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_eliminar_list1.Image = CType(resources.GetObject("B_eliminar_list1.Image"), System.Drawing.Image)
        Me.B_eliminar_list1.Location = New System.Drawing.Point(466, 79)
        Me.B_eliminar_list1.Name = "B_eliminar_list1"
        Me.B_eliminar_list1.Size = New System.Drawing.Size(28, 29)
        Me.B_eliminar_list1.TabIndex = 245
        Me.B_eliminar_list1.UseVisualStyleBackColor = False
        '
        't_ruta_original
        '
        Me.t_ruta_original.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ruta_original.Location = New System.Drawing.Point(66, 49)
        Me.t_ruta_original.Name = "t_ruta_original"
        Me.t_ruta_original.Size = New System.Drawing.Size(184, 22)
        Me.t_ruta_original.TabIndex = 249
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 14
        Me.ListBox1.Location = New System.Drawing.Point(66, 79)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(394, 102)
        Me.ListBox1.TabIndex = 243
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.B_añadir_list2)
        Me.GroupBox3.Controls.Add(Me.t_ruta_sw_formatos)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.B_eliminar_list2)
        Me.GroupBox3.Controls.Add(Me.ListBox2)
        Me.GroupBox3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(517, 163)
        Me.GroupBox3.TabIndex = 253
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ruta Formatos SW"
        '
        'B_añadir_list2
        '
        Me.B_añadir_list2.BackColor = System.Drawing.Color.White
        Me.B_añadir_list2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_añadir_list2.Image = CType(resources.GetObject("B_añadir_list2.Image"), System.Drawing.Image)
        Me.B_añadir_list2.Location = New System.Drawing.Point(466, 19)
        Me.B_añadir_list2.Name = "B_añadir_list2"
        Me.B_añadir_list2.Size = New System.Drawing.Size(28, 29)
        Me.B_añadir_list2.TabIndex = 248
        Me.B_añadir_list2.UseVisualStyleBackColor = False
        '
        't_ruta_sw_formatos
        '
        Me.t_ruta_sw_formatos.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ruta_sw_formatos.Location = New System.Drawing.Point(66, 19)
        Me.t_ruta_sw_formatos.Name = "t_ruta_sw_formatos"
        Me.t_ruta_sw_formatos.Size = New System.Drawing.Size(394, 22)
        Me.t_ruta_sw_formatos.TabIndex = 250
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(0, 14)
        Me.Label14.TabIndex = 237
        '
        'B_eliminar_list2
        '
        Me.B_eliminar_list2.BackColor = System.Drawing.Color.White
        Me.B_eliminar_list2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_eliminar_list2.Image = CType(resources.GetObject("B_eliminar_list2.Image"), System.Drawing.Image)
        Me.B_eliminar_list2.Location = New System.Drawing.Point(466, 50)
        Me.B_eliminar_list2.Name = "B_eliminar_list2"
        Me.B_eliminar_list2.Size = New System.Drawing.Size(28, 29)
        Me.B_eliminar_list2.TabIndex = 247
        Me.B_eliminar_list2.UseVisualStyleBackColor = False
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 14
        Me.ListBox2.Location = New System.Drawing.Point(66, 52)
        Me.ListBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(394, 102)
        Me.ListBox2.TabIndex = 244
        '
        'F_Opciones_Zentevel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(630, 388)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(646, 426)
        Me.MinimumSize = New System.Drawing.Size(646, 426)
        Me.Name = "F_Opciones_Zentevel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones Rutas Formatos"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents t_ruta_sustituir As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents B_añadir_list1 As System.Windows.Forms.Button
    Friend WithEvents B_eliminar_list1 As System.Windows.Forms.Button
    Friend WithEvents t_ruta_original As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents B_añadir_list2 As System.Windows.Forms.Button
    Friend WithEvents t_ruta_sw_formatos As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents B_eliminar_list2 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
