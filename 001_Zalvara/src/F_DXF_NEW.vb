' Prepares a DXF export form for the active SolidWorks document. It rejects an empty session, a
' drawing, or a part that SABER_SI_ES_CHAPA does not accept, and resolves and rebuilds assemblies.
' It then derives the output folder from the model's folder and its drawing's name, loads two
' saved check-box options, and builds the tree table through CrearDataSet and then PIEZA or
' ensamblaje. Finally it binds the grid to that table. Each step runs in its own Try block whose
' Catch does nothing, so a failing step lets the later ones still run.
Imports System.Data
Imports System.Data.Common
Imports System.Data.OleDb
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished


Partial Public Class F_DXF_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the table named TablaArbol, which the grid is bound to at the end of Load.
    ''' </summary>
    Private dataSetArbol As DataSet
    Private Width
    Private Thickness As Double
    Private y
    Private tipo_de_documento As String
    Private drawingname As String
    ''' <summary>
    ''' Mirrors check_bit2, which is loaded from the saved Check_export_archivo_unico setting.
    ''' </summary>
    Private ExportToSingleFile As Boolean
    ''' <summary>
    ''' Set to 13 when check_bit1 is checked and to 0 otherwise.
    ''' </summary>
    Private SheetMetalOptions As Integer

    Public Configuration As SolidWorks.Interop.sldworks.Configuration

    Private swModel As ModelDoc2
    Private swAssy As AssemblyDoc
    Private swConf As SolidWorks.Interop.sldworks.Configuration
    Dim FULLNAME_PLANO As String
    Public nRetVal As Long
    ''' <summary>
    ''' The progress span still left is this value minus the bar's current Value, shared out over
    ''' the tree rows.
    ''' </summary>
    Dim MAXIMO_PROGRESS_BAR As Integer
    Dim incremento As Object
    Dim filas
    Dim diferencia_progress_bar As Integer
    Private IsSheetMetal As String
    Private Material As String
    Private Dimensions As String

    Private Sub new_dxf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' With no open document ActiveDoc gives Nothing, so GetPathName throws into the empty
            ' Catch and swModel stays Nothing for the check below.
            swModel = swApp.ActiveDoc
            swmodel_inicial = swModel
            Debug.Print(swmodel_inicial.GetPathName)
            Debug.Print(swModel.GetPathName)

            swConf = swModel.GetActiveConfiguration
        Catch ex As Exception
        End Try

        Try
            ' An empty session or a drawing leaves Load early, before any options, paths or grid
            ' are set up.
            If swModel Is Nothing Then
                respuesta = swapp2.SendMsgToUser2("No existe documento activo.", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                Exit Sub
            ElseIf swModel.GetType = swDocumentTypes_e.swDocDRAWING Then
                respuesta = swapp2.SendMsgToUser2("Esta función solo es aplicable a  piezas y ensamblajes.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        Try
            If swModel.GetType = swDocumentTypes_e.swDocASSEMBLY Then
                swAssy = swModel
                ' Lightweight components are resolved and the assembly is rebuilt before the tree
                ' is built from it.
                nRetVal = swAssy.ResolveAllLightWeightComponents(False)
                swAssy.ForceRebuild2(True)
            End If
        Catch ex As Exception
        End Try

        Try
            If swModel.GetType = swDocumentTypes_e.swDocPART Then
                ' A part that fails the sheet-metal test stops loading; the user's answer kept in
                ' respuesta is not read.
                If Not SABER_SI_ES_CHAPA(swModel) Then
                    respuesta = swApp.SendMsgToUser2("Esta aplicación sólo es aplicable a Piezas de chapa", swMessageBoxIcon_e.swMbQuestion, swMessageBoxBtn_e.swMbOkCancel)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
        'Comporbar que la Pieza tenga un drawing
        Try
            ' If this throws, FULLNAME_PLANO keeps its earlier value, and when that is Nothing
            ' drawingname is Nothing too, leaving the path below ending in \DXF\.
            FULLNAME_PLANO = OBTENER_DRAWING_NAME(swModel, swConf)


        Catch ex As Exception

        End Try


        'dar un valor al nombre del plano

        drawingname = System.IO.Path.GetFileNameWithoutExtension(FULLNAME_PLANO)

        fullname = swModel.GetPathName
        ' An unsaved document has an empty path, so filelocation and the name fields keep whatever
        ' values they held before.
        If fullname <> "" Then
            filelocation = System.IO.Path.GetDirectoryName(fullname)
            Debug.Print("Carpeta Documento: " & filelocation)
            filenamewithext = System.IO.Path.GetFileName(fullname)
            Debug.Print("filenamewithext: ;" & filenamewithext)
            Filename = System.IO.Path.GetFileNameWithoutExtension(fullname)
            Debug.Print("Filename: ;" & Filename)

            Extension = System.IO.Path.GetExtension(fullname)
            Debug.Print("Extension: ;" & Extension)

        End If

        ' For example, a model in D:\Proj whose drawing is Base.SLDDRW gives D:\Proj\DXF\Base.
        T_nueva_ruta.Text = filelocation & "\DXF\" & drawingname

        Try
            ' The two check boxes take their saved values; Save then writes the settings back with
            ' nothing changed.
            Dim myNewSettings As My.MySettings = My.Settings
            check_bit2.Checked = myNewSettings.Check_export_archivo_unico
            check_bit1.Checked = myNewSettings.check_options

            myNewSettings.Save()

            myNewSettings = Nothing

        Catch ex As Exception

        End Try

        If check_bit1.Checked = True Then
            SheetMetalOptions = 13
        Else
            SheetMetalOptions = 0
        End If

        If check_bit2.Checked = True Then
            ExportToSingleFile = True
        Else
            ExportToSingleFile = False
        End If

        Try
            'Borrar el contenido del listview
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            dataSetArbol.Clear()

        Catch ex As Exception

        End Try

        Try

            ' These columns are only temporary, because all columns are cleared before the table
            ' is bound, so the bound table's own columns are the ones shown.
            DataGridView1.Columns.Add("Id", "Id")
            DataGridView1.Columns.Add("NombreNodo", "NombreNodo")
            DataGridView1.Columns.Add("IdentificadorNodo", "IdentificadorNodo")
            DataGridView1.Columns.Add("IdentificadorPadre", "IdentificadorPadre")
            DataGridView1.Columns.Add("FileName", "FileName")
            DataGridView1.Columns.Add("SWconfigName", "SWconfigName")
            DataGridView1.Columns.Add("NºDrawing", "NºDrawing")
            DataGridView1.Columns.Add("DocType", "DocType")
            DataGridView1.Columns.Add("FullName", "FullName")
            DataGridView1.Columns.Add("IsSheetMetal", "IsSheetMetal")
            DataGridView1.Columns.Add("Thickness", "Thickness")
            DataGridView1.Columns.Add("Material", "Material")
            DataGridView1.Columns.Add("Volumen", "Volumen")
            DataGridView1.Columns.Add("Dimensions", "Dimensions")
            DataGridView1.Columns.Add("Weight", "Weight")


            DataGridView1.Columns.Add("Qty.", "Qty.")
            DataGridView1.Columns("Qty.").Width = 35

            DataGridView1.Columns.Add("Cantidad_en_el_Padre", "Cantidad_en_el_Padre")
            DataGridView1.Columns.Add("Código_Padre", "Código_Padre")
            DataGridView1.Columns.Add("Configuracion_Padre", "Configuracion_Padre")

            DataGridView1.Columns.Add("DrawingFullName", "DrawingFullName")
            DataGridView1.Columns("DrawingFullName").Width = 75

        Catch ex As Exception

        End Try

        Try
            CrearDataSet()
        Catch ex As Exception

        End Try


        ' Only parts and assemblies get this far; any other type fills no rows.
        Dim tipo_model As Integer = swModel.GetType
        Select Case tipo_model
            Case swDocumentTypes_e.swDocPART
                tipo_de_documento = "pieza"
                Me.Label1.Text = "Listado Configuraciones:"
                PIEZA()
            Case swDocumentTypes_e.swDocASSEMBLY
                tipo_de_documento = "ensamblaje"
                Me.Label1.Text = "Listado Piezas:"
                ensamblaje()
        End Select

        Dim dt As DataTable = dataSetArbol.Tables("TablaArbol")
        Dim fila As Integer = 0
        Try
            filas = dt.Rows.Count
            diferencia_progress_bar = MAXIMO_PROGRESS_BAR - ProgressBar.Value

            ' For example, a maximum of 100, a current Value of 40 and 7 rows give 60 / 7 =
            ' 8.571..., which rounds to an increment of 8.6.
            incremento = diferencia_progress_bar / filas
            incremento = Math.Round(incremento, 1)

            'Calucla el incremento de la barra de progreso

        Catch ex As Exception

        End Try

        Try
            DataGridView1.Columns.Clear()
        Catch ex As Exception

        End Try

        Try
            ' Binding creates one column for each field of TablaArbol, and those are the names the
            ' next block hides.
            DataGridView1.DataSource = dataSetArbol.Tables("TablaArbol")
        Catch ex As Exception

        End Try


        Try
            ' Hides the tree keys, the parent data and the document type; a missing column name
            ' throws and skips every Visible setting after it.
            DataGridView1.Columns("ID").Visible = False
            DataGridView1.Columns("NombreNodo").Visible = False
            DataGridView1.Columns("IdentificadorNodo").Visible = False
            DataGridView1.Columns("IdentificadorPadre").Visible = False
            DataGridView1.Columns("Cantidad_en_el_Padre").Visible = False
            DataGridView1.Columns("Código_Padre").Visible = False
            DataGridView1.Columns("Configuracion_Padre").Visible = False
            DataGridView1.Columns("DocType").Visible = False

        Catch ex As Exception

        End Try

    End Sub

End Class
