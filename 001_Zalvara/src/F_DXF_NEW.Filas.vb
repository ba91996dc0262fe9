' Lists the sheet-metal configurations of the active SolidWorks part as rows of the "TablaArbol"
' table, and handles the form's select-all and select-none buttons. PIEZA activates each
' configuration that is not derived and walks its feature tree to decide whether it is sheet
' metal. For each one that is, it fills the shared IsSheetMetal, Thickness, Material, VOLUMEN and
' Dimensions values, finds the drawing code and calls InsertarDataRow, which reads those shared
' values into the new row. swModel must hold a part before PIEZA runs, and PIEZA shows the
' starting configuration again at the end.
#Region "Imports directives"
Imports System.Globalization 'nos informa de los ajustes regionales (estándar de fecha...)
Imports System.IO
Imports System.Reflection.MethodBase
Imports System.Data.OleDb

Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished
Imports System.Runtime.InteropServices

#End Region

Partial Public Class F_DXF_NEW
    Inherits System.Windows.Forms.Form

#Region "Variables"

    ''' <summary>
    ''' Name of the configuration that was active when PIEZA started, so it can be shown again after
    ''' the loop has switched through the others.
    ''' </summary>
    Dim configname_inicial As String
    ''' <summary>
    ''' Array from GetConfigurationNames, read by index from 0 to numConfigs - 1 in PIEZA.
    ''' </summary>
    Public ConfigNames As Object
    Public numConfigs As Integer
    ''' <summary>
    ''' Set from the configuration's BOM part-number source; some sources leave it unchanged.
    ''' </summary>
    Public partnumber As String

#End Region

