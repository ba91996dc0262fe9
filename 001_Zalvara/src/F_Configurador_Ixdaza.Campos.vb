' Declares the configurator form's shared state, such as connection settings, DataSets, search and
' option flags, sheet dimensions and cache and library paths, and creates and disposes the form.
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swpublished
Imports Zalvara.Constantes

Partial Friend Class F_Configurador_Ixdaza
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private columns_name_table As New ArrayList
    Private Property bs As New BindingSource
    Dim SERVER_NAME As String = "db.example"
    Dim user_id As String = "sa"
    Dim password As String = "<password>"
    Dim bd_name As String = "IXDAZA"
    Dim swSheetWidth As Double = 0
    Dim swSheetHeight As Double = 0
    Dim myDS As DataSet = New DataSet
    Dim myDS_FAMILIA As DataSet = New DataSet
    Dim myDS_TIPO As DataSet = New DataSet
    Dim myDS_idioma As DataSet = New DataSet
    ''' <summary>
    ''' Instance field initializers run in declaration order, so this string can use the server,
    ''' user and password fields only because they are declared above it.
    ''' </summary>
    Dim cs As String = "data source =" & SERVER_NAME & "; initial catalog = master; user id = " & user_id & "; password =" & password
    Dim frecuencia As String = 50
    Dim buscar_en_modelos As Boolean = True
    Dim buscar_parametros_en_modelos As Boolean = False
    Dim EXISTEN_ANCHOS As Boolean = False
    Dim EXISTEN_LONGITUDES As Boolean = False
    Dim EXISTEN_ACABADOS As Boolean = False
    Dim EXISTEN_MODELOS As Boolean = False
    Dim load_form As Boolean = True
    Dim ESTANDAR As String = "SI"
    Dim PULSADO_TEMPERATURA As Boolean = False
    Dim ORIENTACION_MOTOR As String = "Horizontal"
    Private ruta_biblioteca As String = "D:\Dropbox\WELDATEC\2017\01 PROYECTOS\P17-08 IXDAZA\"
    Private ruta_proyectos As String = "\PROYECTOS\"
    Private carpeta_cache As String = "Configurador_Ixdaza"
    ''' <summary>
    ''' GetTempPath ends with a separator, so a temp path of C:\Temp\ yields
    ''' C:\Temp\Configurador_Ixdaza.
    ''' </summary>
    Private tmpPath As String = System.IO.Path.GetTempPath() & carpeta_cache

    ''' <summary>
    ''' InitializeComponent runs first so the designer-built controls exist before other code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on explicit disposal, and the Finally block still
        ' disposes the base form if that throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
