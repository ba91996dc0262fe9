' Holds the form's shared state: SQL Server connection settings joined into one connection string,
' datasets for families, types and languages, and option flags with their starting values. The
' constructor builds the designer controls, and Dispose releases them.
Imports System.Runtime.InteropServices
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorksTools
Imports SolidWorksTools.File
Imports Microsoft.Win32
Imports EPDM.Interop.epdm
Imports Velmeza
Imports System.Collections

Partial Public Class F_Configurador_soldafen
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private columns_name_table As New ArrayList ' columnas de las tablas
    Private Property bs As New System.Windows.Forms.BindingSource
    Dim SERVER_NAME As String = "sql.example"
    Dim user_id As String = "sa"
    Dim password As String = "<PASSWORD>"
    Dim bd_name As String = "SOLDAFEN"
    Dim myDS As New DataSet
    Dim myDS_FAMILIA As New System.Data.DataSet
    Dim myDS_TIPO As New System.Data.DataSet
    Dim myDS_idioma As New System.Data.DataSet
    ''' <summary>
    ''' Instance fields initialize in declaration order, so the server and login fields above are
    ''' already set here; changing them later does not update this string, and it opens the master
    ''' catalog rather than bd_name.
    ''' </summary>
    Dim cs As String = "data source =" & SERVER_NAME & "; initial catalog = master; user id = " & user_id & "; password =" & password
    Dim mano As String = "D"
    Dim ojo_buey As Boolean = False
    Dim cerradura As Boolean = False
    Dim tirador As Boolean = False
    Dim retenedor As Boolean = False
    Dim buscar_en_modelos As Boolean = True
    Dim buscar_parametros_en_modelos As Boolean = False
    Dim EXISTEN_ANCHOS As Boolean = False
    Dim EXISTEN_LONGITUDES As Boolean = False
    Dim EXISTEN_ACABADOS As Boolean = False
    Dim EXISTEN_MODELOS As Boolean = False
    Dim load_form As Boolean = True
    Dim ESTANDAR As String = "SI"

    ''' <summary>
    ''' InitializeComponent must run before any control on the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer added none, and it is released only
            ' during an explicit Dispose, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its handle even if disposing
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