#Region "Functions"
    ''' <summary>
    ''' Builds one tree-table row and always adds it at the end, because every step that can fail is
    ''' caught. A failure only leaves the later columns empty. The sheet-metal columns come from
    ''' shared values that the caller sets just before the call, not from parameters.
    ''' </summary>
    Private Sub InsertarDataRow(ByVal column1 As String,
                               ByVal column2 As Integer,
                               ByVal column3 As Integer,
                               ByVal column4 As String,
                               ByVal column5 As String,
                               ByVal column6 As String,
                               ByVal column7 As String,
                               ByVal SWMODEL_PADRE_SUPERIOR As ModelDoc2,
                               ByVal configuracion_padre As String,
                               ByVal CODIGO As String,
                               ByVal codigo_padre_superior As String,
                               ByVal nombre_plano As String,
                               ByVal swModelPieza As ModelDoc2)

        Dim checked As String = "False"

        Dim NewRow As DataRow 'row for the tree table

        NewRow = dataSetArbol.Tables("TablaArbol").NewRow() 'We create a new row for the tree table

        'We assign the value of each column
        NewRow("Id") = column3 & "-" & column2
        NewRow("Check") = True
        NewRow("IdentificadorNodo") = column2
        NewRow("IdentificadorPadre") = column3
        NewRow("SWconfigname") = column4
        NewRow("Doctype") = column5
        NewRow("Fullname") = column6
        NewRow("FileName") = Path.GetFileNameWithoutExtension(column6)
        ' The same quantity text goes into both quantity columns.
        NewRow("Qty.") = column7
        NewRow("Cantidad_en_el_Padre") = column7
        NewRow("configuracion_padre") = configuracion_padre
        ' These five values are whatever PIEZA assigned for the current configuration, or the
        ' reset values if it assigned nothing.
        NewRow("IsSheetMetal") = IsSheetMetal
        NewRow("Thickness") = Thickness
        NewRow("Material") = Material
        NewRow("Volumen") = VOLUMEN
        NewRow("Dimensions") = Dimensions

        Dim swPartDoc As PartDoc = swModelPieza
        Dim masaCalculada As Boolean = False

        Try

            Dim sMatName As String
            Dim sMatPath As String

            sMatName = swPartDoc.GetMaterialPropertyName2(column4, sMatPath)

            swMass = swModelPieza.Extension.CreateMassProperty()

            ' Make sure the units are in the system units.
            swMass.UseSystemUnits = True

            ' Get the mass
            Mass = Math.Round(swMass.Mass, 2)
            masaCalculada = True
            swMass = swModelPieza.Extension.CreateMassProperty()

            Volume = swMass.Volume

            ' Cases 1 and 4 leave unidades unchanged. When no error occurs, the second Select
            ' below overwrites whatever this one set.
            Select Case swModelPieza.Extension.GetUserPreferenceInteger(263, 0)
                Case 1
                Case 4
                Case 3
                    unidades = "LIBRAS"
                Case 2
                    unidades = "KILOS"
                Case 5
                    unidades = "GRAMOS"
            End Select

            Dim storedValue, value, defaultValue As Double
            ' Retrieve current value for the mass property units
            storedValue = swModelPieza.Extension.GetUserPreferenceInteger( _
                259, _
                defaultValue)

            ' The stored preference is compared as a Double. Any value other than 1 to 4 falls to
            ' KILOS, and only case 2 switches swMass away from system units.
            value = storedValue
            Select Case value
                Case 1
                    unidades = "KILOS"
                Case 2
                    unidades = "GRAMOS"
                    swMass.UseSystemUnits = False
                Case 3
                    unidades = "KILOS"
                Case 4
                    unidades = "LIBRAS"
                Case Else
                    unidades = "KILOS"
            End Select
            'en SOLIDWORKS podemos seleccionar localmente unidades en documento 
            'y unidades para nuevo documento
        Catch ex As Exception

        End Try

        Try

            ' Weight stays empty when the mass step above threw before setting the flag.
            If masaCalculada Then
                NewRow("Weight") = Mass
            End If
        Catch ex As Exception

        End Try


        Dim varPath2
        Try
            varPath2 = swmodel_inicial.GetPathName
        Catch ex As Exception
        End Try


        'obtener padre
        swAssy = SWMODEL_PADRE_SUPERIOR

        Dim sDocPath As String
        Dim swDocConfig As SolidWorks.Interop.sldworks.Configuration

        Try
            ' Pauses only when a debugger is attached and the file name matches this fixed name,
            ' compared case-insensitively through LCase.
            If Debugger.IsAttached AndAlso LCase(Path.GetFileNameWithoutExtension(column6)) = LCase("PLCPA201559") Then

                Debugger.Break()
            End If

            swConfig = swModelPieza.GetConfigurationByName(column4)

            Dim asmTitle As String
            Try
                asmTitle = nombre_plano
            Catch ex As Exception
                nombre_plano = "-"
                asmTitle = "-"

            End Try


            ' DrawingFullName is filled only when the drawing path exists on disk. Otherwise only
            ' the local copy of nombre_plano becomes "-", because it is passed ByVal.
            If File.Exists(nombre_plano) Then

                NewRow("DrawingFullName") = nombre_plano

            Else
                nombre_plano = "-"
            End If

            Try
                NewRow("NºDrawing") = CODIGO
            Catch ex As Exception

            End Try

            ' If SWMODEL_PADRE_SUPERIOR is Nothing this call throws. The outer Catch then skips
            ' Código_Padre and NombreNodo, but the row is still added.
            sDocPath = SWMODEL_PADRE_SUPERIOR.GetPathName
            swDocConfig = SWMODEL_PADRE_SUPERIOR.GetActiveConfiguration

            ' The starting model itself gets an empty parent code, so it is treated as a root.
            If (swmodel_inicial.GetPathName = swModelPieza.GetPathName) Then
                codigo_padre_superior = ""
            End If

            'obtener codigo padre

            Try
                NewRow("Código_Padre") = codigo_padre_superior
            Catch ex As Exception

            End Try

            ' Receives the path-plus-configuration text that PIEZA builds, such as
            ' "C:\p\A.SLDPRTDefault".
            NewRow("NombreNodo") = column1

            Dim swSelFullName As String
            Try
                swSelFullName = swModelPieza.GetPathName
            Catch ex As Exception

            End Try

            Try
                swConfig = swModelPieza.GetConfigurationByName(column4)
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try

        ' Reached even after any failure above, so partially filled rows are still added.
        dataSetArbol.Tables("TablaArbol").Rows.Add(NewRow) 'We add the row to the table

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


    End Sub

    ''' <summary>
    ''' Collects the document path parts, then processes the configurations one by one. Each pass is
    ''' wrapped in its own Try, so an error skips only that configuration.
    ''' </summary>
    Public Sub PIEZA() 'CON CONFIGRACIONES

        Dim swPartDoc As PartDoc
        Dim sMatPath As String

        Try
            'OBTENER LOS DATOS DEL DOCUMENTO
            fullname = swModel.GetPathName()

            ' An unsaved document returns an empty path. The path fields then keep their previous
            ' values.
            If fullname <> "" Then
                filelocation = Path.GetDirectoryName(fullname)
                Debug.Print("Carpeta Documento: " & filelocation)
                filenamewithext = Path.GetFileName(fullname)
                Debug.Print("filenamewithext: " & filenamewithext)
                Filename = Path.GetFileNameWithoutExtension(fullname)
                Debug.Print("Filename: " & Filename)
                Extension = Path.GetExtension(fullname)
                Debug.Print("Extension: " & Extension)
            End If

            ConfigNames = swModel.GetConfigurationNames
            numConfigs = swModel.GetConfigurationCount
            Configuration = swModel.GetActiveConfiguration
            configname_inicial = Configuration.Name

            Dim itemX As ListViewItem = Nothing

            Dim itemX2 As ListViewItem = Nothing

            For i = 0 To numConfigs - 1
              Try
                Try
                    ' Clears the values from the previous configuration so they cannot leak into
                    ' this configuration's row.
                    IsSheetMetal = "False"
                    Thickness = 0
                    Material = ""
                    VOLUMEN = 0
                    Dimensions = ""
                Catch ex As Exception

                End Try

                Debug.Print(Me.ConfigNames(i))
                Dim esHoja As Boolean = False
                thisConfig = swModel.GetConfigurationByName(Me.ConfigNames(i))
                configname = ConfigNames(i)

                ' Derived configurations are skipped entirely.
                If thisConfig.IsDerived Then
                Else

                    ' Activating the configuration makes the feature walk below reflect it.
                    swModel.ShowConfiguration2(ConfigNames(i))
                    bRet = thisConfig.Select(True)

                    swFeature = swModel.FirstFeature

                    'Resulta que en ensambles no existe el paso de configuraciones FirstFeature
                    ' error System.MissingMemberException era el error que surgía al hacerlo asi

                    Try
                        ' Stops at the first feature whose type is in either sheet-metal list, or
                        ' at the first "OneBend" sub-feature. The GoTo leaves both loops at once.
                        While Not swFeature Is Nothing

                            Debug.Print(swFeature.Name)

                            Debug.Print(swFeature.GetTypeName)

                            Select Case swFeature.GetTypeName
                                Case "SheetMetal", "FlattenBends", "LoftedBend", "ProcessBends", "SMBaseFlange", "SM3dBend", "SMMiteredFlange", "EdgeFlange", "FlatPattern"
                                    esHoja = True
                                    Exit While
                                Case "Hem", "Jog", "Rip", "CornerFeat"
                                    esHoja = True
                                    Exit While
                                Case Else
                            End Select

                            swSubFeat = swFeature.GetFirstSubFeature()
                            Do While Not swSubFeat Is Nothing

                                Select Case swSubFeat.GetTypeName
                                    Case "OneBend"
                                        esHoja = True
                                        GoTo salta_find_config
                                    Case Else
                                End Select

                                swSubFeat = swSubFeat.GetNextSubFeature()
                            Loop

                            swFeature = swFeature.GetNextFeature
                        End While
                    Catch ex As Exception

                    End Try


salta_find_config:
                    'Compruebo que la configuración a añadir al treeview posea sheetmetal
                    If esHoja = True Then

                        ' The part number depends on the BOM source. Configuration name, custom
                        ' property and file name set partnumber. The property source stores the
                        ' parent configuration instead, and the referenced-configuration source
                        ' does nothing.
                        Dim intValue As Integer = thisConfig.BOMPartNoSource

                        Const swBom_ConfigurationName As Integer = 2

                        Const swBom_FileName As Integer = 1

                        Const swBom_PropertyCustom As Integer = 8

                        Const swBom_Property As Integer = 4

                        Const swBom_ReferencedConfiguration As Integer = 3

                        Select Case intValue

                            Case swBom_ConfigurationName

                                partnumber = thisConfig.Name

                            Case swBom_PropertyCustom

                                partnumber = thisConfig.AlternateName

                            Case swBom_FileName

                                partnumber = Filename

                            Case swBom_Property

                                swconfigpadre = thisConfig.GetParent()

                            Case swBom_ReferencedConfiguration

                        End Select

                        ' This local Path hides System.IO.Path, which is why the lines below spell
                        ' out System.IO.Path. It is plain concatenation, e.g. "C:\p\A.SLDPRT" &
                        ' "Default" gives "C:\p\A.SLDPRTDefault".
                        Dim Path As String = fullname + configname


                        'Funcion obtener Codigo
                        Dim drawing_name As String
                        ' The drawing file name without its extension. If the lookup throws, both
                        ' CODIGO and drawing_name stay Nothing and are passed on as they are.
                        Dim CODIGO As String
                        Try

                            swconfig_modelo_para_obtener_codigo = swModel.GetConfigurationByName(configname)
                            drawing_name = OBTENER_DRAWING_NAME(swModel, swconfig_modelo_para_obtener_codigo)
                            CODIGO = System.IO.Path.GetFileNameWithoutExtension(drawing_name)

                        Catch ex As Exception

                        End Try

                        'dejar el nodo maestro a cero, y solo
                        ' leer la configuracion marcada en el 
                        'nodo maestro que lanza el diseñador de cortes

                        Dim Doctype As String = ""
                        ' Stored as the text "0" and converted to Integer when passed as column3,
                        ' so every part row has parent 0.
                        Dim INDENTIFICADOR_PADRE As String = 0

                        Doctype = "part"

                        cantidad = 1 ' por visualizar en que nodo esta
                        codigo_padre_superior = ""

                        ' Inside this branch esHoja is True, so IsSheetMetal is always set to
                        ' "True" here.
                        If esHoja = True Then
                            IsSheetMetal = "True"
                        Else
                            IsSheetMetal = "False"
                        End If

                        swPartDoc = swModel
                        'coger material

                        sMatName = swPartDoc.GetMaterialPropertyName2(configname, sMatPath)
                        ' An empty material name is stored as "None".
                        If sMatName = "" Then

                            sMatName = "None"

                        End If
                        Material = sMatName
                        Debug.Print(" Current material is : " & sMatName)

                        Dim swFeatureChapa As SolidWorks.Interop.sldworks.Feature
                        swFeatureChapa = swModel.FirstFeature

                        ' Walks the whole feature tree, and each SheetMetal feature overwrites
                        ' Thickness, so the last one found wins.
                        While Not swFeatureChapa Is Nothing
                            If swFeatureChapa.GetTypeName = "SheetMetal" Then
                                Dim swSMFeatureData As SheetMetalFeatureData = swFeatureChapa.GetDefinition()
                                Thickness = swSMFeatureData.Thickness
                                'convert to mm
                                Dim mmthickness As Double
                                mmthickness = 1000
                                ' The API value is in metres; multiplying by 1000 gives
                                ' millimetres, e.g. 0.002 becomes 2.
                                Thickness = Thickness * mmthickness

                                Debug.Print(" Thickness is :" & Thickness & " mm")
                            End If
                            swFeatureChapa = swFeatureChapa.GetNextFeature
                        End While


                        swConfig = swModel.GetConfigurationByName(configname)

                        'coger volumen
                        CALCULAR_VOLUMEN(swModel, thisConfig)
                        ' volumen_texto is a String, so this assignment converts it to Double
                        ' using the current culture. Text that does not parse throws, and the
                        ' per-configuration Catch then moves on to the next configuration.
                        VOLUMEN = volumen_texto
                        ' Copies the dimensions text into the shared value that InsertarDataRow
                        ' reads.
                        Dimensions = DIMENSIONES

                        ' The configuration index becomes the node number, so the row Id is "0-i".
                        INDENTIFICADOR_NODO = i
                        Try
                            InsertarDataRow(Path, INDENTIFICADOR_NODO, INDENTIFICADOR_PADRE, configname, Doctype, fullname, cantidad, SWMODEL_PADRE_SUPERIOR, configuracion_padre, CODIGO, codigo_padre_superior, drawing_name, swModel)
                        Catch ex As Exception

                        End Try

                        Try

                        Catch ex As Exception

                        End Try


                    End If
                End If
              Catch ex As Exception

              End Try
            Next

            ' Restores the starting configuration after the loop. An exception outside the
            ' per-configuration Try skips this step.
            swModel.ShowConfiguration2(configname_inicial)

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Delegates to cargar_documento_Activo and discards any exception it raises.
    ''' </summary>
    Public Sub ensamblaje()
        Try

            cargar_documento_Activo()

        Catch

        End Try
    End Sub

