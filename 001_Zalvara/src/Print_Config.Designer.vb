<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Print_Config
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Print_Config))
        Me.A4_PRINT = New System.Windows.Forms.ComboBox()
        Me.A3_PRINT = New System.Windows.Forms.ComboBox()
        Me.A2_PRINT = New System.Windows.Forms.ComboBox()
        Me.A1_PRINT = New System.Windows.Forms.ComboBox()
        Me.A0_PRINT = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'A4_PRINT
        '
        Me.A4_PRINT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.A4_PRINT.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A4_PRINT.FormattingEnabled = True
        Me.A4_PRINT.Location = New System.Drawing.Point(52, 21)
        Me.A4_PRINT.Name = "A4_PRINT"
        Me.A4_PRINT.Size = New System.Drawing.Size(250, 21)
        Me.A4_PRINT.TabIndex = 0
        '
        'A3_PRINT
        '
        Me.A3_PRINT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.A3_PRINT.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A3_PRINT.FormattingEnabled = True
        Me.A3_PRINT.Location = New System.Drawing.Point(52, 48)
        Me.A3_PRINT.Name = "A3_PRINT"
        Me.A3_PRINT.Size = New System.Drawing.Size(250, 21)
        Me.A3_PRINT.TabIndex = 2
        '
        'A2_PRINT
        '
        Me.A2_PRINT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.A2_PRINT.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A2_PRINT.FormattingEnabled = True
        Me.A2_PRINT.Location = New System.Drawing.Point(52, 74)
        Me.A2_PRINT.Name = "A2_PRINT"
        Me.A2_PRINT.Size = New System.Drawing.Size(250, 21)
        Me.A2_PRINT.TabIndex = 4
        '
        'A1_PRINT
        '
        Me.A1_PRINT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.A1_PRINT.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A1_PRINT.FormattingEnabled = True
        Me.A1_PRINT.Location = New System.Drawing.Point(52, 101)
        Me.A1_PRINT.Name = "A1_PRINT"
        Me.A1_PRINT.Size = New System.Drawing.Size(250, 21)
        Me.A1_PRINT.TabIndex = 6
        '
        'A0_PRINT
        '
        Me.A0_PRINT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.A0_PRINT.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A0_PRINT.FormattingEnabled = True
        Me.A0_PRINT.Location = New System.Drawing.Point(52, 128)
        Me.A0_PRINT.Name = "A0_PRINT"
        Me.A0_PRINT.Size = New System.Drawing.Size(250, 21)
        Me.A0_PRINT.TabIndex = 8
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(52, 155)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 25)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "Aceptar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(235, 155)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(67, 25)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "Cancelar"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "A4"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "A3"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "A2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(22, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "A1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "A0"
        '
        'Print_Config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(338, 189)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.A0_PRINT)
        Me.Controls.Add(Me.A1_PRINT)
        Me.Controls.Add(Me.A2_PRINT)
        Me.Controls.Add(Me.A3_PRINT)
        Me.Controls.Add(Me.A4_PRINT)
        Me.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(354, 227)
        Me.MinimumSize = New System.Drawing.Size(354, 227)
        Me.Name = "Print_Config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuración"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents A4_PRINT As ComboBox
    Friend WithEvents A3_PRINT As ComboBox
    Friend WithEvents A2_PRINT As ComboBox
    Friend WithEvents A1_PRINT As ComboBox
    Friend WithEvents A0_PRINT As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
End Class
