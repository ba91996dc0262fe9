Partial Class F_DXF_NEW
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents B_SALIR As System.Windows.Forms.Button
    Friend WithEvents B_INICIAR As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents B_NINGUNA As System.Windows.Forms.Button
    Friend WithEvents B_todas As System.Windows.Forms.Button
    Public WithEvents check_bit1 As System.Windows.Forms.CheckBox
    Public WithEvents check_bit6 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents Check_generar_imagen As System.Windows.Forms.CheckBox
    Public WithEvents Check_generar_listado_excel As System.Windows.Forms.CheckBox
    Public WithEvents check_bit7 As System.Windows.Forms.CheckBox
    Public WithEvents check_bit2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents B_DWG As System.Windows.Forms.RadioButton
    Friend WithEvents B_DXF As System.Windows.Forms.RadioButton
    Public WithEvents check_bit4 As System.Windows.Forms.CheckBox
    Public WithEvents check_bit3 As System.Windows.Forms.CheckBox
    Friend WithEvents b_seleccionar_ruta As System.Windows.Forms.RadioButton
    Friend WithEvents T_nueva_ruta As System.Windows.Forms.TextBox
    Friend WithEvents b_misma_ubic_doc As System.Windows.Forms.RadioButton
    Public WithEvents check_bit5 As System.Windows.Forms.CheckBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MyListView As Control_ListView_heredado.MyListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Check_exportar_pdf_del_plano As System.Windows.Forms.CheckBox
    Public WithEvents Check_exportar_dxf_de_la_pieza As System.Windows.Forms.CheckBox
    Public WithEvents Check_exportar_dxf_del_plano As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents R_guardado_exportacion As System.Windows.Forms.RadioButton
    Friend WithEvents R_guardado_exportacion_num_pieza_mat As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents hiloSegundoPlano As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Check_generar_listado_xml As System.Windows.Forms.CheckBox
    Public WithEvents Check_3vistas As System.Windows.Forms.CheckBox
    Friend WithEvents Check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents B_NINGUNA_OP As System.Windows.Forms.Button
    Friend WithEvents B_todas_OP As System.Windows.Forms.Button
    Public WithEvents Check_EXPORTAR_STEP As System.Windows.Forms.CheckBox
    Friend WithEvents B_ABRIR_UBICACION As System.Windows.Forms.Button
    Private value As Boolean
    Friend WithEvents TextBoxLvItem As System.Windows.Forms.TextBox
End Class