#End Region

#Region "Events"

    Private Sub B_todas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_todas.Click
        ' Sets cell 0 of every grid row to True; the button below sets it to False.
        For Each row As DataGridViewRow In DataGridView1.Rows
            row.Cells(0).Value = True
        Next
    End Sub

    Private Sub B_NINGUNA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_NINGUNA.Click
        For Each row As DataGridViewRow In DataGridView1.Rows
            row.Cells(0).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Ticks all seven export options; the button below clears the same seven.
    ''' </summary>
    Private Sub B_todas_OP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_todas_OP.Click
        Me.Check_generar_imagen.Checked = True
        Me.Check_exportar_dxf_del_plano.Checked = True
        Me.Check_exportar_dxf_de_la_pieza.Checked = True
        Me.Check_exportar_pdf_del_plano.Checked = True
        Me.Check_3vistas.Checked = True
        Me.Check_generar_listado_xml.Checked = True
        Me.Check_EXPORTAR_STEP.Checked = True
    End Sub

    Private Sub B_NINGUNA_OP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_NINGUNA_OP.Click
        Me.Check_generar_imagen.Checked = False
        Me.Check_exportar_dxf_del_plano.Checked = False
        Me.Check_exportar_dxf_de_la_pieza.Checked = False
        Me.Check_exportar_pdf_del_plano.Checked = False
        Me.Check_3vistas.Checked = False
        Me.Check_generar_listado_xml.Checked = False
        Me.Check_EXPORTAR_STEP.Checked = False
    End Sub

    Private Sub B_ABRIR_UBICACION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ABRIR_UBICACION.Click

        ' Opens Explorer only when the folder exists, and does nothing otherwise. The path is
        ' wrapped in quotes so folders with spaces open correctly.
        If Directory.Exists(Me.T_nueva_ruta.Text) Then
            Try
                Shell("explorer.exe """ & Me.T_nueva_ruta.Text & """", AppWinStyle.NormalFocus)
            Catch ex As Exception
                MsgBox("Error: " & ex.Message, MsgBoxStyle.Information, "Error")
            End Try
        Else
        End If

    End Sub


#End Region


End Class
