<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Abrir_planos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Abrir_planos))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDir = New System.Windows.Forms.TextBox()
        Me.btnExaminar = New System.Windows.Forms.Button()
        Me.txtFiltro = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkConSubDir = New System.Windows.Forms.CheckBox()
        Me.btnAbrirFic = New System.Windows.Forms.Button()
        Me.btnAbrirDir = New System.Windows.Forms.Button()
        Me.chkCallconf = New System.Windows.Forms.CheckBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.lvFics = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LabelInfo = New System.Windows.Forms.Label()
        Me.chkIgnorarError = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Directorio:"
        Me.toolTip1.SetToolTip(Me.Label1, "Directorio en el que se iniciará la búsqueda")
        '
        'txtDir
        '
        Me.txtDir.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDir.Enabled = False
        Me.txtDir.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDir.Location = New System.Drawing.Point(118, 40)
        Me.txtDir.Name = "txtDir"
        Me.txtDir.Size = New System.Drawing.Size(700, 31)
        Me.txtDir.TabIndex = 3
        Me.txtDir.Text = "C:\"
        '
        'btnExaminar
        '
        Me.btnExaminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExaminar.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExaminar.Location = New System.Drawing.Point(824, 38)
        Me.btnExaminar.Name = "btnExaminar"
        Me.btnExaminar.Size = New System.Drawing.Size(75, 23)
        Me.btnExaminar.TabIndex = 4
        Me.btnExaminar.Text = "Examinar..."
        Me.toolTip1.SetToolTip(Me.btnExaminar, "Seleccionar el directorio en el que se empezará la búsqueda")
        Me.btnExaminar.UseVisualStyleBackColor = True
        '
        'txtFiltro
        '
        Me.txtFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFiltro.Enabled = False
        Me.txtFiltro.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltro.Location = New System.Drawing.Point(118, 14)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(700, 31)
        Me.txtFiltro.TabIndex = 1
        Me.txtFiltro.Text = "*.*"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Filtro búsqueda:"
        Me.toolTip1.SetToolTip(Me.Label2, "Filtro o especificación para la búsqueda (por ej. *.txt)")
        '
        'chkConSubDir
        '
        Me.chkConSubDir.AutoSize = True
        Me.chkConSubDir.Checked = True
        Me.chkConSubDir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkConSubDir.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConSubDir.Location = New System.Drawing.Point(118, 71)
        Me.chkConSubDir.Name = "chkConSubDir"
        Me.chkConSubDir.Size = New System.Drawing.Size(213, 28)
        Me.chkConSubDir.TabIndex = 5
        Me.chkConSubDir.Text = "Incluir subdirectorios"
        Me.toolTip1.SetToolTip(Me.chkConSubDir, "Si se debe buscar también en los directorios que haya en el directorio indicado")
        Me.chkConSubDir.UseVisualStyleBackColor = True
        '
        'btnAbrirFic
        '
        Me.btnAbrirFic.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbrirFic.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbrirFic.Location = New System.Drawing.Point(12, 505)
        Me.btnAbrirFic.Name = "btnAbrirFic"
        Me.btnAbrirFic.Size = New System.Drawing.Size(90, 23)
        Me.btnAbrirFic.TabIndex = 9
        Me.btnAbrirFic.Text = "Abrir Plano"
        Me.toolTip1.SetToolTip(Me.btnAbrirFic, "Abrir el fichero seleccionado con el programa que tenga asociado")
        Me.btnAbrirFic.UseVisualStyleBackColor = True
        '
        'btnAbrirDir
        '
        Me.btnAbrirDir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbrirDir.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbrirDir.Location = New System.Drawing.Point(108, 505)
        Me.btnAbrirDir.Name = "btnAbrirDir"
        Me.btnAbrirDir.Size = New System.Drawing.Size(90, 23)
        Me.btnAbrirDir.TabIndex = 10
        Me.btnAbrirDir.Text = "Abrir directorio"
        Me.toolTip1.SetToolTip(Me.btnAbrirDir, "Abrir la carpeta del fichero seleccionado")
        Me.btnAbrirDir.UseVisualStyleBackColor = True
        '
        'chkCallconf
        '
        Me.chkCallconf.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCallconf.AutoSize = True
        Me.chkCallconf.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCallconf.Location = New System.Drawing.Point(251, 71)
        Me.chkCallconf.Name = "chkCallconf"
        Me.chkCallconf.Size = New System.Drawing.Size(157, 28)
        Me.chkCallconf.TabIndex = 12
        Me.chkCallconf.Text = "Todas las conf."
        Me.toolTip1.SetToolTip(Me.chkCallconf, "Si se debe buscar también en los directorios que haya en el directorio indicado")
        Me.chkCallconf.UseVisualStyleBackColor = True
        '
        'btnBuscar
        '
        Me.btnBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuscar.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(824, 67)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(75, 23)
        Me.btnBuscar.TabIndex = 7
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'lvFics
        '
        Me.lvFics.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvFics.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvFics.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvFics.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvFics.FullRowSelect = True
        Me.lvFics.GridLines = True
        Me.lvFics.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvFics.HideSelection = False
        Me.lvFics.Location = New System.Drawing.Point(12, 96)
        Me.lvFics.MultiSelect = False
        Me.lvFics.Name = "lvFics"
        Me.lvFics.Size = New System.Drawing.Size(887, 403)
        Me.lvFics.TabIndex = 8
        Me.lvFics.UseCompatibleStateImageBehavior = False
        Me.lvFics.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Nombre"
        Me.ColumnHeader1.Width = 210
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Configuración"
        Me.ColumnHeader2.Width = 110
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Directorio"
        Me.ColumnHeader3.Width = 240
        '
        'LabelInfo
        '
        Me.LabelInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelInfo.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInfo.Location = New System.Drawing.Point(12, 534)
        Me.LabelInfo.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelInfo.Name = "LabelInfo"
        Me.LabelInfo.Size = New System.Drawing.Size(887, 20)
        Me.LabelInfo.TabIndex = 11
        Me.LabelInfo.Text = "LableInfo"
        '
        'chkIgnorarError
        '
        Me.chkIgnorarError.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkIgnorarError.AutoSize = True
        Me.chkIgnorarError.Checked = True
        Me.chkIgnorarError.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnorarError.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIgnorarError.Location = New System.Drawing.Point(564, 71)
        Me.chkIgnorarError.Name = "chkIgnorarError"
        Me.chkIgnorarError.Size = New System.Drawing.Size(254, 28)
        Me.chkIgnorarError.TabIndex = 6
        Me.chkIgnorarError.Text = "Ignorar los avisos de error"
        Me.chkIgnorarError.UseVisualStyleBackColor = True
        Me.chkIgnorarError.Visible = False
        '
        'F_Abrir_planos
        '
        Me.AcceptButton = Me.btnBuscar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(911, 563)
        Me.Controls.Add(Me.chkCallconf)
        Me.Controls.Add(Me.btnAbrirDir)
        Me.Controls.Add(Me.btnAbrirFic)
        Me.Controls.Add(Me.chkIgnorarError)
        Me.Controls.Add(Me.LabelInfo)
        Me.Controls.Add(Me.lvFics)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.chkConSubDir)
        Me.Controls.Add(Me.txtFiltro)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnExaminar)
        Me.Controls.Add(Me.txtDir)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(700, 500)
        Me.Name = "F_Abrir_planos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Listado de planos del documento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents txtDir As System.Windows.Forms.TextBox
    Private WithEvents btnExaminar As System.Windows.Forms.Button
    Private WithEvents txtFiltro As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents chkConSubDir As System.Windows.Forms.CheckBox
    Private WithEvents btnBuscar As System.Windows.Forms.Button
    Private WithEvents lvFics As System.Windows.Forms.ListView
    Private WithEvents LabelInfo As System.Windows.Forms.Label
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Private WithEvents chkIgnorarError As System.Windows.Forms.CheckBox
    Private WithEvents btnAbrirFic As System.Windows.Forms.Button
    Private WithEvents btnAbrirDir As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Private WithEvents chkCallconf As System.Windows.Forms.CheckBox

End Class
