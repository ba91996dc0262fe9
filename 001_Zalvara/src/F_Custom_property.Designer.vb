<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Custom_property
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
        Me.components = New System.ComponentModel.Container()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.T_name = New System.Windows.Forms.TextBox()
        Me.C_PROVEEDOR = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataGridView_Propiedades = New System.Windows.Forms.DataGridView()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Expresión = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nuevo_Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Copiar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_Propiedades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 15)
        Me.Label12.TabIndex = 319
        Me.Label12.Text = "Nombre"
        '
        'T_name
        '
        Me.T_name.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.T_name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.T_name.Location = New System.Drawing.Point(106, 30)
        Me.T_name.Name = "T_name"
        Me.T_name.Size = New System.Drawing.Size(299, 26)
        Me.T_name.TabIndex = 320
        '
        'C_PROVEEDOR
        '
        Me.C_PROVEEDOR.DisplayMember = "CLIENTE"
        Me.C_PROVEEDOR.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.C_PROVEEDOR.FormattingEnabled = True
        Me.C_PROVEEDOR.Location = New System.Drawing.Point(106, 130)
        Me.C_PROVEEDOR.Name = "C_PROVEEDOR"
        Me.C_PROVEEDOR.Size = New System.Drawing.Size(299, 26)
        Me.C_PROVEEDOR.TabIndex = 322
        Me.C_PROVEEDOR.ValueMember = "ID"
        '
        'ComboBox1
        '
        Me.ComboBox1.DisplayMember = "CLIENTE"
        Me.ComboBox1.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"""sw-Material@@$$_Configuration_Name@$$_Document_Title""", """sw-Volume@@$$_Configuration_Name@$$_Document_Title""", """sw-Mass@@$$_Configuration_Name@$$_Document_Title""", """sw-Density@" & _
                    "@$$_Configuration_Name@$$_Document_Title""", """sw-Volume@$$_Document_Title""", """sw-Material@$$_Document_Title""", """sw-Mass@$$_Document_Title"""})
        Me.ComboBox1.Location = New System.Drawing.Point(106, 75)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(299, 26)
        Me.ComboBox1.TabIndex = 323
        Me.ComboBox1.ValueMember = "ID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 15)
        Me.Label1.TabIndex = 324
        Me.Label1.Text = "Valor"
        '
        'DataGridView_Propiedades
        '
        Me.DataGridView_Propiedades.AllowUserToOrderColumns = True
        Me.DataGridView_Propiedades.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView_Propiedades.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Propiedades.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nombre, Me.Expresión, Me.Valor, Me.Nuevo_Valor, Me.Copiar})
        Me.DataGridView_Propiedades.Dock = System.Windows.Forms.DockStyle.Top
        Me.DataGridView_Propiedades.Location = New System.Drawing.Point(3, 20)
        Me.DataGridView_Propiedades.Name = "DataGridView_Propiedades"
        Me.DataGridView_Propiedades.Size = New System.Drawing.Size(1038, 125)
        Me.DataGridView_Propiedades.TabIndex = 63
        '
        'Nombre
        '
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.Width = 200
        '
        'Expresión
        '
        Me.Expresión.HeaderText = "Expresión"
        Me.Expresión.Name = "Expresión"
        Me.Expresión.Width = 200
        '
        'Valor
        '
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.Width = 200
        '
        'Nuevo_Valor
        '
        Me.Nuevo_Valor.HeaderText = "Nuevo Valor"
        Me.Nuevo_Valor.Name = "Nuevo_Valor"
        Me.Nuevo_Valor.Width = 200
        '
        'Copiar
        '
        Me.Copiar.HeaderText = "Copiar"
        Me.Copiar.Name = "Copiar"
        Me.Copiar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Copiar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridView_Propiedades)
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 356)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1044, 212)
        Me.GroupBox1.TabIndex = 326
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(616, 273)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 327
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'F_Custom_property
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1068, 718)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.C_PROVEEDOR)
        Me.Controls.Add(Me.T_name)
        Me.Controls.Add(Me.Label12)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton = True
        Me.Name = "F_Custom_property"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Property Tool"
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_Propiedades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents T_name As System.Windows.Forms.TextBox
    Friend WithEvents C_PROVEEDOR As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridView_Propiedades As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Expresión As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nuevo_Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Copiar As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
