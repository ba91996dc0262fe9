Partial Class SWTaskpaneHost_ZalvaRa
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents BatchRefOpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TabPage_utilidades As System.Windows.Forms.TabPage
    Friend WithEvents Panel_Utilidades As System.Windows.Forms.Panel
    Friend WithEvents B_CONF_HTML As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents B_home_utilidades As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents R_num_pieza As System.Windows.Forms.RadioButton
    Friend WithEvents R_doc_ref As System.Windows.Forms.RadioButton
    Friend WithEvents B_MENU As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents B_buscar_planos As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox34 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info_export_tool As System.Windows.Forms.Button
    Friend WithEvents B_EXPORT_TOOL As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info02 As System.Windows.Forms.Button
    Friend WithEvents B_ABRIR_UBICACION As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info01 As System.Windows.Forms.Button
    Friend WithEvents B_ISO_SAVE As System.Windows.Forms.Button
    Friend WithEvents GroupBox_POWER As System.Windows.Forms.GroupBox
    Friend WithEvents B_GP_POWER_0 As System.Windows.Forms.Button
    Friend WithEvents B_info_GP_POWER As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents B_llenar_treeview As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_html As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents B_info_html As System.Windows.Forms.Button
    Friend WithEvents B_HTML As System.Windows.Forms.Button
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info_crear_plano As System.Windows.Forms.Button
    Friend WithEvents B_CREAR_PLANO As System.Windows.Forms.Button
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info_desplegar_chapa As System.Windows.Forms.Button
    Friend WithEvents B_Crear_Chapa As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Peso As System.Windows.Forms.GroupBox
    Friend WithEvents B_info_asignar_peso As System.Windows.Forms.Button
    Friend WithEvents B_Asignar_Peso As System.Windows.Forms.Button
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info11 As System.Windows.Forms.Button
    Friend WithEvents B_FIJAR_COMP_ORIGEN As System.Windows.Forms.Button
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info08 As System.Windows.Forms.Button
    Friend WithEvents B_CALCULAR_VOLUMEN As System.Windows.Forms.Button
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info07 As System.Windows.Forms.Button
    Friend WithEvents B_separar_conf As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info06 As System.Windows.Forms.Button
    Friend WithEvents B_Imprimir_Planos As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info05 As System.Windows.Forms.Button
    Friend WithEvents B_GP As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents B_conf_plano As System.Windows.Forms.Button
    Friend WithEvents B_info03 As System.Windows.Forms.Button
    Friend WithEvents B_ABRIR_PLANO_CONF_ACTIVA As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents B_new_dxf As System.Windows.Forms.Button
    Friend WithEvents B_info04 As System.Windows.Forms.Button
    Friend WithEvents B_export_dxf As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_HRS As System.Windows.Forms.GroupBox
    Friend WithEvents B_aw_hrs As System.Windows.Forms.Button
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info12 As System.Windows.Forms.Button
    Friend WithEvents B_print As System.Windows.Forms.Button
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info10 As System.Windows.Forms.Button
    Friend WithEvents B_CAMBIO_VISTAS_DIBUJO As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info09 As System.Windows.Forms.Button
    Friend WithEvents B_Abrir_doc_plano As System.Windows.Forms.Button
    Friend WithEvents TabPage_home As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents B_qr_panel As System.Windows.Forms.Button
    Friend WithEvents L_codigos_qr As System.Windows.Forms.Label
    Friend WithEvents B_Utilidades As System.Windows.Forms.Button
    Friend WithEvents L_UTILIDADES As System.Windows.Forms.Label
    Friend WithEvents L_info_licencia As System.Windows.Forms.Label
    Friend WithEvents B_help As System.Windows.Forms.Button
    Friend WithEvents B_info_licencia As System.Windows.Forms.Button
    Friend WithEvents L_users_guide As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents B_FTP As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents B_actualización As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Link_new_version As System.Windows.Forms.LinkLabel
    Friend WithEvents imagen_update As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents L_version As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_Cod_QR As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info_FileBoxQr As System.Windows.Forms.Button
    Friend WithEvents B_FILEBOXQR As System.Windows.Forms.Button
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    Friend WithEvents B_info_Insertar_Qr As System.Windows.Forms.Button
    Friend WithEvents B_INSERTAR_QR_DRAWS As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents B_HOME_COD_QR As System.Windows.Forms.Button
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage_PROPERTY As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents B_cerrar_tabla As System.Windows.Forms.Button
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents B_editar_tabla As System.Windows.Forms.Button
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents B_config_property_tool As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage_Soldafen As System.Windows.Forms.TabPage
    Friend WithEvents Panel_soldafen As System.Windows.Forms.Panel
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents B_CONFIGURADOR_SOLDAFEN As System.Windows.Forms.Button
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TabPage_IXDAZA As System.Windows.Forms.TabPage
    Friend WithEvents Panel_ixdaza As System.Windows.Forms.Panel
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents B_CONFIGURADOR_IXDAZA As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Tab_Pruebas As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents B_aw_selnobex As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_priderel_template As System.Windows.Forms.CheckBox
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents T_nueva_ruta As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents B_sep_parasolido As System.Windows.Forms.Button
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents B_OK As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ContextMenu_ftp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents dlImprimir2 As System.Windows.Forms.PrintDialog
    Friend WithEvents imprimirDoc2 As System.Drawing.Printing.PrintDocument

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SWTaskpaneHost_ZalvaRa))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.BatchRefOpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog
        Me.Button7 = New System.Windows.Forms.Button
        Me.TabPage_utilidades = New System.Windows.Forms.TabPage
        Me.Panel_Utilidades = New System.Windows.Forms.Panel
        Me.B_CONF_HTML = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.B_home_utilidades = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.R_num_pieza = New System.Windows.Forms.RadioButton
        Me.R_doc_ref = New System.Windows.Forms.RadioButton
        Me.chkCallconf = New System.Windows.Forms.CheckBox
        Me.chkConSubDir_print = New System.Windows.Forms.CheckBox
        Me.B_MENU = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.chkConSubDir = New System.Windows.Forms.CheckBox
        Me.B_buscar_planos = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox34 = New System.Windows.Forms.GroupBox
        Me.B_info_export_tool = New System.Windows.Forms.Button
        Me.B_EXPORT_TOOL = New System.Windows.Forms.Button
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.B_info02 = New System.Windows.Forms.Button
        Me.B_ABRIR_UBICACION = New System.Windows.Forms.Button
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Check_todos_los_doc = New System.Windows.Forms.CheckBox
        Me.B_info01 = New System.Windows.Forms.Button
        Me.B_ISO_SAVE = New System.Windows.Forms.Button
        Me.GroupBox_POWER = New System.Windows.Forms.GroupBox
        Me.B_GP_POWER_0 = New System.Windows.Forms.Button
        Me.B_info_GP_POWER = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.B_llenar_treeview = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox_html = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.B_info_html = New System.Windows.Forms.Button
        Me.B_HTML = New System.Windows.Forms.Button
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.B_info_crear_plano = New System.Windows.Forms.Button
        Me.B_CREAR_PLANO = New System.Windows.Forms.Button
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.B_info_desplegar_chapa = New System.Windows.Forms.Button
        Me.B_Crear_Chapa = New System.Windows.Forms.Button
        Me.GroupBox_Peso = New System.Windows.Forms.GroupBox
        Me.B_info_asignar_peso = New System.Windows.Forms.Button
        Me.B_Asignar_Peso = New System.Windows.Forms.Button
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.B_info11 = New System.Windows.Forms.Button
        Me.B_FIJAR_COMP_ORIGEN = New System.Windows.Forms.Button
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.B_info08 = New System.Windows.Forms.Button
        Me.B_CALCULAR_VOLUMEN = New System.Windows.Forms.Button
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.B_info07 = New System.Windows.Forms.Button
        Me.B_separar_conf = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.B_info06 = New System.Windows.Forms.Button
        Me.B_Imprimir_Planos = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.B_info05 = New System.Windows.Forms.Button
        Me.B_GP = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.B_conf_plano = New System.Windows.Forms.Button
        Me.B_info03 = New System.Windows.Forms.Button
        Me.B_ABRIR_PLANO_CONF_ACTIVA = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.B_new_dxf = New System.Windows.Forms.Button
        Me.B_info04 = New System.Windows.Forms.Button
        Me.B_export_dxf = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox_HRS = New System.Windows.Forms.GroupBox
        Me.B_aw_hrs = New System.Windows.Forms.Button
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.B_info12 = New System.Windows.Forms.Button
        Me.B_print = New System.Windows.Forms.Button
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.B_info10 = New System.Windows.Forms.Button
        Me.B_CAMBIO_VISTAS_DIBUJO = New System.Windows.Forms.Button
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.B_info09 = New System.Windows.Forms.Button
        Me.B_Abrir_doc_plano = New System.Windows.Forms.Button
        Me.TabPage_home = New System.Windows.Forms.TabPage
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.B_qr_panel = New System.Windows.Forms.Button
        Me.L_codigos_qr = New System.Windows.Forms.Label
        Me.B_Utilidades = New System.Windows.Forms.Button
        Me.L_UTILIDADES = New System.Windows.Forms.Label
        Me.L_info_licencia = New System.Windows.Forms.Label
        Me.B_help = New System.Windows.Forms.Button
        Me.B_info_licencia = New System.Windows.Forms.Button
        Me.L_users_guide = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.B_FTP = New System.Windows.Forms.Button
        Me.Label37 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.B_actualización = New System.Windows.Forms.Button
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Link_new_version = New System.Windows.Forms.LinkLabel
        Me.imagen_update = New System.Windows.Forms.PictureBox
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.L_version = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage_Cod_QR = New System.Windows.Forms.TabPage
        Me.GroupBox30 = New System.Windows.Forms.GroupBox
        Me.GroupBox29 = New System.Windows.Forms.GroupBox
        Me.B_info_FileBoxQr = New System.Windows.Forms.Button
        Me.B_FILEBOXQR = New System.Windows.Forms.Button
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.GroupBox32 = New System.Windows.Forms.GroupBox
        Me.B_info_Insertar_Qr = New System.Windows.Forms.Button
        Me.B_INSERTAR_QR_DRAWS = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.B_HOME_COD_QR = New System.Windows.Forms.Button
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.TabPage_PROPERTY = New System.Windows.Forms.TabPage
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.B_cerrar_tabla = New System.Windows.Forms.Button
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.B_editar_tabla = New System.Windows.Forms.Button
        Me.GroupBox35 = New System.Windows.Forms.GroupBox
        Me.Button18 = New System.Windows.Forms.Button
        Me.B_config_property_tool = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Button15 = New System.Windows.Forms.Button
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.TabPage_Soldafen = New System.Windows.Forms.TabPage
        Me.Panel_soldafen = New System.Windows.Forms.Panel
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.B_CONFIGURADOR_SOLDAFEN = New System.Windows.Forms.Button
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.TabPage_IXDAZA = New System.Windows.Forms.TabPage
        Me.Panel_ixdaza = New System.Windows.Forms.Panel
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.Button16 = New System.Windows.Forms.Button
        Me.B_CONFIGURADOR_IXDAZA = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.Tab_Pruebas = New System.Windows.Forms.TabPage
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.B_aw_selnobex = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.GroupBox37 = New System.Windows.Forms.GroupBox
        Me.CheckBox_priderel_template = New System.Windows.Forms.CheckBox
        Me.Button21 = New System.Windows.Forms.Button
        Me.T_nueva_ruta = New System.Windows.Forms.TextBox
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.GroupBox36 = New System.Windows.Forms.GroupBox
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.GroupBox33 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.GroupBox31 = New System.Windows.Forms.GroupBox
        Me.Button13 = New System.Windows.Forms.Button
        Me.B_sep_parasolido = New System.Windows.Forms.Button
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.B_OK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ContextMenu_ftp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dlImprimir2 = New System.Windows.Forms.PrintDialog
        Me.imprimirDoc2 = New System.Drawing.Printing.PrintDocument
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_utilidades.SuspendLayout()
        Me.Panel_Utilidades.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox_POWER.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox_html.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox_Peso.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox_HRS.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPage_home.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.imagen_update, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage_Cod_QR.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_PROPERTY.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Soldafen.SuspendLayout()
        Me.Panel_soldafen.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_IXDAZA.SuspendLayout()
        Me.Panel_ixdaza.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Pruebas.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.ContextMenu_ftp.SuspendLayout()
        Me.SuspendLayout()
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'BatchRefOpenFileDialog
        '
        Me.BatchRefOpenFileDialog.FileName = "OpenFileDialog1"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(20, 42)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(133, 23)
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "Actualización planos"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TabPage_utilidades
        '
        Me.TabPage_utilidades.Controls.Add(Me.Panel_Utilidades)
        Me.TabPage_utilidades.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_utilidades.Name = "TabPage_utilidades"
        Me.TabPage_utilidades.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_utilidades.Size = New System.Drawing.Size(491, 873)
        Me.TabPage_utilidades.TabIndex = 2
        Me.TabPage_utilidades.Text = "UTILIDADES"
        Me.TabPage_utilidades.UseVisualStyleBackColor = True
        '
        'Panel_Utilidades
        '
        Me.Panel_Utilidades.AutoScroll = True
        Me.Panel_Utilidades.Controls.Add(Me.B_CONF_HTML)
        Me.Panel_Utilidades.Controls.Add(Me.Panel1)
        Me.Panel_Utilidades.Controls.Add(Me.Panel2)
        Me.Panel_Utilidades.Controls.Add(Me.GroupBox4)
        Me.Panel_Utilidades.Controls.Add(Me.GroupBox2)
        Me.Panel_Utilidades.Controls.Add(Me.GroupBox3)
        Me.Panel_Utilidades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Utilidades.Location = New System.Drawing.Point(3, 3)
        Me.Panel_Utilidades.Name = "Panel_Utilidades"
        Me.Panel_Utilidades.Size = New System.Drawing.Size(485, 867)
        Me.Panel_Utilidades.TabIndex = 60
        '
        'B_CONF_HTML
        '
        Me.B_CONF_HTML.BackColor = System.Drawing.Color.White
        Me.B_CONF_HTML.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_CONF_HTML.Image = CType(resources.GetObject("B_CONF_HTML.Image"), System.Drawing.Image)
        Me.B_CONF_HTML.Location = New System.Drawing.Point(418, 820)
        Me.B_CONF_HTML.Name = "B_CONF_HTML"
        Me.B_CONF_HTML.Size = New System.Drawing.Size(44, 44)
        Me.B_CONF_HTML.TabIndex = 254
        Me.B_CONF_HTML.UseVisualStyleBackColor = False
        Me.B_CONF_HTML.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.B_home_utilidades)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.MaximumSize = New System.Drawing.Size(0, 44)
        Me.Panel1.MinimumSize = New System.Drawing.Size(0, 44)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(485, 44)
        Me.Panel1.TabIndex = 117
        '
        'B_home_utilidades
        '
        Me.B_home_utilidades.BackColor = System.Drawing.Color.White
        Me.B_home_utilidades.Image = CType(resources.GetObject("B_home_utilidades.Image"), System.Drawing.Image)
        Me.B_home_utilidades.Location = New System.Drawing.Point(48, 4)
        Me.B_home_utilidades.Name = "B_home_utilidades"
        Me.B_home_utilidades.Size = New System.Drawing.Size(40, 37)
        Me.B_home_utilidades.TabIndex = 60
        Me.B_home_utilidades.UseVisualStyleBackColor = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(40, 37)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 61
        Me.PictureBox4.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.B_MENU)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.GroupBox14)
        Me.Panel2.Location = New System.Drawing.Point(5, 3)
        Me.Panel2.MaximumSize = New System.Drawing.Size(0, 44)
        Me.Panel2.MinimumSize = New System.Drawing.Size(0, 44)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(0, 44)
        Me.Panel2.TabIndex = 61
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.R_num_pieza)
        Me.Panel3.Controls.Add(Me.R_doc_ref)
        Me.Panel3.Controls.Add(Me.chkCallconf)
        Me.Panel3.Controls.Add(Me.chkConSubDir_print)
        Me.Panel3.Location = New System.Drawing.Point(230, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(20, 42)
        Me.Panel3.TabIndex = 62
        '
        'R_num_pieza
        '
        Me.R_num_pieza.AutoSize = True
        Me.R_num_pieza.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.R_num_pieza.Location = New System.Drawing.Point(22, 2)
        Me.R_num_pieza.Name = "R_num_pieza"
        Me.R_num_pieza.Size = New System.Drawing.Size(74, 17)
        Me.R_num_pieza.TabIndex = 58
        Me.R_num_pieza.TabStop = True
        Me.R_num_pieza.Text = "Núm Pieza"
        Me.R_num_pieza.UseVisualStyleBackColor = True
        Me.R_num_pieza.Visible = False
        '
        'R_doc_ref
        '
        Me.R_doc_ref.AutoSize = True
        Me.R_doc_ref.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.R_doc_ref.Location = New System.Drawing.Point(22, 19)
        Me.R_doc_ref.Name = "R_doc_ref"
        Me.R_doc_ref.Size = New System.Drawing.Size(111, 17)
        Me.R_doc_ref.TabIndex = 57
        Me.R_doc_ref.TabStop = True
        Me.R_doc_ref.Text = "Doc. Referenciado"
        Me.R_doc_ref.UseVisualStyleBackColor = True
        Me.R_doc_ref.Visible = False
        '
        'chkCallconf
        '
        Me.chkCallconf.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkCallconf.AutoSize = True
        Me.chkCallconf.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCallconf.Location = New System.Drawing.Point(38, 6)
        Me.chkCallconf.Name = "chkCallconf"
        Me.chkCallconf.Size = New System.Drawing.Size(93, 17)
        Me.chkCallconf.TabIndex = 56
        Me.chkCallconf.Text = "Todas las conf."
        Me.chkCallconf.UseVisualStyleBackColor = True
        Me.chkCallconf.Visible = False
        '
        'chkConSubDir_print
        '
        Me.chkConSubDir_print.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkConSubDir_print.AutoSize = True
        Me.chkConSubDir_print.Checked = True
        Me.chkConSubDir_print.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkConSubDir_print.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.chkConSubDir_print.Location = New System.Drawing.Point(-2, 29)
        Me.chkConSubDir_print.Name = "chkConSubDir_print"
        Me.chkConSubDir_print.Size = New System.Drawing.Size(127, 17)
        Me.chkConSubDir_print.TabIndex = 41
        Me.chkConSubDir_print.Text = "Incluir subdirectorios"
        Me.chkConSubDir_print.UseVisualStyleBackColor = True
        Me.chkConSubDir_print.Visible = False
        '
        'B_MENU
        '
        Me.B_MENU.BackColor = System.Drawing.Color.White
        Me.B_MENU.Image = CType(resources.GetObject("B_MENU.Image"), System.Drawing.Image)
        Me.B_MENU.Location = New System.Drawing.Point(48, 3)
        Me.B_MENU.Name = "B_MENU"
        Me.B_MENU.Size = New System.Drawing.Size(40, 37)
        Me.B_MENU.TabIndex = 55
        Me.B_MENU.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(4, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(40, 37)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 59
        Me.PictureBox2.TabStop = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Button12)
        Me.GroupBox14.Controls.Add(Me.chkConSubDir)
        Me.GroupBox14.Controls.Add(Me.B_buscar_planos)
        Me.GroupBox14.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.GroupBox14.Location = New System.Drawing.Point(260, 10)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(78, 31)
        Me.GroupBox14.TabIndex = 49
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Buscar planos de documento"
        Me.GroupBox14.Visible = False
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(62, 19)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(27, 28)
        Me.Button12.TabIndex = 46
        Me.Button12.UseVisualStyleBackColor = True
        '
        'chkConSubDir
        '
        Me.chkConSubDir.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkConSubDir.AutoSize = True
        Me.chkConSubDir.Checked = True
        Me.chkConSubDir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkConSubDir.Font = New System.Drawing.Font("Calibri", 8.0!)
        Me.chkConSubDir.Location = New System.Drawing.Point(2, 29)
        Me.chkConSubDir.Name = "chkConSubDir"
        Me.chkConSubDir.Size = New System.Drawing.Size(127, 17)
        Me.chkConSubDir.TabIndex = 40
        Me.chkConSubDir.Text = "Incluir subdirectorios"
        Me.chkConSubDir.UseVisualStyleBackColor = True
        '
        'B_buscar_planos
        '
        Me.B_buscar_planos.BackColor = System.Drawing.Color.White
        Me.B_buscar_planos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_buscar_planos.Image = CType(resources.GetObject("B_buscar_planos.Image"), System.Drawing.Image)
        Me.B_buscar_planos.Location = New System.Drawing.Point(7, 20)
        Me.B_buscar_planos.Name = "B_buscar_planos"
        Me.B_buscar_planos.Size = New System.Drawing.Size(50, 49)
        Me.B_buscar_planos.TabIndex = 38
        Me.B_buscar_planos.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox34)
        Me.GroupBox4.Controls.Add(Me.GroupBox10)
        Me.GroupBox4.Controls.Add(Me.GroupBox9)
        Me.GroupBox4.Controls.Add(Me.GroupBox_POWER)
        Me.GroupBox4.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(3, 49)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(458, 163)
        Me.GroupBox4.TabIndex = 54
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GENERAL"
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.B_info_export_tool)
        Me.GroupBox34.Controls.Add(Me.B_EXPORT_TOOL)
        Me.GroupBox34.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox34.Location = New System.Drawing.Point(6, 89)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox34.TabIndex = 120
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "Export Tool: IGS, STEP, PDF.."
        '
        'B_info_export_tool
        '
        Me.B_info_export_tool.BackColor = System.Drawing.Color.White
        Me.B_info_export_tool.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info_export_tool.Image = CType(resources.GetObject("B_info_export_tool.Image"), System.Drawing.Image)
        Me.B_info_export_tool.Location = New System.Drawing.Point(62, 16)
        Me.B_info_export_tool.Name = "B_info_export_tool"
        Me.B_info_export_tool.Size = New System.Drawing.Size(27, 28)
        Me.B_info_export_tool.TabIndex = 47
        Me.B_info_export_tool.UseVisualStyleBackColor = False
        '
        'B_EXPORT_TOOL
        '
        Me.B_EXPORT_TOOL.BackColor = System.Drawing.Color.White
        Me.B_EXPORT_TOOL.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_EXPORT_TOOL.Image = CType(resources.GetObject("B_EXPORT_TOOL.Image"), System.Drawing.Image)
        Me.B_EXPORT_TOOL.Location = New System.Drawing.Point(7, 16)
        Me.B_EXPORT_TOOL.Name = "B_EXPORT_TOOL"
        Me.B_EXPORT_TOOL.Size = New System.Drawing.Size(44, 44)
        Me.B_EXPORT_TOOL.TabIndex = 37
        Me.B_EXPORT_TOOL.UseVisualStyleBackColor = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.B_info02)
        Me.GroupBox10.Controls.Add(Me.B_ABRIR_UBICACION)
        Me.GroupBox10.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(232, 15)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(216, 71)
        Me.GroupBox10.TabIndex = 48
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Abrir Ubicación de archivo"
        '
        'B_info02
        '
        Me.B_info02.BackColor = System.Drawing.Color.White
        Me.B_info02.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info02.Image = CType(resources.GetObject("B_info02.Image"), System.Drawing.Image)
        Me.B_info02.Location = New System.Drawing.Point(62, 15)
        Me.B_info02.Name = "B_info02"
        Me.B_info02.Size = New System.Drawing.Size(27, 28)
        Me.B_info02.TabIndex = 47
        Me.B_info02.UseVisualStyleBackColor = False
        '
        'B_ABRIR_UBICACION
        '
        Me.B_ABRIR_UBICACION.BackColor = System.Drawing.Color.White
        Me.B_ABRIR_UBICACION.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ABRIR_UBICACION.Image = CType(resources.GetObject("B_ABRIR_UBICACION.Image"), System.Drawing.Image)
        Me.B_ABRIR_UBICACION.Location = New System.Drawing.Point(6, 15)
        Me.B_ABRIR_UBICACION.Name = "B_ABRIR_UBICACION"
        Me.B_ABRIR_UBICACION.Size = New System.Drawing.Size(44, 44)
        Me.B_ABRIR_UBICACION.TabIndex = 26
        Me.B_ABRIR_UBICACION.UseVisualStyleBackColor = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Check_todos_los_doc)
        Me.GroupBox9.Controls.Add(Me.B_info01)
        Me.GroupBox9.Controls.Add(Me.B_ISO_SAVE)
        Me.GroupBox9.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(6, 15)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(216, 71)
        Me.GroupBox9.TabIndex = 47
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Iso Save Close"
        '
        'Check_todos_los_doc
        '
        Me.Check_todos_los_doc.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Check_todos_los_doc.AutoSize = True
        Me.Check_todos_los_doc.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Check_todos_los_doc.Location = New System.Drawing.Point(58, 45)
        Me.Check_todos_los_doc.Name = "Check_todos_los_doc"
        Me.Check_todos_los_doc.Size = New System.Drawing.Size(152, 18)
        Me.Check_todos_los_doc.TabIndex = 48
        Me.Check_todos_los_doc.Text = "Todos los doc. abiertos"
        Me.Check_todos_los_doc.UseVisualStyleBackColor = True
        '
        'B_info01
        '
        Me.B_info01.BackColor = System.Drawing.Color.White
        Me.B_info01.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info01.Image = CType(resources.GetObject("B_info01.Image"), System.Drawing.Image)
        Me.B_info01.Location = New System.Drawing.Point(60, 15)
        Me.B_info01.Name = "B_info01"
        Me.B_info01.Size = New System.Drawing.Size(27, 28)
        Me.B_info01.TabIndex = 47
        Me.B_info01.UseVisualStyleBackColor = False
        '
        'B_ISO_SAVE
        '
        Me.B_ISO_SAVE.BackColor = System.Drawing.Color.White
        Me.B_ISO_SAVE.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ISO_SAVE.Image = CType(resources.GetObject("B_ISO_SAVE.Image"), System.Drawing.Image)
        Me.B_ISO_SAVE.Location = New System.Drawing.Point(6, 15)
        Me.B_ISO_SAVE.Name = "B_ISO_SAVE"
        Me.B_ISO_SAVE.Size = New System.Drawing.Size(44, 44)
        Me.B_ISO_SAVE.TabIndex = 26
        Me.B_ISO_SAVE.UseVisualStyleBackColor = False
        '
        'GroupBox_POWER
        '
        Me.GroupBox_POWER.Controls.Add(Me.B_GP_POWER_0)
        Me.GroupBox_POWER.Controls.Add(Me.B_info_GP_POWER)
        Me.GroupBox_POWER.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_POWER.Location = New System.Drawing.Point(232, 89)
        Me.GroupBox_POWER.Name = "GroupBox_POWER"
        Me.GroupBox_POWER.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox_POWER.TabIndex = 116
        Me.GroupBox_POWER.TabStop = False
        Me.GroupBox_POWER.Text = "Generar Plano Power Electronics"
        Me.GroupBox_POWER.Visible = False
        '
        'B_GP_POWER_0
        '
        Me.B_GP_POWER_0.BackColor = System.Drawing.Color.White
        Me.B_GP_POWER_0.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_GP_POWER_0.Image = CType(resources.GetObject("B_GP_POWER_0.Image"), System.Drawing.Image)
        Me.B_GP_POWER_0.Location = New System.Drawing.Point(10, 20)
        Me.B_GP_POWER_0.Name = "B_GP_POWER_0"
        Me.B_GP_POWER_0.Size = New System.Drawing.Size(44, 44)
        Me.B_GP_POWER_0.TabIndex = 116
        Me.B_GP_POWER_0.UseVisualStyleBackColor = False
        '
        'B_info_GP_POWER
        '
        Me.B_info_GP_POWER.BackColor = System.Drawing.Color.White
        Me.B_info_GP_POWER.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info_GP_POWER.Image = CType(resources.GetObject("B_info_GP_POWER.Image"), System.Drawing.Image)
        Me.B_info_GP_POWER.Location = New System.Drawing.Point(62, 20)
        Me.B_info_GP_POWER.Name = "B_info_GP_POWER"
        Me.B_info_GP_POWER.Size = New System.Drawing.Size(27, 28)
        Me.B_info_GP_POWER.TabIndex = 47
        Me.B_info_GP_POWER.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.GroupBox_html)
        Me.GroupBox2.Controls.Add(Me.GroupBox25)
        Me.GroupBox2.Controls.Add(Me.GroupBox24)
        Me.GroupBox2.Controls.Add(Me.GroupBox_Peso)
        Me.GroupBox2.Controls.Add(Me.GroupBox17)
        Me.GroupBox2.Controls.Add(Me.GroupBox16)
        Me.GroupBox2.Controls.Add(Me.GroupBox15)
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 213)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(458, 434)
        Me.GroupBox2.TabIndex = 52
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "PIEZA/ENSAMBLAJE"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.B_llenar_treeview)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(232, 223)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox1.TabIndex = 256
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Imprimir desde árbol"
        '
        'B_llenar_treeview
        '
        Me.B_llenar_treeview.BackColor = System.Drawing.Color.White
        Me.B_llenar_treeview.Image = CType(resources.GetObject("B_llenar_treeview.Image"), System.Drawing.Image)
        Me.B_llenar_treeview.Location = New System.Drawing.Point(7, 16)
        Me.B_llenar_treeview.Name = "B_llenar_treeview"
        Me.B_llenar_treeview.Size = New System.Drawing.Size(44, 44)
        Me.B_llenar_treeview.TabIndex = 261
        Me.ToolTip1.SetToolTip(Me.B_llenar_treeview, "Llenar TreeView")
        Me.B_llenar_treeview.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(59, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 14)
        Me.Label1.TabIndex = 88
        '
        'GroupBox_html
        '
        Me.GroupBox_html.Controls.Add(Me.Label2)
        Me.GroupBox_html.Controls.Add(Me.B_info_html)
        Me.GroupBox_html.Controls.Add(Me.B_HTML)
        Me.GroupBox_html.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_html.Location = New System.Drawing.Point(5, 361)
        Me.GroupBox_html.Name = "GroupBox_html"
        Me.GroupBox_html.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox_html.TabIndex = 255
        Me.GroupBox_html.TabStop = False
        Me.GroupBox_html.Text = "Export to Html"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(64, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 14)
        Me.Label2.TabIndex = 254
        Me.Label2.Text = "* Función en fase Beta"
        '
        'B_info_html
        '
        Me.B_info_html.BackColor = System.Drawing.Color.White
        Me.B_info_html.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info_html.Image = CType(resources.GetObject("B_info_html.Image"), System.Drawing.Image)
        Me.B_info_html.Location = New System.Drawing.Point(61, 15)
        Me.B_info_html.Name = "B_info_html"
        Me.B_info_html.Size = New System.Drawing.Size(27, 28)
        Me.B_info_html.TabIndex = 253
        Me.B_info_html.UseVisualStyleBackColor = False
        '
        'B_HTML
        '
        Me.B_HTML.BackColor = System.Drawing.Color.White
        Me.B_HTML.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_HTML.Image = CType(resources.GetObject("B_HTML.Image"), System.Drawing.Image)
        Me.B_HTML.Location = New System.Drawing.Point(7, 15)
        Me.B_HTML.Name = "B_HTML"
        Me.B_HTML.Size = New System.Drawing.Size(44, 44)
        Me.B_HTML.TabIndex = 252
        Me.B_HTML.UseVisualStyleBackColor = False
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.B_info_crear_plano)
        Me.GroupBox25.Controls.Add(Me.B_CREAR_PLANO)
        Me.GroupBox25.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox25.Location = New System.Drawing.Point(232, 86)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox25.TabIndex = 119
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Crear Plano con Vistas base"
        '
        'B_info_crear_plano
        '
        Me.B_info_crear_plano.BackColor = System.Drawing.Color.White
        Me.B_info_crear_plano.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info_crear_plano.Image = CType(resources.GetObject("B_info_crear_plano.Image"), System.Drawing.Image)
        Me.B_info_crear_plano.Location = New System.Drawing.Point(60, 15)
        Me.B_info_crear_plano.Name = "B_info_crear_plano"
        Me.B_info_crear_plano.Size = New System.Drawing.Size(27, 28)
        Me.B_info_crear_plano.TabIndex = 47
        Me.B_info_crear_plano.UseVisualStyleBackColor = False
        '
        'B_CREAR_PLANO
        '
        Me.B_CREAR_PLANO.BackColor = System.Drawing.Color.White
        Me.B_CREAR_PLANO.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_CREAR_PLANO.Image = CType(resources.GetObject("B_CREAR_PLANO.Image"), System.Drawing.Image)
        Me.B_CREAR_PLANO.Location = New System.Drawing.Point(7, 15)
        Me.B_CREAR_PLANO.Name = "B_CREAR_PLANO"
        Me.B_CREAR_PLANO.Size = New System.Drawing.Size(44, 44)
        Me.B_CREAR_PLANO.TabIndex = 37
        Me.B_CREAR_PLANO.UseVisualStyleBackColor = False
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.B_info_desplegar_chapa)
        Me.GroupBox24.Controls.Add(Me.B_Crear_Chapa)
        Me.GroupBox24.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox24.Location = New System.Drawing.Point(6, 290)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox24.TabIndex = 118
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Desplegar Chapa"
        '
        'B_info_desplegar_chapa
        '
        Me.B_info_desplegar_chapa.BackColor = System.Drawing.Color.White
        Me.B_info_desplegar_chapa.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info_desplegar_chapa.Image = CType(resources.GetObject("B_info_desplegar_chapa.Image"), System.Drawing.Image)
        Me.B_info_desplegar_chapa.Location = New System.Drawing.Point(62, 16)
        Me.B_info_desplegar_chapa.Name = "B_info_desplegar_chapa"
        Me.B_info_desplegar_chapa.Size = New System.Drawing.Size(27, 28)
        Me.B_info_desplegar_chapa.TabIndex = 47
        Me.B_info_desplegar_chapa.UseVisualStyleBackColor = False
        '
        'B_Crear_Chapa
        '
        Me.B_Crear_Chapa.BackColor = System.Drawing.Color.White
        Me.B_Crear_Chapa.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_Crear_Chapa.Image = CType(resources.GetObject("B_Crear_Chapa.Image"), System.Drawing.Image)
        Me.B_Crear_Chapa.Location = New System.Drawing.Point(7, 16)
        Me.B_Crear_Chapa.Name = "B_Crear_Chapa"
        Me.B_Crear_Chapa.Size = New System.Drawing.Size(44, 44)
        Me.B_Crear_Chapa.TabIndex = 37
        Me.B_Crear_Chapa.UseVisualStyleBackColor = False
        '
        'GroupBox_Peso
        '
        Me.GroupBox_Peso.Controls.Add(Me.B_info_asignar_peso)
        Me.GroupBox_Peso.Controls.Add(Me.B_Asignar_Peso)
        Me.GroupBox_Peso.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Peso.Location = New System.Drawing.Point(232, 361)
        Me.GroupBox_Peso.Name = "GroupBox_Peso"
        Me.GroupBox_Peso.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox_Peso.TabIndex = 117
        Me.GroupBox_Peso.TabStop = False
        Me.GroupBox_Peso.Text = "Asignar Peso"
        '
        'B_info_asignar_peso
        '
        Me.B_info_asignar_peso.BackColor = System.Drawing.Color.White
        Me.B_info_asignar_peso.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info_asignar_peso.Image = CType(resources.GetObject("B_info_asignar_peso.Image"), System.Drawing.Image)
        Me.B_info_asignar_peso.Location = New System.Drawing.Point(62, 16)
        Me.B_info_asignar_peso.Name = "B_info_asignar_peso"
        Me.B_info_asignar_peso.Size = New System.Drawing.Size(27, 28)
        Me.B_info_asignar_peso.TabIndex = 47
        Me.B_info_asignar_peso.UseVisualStyleBackColor = False
        '
        'B_Asignar_Peso
        '
        Me.B_Asignar_Peso.BackColor = System.Drawing.Color.White
        Me.B_Asignar_Peso.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_Asignar_Peso.Image = CType(resources.GetObject("B_Asignar_Peso.Image"), System.Drawing.Image)
        Me.B_Asignar_Peso.Location = New System.Drawing.Point(7, 16)
        Me.B_Asignar_Peso.Name = "B_Asignar_Peso"
        Me.B_Asignar_Peso.Size = New System.Drawing.Size(44, 44)
        Me.B_Asignar_Peso.TabIndex = 37
        Me.B_Asignar_Peso.UseVisualStyleBackColor = False
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.B_info11)
        Me.GroupBox17.Controls.Add(Me.B_FIJAR_COMP_ORIGEN)
        Me.GroupBox17.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(6, 223)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox17.TabIndex = 51
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Centrar Componente en Origen"
        '
        'B_info11
        '
        Me.B_info11.BackColor = System.Drawing.Color.White
        Me.B_info11.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info11.Image = CType(resources.GetObject("B_info11.Image"), System.Drawing.Image)
        Me.B_info11.Location = New System.Drawing.Point(60, 16)
        Me.B_info11.Name = "B_info11"
        Me.B_info11.Size = New System.Drawing.Size(27, 28)
        Me.B_info11.TabIndex = 47
        Me.B_info11.UseVisualStyleBackColor = False
        '
        'B_FIJAR_COMP_ORIGEN
        '
        Me.B_FIJAR_COMP_ORIGEN.BackColor = System.Drawing.Color.White
        Me.B_FIJAR_COMP_ORIGEN.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_FIJAR_COMP_ORIGEN.Image = CType(resources.GetObject("B_FIJAR_COMP_ORIGEN.Image"), System.Drawing.Image)
        Me.B_FIJAR_COMP_ORIGEN.Location = New System.Drawing.Point(7, 16)
        Me.B_FIJAR_COMP_ORIGEN.Name = "B_FIJAR_COMP_ORIGEN"
        Me.B_FIJAR_COMP_ORIGEN.Size = New System.Drawing.Size(44, 44)
        Me.B_FIJAR_COMP_ORIGEN.TabIndex = 37
        Me.B_FIJAR_COMP_ORIGEN.UseVisualStyleBackColor = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.B_info08)
        Me.GroupBox16.Controls.Add(Me.B_CALCULAR_VOLUMEN)
        Me.GroupBox16.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(232, 290)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox16.TabIndex = 50
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Calcular Volumen"
        '
        'B_info08
        '
        Me.B_info08.BackColor = System.Drawing.Color.White
        Me.B_info08.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info08.Image = CType(resources.GetObject("B_info08.Image"), System.Drawing.Image)
        Me.B_info08.Location = New System.Drawing.Point(62, 16)
        Me.B_info08.Name = "B_info08"
        Me.B_info08.Size = New System.Drawing.Size(27, 28)
        Me.B_info08.TabIndex = 47
        Me.B_info08.UseVisualStyleBackColor = False
        '
        'B_CALCULAR_VOLUMEN
        '
        Me.B_CALCULAR_VOLUMEN.BackColor = System.Drawing.Color.White
        Me.B_CALCULAR_VOLUMEN.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_CALCULAR_VOLUMEN.Image = CType(resources.GetObject("B_CALCULAR_VOLUMEN.Image"), System.Drawing.Image)
        Me.B_CALCULAR_VOLUMEN.Location = New System.Drawing.Point(7, 16)
        Me.B_CALCULAR_VOLUMEN.Name = "B_CALCULAR_VOLUMEN"
        Me.B_CALCULAR_VOLUMEN.Size = New System.Drawing.Size(44, 44)
        Me.B_CALCULAR_VOLUMEN.TabIndex = 37
        Me.B_CALCULAR_VOLUMEN.UseVisualStyleBackColor = False
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.B_info07)
        Me.GroupBox15.Controls.Add(Me.B_separar_conf)
        Me.GroupBox15.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(6, 152)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox15.TabIndex = 49
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Separar configuraciones"
        '
        'B_info07
        '
        Me.B_info07.BackColor = System.Drawing.Color.White
        Me.B_info07.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info07.Image = CType(resources.GetObject("B_info07.Image"), System.Drawing.Image)
        Me.B_info07.Location = New System.Drawing.Point(60, 15)
        Me.B_info07.Name = "B_info07"
        Me.B_info07.Size = New System.Drawing.Size(27, 28)
        Me.B_info07.TabIndex = 47
        Me.B_info07.UseVisualStyleBackColor = False
        '
        'B_separar_conf
        '
        Me.B_separar_conf.BackColor = System.Drawing.Color.White
        Me.B_separar_conf.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_separar_conf.Image = CType(resources.GetObject("B_separar_conf.Image"), System.Drawing.Image)
        Me.B_separar_conf.Location = New System.Drawing.Point(7, 15)
        Me.B_separar_conf.Name = "B_separar_conf"
        Me.B_separar_conf.Size = New System.Drawing.Size(44, 44)
        Me.B_separar_conf.TabIndex = 37
        Me.B_separar_conf.UseVisualStyleBackColor = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.B_info06)
        Me.GroupBox8.Controls.Add(Me.B_Imprimir_Planos)
        Me.GroupBox8.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(232, 152)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox8.TabIndex = 48
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Imprimir planos"
        '
        'B_info06
        '
        Me.B_info06.BackColor = System.Drawing.Color.White
        Me.B_info06.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info06.Image = CType(resources.GetObject("B_info06.Image"), System.Drawing.Image)
        Me.B_info06.Location = New System.Drawing.Point(62, 15)
        Me.B_info06.Name = "B_info06"
        Me.B_info06.Size = New System.Drawing.Size(27, 28)
        Me.B_info06.TabIndex = 48
        Me.B_info06.UseVisualStyleBackColor = False
        '
        'B_Imprimir_Planos
        '
        Me.B_Imprimir_Planos.BackColor = System.Drawing.Color.White
        Me.B_Imprimir_Planos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_Imprimir_Planos.Image = CType(resources.GetObject("B_Imprimir_Planos.Image"), System.Drawing.Image)
        Me.B_Imprimir_Planos.Location = New System.Drawing.Point(6, 15)
        Me.B_Imprimir_Planos.Name = "B_Imprimir_Planos"
        Me.B_Imprimir_Planos.Size = New System.Drawing.Size(44, 44)
        Me.B_Imprimir_Planos.TabIndex = 27
        Me.B_Imprimir_Planos.UseVisualStyleBackColor = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.B_info05)
        Me.GroupBox7.Controls.Add(Me.B_GP)
        Me.GroupBox7.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(6, 86)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox7.TabIndex = 47
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Generar Planos desde Referencia"
        Me.GroupBox7.UseCompatibleTextRendering = True
        '
        'B_info05
        '
        Me.B_info05.BackColor = System.Drawing.Color.White
        Me.B_info05.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info05.Image = CType(resources.GetObject("B_info05.Image"), System.Drawing.Image)
        Me.B_info05.Location = New System.Drawing.Point(60, 15)
        Me.B_info05.Name = "B_info05"
        Me.B_info05.Size = New System.Drawing.Size(27, 28)
        Me.B_info05.TabIndex = 47
        Me.B_info05.UseVisualStyleBackColor = False
        '
        'B_GP
        '
        Me.B_GP.BackColor = System.Drawing.Color.White
        Me.B_GP.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_GP.Image = CType(resources.GetObject("B_GP.Image"), System.Drawing.Image)
        Me.B_GP.Location = New System.Drawing.Point(7, 15)
        Me.B_GP.Name = "B_GP"
        Me.B_GP.Size = New System.Drawing.Size(44, 44)
        Me.B_GP.TabIndex = 37
        Me.B_GP.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.B_conf_plano)
        Me.GroupBox5.Controls.Add(Me.B_info03)
        Me.GroupBox5.Controls.Add(Me.B_ABRIR_PLANO_CONF_ACTIVA)
        Me.GroupBox5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 18)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox5.TabIndex = 45
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Abrir Plano de documento"
        '
        'B_conf_plano
        '
        Me.B_conf_plano.BackColor = System.Drawing.Color.White
        Me.B_conf_plano.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_conf_plano.Image = CType(resources.GetObject("B_conf_plano.Image"), System.Drawing.Image)
        Me.B_conf_plano.Location = New System.Drawing.Point(55, 17)
        Me.B_conf_plano.Name = "B_conf_plano"
        Me.B_conf_plano.Size = New System.Drawing.Size(44, 44)
        Me.B_conf_plano.TabIndex = 255
        Me.B_conf_plano.UseVisualStyleBackColor = False
        '
        'B_info03
        '
        Me.B_info03.BackColor = System.Drawing.Color.White
        Me.B_info03.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info03.Image = CType(resources.GetObject("B_info03.Image"), System.Drawing.Image)
        Me.B_info03.Location = New System.Drawing.Point(105, 17)
        Me.B_info03.Name = "B_info03"
        Me.B_info03.Size = New System.Drawing.Size(27, 28)
        Me.B_info03.TabIndex = 46
        Me.B_info03.UseVisualStyleBackColor = False
        '
        'B_ABRIR_PLANO_CONF_ACTIVA
        '
        Me.B_ABRIR_PLANO_CONF_ACTIVA.BackColor = System.Drawing.Color.White
        Me.B_ABRIR_PLANO_CONF_ACTIVA.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ABRIR_PLANO_CONF_ACTIVA.Image = CType(resources.GetObject("B_ABRIR_PLANO_CONF_ACTIVA.Image"), System.Drawing.Image)
        Me.B_ABRIR_PLANO_CONF_ACTIVA.Location = New System.Drawing.Point(7, 17)
        Me.B_ABRIR_PLANO_CONF_ACTIVA.Name = "B_ABRIR_PLANO_CONF_ACTIVA"
        Me.B_ABRIR_PLANO_CONF_ACTIVA.Size = New System.Drawing.Size(44, 44)
        Me.B_ABRIR_PLANO_CONF_ACTIVA.TabIndex = 38
        Me.B_ABRIR_PLANO_CONF_ACTIVA.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.B_new_dxf)
        Me.GroupBox6.Controls.Add(Me.B_info04)
        Me.GroupBox6.Controls.Add(Me.B_export_dxf)
        Me.GroupBox6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(232, 18)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox6.TabIndex = 46
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Export Sheet Metal to Dxf / Dwg"
        '
        'B_new_dxf
        '
        Me.B_new_dxf.BackColor = System.Drawing.Color.White
        Me.B_new_dxf.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_new_dxf.Image = CType(resources.GetObject("B_new_dxf.Image"), System.Drawing.Image)
        Me.B_new_dxf.Location = New System.Drawing.Point(9, 15)
        Me.B_new_dxf.Name = "B_new_dxf"
        Me.B_new_dxf.Size = New System.Drawing.Size(44, 44)
        Me.B_new_dxf.TabIndex = 48
        Me.B_new_dxf.UseVisualStyleBackColor = False
        '
        'B_info04
        '
        Me.B_info04.BackColor = System.Drawing.Color.White
        Me.B_info04.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info04.Image = CType(resources.GetObject("B_info04.Image"), System.Drawing.Image)
        Me.B_info04.Location = New System.Drawing.Point(62, 17)
        Me.B_info04.Name = "B_info04"
        Me.B_info04.Size = New System.Drawing.Size(27, 28)
        Me.B_info04.TabIndex = 47
        Me.B_info04.UseVisualStyleBackColor = False
        '
        'B_export_dxf
        '
        Me.B_export_dxf.BackColor = System.Drawing.Color.White
        Me.B_export_dxf.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_export_dxf.Image = CType(resources.GetObject("B_export_dxf.Image"), System.Drawing.Image)
        Me.B_export_dxf.Location = New System.Drawing.Point(105, 17)
        Me.B_export_dxf.Name = "B_export_dxf"
        Me.B_export_dxf.Size = New System.Drawing.Size(44, 44)
        Me.B_export_dxf.TabIndex = 39
        Me.B_export_dxf.UseVisualStyleBackColor = False
        Me.B_export_dxf.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox_HRS)
        Me.GroupBox3.Controls.Add(Me.GroupBox21)
        Me.GroupBox3.Controls.Add(Me.GroupBox13)
        Me.GroupBox3.Controls.Add(Me.GroupBox12)
        Me.GroupBox3.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 654)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(458, 160)
        Me.GroupBox3.TabIndex = 53
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "PLANO"
        '
        'GroupBox_HRS
        '
        Me.GroupBox_HRS.Controls.Add(Me.B_aw_hrs)
        Me.GroupBox_HRS.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_HRS.Location = New System.Drawing.Point(235, 83)
        Me.GroupBox_HRS.Name = "GroupBox_HRS"
        Me.GroupBox_HRS.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox_HRS.TabIndex = 257
        Me.GroupBox_HRS.TabStop = False
        Me.GroupBox_HRS.Text = "Awbuilder HRS"
        '
        'B_aw_hrs
        '
        Me.B_aw_hrs.BackColor = System.Drawing.Color.White
        Me.B_aw_hrs.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_aw_hrs.Image = CType(resources.GetObject("B_aw_hrs.Image"), System.Drawing.Image)
        Me.B_aw_hrs.Location = New System.Drawing.Point(10, 16)
        Me.B_aw_hrs.Name = "B_aw_hrs"
        Me.B_aw_hrs.Size = New System.Drawing.Size(44, 44)
        Me.B_aw_hrs.TabIndex = 40
        Me.B_aw_hrs.UseVisualStyleBackColor = False
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.B_info12)
        Me.GroupBox21.Controls.Add(Me.B_print)
        Me.GroupBox21.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.Location = New System.Drawing.Point(6, 86)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox21.TabIndex = 256
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Imprimir Pdf de Plano/Pieza"
        '
        'B_info12
        '
        Me.B_info12.BackColor = System.Drawing.Color.White
        Me.B_info12.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info12.Image = CType(resources.GetObject("B_info12.Image"), System.Drawing.Image)
        Me.B_info12.Location = New System.Drawing.Point(60, 15)
        Me.B_info12.Name = "B_info12"
        Me.B_info12.Size = New System.Drawing.Size(27, 28)
        Me.B_info12.TabIndex = 47
        Me.B_info12.UseVisualStyleBackColor = False
        '
        'B_print
        '
        Me.B_print.BackColor = System.Drawing.Color.White
        Me.B_print.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_print.Image = CType(resources.GetObject("B_print.Image"), System.Drawing.Image)
        Me.B_print.Location = New System.Drawing.Point(10, 16)
        Me.B_print.Name = "B_print"
        Me.B_print.Size = New System.Drawing.Size(44, 44)
        Me.B_print.TabIndex = 40
        Me.B_print.UseVisualStyleBackColor = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.B_info10)
        Me.GroupBox13.Controls.Add(Me.B_CAMBIO_VISTAS_DIBUJO)
        Me.GroupBox13.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(232, 17)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox13.TabIndex = 51
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Cambiar Vistas Dibujo"
        '
        'B_info10
        '
        Me.B_info10.BackColor = System.Drawing.Color.White
        Me.B_info10.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info10.Image = CType(resources.GetObject("B_info10.Image"), System.Drawing.Image)
        Me.B_info10.Location = New System.Drawing.Point(62, 15)
        Me.B_info10.Name = "B_info10"
        Me.B_info10.Size = New System.Drawing.Size(27, 28)
        Me.B_info10.TabIndex = 47
        Me.B_info10.UseVisualStyleBackColor = False
        '
        'B_CAMBIO_VISTAS_DIBUJO
        '
        Me.B_CAMBIO_VISTAS_DIBUJO.BackColor = System.Drawing.Color.White
        Me.B_CAMBIO_VISTAS_DIBUJO.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_CAMBIO_VISTAS_DIBUJO.Image = CType(resources.GetObject("B_CAMBIO_VISTAS_DIBUJO.Image"), System.Drawing.Image)
        Me.B_CAMBIO_VISTAS_DIBUJO.Location = New System.Drawing.Point(10, 16)
        Me.B_CAMBIO_VISTAS_DIBUJO.Name = "B_CAMBIO_VISTAS_DIBUJO"
        Me.B_CAMBIO_VISTAS_DIBUJO.Size = New System.Drawing.Size(44, 44)
        Me.B_CAMBIO_VISTAS_DIBUJO.TabIndex = 39
        Me.B_CAMBIO_VISTAS_DIBUJO.UseVisualStyleBackColor = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.B_info09)
        Me.GroupBox12.Controls.Add(Me.B_Abrir_doc_plano)
        Me.GroupBox12.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(6, 17)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox12.TabIndex = 48
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Abrir Documento de plano"
        '
        'B_info09
        '
        Me.B_info09.BackColor = System.Drawing.Color.White
        Me.B_info09.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info09.Image = CType(resources.GetObject("B_info09.Image"), System.Drawing.Image)
        Me.B_info09.Location = New System.Drawing.Point(60, 15)
        Me.B_info09.Name = "B_info09"
        Me.B_info09.Size = New System.Drawing.Size(27, 28)
        Me.B_info09.TabIndex = 47
        Me.B_info09.UseVisualStyleBackColor = False
        '
        'B_Abrir_doc_plano
        '
        Me.B_Abrir_doc_plano.BackColor = System.Drawing.Color.White
        Me.B_Abrir_doc_plano.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_Abrir_doc_plano.Image = CType(resources.GetObject("B_Abrir_doc_plano.Image"), System.Drawing.Image)
        Me.B_Abrir_doc_plano.Location = New System.Drawing.Point(10, 16)
        Me.B_Abrir_doc_plano.Name = "B_Abrir_doc_plano"
        Me.B_Abrir_doc_plano.Size = New System.Drawing.Size(44, 44)
        Me.B_Abrir_doc_plano.TabIndex = 40
        Me.B_Abrir_doc_plano.UseVisualStyleBackColor = False
        '
        'TabPage_home
        '
        Me.TabPage_home.Controls.Add(Me.GroupBox18)
        Me.TabPage_home.Controls.Add(Me.Label39)
        Me.TabPage_home.Controls.Add(Me.B_FTP)
        Me.TabPage_home.Controls.Add(Me.Label37)
        Me.TabPage_home.Controls.Add(Me.Button2)
        Me.TabPage_home.Controls.Add(Me.B_actualización)
        Me.TabPage_home.Controls.Add(Me.GroupBox11)
        Me.TabPage_home.Controls.Add(Me.PictureBox5)
        Me.TabPage_home.Controls.Add(Me.Label36)
        Me.TabPage_home.Controls.Add(Me.PictureBox1)
        Me.TabPage_home.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_home.Name = "TabPage_home"
        Me.TabPage_home.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_home.Size = New System.Drawing.Size(491, 873)
        Me.TabPage_home.TabIndex = 0
        Me.TabPage_home.Text = "MENU"
        Me.TabPage_home.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Button6)
        Me.GroupBox18.Controls.Add(Me.Label5)
        Me.GroupBox18.Controls.Add(Me.B_qr_panel)
        Me.GroupBox18.Controls.Add(Me.L_codigos_qr)
        Me.GroupBox18.Controls.Add(Me.B_Utilidades)
        Me.GroupBox18.Controls.Add(Me.L_UTILIDADES)
        Me.GroupBox18.Controls.Add(Me.L_info_licencia)
        Me.GroupBox18.Controls.Add(Me.B_help)
        Me.GroupBox18.Controls.Add(Me.B_info_licencia)
        Me.GroupBox18.Controls.Add(Me.L_users_guide)
        Me.GroupBox18.Location = New System.Drawing.Point(3, 68)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(398, 293)
        Me.GroupBox18.TabIndex = 123
        Me.GroupBox18.TabStop = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(23, 177)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(76, 57)
        Me.Button6.TabIndex = 126
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(105, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 18)
        Me.Label5.TabIndex = 127
        Me.Label5.Text = "Language"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Label5.Visible = False
        '
        'B_qr_panel
        '
        Me.B_qr_panel.BackColor = System.Drawing.Color.LightSkyBlue
        Me.B_qr_panel.Image = CType(resources.GetObject("B_qr_panel.Image"), System.Drawing.Image)
        Me.B_qr_panel.Location = New System.Drawing.Point(211, 23)
        Me.B_qr_panel.Name = "B_qr_panel"
        Me.B_qr_panel.Size = New System.Drawing.Size(76, 57)
        Me.B_qr_panel.TabIndex = 118
        Me.B_qr_panel.UseVisualStyleBackColor = False
        '
        'L_codigos_qr
        '
        Me.L_codigos_qr.AutoSize = True
        Me.L_codigos_qr.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_codigos_qr.Location = New System.Drawing.Point(293, 43)
        Me.L_codigos_qr.Name = "L_codigos_qr"
        Me.L_codigos_qr.Size = New System.Drawing.Size(78, 18)
        Me.L_codigos_qr.TabIndex = 119
        Me.L_codigos_qr.Text = "Codigos QR"
        '
        'B_Utilidades
        '
        Me.B_Utilidades.BackColor = System.Drawing.Color.White
        Me.B_Utilidades.Image = CType(resources.GetObject("B_Utilidades.Image"), System.Drawing.Image)
        Me.B_Utilidades.Location = New System.Drawing.Point(12, 21)
        Me.B_Utilidades.Name = "B_Utilidades"
        Me.B_Utilidades.Size = New System.Drawing.Size(76, 57)
        Me.B_Utilidades.TabIndex = 108
        Me.B_Utilidades.UseVisualStyleBackColor = False
        '
        'L_UTILIDADES
        '
        Me.L_UTILIDADES.AutoSize = True
        Me.L_UTILIDADES.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_UTILIDADES.Location = New System.Drawing.Point(94, 41)
        Me.L_UTILIDADES.Name = "L_UTILIDADES"
        Me.L_UTILIDADES.Size = New System.Drawing.Size(72, 18)
        Me.L_UTILIDADES.TabIndex = 110
        Me.L_UTILIDADES.Text = "Utilidades"
        '
        'L_info_licencia
        '
        Me.L_info_licencia.AutoSize = True
        Me.L_info_licencia.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_info_licencia.Location = New System.Drawing.Point(291, 106)
        Me.L_info_licencia.Name = "L_info_licencia"
        Me.L_info_licencia.Size = New System.Drawing.Size(101, 36)
        Me.L_info_licencia.TabIndex = 117
        Me.L_info_licencia.Text = "Info / Comprar " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Licencia" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'B_help
        '
        Me.B_help.BackColor = System.Drawing.Color.White
        Me.B_help.Image = CType(resources.GetObject("B_help.Image"), System.Drawing.Image)
        Me.B_help.Location = New System.Drawing.Point(12, 90)
        Me.B_help.Name = "B_help"
        Me.B_help.Size = New System.Drawing.Size(76, 57)
        Me.B_help.TabIndex = 114
        Me.B_help.UseVisualStyleBackColor = False
        '
        'B_info_licencia
        '
        Me.B_info_licencia.BackColor = System.Drawing.Color.White
        Me.B_info_licencia.Image = CType(resources.GetObject("B_info_licencia.Image"), System.Drawing.Image)
        Me.B_info_licencia.Location = New System.Drawing.Point(211, 89)
        Me.B_info_licencia.Name = "B_info_licencia"
        Me.B_info_licencia.Size = New System.Drawing.Size(76, 57)
        Me.B_info_licencia.TabIndex = 116
        Me.B_info_licencia.UseVisualStyleBackColor = False
        '
        'L_users_guide
        '
        Me.L_users_guide.AutoSize = True
        Me.L_users_guide.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_users_guide.Location = New System.Drawing.Point(94, 107)
        Me.L_users_guide.Name = "L_users_guide"
        Me.L_users_guide.Size = New System.Drawing.Size(89, 18)
        Me.L_users_guide.TabIndex = 115
        Me.L_users_guide.Text = "User´s Guide"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label39.Location = New System.Drawing.Point(286, 687)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(107, 15)
        Me.Label39.TabIndex = 122
        Me.Label39.Text = "Envío Archivos FTP"
        Me.Label39.Visible = False
        '
        'B_FTP
        '
        Me.B_FTP.BackColor = System.Drawing.Color.White
        Me.B_FTP.Image = CType(resources.GetObject("B_FTP.Image"), System.Drawing.Image)
        Me.B_FTP.Location = New System.Drawing.Point(204, 669)
        Me.B_FTP.Name = "B_FTP"
        Me.B_FTP.Size = New System.Drawing.Size(76, 57)
        Me.B_FTP.TabIndex = 121
        Me.B_FTP.UseVisualStyleBackColor = False
        Me.B_FTP.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label37.Location = New System.Drawing.Point(85, 689)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(81, 15)
        Me.Label37.TabIndex = 120
        Me.Label37.Text = "Configuración"
        Me.Label37.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(3, 671)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(76, 57)
        Me.Button2.TabIndex = 119
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'B_actualización
        '
        Me.B_actualización.BackColor = System.Drawing.Color.White
        Me.B_actualización.Image = CType(resources.GetObject("B_actualización.Image"), System.Drawing.Image)
        Me.B_actualización.Location = New System.Drawing.Point(98, 743)
        Me.B_actualización.Name = "B_actualización"
        Me.B_actualización.Size = New System.Drawing.Size(76, 57)
        Me.B_actualización.TabIndex = 109
        Me.B_actualización.UseVisualStyleBackColor = False
        Me.B_actualización.Visible = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Link_new_version)
        Me.GroupBox11.Controls.Add(Me.imagen_update)
        Me.GroupBox11.Controls.Add(Me.LinkLabel3)
        Me.GroupBox11.Controls.Add(Me.PictureBox6)
        Me.GroupBox11.Controls.Add(Me.LinkLabel2)
        Me.GroupBox11.Controls.Add(Me.LinkLabel1)
        Me.GroupBox11.Controls.Add(Me.L_version)
        Me.GroupBox11.Controls.Add(Me.Label3)
        Me.GroupBox11.Controls.Add(Me.Label4)
        Me.GroupBox11.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(6, 351)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(394, 284)
        Me.GroupBox11.TabIndex = 118
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.UseCompatibleTextRendering = True
        '
        'Link_new_version
        '
        Me.Link_new_version.AutoSize = True
        Me.Link_new_version.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Link_new_version.Location = New System.Drawing.Point(6, 260)
        Me.Link_new_version.Name = "Link_new_version"
        Me.Link_new_version.Size = New System.Drawing.Size(229, 18)
        Me.Link_new_version.TabIndex = 128
        Me.Link_new_version.TabStop = True
        Me.Link_new_version.Text = "Click here to download new version"
        Me.Link_new_version.Visible = False
        '
        'imagen_update
        '
        Me.imagen_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imagen_update.Image = CType(resources.GetObject("imagen_update.Image"), System.Drawing.Image)
        Me.imagen_update.Location = New System.Drawing.Point(0, 194)
        Me.imagen_update.Name = "imagen_update"
        Me.imagen_update.Size = New System.Drawing.Size(200, 53)
        Me.imagen_update.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imagen_update.TabIndex = 127
        Me.imagen_update.TabStop = False
        Me.imagen_update.Visible = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(3, 107)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(280, 18)
        Me.LinkLabel3.TabIndex = 124
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "www.solidworks.com/sw/products/Zalvara"
        '
        'PictureBox6
        '
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(289, 20)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(100, 100)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 123
        Me.PictureBox6.TabStop = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(4, 80)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(220, 18)
        Me.LinkLabel2.TabIndex = 107
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "zalvara.weldatec-solutions.com"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(6, 132)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(203, 18)
        Me.LinkLabel1.TabIndex = 106
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.weldatec-solutions.com"
        '
        'L_version
        '
        Me.L_version.AutoSize = True
        Me.L_version.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_version.Location = New System.Drawing.Point(8, 13)
        Me.L_version.Name = "L_version"
        Me.L_version.Size = New System.Drawing.Size(119, 18)
        Me.L_version.TabIndex = 8
        Me.L_version.Text = "Versión actual  8.9"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(252, 18)
        Me.Label3.TabIndex = 104
        Me.Label3.Text = "WeldaTec Solutions Copyright ©  2022"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.Label4.Location = New System.Drawing.Point(8, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(205, 18)
        Me.Label4.TabIndex = 105
        Me.Label4.Text = "info@weldatec-solutions.com"
        '
        'PictureBox5
        '
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(82, 6)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(163, 56)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 13
        Me.PictureBox5.TabStop = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(180, 764)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(54, 18)
        Me.Label36.TabIndex = 111
        Me.Label36.Text = "Update"
        Me.Label36.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(65, 56)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage_home)
        Me.TabControl.Controls.Add(Me.TabPage_utilidades)
        Me.TabControl.Controls.Add(Me.TabPage_Cod_QR)
        Me.TabControl.Controls.Add(Me.TabPage_PROPERTY)
        Me.TabControl.Controls.Add(Me.TabPage_Soldafen)
        Me.TabControl.Controls.Add(Me.TabPage_IXDAZA)
        Me.TabControl.Controls.Add(Me.Tab_Pruebas)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(499, 900)
        Me.TabControl.TabIndex = 0
        '
        'TabPage_Cod_QR
        '
        Me.TabPage_Cod_QR.Controls.Add(Me.GroupBox30)
        Me.TabPage_Cod_QR.Controls.Add(Me.GroupBox27)
        Me.TabPage_Cod_QR.Controls.Add(Me.Panel5)
        Me.TabPage_Cod_QR.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_Cod_QR.Name = "TabPage_Cod_QR"
        Me.TabPage_Cod_QR.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Cod_QR.Size = New System.Drawing.Size(491, 873)
        Me.TabPage_Cod_QR.TabIndex = 7
        Me.TabPage_Cod_QR.Text = "CODIGOS QR"
        Me.TabPage_Cod_QR.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.GroupBox29)
        Me.GroupBox30.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox30.Location = New System.Drawing.Point(3, 54)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(478, 104)
        Me.GroupBox30.TabIndex = 263
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "PIEZA / ENSAMBLAJE / PLANO"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.B_info_FileBoxQr)
        Me.GroupBox29.Controls.Add(Me.B_FILEBOXQR)
        Me.GroupBox29.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox29.Location = New System.Drawing.Point(6, 22)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(216, 76)
        Me.GroupBox29.TabIndex = 48
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "FileBoxQR"
        '
        'B_info_FileBoxQr
        '
        Me.B_info_FileBoxQr.BackColor = System.Drawing.Color.White
        Me.B_info_FileBoxQr.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info_FileBoxQr.Image = CType(resources.GetObject("B_info_FileBoxQr.Image"), System.Drawing.Image)
        Me.B_info_FileBoxQr.Location = New System.Drawing.Point(60, 20)
        Me.B_info_FileBoxQr.Name = "B_info_FileBoxQr"
        Me.B_info_FileBoxQr.Size = New System.Drawing.Size(27, 28)
        Me.B_info_FileBoxQr.TabIndex = 47
        Me.B_info_FileBoxQr.UseVisualStyleBackColor = False
        '
        'B_FILEBOXQR
        '
        Me.B_FILEBOXQR.BackColor = System.Drawing.Color.White
        Me.B_FILEBOXQR.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_FILEBOXQR.Image = CType(resources.GetObject("B_FILEBOXQR.Image"), System.Drawing.Image)
        Me.B_FILEBOXQR.Location = New System.Drawing.Point(10, 21)
        Me.B_FILEBOXQR.Name = "B_FILEBOXQR"
        Me.B_FILEBOXQR.Size = New System.Drawing.Size(50, 49)
        Me.B_FILEBOXQR.TabIndex = 40
        Me.B_FILEBOXQR.UseVisualStyleBackColor = False
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.GroupBox32)
        Me.GroupBox27.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox27.Location = New System.Drawing.Point(6, 163)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(478, 104)
        Me.GroupBox27.TabIndex = 262
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "PLANO"
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.B_info_Insertar_Qr)
        Me.GroupBox32.Controls.Add(Me.B_INSERTAR_QR_DRAWS)
        Me.GroupBox32.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox32.Location = New System.Drawing.Point(6, 22)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(216, 76)
        Me.GroupBox32.TabIndex = 48
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Insertar QR en Plano"
        '
        'B_info_Insertar_Qr
        '
        Me.B_info_Insertar_Qr.BackColor = System.Drawing.Color.White
        Me.B_info_Insertar_Qr.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_info_Insertar_Qr.Image = CType(resources.GetObject("B_info_Insertar_Qr.Image"), System.Drawing.Image)
        Me.B_info_Insertar_Qr.Location = New System.Drawing.Point(60, 20)
        Me.B_info_Insertar_Qr.Name = "B_info_Insertar_Qr"
        Me.B_info_Insertar_Qr.Size = New System.Drawing.Size(27, 28)
        Me.B_info_Insertar_Qr.TabIndex = 47
        Me.B_info_Insertar_Qr.UseVisualStyleBackColor = False
        '
        'B_INSERTAR_QR_DRAWS
        '
        Me.B_INSERTAR_QR_DRAWS.BackColor = System.Drawing.Color.White
        Me.B_INSERTAR_QR_DRAWS.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_INSERTAR_QR_DRAWS.Image = CType(resources.GetObject("B_INSERTAR_QR_DRAWS.Image"), System.Drawing.Image)
        Me.B_INSERTAR_QR_DRAWS.Location = New System.Drawing.Point(10, 21)
        Me.B_INSERTAR_QR_DRAWS.Name = "B_INSERTAR_QR_DRAWS"
        Me.B_INSERTAR_QR_DRAWS.Size = New System.Drawing.Size(50, 49)
        Me.B_INSERTAR_QR_DRAWS.TabIndex = 40
        Me.B_INSERTAR_QR_DRAWS.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.B_HOME_COD_QR)
        Me.Panel5.Controls.Add(Me.PictureBox13)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.MaximumSize = New System.Drawing.Size(0, 44)
        Me.Panel5.MinimumSize = New System.Drawing.Size(0, 44)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(485, 44)
        Me.Panel5.TabIndex = 118
        '
        'B_HOME_COD_QR
        '
        Me.B_HOME_COD_QR.BackColor = System.Drawing.Color.White
        Me.B_HOME_COD_QR.Image = CType(resources.GetObject("B_HOME_COD_QR.Image"), System.Drawing.Image)
        Me.B_HOME_COD_QR.Location = New System.Drawing.Point(48, 4)
        Me.B_HOME_COD_QR.Name = "B_HOME_COD_QR"
        Me.B_HOME_COD_QR.Size = New System.Drawing.Size(40, 37)
        Me.B_HOME_COD_QR.TabIndex = 60
        Me.B_HOME_COD_QR.UseVisualStyleBackColor = False
        '
        'PictureBox13
        '
        Me.PictureBox13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(40, 37)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox13.TabIndex = 61
        Me.PictureBox13.TabStop = False
        '
        'TabPage_PROPERTY
        '
        Me.TabPage_PROPERTY.Controls.Add(Me.GroupBox26)
        Me.TabPage_PROPERTY.Controls.Add(Me.GroupBox23)
        Me.TabPage_PROPERTY.Controls.Add(Me.GroupBox35)
        Me.TabPage_PROPERTY.Controls.Add(Me.Panel6)
        Me.TabPage_PROPERTY.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_PROPERTY.Name = "TabPage_PROPERTY"
        Me.TabPage_PROPERTY.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_PROPERTY.Size = New System.Drawing.Size(491, 873)
        Me.TabPage_PROPERTY.TabIndex = 9
        Me.TabPage_PROPERTY.Text = "WELDATEC"
        Me.TabPage_PROPERTY.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.Button10)
        Me.GroupBox26.Controls.Add(Me.B_cerrar_tabla)
        Me.GroupBox26.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox26.Location = New System.Drawing.Point(13, 192)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox26.TabIndex = 125
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Cerrar Tabla"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.White
        Me.Button10.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(62, 16)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(27, 28)
        Me.Button10.TabIndex = 47
        Me.Button10.UseVisualStyleBackColor = False
        '
        'B_cerrar_tabla
        '
        Me.B_cerrar_tabla.BackColor = System.Drawing.Color.White
        Me.B_cerrar_tabla.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_cerrar_tabla.Image = CType(resources.GetObject("B_cerrar_tabla.Image"), System.Drawing.Image)
        Me.B_cerrar_tabla.Location = New System.Drawing.Point(7, 16)
        Me.B_cerrar_tabla.Name = "B_cerrar_tabla"
        Me.B_cerrar_tabla.Size = New System.Drawing.Size(44, 44)
        Me.B_cerrar_tabla.TabIndex = 37
        Me.B_cerrar_tabla.UseVisualStyleBackColor = False
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Button8)
        Me.GroupBox23.Controls.Add(Me.B_editar_tabla)
        Me.GroupBox23.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.Location = New System.Drawing.Point(13, 123)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox23.TabIndex = 124
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Editar Tabla"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.White
        Me.Button8.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(62, 16)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(27, 28)
        Me.Button8.TabIndex = 47
        Me.Button8.UseVisualStyleBackColor = False
        '
        'B_editar_tabla
        '
        Me.B_editar_tabla.BackColor = System.Drawing.Color.White
        Me.B_editar_tabla.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_editar_tabla.Image = CType(resources.GetObject("B_editar_tabla.Image"), System.Drawing.Image)
        Me.B_editar_tabla.Location = New System.Drawing.Point(7, 16)
        Me.B_editar_tabla.Name = "B_editar_tabla"
        Me.B_editar_tabla.Size = New System.Drawing.Size(44, 44)
        Me.B_editar_tabla.TabIndex = 37
        Me.B_editar_tabla.UseVisualStyleBackColor = False
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.Button18)
        Me.GroupBox35.Controls.Add(Me.B_config_property_tool)
        Me.GroupBox35.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox35.Location = New System.Drawing.Point(6, 54)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox35.TabIndex = 121
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "Configuración"
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.White
        Me.Button18.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.Location = New System.Drawing.Point(62, 16)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(27, 28)
        Me.Button18.TabIndex = 47
        Me.Button18.UseVisualStyleBackColor = False
        '
        'B_config_property_tool
        '
        Me.B_config_property_tool.BackColor = System.Drawing.Color.White
        Me.B_config_property_tool.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_config_property_tool.Image = CType(resources.GetObject("B_config_property_tool.Image"), System.Drawing.Image)
        Me.B_config_property_tool.Location = New System.Drawing.Point(7, 16)
        Me.B_config_property_tool.Name = "B_config_property_tool"
        Me.B_config_property_tool.Size = New System.Drawing.Size(44, 44)
        Me.B_config_property_tool.TabIndex = 37
        Me.B_config_property_tool.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Button15)
        Me.Panel6.Controls.Add(Me.PictureBox14)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.MaximumSize = New System.Drawing.Size(0, 44)
        Me.Panel6.MinimumSize = New System.Drawing.Size(0, 44)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(485, 44)
        Me.Panel6.TabIndex = 118
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.White
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.Location = New System.Drawing.Point(48, 4)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(40, 37)
        Me.Button15.TabIndex = 60
        Me.Button15.UseVisualStyleBackColor = False
        '
        'PictureBox14
        '
        Me.PictureBox14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(40, 37)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox14.TabIndex = 61
        Me.PictureBox14.TabStop = False
        '
        'TabPage_Soldafen
        '
        Me.TabPage_Soldafen.Controls.Add(Me.Panel_soldafen)
        Me.TabPage_Soldafen.Controls.Add(Me.PictureBox7)
        Me.TabPage_Soldafen.Controls.Add(Me.Button5)
        Me.TabPage_Soldafen.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_Soldafen.Name = "TabPage_Soldafen"
        Me.TabPage_Soldafen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Soldafen.Size = New System.Drawing.Size(491, 873)
        Me.TabPage_Soldafen.TabIndex = 4
        Me.TabPage_Soldafen.Text = "SOLDAFEN"
        Me.TabPage_Soldafen.UseVisualStyleBackColor = True
        '
        'Panel_soldafen
        '
        Me.Panel_soldafen.Controls.Add(Me.GroupBox19)
        Me.Panel_soldafen.Location = New System.Drawing.Point(7, 68)
        Me.Panel_soldafen.Name = "Panel_soldafen"
        Me.Panel_soldafen.Size = New System.Drawing.Size(340, 197)
        Me.Panel_soldafen.TabIndex = 132
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Button3)
        Me.GroupBox19.Controls.Add(Me.B_CONFIGURADOR_SOLDAFEN)
        Me.GroupBox19.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(106, 80)
        Me.GroupBox19.TabIndex = 128
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Configurador"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(68, 18)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(27, 28)
        Me.Button3.TabIndex = 47
        Me.Button3.UseVisualStyleBackColor = True
        '
        'B_CONFIGURADOR_SOLDAFEN
        '
        Me.B_CONFIGURADOR_SOLDAFEN.BackColor = System.Drawing.Color.White
        Me.B_CONFIGURADOR_SOLDAFEN.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_CONFIGURADOR_SOLDAFEN.Image = CType(resources.GetObject("B_CONFIGURADOR_SOLDAFEN.Image"), System.Drawing.Image)
        Me.B_CONFIGURADOR_SOLDAFEN.Location = New System.Drawing.Point(10, 11)
        Me.B_CONFIGURADOR_SOLDAFEN.Name = "B_CONFIGURADOR_SOLDAFEN"
        Me.B_CONFIGURADOR_SOLDAFEN.Size = New System.Drawing.Size(52, 59)
        Me.B_CONFIGURADOR_SOLDAFEN.TabIndex = 40
        Me.B_CONFIGURADOR_SOLDAFEN.UseVisualStyleBackColor = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(3, 6)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(65, 56)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 130
        Me.PictureBox7.TabStop = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(70, 5)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(76, 57)
        Me.Button5.TabIndex = 129
        Me.Button5.UseVisualStyleBackColor = False
        '
        'TabPage_IXDAZA
        '
        Me.TabPage_IXDAZA.Controls.Add(Me.Panel_ixdaza)
        Me.TabPage_IXDAZA.Controls.Add(Me.PictureBox12)
        Me.TabPage_IXDAZA.Controls.Add(Me.Button11)
        Me.TabPage_IXDAZA.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_IXDAZA.Name = "TabPage_IXDAZA"
        Me.TabPage_IXDAZA.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_IXDAZA.Size = New System.Drawing.Size(491, 873)
        Me.TabPage_IXDAZA.TabIndex = 6
        Me.TabPage_IXDAZA.Text = "CONF2"
        Me.TabPage_IXDAZA.UseVisualStyleBackColor = True
        '
        'Panel_ixdaza
        '
        Me.Panel_ixdaza.Controls.Add(Me.GroupBox20)
        Me.Panel_ixdaza.Controls.Add(Me.Label40)
        Me.Panel_ixdaza.Location = New System.Drawing.Point(6, 84)
        Me.Panel_ixdaza.Name = "Panel_ixdaza"
        Me.Panel_ixdaza.Size = New System.Drawing.Size(478, 132)
        Me.Panel_ixdaza.TabIndex = 137
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Button16)
        Me.GroupBox20.Controls.Add(Me.B_CONFIGURADOR_IXDAZA)
        Me.GroupBox20.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(106, 80)
        Me.GroupBox20.TabIndex = 132
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Configurador"
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.Location = New System.Drawing.Point(68, 18)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(27, 28)
        Me.Button16.TabIndex = 47
        Me.Button16.UseVisualStyleBackColor = True
        '
        'B_CONFIGURADOR_IXDAZA
        '
        Me.B_CONFIGURADOR_IXDAZA.BackColor = System.Drawing.Color.White
        Me.B_CONFIGURADOR_IXDAZA.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_CONFIGURADOR_IXDAZA.Image = CType(resources.GetObject("B_CONFIGURADOR_IXDAZA.Image"), System.Drawing.Image)
        Me.B_CONFIGURADOR_IXDAZA.Location = New System.Drawing.Point(10, 11)
        Me.B_CONFIGURADOR_IXDAZA.Name = "B_CONFIGURADOR_IXDAZA"
        Me.B_CONFIGURADOR_IXDAZA.Size = New System.Drawing.Size(52, 59)
        Me.B_CONFIGURADOR_IXDAZA.TabIndex = 40
        Me.B_CONFIGURADOR_IXDAZA.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(137, 15)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(107, 18)
        Me.Label40.TabIndex = 136
        Me.Label40.Text = "Versión Beta 1.0"
        '
        'PictureBox12
        '
        Me.PictureBox12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(65, 56)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox12.TabIndex = 134
        Me.PictureBox12.TabStop = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.White
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(74, 5)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(76, 57)
        Me.Button11.TabIndex = 133
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Tab_Pruebas
        '
        Me.Tab_Pruebas.Controls.Add(Me.GroupBox22)
        Me.Tab_Pruebas.Controls.Add(Me.Button4)
        Me.Tab_Pruebas.Controls.Add(Me.Button25)
        Me.Tab_Pruebas.Controls.Add(Me.Button24)
        Me.Tab_Pruebas.Controls.Add(Me.Button22)
        Me.Tab_Pruebas.Controls.Add(Me.GroupBox37)
        Me.Tab_Pruebas.Controls.Add(Me.T_nueva_ruta)
        Me.Tab_Pruebas.Controls.Add(Me.BrowseButton)
        Me.Tab_Pruebas.Controls.Add(Me.GroupBox36)
        Me.Tab_Pruebas.Controls.Add(Me.GroupBox33)
        Me.Tab_Pruebas.Controls.Add(Me.GroupBox31)
        Me.Tab_Pruebas.Controls.Add(Me.GroupBox28)
        Me.Tab_Pruebas.Location = New System.Drawing.Point(4, 23)
        Me.Tab_Pruebas.Name = "Tab_Pruebas"
        Me.Tab_Pruebas.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Pruebas.Size = New System.Drawing.Size(491, 873)
        Me.Tab_Pruebas.TabIndex = 8
        Me.Tab_Pruebas.Text = "Pruebas"
        Me.Tab_Pruebas.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.B_aw_selnobex)
        Me.GroupBox22.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(21, 420)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox22.TabIndex = 259
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Awbuilder Selnobex"
        '
        'B_aw_selnobex
        '
        Me.B_aw_selnobex.BackColor = System.Drawing.Color.White
        Me.B_aw_selnobex.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_aw_selnobex.Image = CType(resources.GetObject("B_aw_selnobex.Image"), System.Drawing.Image)
        Me.B_aw_selnobex.Location = New System.Drawing.Point(10, 16)
        Me.B_aw_selnobex.Name = "B_aw_selnobex"
        Me.B_aw_selnobex.Size = New System.Drawing.Size(44, 44)
        Me.B_aw_selnobex.TabIndex = 40
        Me.B_aw_selnobex.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(279, 370)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(44, 44)
        Me.Button4.TabIndex = 258
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.White
        Me.Button25.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Image = CType(resources.GetObject("Button25.Image"), System.Drawing.Image)
        Me.Button25.Location = New System.Drawing.Point(161, 370)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(44, 44)
        Me.Button25.TabIndex = 257
        Me.Button25.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.White
        Me.Button24.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Image = CType(resources.GetObject("Button24.Image"), System.Drawing.Image)
        Me.Button24.Location = New System.Drawing.Point(86, 370)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(44, 44)
        Me.Button24.TabIndex = 256
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.White
        Me.Button22.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Me.Button22.Location = New System.Drawing.Point(21, 370)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(44, 44)
        Me.Button22.TabIndex = 255
        Me.Button22.UseVisualStyleBackColor = False
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.CheckBox_priderel_template)
        Me.GroupBox37.Controls.Add(Me.Button21)
        Me.GroupBox37.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox37.Location = New System.Drawing.Point(14, 288)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox37.TabIndex = 254
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "EXPORT TO HTML"
        '
        'CheckBox_priderel_template
        '
        Me.CheckBox_priderel_template.AutoSize = True
        Me.CheckBox_priderel_template.Location = New System.Drawing.Point(62, 29)
        Me.CheckBox_priderel_template.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox_priderel_template.Name = "CheckBox_priderel_template"
        Me.CheckBox_priderel_template.Size = New System.Drawing.Size(146, 18)
        Me.CheckBox_priderel_template.TabIndex = 253
        Me.CheckBox_priderel_template.Text = "Usar Priderel template"
        Me.CheckBox_priderel_template.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.White
        Me.Button21.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Image)
        Me.Button21.Location = New System.Drawing.Point(7, 15)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(44, 44)
        Me.Button21.TabIndex = 252
        Me.Button21.UseVisualStyleBackColor = False
        '
        'T_nueva_ruta
        '
        Me.T_nueva_ruta.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_nueva_ruta.Location = New System.Drawing.Point(8, 140)
        Me.T_nueva_ruta.Name = "T_nueva_ruta"
        Me.T_nueva_ruta.Size = New System.Drawing.Size(388, 22)
        Me.T_nueva_ruta.TabIndex = 250
        '
        'BrowseButton
        '
        Me.BrowseButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BrowseButton.BackColor = System.Drawing.Color.White
        Me.BrowseButton.Font = New System.Drawing.Font("Candara", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.Location = New System.Drawing.Point(6, 106)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(76, 28)
        Me.BrowseButton.TabIndex = 251
        Me.BrowseButton.Text = "Examinar..."
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.Button19)
        Me.GroupBox36.Controls.Add(Me.Button20)
        Me.GroupBox36.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox36.Location = New System.Drawing.Point(236, 31)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(216, 63)
        Me.GroupBox36.TabIndex = 249
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Crear Plano con Vistas base"
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.White
        Me.Button19.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Image)
        Me.Button19.Location = New System.Drawing.Point(60, 15)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(27, 28)
        Me.Button19.TabIndex = 47
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.White
        Me.Button20.Font = New System.Drawing.Font("Candara", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Me.Button20.Location = New System.Drawing.Point(7, 15)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(44, 44)
        Me.Button20.TabIndex = 37
        Me.Button20.UseVisualStyleBackColor = False
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.Button1)
        Me.GroupBox33.Controls.Add(Me.Button14)
        Me.GroupBox33.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox33.Location = New System.Drawing.Point(243, 174)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(216, 76)
        Me.GroupBox33.TabIndex = 248
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Crear_planos"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(60, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 28)
        Me.Button1.TabIndex = 47
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.Location = New System.Drawing.Point(6, 21)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(54, 50)
        Me.Button14.TabIndex = 245
        Me.Button14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.Button14, "Iniciar")
        Me.Button14.UseVisualStyleBackColor = False
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.Button13)
        Me.GroupBox31.Controls.Add(Me.B_sep_parasolido)
        Me.GroupBox31.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox31.Location = New System.Drawing.Point(8, 167)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(216, 76)
        Me.GroupBox31.TabIndex = 247
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Separar Parasolido"
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.White
        Me.Button13.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(60, 20)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(27, 28)
        Me.Button13.TabIndex = 47
        Me.Button13.UseVisualStyleBackColor = False
        '
        'B_sep_parasolido
        '
        Me.B_sep_parasolido.Image = CType(resources.GetObject("B_sep_parasolido.Image"), System.Drawing.Image)
        Me.B_sep_parasolido.Location = New System.Drawing.Point(6, 21)
        Me.B_sep_parasolido.Name = "B_sep_parasolido"
        Me.B_sep_parasolido.Size = New System.Drawing.Size(54, 50)
        Me.B_sep_parasolido.TabIndex = 245
        Me.B_sep_parasolido.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.B_sep_parasolido, "Iniciar")
        Me.B_sep_parasolido.UseVisualStyleBackColor = False
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Button9)
        Me.GroupBox28.Controls.Add(Me.B_OK)
        Me.GroupBox28.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.Location = New System.Drawing.Point(8, 19)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(216, 76)
        Me.GroupBox28.TabIndex = 246
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Convertir DXF"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.White
        Me.Button9.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(60, 20)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(27, 28)
        Me.Button9.TabIndex = 47
        Me.Button9.UseVisualStyleBackColor = False
        '
        'B_OK
        '
        Me.B_OK.Image = CType(resources.GetObject("B_OK.Image"), System.Drawing.Image)
        Me.B_OK.Location = New System.Drawing.Point(6, 20)
        Me.B_OK.Name = "B_OK"
        Me.B_OK.Size = New System.Drawing.Size(54, 50)
        Me.B_OK.TabIndex = 244
        Me.B_OK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.B_OK, "Iniciar")
        Me.B_OK.UseVisualStyleBackColor = False
        '
        'ContextMenu_ftp
        '
        Me.ContextMenu_ftp.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ContextMenu_ftp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.RenameToolStripMenuItem})
        Me.ContextMenu_ftp.Name = "ContextMenu_ftp"
        Me.ContextMenu_ftp.Size = New System.Drawing.Size(118, 70)
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'RenameToolStripMenuItem
        '
        Me.RenameToolStripMenuItem.Name = "RenameToolStripMenuItem"
        Me.RenameToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.RenameToolStripMenuItem.Text = "Rename"
        '
        'dlImprimir2
        '
        Me.dlImprimir2.UseEXDialog = True
        '
        'SWTaskpaneHost_ZalvaRa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.Controls.Add(Me.TabControl)
        Me.Name = "SWTaskpaneHost_ZalvaRa"
        Me.Size = New System.Drawing.Size(499, 900)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_utilidades.ResumeLayout(False)
        Me.Panel_Utilidades.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox_POWER.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox_html.ResumeLayout(False)
        Me.GroupBox_html.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox_Peso.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox_HRS.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.TabPage_home.ResumeLayout(False)
        Me.TabPage_home.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.imagen_update, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage_Cod_QR.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox32.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_PROPERTY.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Soldafen.ResumeLayout(False)
        Me.Panel_soldafen.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_IXDAZA.ResumeLayout(False)
        Me.Panel_ixdaza.ResumeLayout(False)
        Me.Panel_ixdaza.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Pruebas.ResumeLayout(False)
        Me.Tab_Pruebas.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.ContextMenu_ftp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
