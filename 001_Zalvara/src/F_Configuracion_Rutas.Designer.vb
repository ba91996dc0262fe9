<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Configuracion_Rutas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Configuracion_Rutas))
        Me.btnExaminar = New System.Windows.Forms.Button()
        Me.txtDir_biblio = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.B_SAVE = New System.Windows.Forms.Button()
        Me.B_EXIT = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDir_referencias = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnExaminar_referencias = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExaminar
        '
        Me.btnExaminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExaminar.BackColor = System.Drawing.Color.White
        Me.btnExaminar.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExaminar.Location = New System.Drawing.Point(891, 18)
        Me.btnExaminar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnExaminar.Name = "btnExaminar"
        Me.btnExaminar.Size = New System.Drawing.Size(112, 35)
        Me.btnExaminar.TabIndex = 7
        Me.btnExaminar.Text = "Examinar..."
        Me.btnExaminar.UseVisualStyleBackColor = False
        '
        'txtDir_biblio
        '
        Me.txtDir_biblio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDir_biblio.Enabled = False
        Me.txtDir_biblio.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDir_biblio.Location = New System.Drawing.Point(180, 22)
        Me.txtDir_biblio.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtDir_biblio.Name = "txtDir_biblio"
        Me.txtDir_biblio.Size = New System.Drawing.Size(700, 28)
        Me.txtDir_biblio.TabIndex = 6
        Me.txtDir_biblio.Text = "C:\"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 26)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 25)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Ruta Biblioteca:"
        '
        'B_SAVE
        '
        Me.B_SAVE.BackColor = System.Drawing.Color.White
        Me.B_SAVE.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_SAVE.Image = CType(resources.GetObject("B_SAVE.Image"), System.Drawing.Image)
        Me.B_SAVE.Location = New System.Drawing.Point(22, 29)
        Me.B_SAVE.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_SAVE.Name = "B_SAVE"
        Me.B_SAVE.Size = New System.Drawing.Size(74, 75)
        Me.B_SAVE.TabIndex = 211
        Me.B_SAVE.UseVisualStyleBackColor = False
        '
        'B_EXIT
        '
        Me.B_EXIT.BackColor = System.Drawing.Color.White
        Me.B_EXIT.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_EXIT.Image = CType(resources.GetObject("B_EXIT.Image"), System.Drawing.Image)
        Me.B_EXIT.Location = New System.Drawing.Point(105, 29)
        Me.B_EXIT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.B_EXIT.Name = "B_EXIT"
        Me.B_EXIT.Size = New System.Drawing.Size(74, 75)
        Me.B_EXIT.TabIndex = 212
        Me.B_EXIT.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.B_EXIT)
        Me.GroupBox1.Controls.Add(Me.B_SAVE)
        Me.GroupBox1.Location = New System.Drawing.Point(804, 220)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(200, 117)
        Me.GroupBox1.TabIndex = 213
        Me.GroupBox1.TabStop = False
        '
        'txtDir_referencias
        '
        Me.txtDir_referencias.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDir_referencias.Enabled = False
        Me.txtDir_referencias.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDir_referencias.Location = New System.Drawing.Point(180, 63)
        Me.txtDir_referencias.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtDir_referencias.Name = "txtDir_referencias"
        Me.txtDir_referencias.Size = New System.Drawing.Size(700, 28)
        Me.txtDir_referencias.TabIndex = 215
        Me.txtDir_referencias.Text = "C:\"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 68)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 25)
        Me.Label2.TabIndex = 214
        Me.Label2.Text = "Ruta Referencias:"
        '
        'btnExaminar_referencias
        '
        Me.btnExaminar_referencias.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExaminar_referencias.BackColor = System.Drawing.Color.White
        Me.btnExaminar_referencias.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExaminar_referencias.Location = New System.Drawing.Point(891, 60)
        Me.btnExaminar_referencias.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnExaminar_referencias.Name = "btnExaminar_referencias"
        Me.btnExaminar_referencias.Size = New System.Drawing.Size(112, 35)
        Me.btnExaminar_referencias.TabIndex = 216
        Me.btnExaminar_referencias.Text = "Examinar..."
        Me.btnExaminar_referencias.UseVisualStyleBackColor = False
        '
        'F_Configuracion_Rutas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 337)
        Me.Controls.Add(Me.btnExaminar_referencias)
        Me.Controls.Add(Me.txtDir_referencias)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnExaminar)
        Me.Controls.Add(Me.txtDir_biblio)
        Me.Controls.Add(Me.Label1)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "F_Configuracion_Rutas"
        Me.Text = "Configuracion Rutas Biblioteca"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents btnExaminar As System.Windows.Forms.Button
    Private WithEvents txtDir_biblio As System.Windows.Forms.TextBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents B_SAVE As System.Windows.Forms.Button
    Friend WithEvents B_EXIT As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents txtDir_referencias As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents btnExaminar_referencias As System.Windows.Forms.Button
End Class
