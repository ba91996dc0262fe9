<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_RUTAS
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_RUTAS))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.B_añadir_list2 = New System.Windows.Forms.Button()
        Me.t_ruta_excluir = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.B_eliminar_list2 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.B_añadir_list2)
        Me.GroupBox3.Controls.Add(Me.t_ruta_excluir)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.B_eliminar_list2)
        Me.GroupBox3.Controls.Add(Me.ListBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(1, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(537, 176)
        Me.GroupBox3.TabIndex = 243
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rutas a excluir"
        '
        'B_añadir_list2
        '
        Me.B_añadir_list2.BackColor = System.Drawing.Color.White
        Me.B_añadir_list2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_añadir_list2.Image = CType(resources.GetObject("B_añadir_list2.Image"), System.Drawing.Image)
        Me.B_añadir_list2.Location = New System.Drawing.Point(466, 20)
        Me.B_añadir_list2.Name = "B_añadir_list2"
        Me.B_añadir_list2.Size = New System.Drawing.Size(28, 31)
        Me.B_añadir_list2.TabIndex = 248
        Me.ToolTip1.SetToolTip(Me.B_añadir_list2, "Añadir cadena de ruta")
        Me.B_añadir_list2.UseVisualStyleBackColor = False
        '
        't_ruta_excluir
        '
        Me.t_ruta_excluir.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ruta_excluir.Location = New System.Drawing.Point(66, 20)
        Me.t_ruta_excluir.Name = "t_ruta_excluir"
        Me.t_ruta_excluir.Size = New System.Drawing.Size(394, 22)
        Me.t_ruta_excluir.TabIndex = 250
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 14)
        Me.Label14.TabIndex = 237
        Me.Label14.Text = "Ruta:"
        '
        'B_eliminar_list2
        '
        Me.B_eliminar_list2.BackColor = System.Drawing.Color.White
        Me.B_eliminar_list2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_eliminar_list2.Image = CType(resources.GetObject("B_eliminar_list2.Image"), System.Drawing.Image)
        Me.B_eliminar_list2.Location = New System.Drawing.Point(466, 54)
        Me.B_eliminar_list2.Name = "B_eliminar_list2"
        Me.B_eliminar_list2.Size = New System.Drawing.Size(28, 31)
        Me.B_eliminar_list2.TabIndex = 247
        Me.ToolTip1.SetToolTip(Me.B_eliminar_list2, "Eliminar cadena de ruta")
        Me.B_eliminar_list2.UseVisualStyleBackColor = False
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 14
        Me.ListBox2.Location = New System.Drawing.Point(66, 56)
        Me.ListBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(394, 116)
        Me.ListBox2.TabIndex = 244
        '
        'F_RUTAS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(563, 198)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(579, 236)
        Me.MinimumSize = New System.Drawing.Size(579, 236)
        Me.Name = "F_RUTAS"
        Me.Text = "Rutas a exluir"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents B_añadir_list2 As System.Windows.Forms.Button
    Friend WithEvents t_ruta_excluir As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents B_eliminar_list2 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
