<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Splash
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
        Me.InitBtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'InitBtn
        '
        Me.InitBtn.Location = New System.Drawing.Point(141, 89)
        Me.InitBtn.Name = "InitBtn"
        Me.InitBtn.Size = New System.Drawing.Size(180, 23)
        Me.InitBtn.TabIndex = 0
        Me.InitBtn.Text = "Iniciar licenciamiento"
        Me.InitBtn.UseVisualStyleBackColor = True
        '
        'Splash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(383, 253)
        Me.Controls.Add(Me.InitBtn)
        Me.Name = "Splash"
        Me.Text = "Licenciamiento Mk2"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InitBtn As System.Windows.Forms.Button

End Class
