<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Asignar_masa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Asignar_masa))
        Me.N_Masa = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.b_libras = New System.Windows.Forms.RadioButton()
        Me.B_GR = New System.Windows.Forms.RadioButton()
        Me.B_kg = New System.Windows.Forms.RadioButton()
        Me.B_cancelar_masa = New System.Windows.Forms.Button()
        Me.B_aceptar_masa = New System.Windows.Forms.Button()
        CType(Me.N_Masa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'N_Masa
        '
        Me.N_Masa.DecimalPlaces = 2
        Me.N_Masa.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_Masa.Location = New System.Drawing.Point(5, 30)
        Me.N_Masa.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.N_Masa.Name = "N_Masa"
        Me.N_Masa.Size = New System.Drawing.Size(87, 23)
        Me.N_Masa.TabIndex = 178
        Me.N_Masa.ThousandsSeparator = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 15)
        Me.Label1.TabIndex = 177
        Me.Label1.Text = "MASA"
        '
        'GroupBox2
        '
        Me.GroupBox2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.b_libras)
        Me.GroupBox2.Controls.Add(Me.B_GR)
        Me.GroupBox2.Controls.Add(Me.B_kg)
        Me.GroupBox2.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(98, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(130, 77)
        Me.GroupBox2.TabIndex = 179
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Unidades"
        '
        'b_libras
        '
        Me.b_libras.AutoSize = True
        Me.b_libras.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b_libras.Location = New System.Drawing.Point(17, 46)
        Me.b_libras.Name = "b_libras"
        Me.b_libras.Size = New System.Drawing.Size(56, 18)
        Me.b_libras.TabIndex = 70
        Me.b_libras.Text = "Libras"
        Me.b_libras.UseVisualStyleBackColor = True
        '
        'B_GR
        '
        Me.B_GR.AutoSize = True
        Me.B_GR.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_GR.Location = New System.Drawing.Point(62, 22)
        Me.B_GR.Name = "B_GR"
        Me.B_GR.Size = New System.Drawing.Size(64, 18)
        Me.B_GR.TabIndex = 69
        Me.B_GR.Text = "Gramos"
        Me.B_GR.UseVisualStyleBackColor = True
        '
        'B_kg
        '
        Me.B_kg.AutoSize = True
        Me.B_kg.Checked = True
        Me.B_kg.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_kg.Location = New System.Drawing.Point(17, 21)
        Me.B_kg.Name = "B_kg"
        Me.B_kg.Size = New System.Drawing.Size(38, 18)
        Me.B_kg.TabIndex = 68
        Me.B_kg.TabStop = True
        Me.B_kg.Text = "Kg"
        Me.B_kg.UseVisualStyleBackColor = True
        '
        'B_cancelar_masa
        '
        Me.B_cancelar_masa.Image = CType(resources.GetObject("B_cancelar_masa.Image"), System.Drawing.Image)
        Me.B_cancelar_masa.Location = New System.Drawing.Point(164, 113)
        Me.B_cancelar_masa.Name = "B_cancelar_masa"
        Me.B_cancelar_masa.Size = New System.Drawing.Size(58, 60)
        Me.B_cancelar_masa.TabIndex = 245
        Me.B_cancelar_masa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.B_cancelar_masa.UseVisualStyleBackColor = False
        '
        'B_aceptar_masa
        '
        Me.B_aceptar_masa.Image = CType(resources.GetObject("B_aceptar_masa.Image"), System.Drawing.Image)
        Me.B_aceptar_masa.Location = New System.Drawing.Point(15, 112)
        Me.B_aceptar_masa.Name = "B_aceptar_masa"
        Me.B_aceptar_masa.Size = New System.Drawing.Size(58, 60)
        Me.B_aceptar_masa.TabIndex = 244
        Me.B_aceptar_masa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.B_aceptar_masa.UseVisualStyleBackColor = False
        '
        'F_Asignar_masa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(234, 212)
        Me.Controls.Add(Me.B_cancelar_masa)
        Me.Controls.Add(Me.B_aceptar_masa)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.N_Masa)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(250, 250)
        Me.MinimumSize = New System.Drawing.Size(250, 250)
        Me.Name = "F_Asignar_masa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asignar Masa"
        CType(Me.N_Masa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents N_Masa As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents B_GR As System.Windows.Forms.RadioButton
    Friend WithEvents B_kg As System.Windows.Forms.RadioButton
    Friend WithEvents B_cancelar_masa As System.Windows.Forms.Button
    Friend WithEvents B_aceptar_masa As System.Windows.Forms.Button
    Friend WithEvents b_libras As System.Windows.Forms.RadioButton
End Class
