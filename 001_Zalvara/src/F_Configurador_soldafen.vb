' Declares the designer-managed controls and the form-level state of a Windows Forms configurator
' window whose imports bring in SolidWorks interop, the SolidWorks document manager, SQL Server
' data access and QR code encoding. The controls are WithEvents fields, so handlers in the class
' can bind to their events with Handles clauses. None of the state fields has an initializer, so
' each starts at its type's default until code in the class assigns it.
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swdocumentmgr
Imports SolidWorksTools
Imports SolidWorksTools.File
Imports System.Data.SqlClient
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Configurador_soldafen
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents T_COMENTARIOS As System.Windows.Forms.RichTextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents B_conf As System.Windows.Forms.Button
    Friend WithEvents B_buscar As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents B_GENERAR As System.Windows.Forms.Button
    Friend WithEvents B_export_dxf_kv As System.Windows.Forms.Button
    Friend WithEvents B_Imprimir_Planos_kv As System.Windows.Forms.Button
    Friend WithEvents B_GP_kv As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents OB_Buscar_en_modelos As System.Windows.Forms.RadioButton
    Friend WithEvents OB_Buscar_en_ofertas As System.Windows.Forms.RadioButton
    Friend WithEvents C_REFERENCIA As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents B_ABRIR_ARCHIVO_kv As System.Windows.Forms.Button
    Friend WithEvents B_ISO_SAVE As System.Windows.Forms.Button
    Friend WithEvents C_PROVEEDOR As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents B_recovery As System.Windows.Forms.Button
    ''' <summary>
    ''' A single ToolTip component can supply tip text for any number of controls on the form.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so copying it into the MANETA string or the CANTIDAD
    ''' integer needs a conversion.
    ''' </summary>
    Friend WithEvents N_MANETA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents N_CANTIDAD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btnSaveToExcel As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' DateTimePicker.Value is a DateTime, which matches the Date fields FECHA_PEDIDO and
    ''' FECHA_ENTREGA without conversion.
    ''' </summary>
    Friend WithEvents F_PEDIDO As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents F_ENTREGA As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents R_ESTANDARD_SI As System.Windows.Forms.RadioButton
    Friend WithEvents R_ESTANDARD_NO As System.Windows.Forms.RadioButton

#Region "Variables globales"
    Private sSel As String
    Private bEdit As Boolean
    ''' <summary>
    ''' Dim at class level declares a Private field. Because the field name equals its type name,
    ''' SqlDataAdapter in an expression means this field, while in an As clause it still means the
    ''' type.
    ''' </summary>
    Dim SqlDataAdapter As SqlDataAdapter

    Private nombre_columna As String
    Private valor_a_buscar As String
    Private valor_a_buscar2 As String
    Private valor_a_buscar3 As String
    Private valor_a_buscar4 As String
    Private valor_a_buscar5 As String
    Private valor_a_buscar6 As String
    Private columna_a_buscar As String
    Private columna_a_buscar2 As String
    Private columna_a_buscar3 As String
    Private columna_a_buscar4 As String
    Private columna_a_buscar5 As String
    Private columna_a_buscar6 As String

    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until assigned, and indexing it before then
    ''' throws NullReferenceException.
    ''' </summary>
    Private value() As String
    Private dt As System.Data.DataTable
    Private dt_FAMILIA As System.Data.DataTable
    Private dt_TIPO As System.Data.DataTable
    Private dt_idioma As System.Data.DataTable
    Private da As SqlDataAdapter
    Private fila As Integer
    Private DT_GLOBAL As DataTable
    Private tipo As String
    Private id_tipo As Integer
    Private familia As String
    Private id_familia As Integer
    Private espesor As String
    Private id_espesor As String
    Private V_espesor As Double
    Private variante As String
    Private id_variante As Integer
    Private id_mano As Integer
    Private acabado As String
    Private id_acabado As Integer
    Private modelo As String
    Private id_modelo As Integer
    Private codigo As String
    Private ANCHO As String
    Private ALTO As String
    Private MANETA As String
    Private CANTIDAD As Integer
    Private PESO As Double
    ''' <summary>
    ''' Until assigned, a Date field holds midnight on 1 January of year 1, not the current date.
    ''' </summary>
    Private FECHA_PEDIDO As Date
    Private FECHA_ENTREGA As Date
    Private resolvedValOut As String
    Private valOut As String
    Private fila_seleccionada As Integer
    Dim swModelDoc As ModelDoc2
    Dim swModelDocExt As ModelDocExtension
    Dim swPackAndGo As PackAndGo
    Dim openFile As String
    Dim myFileName As String
    ''' <summary>
    ''' These fields are typed As Object, so reading their elements requires late binding or a cast
    ''' to an array type.
    ''' </summary>
    Dim pgFileNames As Object
    Dim pgFileStatus As Object
    Dim pgSetFileNames() As String
    Dim pgGetFileNames As Object
    Dim pgDocumentStatus As Object
    Dim status As Boolean
    Dim warnings As Integer
    Dim errors As Integer
    ''' <summary>
    ''' As fields rather than locals, i and j keep their values between calls and are shared by
    ''' every method of the class that uses them.
    ''' </summary>
    Dim i As Integer
    Dim j As Integer
    Dim namesCount As Integer
    Dim myPath As String
    Dim statuses As Object
    Dim comp_name() As String
    Dim delOtherFiles() As String
    Private PEDIDO As String
    Private REFERENCIA As String
    Private CLIENTE As String
    Private PROVEEDOR As String
    Private id_CLIENTE As Integer
    Private id_PROVEEDOR As Integer
    ''' <summary>
    ''' Defaults to False until a method of the class sets it.
    ''' </summary>
    Dim exists As Boolean
    Private RUTA_PEDIDO As String
    Private RUTA_REFERENCIA As String
    Private RUTA_CAD As String
    Private CONF_MODELO As String
    Dim vPropNames As Object
#End Region
End Class
