<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Configuracion_Rutas_Ixdaza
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Configuracion_Rutas_Ixdaza))
        Me.btnExaminar_referencias = New System.Windows.Forms.Button()
        Me.txtDir_referencias = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.B_EXIT = New System.Windows.Forms.Button()
        Me.B_SAVE = New System.Windows.Forms.Button()
        Me.btnExaminar = New System.Windows.Forms.Button()
        Me.txtDir_biblio = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExaminar_referencias
        '
        Me.btnExaminar_referencias.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExaminar_referencias.BackColor = System.Drawing.Color.White
        Me.btnExaminar_referencias.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExaminar_referencias.Location = New System.Drawing.Point(595, 33)
        Me.btnExaminar_referencias.Name = "btnExaminar_referencias"
        Me.btnExaminar_referencias.Size = New System.Drawing.Size(75, 23)
        Me.btnExaminar_referencias.TabIndex = 223
        Me.btnExaminar_referencias.Text = "Examinar..."
        Me.btnExaminar_referencias.UseVisualStyleBackColor = False
        '
        'txtDir_referencias
        '
        Me.txtDir_referencias.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDir_referencias.Enabled = False
        Me.txtDir_referencias.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDir_referencias.Location = New System.Drawing.Point(121, 35)
        Me.txtDir_referencias.Name = "txtDir_referencias"
        Me.txtDir_referencias.Size = New System.Drawing.Size(468, 21)
        Me.txtDir_referencias.TabIndex = 222
        Me.txtDir_referencias.Text = "C:\"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 221
        Me.Label2.Text = "Ruta Referencias:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.B_EXIT)
        Me.GroupBox1.Controls.Add(Me.B_SAVE)
        Me.GroupBox1.Location = New System.Drawing.Point(537, 137)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(133, 76)
        Me.GroupBox1.TabIndex = 220
        Me.GroupBox1.TabStop = False
        '
        'B_EXIT
        '
        Me.B_EXIT.BackColor = System.Drawing.Color.White
        Me.B_EXIT.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_EXIT.Image = CType(resources.GetObject("B_EXIT.Image"), System.Drawing.Image)
        Me.B_EXIT.Location = New System.Drawing.Point(70, 19)
        Me.B_EXIT.Name = "B_EXIT"
        Me.B_EXIT.Size = New System.Drawing.Size(49, 49)
        Me.B_EXIT.TabIndex = 212
        Me.B_EXIT.UseVisualStyleBackColor = False
        '
        'B_SAVE
        '
        Me.B_SAVE.BackColor = System.Drawing.Color.White
        Me.B_SAVE.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_SAVE.Image = CType(resources.GetObject("B_SAVE.Image"), System.Drawing.Image)
        Me.B_SAVE.Location = New System.Drawing.Point(15, 19)
        Me.B_SAVE.Name = "B_SAVE"
        Me.B_SAVE.Size = New System.Drawing.Size(49, 49)
        Me.B_SAVE.TabIndex = 211
        Me.B_SAVE.UseVisualStyleBackColor = False
        '
        'btnExaminar
        '
        Me.btnExaminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExaminar.BackColor = System.Drawing.Color.White
        Me.btnExaminar.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExaminar.Location = New System.Drawing.Point(595, 6)
        Me.btnExaminar.Name = "btnExaminar"
        Me.btnExaminar.Size = New System.Drawing.Size(75, 23)
        Me.btnExaminar.TabIndex = 219
        Me.btnExaminar.Text = "Examinar..."
        Me.btnExaminar.UseVisualStyleBackColor = False
        '
        'txtDir_biblio
        '
        Me.txtDir_biblio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDir_biblio.Enabled = False
        Me.txtDir_biblio.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDir_biblio.Location = New System.Drawing.Point(121, 8)
        Me.txtDir_biblio.Name = "txtDir_biblio"
        Me.txtDir_biblio.Size = New System.Drawing.Size(468, 21)
        Me.txtDir_biblio.TabIndex = 218
        Me.txtDir_biblio.Text = "C:\"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 217
        Me.Label1.Text = "Ruta Biblioteca:"
        '
        'F_Configuracion_Rutas_Ixdaza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(685, 219)
        Me.Controls.Add(Me.btnExaminar_referencias)
        Me.Controls.Add(Me.txtDir_referencias)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnExaminar)
        Me.Controls.Add(Me.txtDir_biblio)
        Me.Controls.Add(Me.Label1)
        Me.Name = "F_Configuracion_Rutas_Ixdaza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuracion Rutas Biblioteca"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents btnExaminar_referencias As System.Windows.Forms.Button
    Private WithEvents txtDir_referencias As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents B_EXIT As System.Windows.Forms.Button
    Friend WithEvents B_SAVE As System.Windows.Forms.Button
    Private WithEvents btnExaminar As System.Windows.Forms.Button
    Private WithEvents txtDir_biblio As System.Windows.Forms.TextBox
    Private WithEvents Label1 As System.Windows.Forms.Label
End Class
