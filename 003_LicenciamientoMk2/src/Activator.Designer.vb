<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Activator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Activator))
        Me.appTitle = New System.Windows.Forms.Label()
        Me.hLine1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CurrentLicense = New System.Windows.Forms.TextBox()
        Me.NewLicense = New System.Windows.Forms.TextBox()
        Me.RemainingTime = New System.Windows.Forms.TextBox()
        Me.ActivateBtn = New System.Windows.Forms.Button()
        Me.BuyLicenseBtn = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.T_mail = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.clientID = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.clientNIF = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TransferLicenseBtn = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.logo = New System.Windows.Forms.PictureBox()
        Me.FreeTrialBtn = New System.Windows.Forms.Button()
        Me.LinkLabel_Acuerdo = New System.Windows.Forms.LinkLabel()
        Me.SeeActivationsBtn = New System.Windows.Forms.LinkLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'appTitle
        '
        Me.appTitle.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.appTitle.Location = New System.Drawing.Point(271, 41)
        Me.appTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.appTitle.Name = "appTitle"
        Me.appTitle.Size = New System.Drawing.Size(211, 68)
        Me.appTitle.TabIndex = 2
        Me.appTitle.Text = "Activación del producto"
        '
        'hLine1
        '
        Me.hLine1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.hLine1.Location = New System.Drawing.Point(1, 140)
        Me.hLine1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.hLine1.Name = "hLine1"
        Me.hLine1.Size = New System.Drawing.Size(497, 2)
        Me.hLine1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 167)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Licencia instalada:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 226)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 14)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Escribir nueva licencia:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 275)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 14)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Validez actual:"
        '
        'CurrentLicense
        '
        Me.CurrentLicense.Enabled = False
        Me.CurrentLicense.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentLicense.Location = New System.Drawing.Point(145, 164)
        Me.CurrentLicense.Margin = New System.Windows.Forms.Padding(2)
        Me.CurrentLicense.Name = "CurrentLicense"
        Me.CurrentLicense.Size = New System.Drawing.Size(231, 22)
        Me.CurrentLicense.TabIndex = 7
        '
        'NewLicense
        '
        Me.NewLicense.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewLicense.Location = New System.Drawing.Point(145, 223)
        Me.NewLicense.Margin = New System.Windows.Forms.Padding(2)
        Me.NewLicense.Name = "NewLicense"
        Me.NewLicense.Size = New System.Drawing.Size(231, 22)
        Me.NewLicense.TabIndex = 8
        '
        'RemainingTime
        '
        Me.RemainingTime.Enabled = False
        Me.RemainingTime.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemainingTime.Location = New System.Drawing.Point(145, 272)
        Me.RemainingTime.Margin = New System.Windows.Forms.Padding(2)
        Me.RemainingTime.Name = "RemainingTime"
        Me.RemainingTime.Size = New System.Drawing.Size(231, 22)
        Me.RemainingTime.TabIndex = 9
        '
        'ActivateBtn
        '
        Me.ActivateBtn.BackColor = System.Drawing.Color.White
        Me.ActivateBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ActivateBtn.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ActivateBtn.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.ActivateBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ActivateBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.ActivateBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ActivateBtn.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ActivateBtn.ForeColor = System.Drawing.Color.White
        Me.ActivateBtn.Image = CType(resources.GetObject("ActivateBtn.Image"), System.Drawing.Image)
        Me.ActivateBtn.Location = New System.Drawing.Point(380, 207)
        Me.ActivateBtn.Margin = New System.Windows.Forms.Padding(2)
        Me.ActivateBtn.Name = "ActivateBtn"
        Me.ActivateBtn.Size = New System.Drawing.Size(70, 66)
        Me.ActivateBtn.TabIndex = 19
        Me.ActivateBtn.Text = "Activar"
        Me.ActivateBtn.UseVisualStyleBackColor = False
        '
        'BuyLicenseBtn
        '
        Me.BuyLicenseBtn.BackColor = System.Drawing.Color.White
        Me.BuyLicenseBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BuyLicenseBtn.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BuyLicenseBtn.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BuyLicenseBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.BuyLicenseBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.BuyLicenseBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuyLicenseBtn.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BuyLicenseBtn.ForeColor = System.Drawing.Color.White
        Me.BuyLicenseBtn.Image = CType(resources.GetObject("BuyLicenseBtn.Image"), System.Drawing.Image)
        Me.BuyLicenseBtn.Location = New System.Drawing.Point(350, 456)
        Me.BuyLicenseBtn.Margin = New System.Windows.Forms.Padding(2)
        Me.BuyLicenseBtn.Name = "BuyLicenseBtn"
        Me.BuyLicenseBtn.Size = New System.Drawing.Size(124, 109)
        Me.BuyLicenseBtn.TabIndex = 20
        Me.BuyLicenseBtn.Text = "Comprar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Licencia"
        Me.BuyLicenseBtn.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label4.Location = New System.Drawing.Point(5, 316)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(497, 2)
        Me.Label4.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(188, 304)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 15)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Más información"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 369)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 14)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "*Empresa:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 403)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 14)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "*E-Mail:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 437)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 14)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Teléfono:"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(153, 366)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(323, 22)
        Me.TextBox3.TabIndex = 15
        '
        'T_mail
        '
        Me.T_mail.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_mail.Location = New System.Drawing.Point(153, 399)
        Me.T_mail.Margin = New System.Windows.Forms.Padding(2)
        Me.T_mail.Name = "T_mail"
        Me.T_mail.Size = New System.Drawing.Size(323, 22)
        Me.T_mail.TabIndex = 16
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(153, 434)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(323, 22)
        Me.TextBox1.TabIndex = 17
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(275, 111)
        Me.ProgressBar.Margin = New System.Windows.Forms.Padding(2)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(206, 20)
        Me.ProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar.TabIndex = 21
        Me.ProgressBar.Visible = False
        '
        'clientID
        '
        Me.clientID.Enabled = False
        Me.clientID.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clientID.Location = New System.Drawing.Point(152, 329)
        Me.clientID.Margin = New System.Windows.Forms.Padding(2)
        Me.clientID.Name = "clientID"
        Me.clientID.Size = New System.Drawing.Size(62, 22)
        Me.clientID.TabIndex = 25
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 333)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(118, 14)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "ID Cliente (DNI/NIF):"
        '
        'clientNIF
        '
        Me.clientNIF.Enabled = False
        Me.clientNIF.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clientNIF.Location = New System.Drawing.Point(251, 329)
        Me.clientNIF.Margin = New System.Windows.Forms.Padding(2)
        Me.clientNIF.Name = "clientNIF"
        Me.clientNIF.Size = New System.Drawing.Size(225, 22)
        Me.clientNIF.TabIndex = 26
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(225, 333)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(12, 14)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "/"
        '
        'TransferLicenseBtn
        '
        Me.TransferLicenseBtn.BackColor = System.Drawing.Color.White
        Me.TransferLicenseBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TransferLicenseBtn.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.TransferLicenseBtn.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.TransferLicenseBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.TransferLicenseBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.TransferLicenseBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TransferLicenseBtn.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TransferLicenseBtn.ForeColor = System.Drawing.Color.White
        Me.TransferLicenseBtn.Image = CType(resources.GetObject("TransferLicenseBtn.Image"), System.Drawing.Image)
        Me.TransferLicenseBtn.Location = New System.Drawing.Point(380, 143)
        Me.TransferLicenseBtn.Name = "TransferLicenseBtn"
        Me.TransferLicenseBtn.Size = New System.Drawing.Size(70, 66)
        Me.TransferLicenseBtn.TabIndex = 28
        Me.TransferLicenseBtn.Text = "Transferir  Licencia"
        Me.TransferLicenseBtn.UseVisualStyleBackColor = False
        Me.TransferLicenseBtn.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Calibri", 7.0!)
        Me.Label11.Location = New System.Drawing.Point(14, 123)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(166, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "WeldaTec Solutions Copyright ©  2018"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(438, 1)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 65)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'logo
        '
        Me.logo.Image = CType(resources.GetObject("logo.Image"), System.Drawing.Image)
        Me.logo.Location = New System.Drawing.Point(16, 11)
        Me.logo.Margin = New System.Windows.Forms.Padding(2)
        Me.logo.Name = "logo"
        Me.logo.Size = New System.Drawing.Size(213, 106)
        Me.logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.logo.TabIndex = 1
        Me.logo.TabStop = False
        '
        'FreeTrialBtn
        '
        Me.FreeTrialBtn.BackColor = System.Drawing.Color.White
        Me.FreeTrialBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FreeTrialBtn.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.FreeTrialBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.FreeTrialBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.FreeTrialBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FreeTrialBtn.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Bold)
        Me.FreeTrialBtn.ForeColor = System.Drawing.Color.White
        Me.FreeTrialBtn.Image = CType(resources.GetObject("FreeTrialBtn.Image"), System.Drawing.Image)
        Me.FreeTrialBtn.Location = New System.Drawing.Point(40, 456)
        Me.FreeTrialBtn.Margin = New System.Windows.Forms.Padding(2)
        Me.FreeTrialBtn.Name = "FreeTrialBtn"
        Me.FreeTrialBtn.Size = New System.Drawing.Size(124, 109)
        Me.FreeTrialBtn.TabIndex = 42
        Me.FreeTrialBtn.Text = "FREE TRIAL"
        Me.FreeTrialBtn.UseVisualStyleBackColor = False
        '
        'LinkLabel_Acuerdo
        '
        Me.LinkLabel_Acuerdo.AutoSize = True
        Me.LinkLabel_Acuerdo.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.LinkLabel_Acuerdo.Location = New System.Drawing.Point(384, 73)
        Me.LinkLabel_Acuerdo.Name = "LinkLabel_Acuerdo"
        Me.LinkLabel_Acuerdo.Size = New System.Drawing.Size(114, 14)
        Me.LinkLabel_Acuerdo.TabIndex = 43
        Me.LinkLabel_Acuerdo.TabStop = True
        Me.LinkLabel_Acuerdo.Text = "Acuerdo de licencia"
        '
        'SeeActivationsBtn
        '
        Me.SeeActivationsBtn.AutoSize = True
        Me.SeeActivationsBtn.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.SeeActivationsBtn.Location = New System.Drawing.Point(381, 275)
        Me.SeeActivationsBtn.Name = "SeeActivationsBtn"
        Me.SeeActivationsBtn.Size = New System.Drawing.Size(90, 14)
        Me.SeeActivationsBtn.TabIndex = 44
        Me.SeeActivationsBtn.TabStop = True
        Me.SeeActivationsBtn.Text = "Listar Licencias"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 567)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(470, 14)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "Deberá tener acceso a internet y permitir el acceso a las siguientes direcciones " & _
    "web:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 591)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(136, 14)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "licencias.weldatec.example"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 614)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(344, 14)
        Me.Label15.TabIndex = 48
        Me.Label15.Text = "Puertos de acceso permitidos: 80(Obligatorio) y 443(Opcional)."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 637)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(405, 14)
        Me.Label16.TabIndex = 49
        Me.Label16.Text = "Protocolos de acceso permitidos: TCP (Obligatorio) y UDP (Recomendado)."
        '
        'Activator
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(499, 662)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.SeeActivationsBtn)
        Me.Controls.Add(Me.LinkLabel_Acuerdo)
        Me.Controls.Add(Me.FreeTrialBtn)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TransferLicenseBtn)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.clientNIF)
        Me.Controls.Add(Me.clientID)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.BuyLicenseBtn)
        Me.Controls.Add(Me.ActivateBtn)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.T_mail)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.RemainingTime)
        Me.Controls.Add(Me.NewLicense)
        Me.Controls.Add(Me.CurrentLicense)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.hLine1)
        Me.Controls.Add(Me.appTitle)
        Me.Controls.Add(Me.logo)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximumSize = New System.Drawing.Size(515, 700)
        Me.MinimumSize = New System.Drawing.Size(515, 700)
        Me.Name = "Activator"
        Me.Text = "Zalvara License Manager"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents logo As System.Windows.Forms.PictureBox
    Friend WithEvents appTitle As System.Windows.Forms.Label
    Friend WithEvents hLine1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CurrentLicense As System.Windows.Forms.TextBox
    Friend WithEvents NewLicense As System.Windows.Forms.TextBox
    Friend WithEvents RemainingTime As System.Windows.Forms.TextBox
    Friend WithEvents ActivateBtn As System.Windows.Forms.Button
    Friend WithEvents BuyLicenseBtn As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents T_mail As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents clientID As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents clientNIF As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TransferLicenseBtn As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents FreeTrialBtn As System.Windows.Forms.Button
    Friend WithEvents LinkLabel_Acuerdo As System.Windows.Forms.LinkLabel
    Friend WithEvents SeeActivationsBtn As System.Windows.Forms.LinkLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
