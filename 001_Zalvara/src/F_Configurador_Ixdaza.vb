' Declares the controls and class-level state of a Windows Forms configurator whose fields use SQL
' Server data-access types, DataTables and SolidWorks interop objects. Combo boxes, a grid, text
' boxes, radio buttons and numeric inputs take the user's choices; the plain fields hold query
' columns and values, order and customer data, file paths and SolidWorks document handles. Because
' the class is Partial, every declaration of it shares this one set of fields. Controls are Friend
' WithEvents, so handlers can attach through Handles clauses. No field here has an initializer, so
' objects and strings start as Nothing, numbers as 0 and Booleans as False.
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swdocumentmgr
Imports Microsoft.Win32
Imports System.Drawing.Printing 'libreria impresion directa
Imports System.Data.SqlClient 'libreria de sql client sql server
Imports EML = ThoughtWorks.QRCode

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class F_Configurador_Ixdaza
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Lista_Tablas As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents bcancel As System.Windows.Forms.Button
    Friend WithEvents BoK As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' When both radio buttons sit in the same container, checking one clears the other, so reading
    ''' Checked on either one gives the choice.
    ''' </summary>
    Friend WithEvents R_frecuencia_50 As System.Windows.Forms.RadioButton
    Friend WithEvents R_frecuencia_60 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal held between Minimum and Maximum, so storing it in the
    ''' String fields below needs an explicit conversion.
    ''' </summary>
    Friend WithEvents N_TEMPERATURA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text is always a String, so filling the Double PESO means parsing it, which can fail on
    ''' empty input or on a decimal separator that does not match the current culture.
    ''' </summary>
    Friend WithEvents T_PESO As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents T_MOTOR As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents C_TAMBOR As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents C_POSIBLES_MOTORES As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents R_motor_horizontal As System.Windows.Forms.RadioButton
    Friend WithEvents R_motor_vertical As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C_FAMILIA As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents T_CODIGO As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents N_ESPESOR_PANEL As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents N_INCUSTRADA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents N_ANCHO_LUZ_INCRUSTADA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents N_ALTO_LUZ_INCRUSTADA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents N_GAP_DINTEL_GUIA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents N_ALTURA_DINTEL As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents N_MUELLES As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents N_LADO_MOTOR As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents N_ESPACIO_HUECO_PANEL As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents N_TIPO_INCRUSTADA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label35 As System.Windows.Forms.Label

    Dim sSel As String
    Dim bEdit As Boolean
    ''' <summary>
    ''' Declared WithEvents so the BindingSource's own events, such as position changes, can be
    ''' handled with Handles clauses.
    ''' </summary>
    ' bs is built once, as the fuller New BindingSource in F_Configurador_Ixdaza.Campos.vb.
    'Private WithEvents bs As BindingSource 'variable para relacionar información con la datagrid

    Dim SqlDataAdapter As System.Data.SqlClient.SqlDataAdapter

    Dim SWFILENAME As String
    Dim nombre_tabla As String
    Dim columna_a_devolver As String 'parametro qeu me interesa
    Dim nombre_columna As String 'nombre columna donde se va a buscar el parametro
    Dim valor_a_buscar As String 'parametro de busqueda
    Dim valor_a_buscar2 As String 'parametro de busqueda
    Dim valor_a_buscar3 As String 'parametro de busqueda
    Dim valor_a_buscar4 As String 'parametro de busqueda
    Dim valor_a_buscar5 As String 'parametro de busqueda
    Dim valor_a_buscar6 As String 'parametro de busqueda

    Dim columna_a_buscar As String
    Dim columna_a_buscar2 As String
    Dim columna_a_buscar3 As String
    Dim columna_a_buscar4 As String
    Dim columna_a_buscar5 As String
    Dim columna_a_buscar6 As String

    ''' <summary>
    ''' The array is Nothing until it is assigned or ReDim'd, and indexing it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim value() As String 'aqui guardo los resultados que busco en la base de datos, parametros que encuentro
    Dim dt As DataTable
    Dim dt_FAMILIA As DataTable
    Dim dt_TIPO As DataTable
    Dim dt_idioma As DataTable

    ''' <summary>
    ''' The field named SqlDataAdapter hides the type name inside this class, so the type has to be
    ''' written fully qualified here.
    ''' </summary>
    Dim da As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Defaults to 0, which is also a valid row index, so 0 cannot mean that no row has been
    ''' chosen.
    ''' </summary>
    Dim fila As Integer
    Dim DT_GLOBAL As DataTable

    'Variables globales
    Dim temperatura As String
    Dim TIPO_temperatura As String
    Dim id_temperatura As Integer
    Dim bastidor As String
    Dim id_bastidor As Integer
    Dim espesor As String
    ''' <summary>
    ''' Unlike the other id_ fields this one is a String, so comparing it or combining it with the
    ''' Integer ids needs a conversion.
    ''' </summary>
    Dim id_espesor As String
    Dim V_espesor As Double
    Dim marco As String
    Dim id_marco As Integer
    Dim acabado As String
    Dim id_acabado As Integer
    Dim modelo As String
    Dim id_modelo As Integer
    Dim codigo_OFERTA As String
    Dim codigo As String
    Dim ANCHO As String
    Dim ALTO As String
    Dim CANTIDAD As Integer
    Dim PESO As Double
    ''' <summary>
    ''' An unassigned Date holds Date.MinValue rather than Nothing, so a check for a missing date
    ''' must compare against that value.
    ''' </summary>
    Dim FECHA_PEDIDO As Date
    Dim FECHA_ENTREGA As Date

    Dim resolvedValOut As String
    Dim valOut As String

    Dim fila_seleccionada As Integer

    ''' <summary>
    ''' In the SolidWorks API a ModelDocExtension comes from a ModelDoc2's Extension property and a
    ''' PackAndGo comes from that extension, so these must be filled in that order.
    ''' </summary>
    Dim swModelDoc As ModelDoc2
    Dim swModelDocExt As ModelDocExtension
    Dim swPackAndGo As PackAndGo

    Dim openFile As String
    Dim myFileName As String
    ''' <summary>
    ''' Declared As Object, so any array stored here is late-bound and must be cast before it is
    ''' used as a typed array.
    ''' </summary>
    Dim pgFileNames As Object
    Dim pgFileStatus As Object
    Dim pgSetFileNames() As String
    Dim pgGetFileNames As Object
    Dim pgDocumentStatus As Object

    ''' <summary>
    ''' These status, warning and error values are shared fields, so each call that sets them
    ''' overwrites the previous result; read them before the next such call.
    ''' </summary>
    Dim status As Boolean
    Dim warnings As Integer
    Dim errors As Integer
    Dim i As Integer
    Dim j As Integer
    Dim namesCount As Integer
    Dim myPath As String
    Dim statuses As Object
    Dim comp_name() As String
    Dim delOtherFiles() As String

    Dim PEDIDO As String
    Dim REFERENCIA As String
    Dim CLIENTE As String
    Dim PROVEEDOR As String
    Dim id_CLIENTE As Integer
    Dim id_PROVEEDOR As Integer
    ''' <summary>
    ''' Starts as False until a check assigns it.
    ''' </summary>
    Dim exists As Boolean

    Dim RUTA_PEDIDO As String
    Dim RUTA_REFERENCIA As String
    Dim RUTA_CAD As String
    Dim CONF_MODELO As String


    Dim vPropNames As Object
    Dim Ruta_archivos As String
    Dim name_modelo_base As String
    Dim NOMBRE_ENSAMBLAJE_GENERAR As String
    Dim ruta_ENSAMBLAJE_GENERAR As String
    Dim RUTA_MODELO_GENERAR As String
    Dim RUTA_MODELO_ABRIR As String
    Dim CARPETA_MODELO_GENERAR As String
    Dim FULL_CARPETA_MODELO_GENERAR As String
    Dim RUTA_MODELO_A_GUARDAR As String
    Dim FULL_CARPETA_MODELO_A_GUARDAR As String
    ''' <summary>
    ''' Held as Strings even though their names match the numeric N_ controls, so the
    ''' numeric-to-text conversion sets their format.
    ''' </summary>
    Dim ALTURA_DINTEL As String
    Dim GAP_DINTEL_GUIA As String
    Dim ESPESOR_PANEL As String
    Dim ALTO_LUZ_INCRUSTADA As String
    Dim ANCHO_LUZ_INCRUSTADA As String
    Dim INCUSTRADA As String
    Dim TIPO_INCRUSTADA As String
    Dim ESPACIO_HUECO_PANEL As String
    Dim LADO_MOTOR As String
    Dim MUELLES As String

End Class
