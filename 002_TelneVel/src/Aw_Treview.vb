' Declares the state of a designer-generated Windows Forms window that pairs a TreeView, a
' DataGridView and a MyListView with references into a running SolidWorks session. The SolidWorks
' application, model documents, configuration manager, configuration and root component are class
' fields, as are the Document Manager document and its preview picture, so every method of the
' class works on the same references. Reference and string fields start as Nothing, numbers at 0
' and Booleans at False, until some code assigns them. Nothing here sets an order of calls.
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swcommands
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Drawing
Imports System
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Runtime.InteropServices
Imports SolidWorks.Interop.swdocumentmgr ': Inicializar Server Document Manager Namespace
Imports ThoughtWorks.QRCode.Codec

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Aw_Treview
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses. Each field
    ''' stays Nothing until a control is assigned to it, and assigning a new control moves those
    ''' bindings to it.
    ''' </summary>
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ImagenesPeque As System.Windows.Forms.ImageList
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents gbxSearchByText As System.Windows.Forms.GroupBox
    Friend WithEvents btnNodeTextSearch As System.Windows.Forms.Button
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnNodeTagSearch As System.Windows.Forms.Button
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents gbxNodeSearch As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindNode As System.Windows.Forms.Button
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents gbxNodeInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtTag As System.Windows.Forms.TextBox
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents txtParentName As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Check_seleccionar_bytext As System.Windows.Forms.CheckBox
    Friend WithEvents cbListViewCombo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' This field's type is Control_ListView_heredado.MyListView rather than the stock ListView.
    ''' WithEvents still works on it because the type raises events.
    ''' </summary>
    Friend WithEvents ListView1 As Control_ListView_heredado.MyListView
    Friend WithEvents Check_seleccionar_byID As System.Windows.Forms.CheckBox
    Friend WithEvents B_clean_byName As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents C_configuraciones As System.Windows.Forms.ComboBox
    Friend WithEvents B_Reload_Modelo As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents B_CONF As System.Windows.Forms.Button
    Friend WithEvents Check_componentes_con_plano As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents T_PG_MODELO As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents C_PG_MODELO As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents T_VALORES_ESPECIALES As System.Windows.Forms.TextBox
    Friend WithEvents C_PP_MODELO As System.Windows.Forms.ComboBox
    Friend WithEvents T_PP_MODELO As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents C_VALORES_ESPECIALES As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents B_EXPAND_ALL As System.Windows.Forms.Button
    Friend WithEvents B_COLLAPSE_ALL As System.Windows.Forms.Button
    Friend WithEvents B_llenar_treeview As System.Windows.Forms.Button
    Friend WithEvents B_cargar_planos As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents c_acotacion As System.Windows.Forms.CheckBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents b_seleccionar_ruta As System.Windows.Forms.RadioButton
    Friend WithEvents T_nueva_ruta As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents N_MARGEN As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents b_personalizado As System.Windows.Forms.RadioButton
    Friend WithEvents B_SUP_IZQ As System.Windows.Forms.RadioButton
    Friend WithEvents B_INF_DCHA As System.Windows.Forms.RadioButton
    Friend WithEvents B_INF_IZQ As System.Windows.Forms.RadioButton
    Friend WithEvents B_SUP_DCHA As System.Windows.Forms.RadioButton
    Friend WithEvents R_guardado_plano_nombre_doc_hoja As System.Windows.Forms.RadioButton
    Friend WithEvents R_guardado_plano_nombre_doc As System.Windows.Forms.RadioButton
    Friend WithEvents R_personalizado As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_personalizado As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents B_AÑADIR_caracter_personalizado As System.Windows.Forms.Button
    Friend WithEvents T_caracter_personalizado As System.Windows.Forms.TextBox
    Friend WithEvents B_AÑADIR_PG_MODELO As System.Windows.Forms.Button
    Friend WithEvents B_borrar_txt_guardado As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtTextoQR2 As System.Windows.Forms.TextBox
    Friend WithEvents C_VALORES_ESPECIALES2 As System.Windows.Forms.ComboBox
    Friend WithEvents T_PG_MODELO2 As System.Windows.Forms.TextBox
    Friend WithEvents T_VALORES_ESPECIALES2 As System.Windows.Forms.TextBox
    Friend WithEvents B_AÑADIR_VALOR_ESPECIAL As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents C_PG_MODELO2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Public, so a caller can hand over the running SolidWorks application. Until then it is
    ''' Nothing, and any SolidWorks call made through it throws.
    ''' </summary>
    Public swapp As SldWorks

    ''' <summary>
    ''' A DataSet holds zero or more DataTables. The field is Nothing until assigned, so reading its
    ''' Tables first throws a NullReferenceException.
    ''' </summary>
    Private dataSetArbol As DataSet

    Private swModel As SolidWorks.Interop.sldworks.ModelDoc2
    Private swConfMgr As SolidWorks.Interop.sldworks.ConfigurationManager


    Private swConf As SolidWorks.Interop.sldworks.Configuration
    ''' <summary>
    ''' Component2 is the SolidWorks type for an assembly component, and a configuration's root
    ''' component is also a Component2.
    ''' </summary>
    Private swRootComp As SolidWorks.Interop.sldworks.Component2

    ''' <summary>
    ''' This Integer starts at 0, so a stored 0 cannot be told apart from a value that was never
    ''' set. The same holds for the other Integer fields below.
    ''' </summary>
    Private INDENTIFICADOR_PADRE As Integer

    Private id_nodo As Integer
    ''' <summary>
    ''' A second ModelDoc2 reference, kept apart from swModel. Assigning one of them never changes
    ''' the other.
    ''' </summary>
    Private SWMODEL_INICIAL As ModelDoc2

    Private nodo_padre_con_dibujo As Integer

    Private nodo_padre As Integer

    ''' <summary>
    ''' A bare Dim at class level is Private, just as the explicit Private fields are.
    ''' </summary>
    Dim lvItem As ListViewItem
    ''' <summary>
    ''' Los Dim de abajo se necesita definirlos como globales?, no son necesarios para otra cosa que para calcular el valor maximo de filas del datagridview
    ''' </summary>
    ''' 
    Private ht As ListViewHitTestInfo
    Private subItem As ListViewItem.ListViewSubItem
    ''' <summary>
    ''' All four names on this line are Object, so member access through them is late-bound and is
    ''' only checked at run time.
    ''' </summary>
    Private item, x, y, selectedSubItem As Object
    ''' <summary>
    ''' Point is a structure, so this field starts at (0, 0) rather than Nothing.
    ''' </summary>
    Private LVUsersLastHit As Point
    'este es para ver si cambio el tamaño del dwg


    Private ruta_archivo_principal As String


    ''' <summary>
    ''' Both arrays are Nothing until a ReDim or an assignment gives them elements. UBound or a For
    ''' Each on them before that throws.
    ''' </summary>
    Dim vector_impresion() As String
    Dim vector_hojas_impresion() As String

    ''' <summary>
    ''' VB's = and Len treat a Nothing string like "", but calling a String method on it throws.
    ''' </summary>
    Dim name_HOJA_para_imprimir As String

    Private tipo_documento_referenciado_en_el_plano As String


    ''' <summary>
    ''' These Integers start at 0. They have the type that SolidWorks methods use for ByRef error
    ''' and warning codes.
    ''' </summary>
    Dim errors As Integer
    Dim warnings As Integer
    ''' <summary>
    ''' ExportPdfData is the SolidWorks object that can be passed as the export-data argument of
    ''' ModelDocExtension.SaveAs when writing a PDF.
    ''' </summary>
    Dim swExportPDFData As ExportPdfData

    Dim swModExt As ModelDocExtension

    Dim Configuracion_nodo_seleccionado As String

    Dim BRET As Boolean

    Dim MAXIMO_PROGRESS_BAR As Integer
    ''' <summary>
    ''' With no As clause, incremento and filas are Object. Arithmetic on them is late-bound, and
    ''' the result type depends on what was last stored.
    ''' </summary>
    Dim incremento
    Dim filas
    Dim diferencia_progress_bar As Integer
    '''''   QR
    Public image As System.Drawing.Image
    ''' <summary>
    ''' Both images are System.Drawing.Image, which holds GDI+ resources until it is disposed.
    ''' </summary>
    Public IMAGE2 As System.Drawing.Image

    Public sDocFileName As String                           ' Document full path
    ''' <summary>
    ''' SwDMDocument10 comes from the Document Manager library, which reads SolidWorks files without
    ''' the SolidWorks application.
    ''' </summary>
    Public swDoc10 As SwDMDocument10                 ' Document 
    Public pPreview As stdole.IPictureDisp          ' Thumbnil
    Public sExtractDir As String                            ' Current working directory, here extracted 'design data'


    Dim nombre_qr As String

    ''' esto es para sobreescribir nombre de plano o pdf o dwg
    Dim datos_propiedades() As String

    ''' <summary>
    ''' Typed as Object, so this field can hold an array or any other value. The count beside it is
    ''' kept separately and is not tied to it.
    ''' </summary>
    Dim vector_nuevo_nombre
    Dim num_valores_nuevo_nombre As Integer


    ''' <summary>
    ''' A single String for a property value. Like the others it is Nothing until assigned.
    ''' </summary>
    Dim VALOR_PROPIEDAD_PARA_NOMBRE As String

End Class
