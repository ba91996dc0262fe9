' Fills MyListView with the rows to export from the active SolidWorks document: PIEZA walks the
' configurations of a part, and ENSAMBLAJE walks an assembly and its components. Both derive a
' part number from each configuration's BOM part-number source. When Check_planos is unchecked,
' they add one row per file and configuration, with columns for file, configuration, part number,
' description, export name, full path and folder. When it is checked, they instead build a drawing
' path from the part number, call obtener_formato_draw if that file exists, and then turn the
' parallel arrays ruta_planos, nombre_hoja_plano and formato_plano into drawing rows. Shared
' fields such as swmodel, fullname, filelocation and Filename are overwritten as they go, and
' failures are swallowed by empty Catch blocks, so a failing row or column is simply left out.
Imports System.Windows.Forms
Imports System.IO
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swdocumentmgr
Imports System.Runtime.InteropServices
Imports System
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.IO.Directory
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient 'libreria para interaccion con sql server
Imports System.Net.FtpClient
Imports FTPclient
Imports EdmLib
Imports TelneVel
Imports Licenciamiento_Mk2


Partial Public Class F_EXPORT_TOOL_V2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Name of the configuration active when PIEZA starts, so it can be shown again at the end.
    ''' </summary>
    Dim configname_inicial As String
    ''' <summary>
    ''' Untyped so it can hold the array returned by GetConfigurationNames, indexed from 0 to
    ''' numConfigs - 1.
    ''' </summary>
    Dim ConfigNames
    Dim Configuration As Configuration
    Dim numConfigs As Integer
    Dim partnumber As String
    Dim drawingname As String
    ''' <summary>
    ''' These three arrays are read together by index: entry i of each gives the path, sheet name
    ''' and format of one drawing row. ruta_planos is also searched to avoid handling the same
    ''' drawing twice.
    ''' </summary>
    Dim ruta_planos() As String
    Dim nombre_hoja_plano() As String
    Dim formato_plano() As String


    ''' <summary>
    ''' Lists each non-derived configuration of the active part, or, in drawing mode, the drawings
    ''' found for them. It finishes by showing the configuration that was active on entry.
    ''' </summary>
    Sub PIEZA()
        ' GetPathName is empty for a document never saved; the path fields below then keep
        ' whatever values they held before.
        fullname = swmodel.GetPathName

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


        ConfigNames = swmodel.GetConfigurationNames()
        numConfigs = swmodel.GetConfigurationCount()

        Configuration = swmodel.GetActiveConfiguration

        configname_inicial = Configuration.Name
        Dim Item As ListViewItem = Nothing
        Dim items_final1 As ListViewItem = Nothing
        For i = 0 To numConfigs - 1

            Debug.Print(ConfigNames(i))
            thisConfig = swmodel.GetConfigurationByName(ConfigNames(i))


            ' Derived configurations fall into the empty branch and produce no row and no drawing
            ' lookup.
            If thisConfig.IsDerived = True Then 'Si esta configuracion es derivada

            Else


                ' Chooses the part number the BOM would show; for example, with the document-name
                ' source a part saved as brida.sldprt gets "brida".
                Select Case thisConfig.BOMPartNoSource

                    Case swBOMPartNumberSource_e.swBOMPartNumber_ConfigurationName
                        partnumber = thisConfig.Name
                    ' Source value 8 takes the configuration's alternate name.
                    Case 8
                        partnumber = thisConfig.AlternateName

                    Case swBOMPartNumberSource_e.swBOMPartNumber_DocumentName
                        partnumber = Filename

                    ' This case and the user-specified and default cases leave partnumber
                    ' unchanged, so it keeps the value from the previous configuration or an
                    ' earlier call.
                    Case swBOMPartNumberSource_e.swBOMPartNumber_ParentName
                        swconfigpadre = thisConfig.GetParent

                    Case swBOMPartNumberSource_e.swBOMPartNumber_UserSpecified
                    Case Else

                End Select


                Try
                    If Check_planos.Checked = False Then

                        ' Column order is file, configuration, part number, description, export
                        ' name, full path, folder; the drawing rows below fill the same seven
                        ' positions.
                        Item = MyListView.Items.Add(filenamewithext) 'ADD ITEM in position 0
                        Item.SubItems.Add(ConfigNames(i))
                        Item.SubItems.Add(partnumber)
                        Item.SubItems.Add(thisConfig.Description)
                        ' Export name joins file and configuration, e.g. "brida" and "Default"
                        ' give "brida-Default".
                        Item.SubItems.Add(Filename & "-" & ConfigNames(i))
                        Item.SubItems.Add(fullname)
                        Item.SubItems.Add(Path.GetDirectoryName(fullname))

                    Else

                        ' The drawing is expected beside the model and named after the part
                        ' number, e.g. folder C:\P and part number A-100 give C:\P\A-100.slddrw.
                        drawingname = filelocation & "\" & partnumber & ".slddrw"

                        Try

                            ' While ruta_planos has not been created, no duplicate check is
                            ' possible and the drawing is always checked on disk.
                            If ruta_planos Is Nothing Then

                            Else
                                Dim n As Integer = 0

                                Dim upperBoundRutas As Integer = UBound(ruta_planos, 1)
                                For n = 0 To upperBoundRutas

                                    If drawingname = ruta_planos(n) Then
                                        ' A drawing already listed jumps to the end of this loop
                                        ' pass, skipping the File.Exists check so it is not
                                        ' processed a second time.
                                        GoTo salir
                                    End If
                                Next
                            End If
                        Catch ex As Exception

                        End Try

1:
                        Try
                            If System.IO.File.Exists(drawingname) Then

                                obtener_formato_draw()


                            End If
                        Catch ex As Exception

                        End Try

                    End If
                Catch ex As Exception

                End Try

            End If

salir:
        Next


        ' Drawing rows are added only after all configurations are scanned, one per entry in
        ' ruta_planos.
        If Check_planos.Checked = True Then

            Try

                ' If ruta_planos is still Nothing, UBound throws, the outer Catch takes it, and no
                ' drawing rows are added.
                Dim upperBoundRutas As Integer = UBound(ruta_planos, 1)


                For i = 0 To upperBoundRutas

                    Try


                        Item = MyListView.Items.Add(Path.GetFileName(ruta_planos(i))) ' ADD ITEM TO LISTVIE
                    Catch ex As Exception

                    End Try

                    Try

                        Item.SubItems.Add(nombre_hoja_plano(i))


                    Catch ex As Exception

                    End Try

                    Try


                        ' The format text is split on semicolons and only the first field is
                        ' shown, e.g. "A3;x" becomes "A3".
                        Dim formato As Object = Split(formato_plano(i), ";")

                        formato = formato(0)

                        Item.SubItems.Add(formato)


                    Catch ex As Exception

                    End Try

                    Try

                        ' The empty text fills the description position so the following columns
                        ' line up with part rows.
                        Item.SubItems.Add("")
                    Catch ex As Exception

                    End Try

                    ' With R_guardado_plano_nombre_doc unchecked, the export name joins drawing
                    ' file and sheet, e.g. "plano1-Hoja1"; checked, it is just the drawing file
                    ' name.
                    If Not R_guardado_plano_nombre_doc.Checked Then
                        Filename = Path.GetFileNameWithoutExtension(ruta_planos(i))
                        Item.SubItems.Add(Filename & "-" & nombre_hoja_plano(i))
                    Else
                        Filename = Path.GetFileNameWithoutExtension(ruta_planos(i))
                        Item.SubItems.Add(Filename)
                    End If
                    Item.SubItems.Add(ruta_planos(i))

                    Try

                        Item.SubItems.Add(Path.GetDirectoryName(ruta_planos(i)))
                    Catch ex As Exception

                    End Try

                Next


            Catch ex As Exception

            End Try

        End If

        ' Leaves the part showing the configuration the user had when PIEZA started.
        swmodel.ShowConfiguration2(configname_inicial)


    End Sub

    ''' <summary>
    ''' Lists the top-level assembly and then each component's referenced configuration. Duplicates
    ''' by file and configuration are skipped, and drawing paths are collected in drawing mode.
    ''' Options decide whether only top-level components are read, whether toolbox parts and
    ''' sub-assemblies are included, and how export names are formed.
    ''' </summary>
    Sub ENSAMBLAJE()


        Try


            Dim rutaarchivoppal As String
            Dim item_a1 As ListViewItem = Nothing
            Dim partnumberppal As String = ""


            Try

                ' Lightweight components are resolved so GetModelDoc2 can return their models; if
                ' this fails, the method continues with whatever swmodel already held.
                swassy = swApp.ActiveDoc
                swmodel = swassy
                nRetVal = swassy.ResolveAllLightWeightComponents(False)
                swassy.ForceRebuild2(True)
            Catch ex As Exception

            End Try


            fullname = swmodel.GetPathName
            ' Keeps the top-level path, since fullname is overwritten for every component below.
            ruta_archivo_principal = fullname
            rutaarchivoppal = fullname


            If fullname <> "" Then

                filelocation = Path.GetDirectoryName(fullname)
                Debug.Print("Carpeta Documento: " & filelocation)
                filenamewithext = Path.GetFileName(fullname)
                Debug.Print("filenamewithext: ;" & filenamewithext)
                Filename = Path.GetFileNameWithoutExtension(fullname)
                Debug.Print("Filename: ;" & Filename)
                Extension = Path.GetExtension(fullname)
                Debug.Print("Extension: ;" & Extension)
            End If

            ' Filename now holds the full path rather than the bare name, which is why the
            ' document-name case below strips folder and extension.
            Filename = swmodel.GetPathName ' Obtener pathname de archivo principal
            thisConfig = swmodel.GetActiveConfiguration ' Obtenr configuracion active de pieza principal
            configname = thisConfig.Name


            Select Case thisConfig.BOMPartNoSource  'variable part number element item A1 con property

                Case swBOMPartNumberSource_e.swBOMPartNumber_ConfigurationName

                    partnumberppal = thisConfig.Name
                Case 8
                    partnumberppal = thisConfig.AlternateName

                Case swBOMPartNumberSource_e.swBOMPartNumber_DocumentName
                    partnumberppal = Path.GetFileNameWithoutExtension(Filename)

                Case swBOMPartNumberSource_e.swBOMPartNumber_ParentName
                    swconfigpadre = thisConfig.GetParent
                    partnumberppal = swconfigpadre.Name

                Case swBOMPartNumberSource_e.swBOMPartNumber_UserSpecified
                Case Else

            End Select

            ' With R_piezas checked, the top-level assembly gets no row and no drawing lookup.
            If R_piezas.Checked Then
            Else

                If Check_planos.Checked = False Then 'Sino se seeleciona prop plano 

                    Try
                        item_a1 = MyListView.Items.Add(filenamewithext) 'SE AGREGA archivo ppal
                        item_a1.SubItems.Add(configname)
                        item_a1.SubItems.Add(partnumberppal)
                        item_a1.SubItems.Add(thisConfig.Description)

                        If R_guardado_plano_nombre_doc.Checked Then

                            item_a1.SubItems.Add(Path.GetFileNameWithoutExtension(fullname))
                        Else

                            ' For example, assembly conjunto.sldasm in configuration Default gives
                            ' "conjunto-Default".
                            item_a1.SubItems.Add(Path.GetFileNameWithoutExtension(fullname) & "-" & configname)
                        End If

                        Try

                            item_a1.SubItems.Add(fullname)
                        Catch ex As Exception

                        End Try
                        Try

                            item_a1.SubItems.Add(Path.GetDirectoryName(fullname))
                        Catch ex As Exception

                        End Try

                    Catch ex As Exception

                    End Try

                Else
                    ' Unlike components, the top-level drawing is not first compared against
                    ' ruta_planos.
                    drawingname = filelocation & "\" & partnumberppal & ".slddrw"
                    Try

                        If File.Exists(drawingname) Then
                            obtener_formato_draw()


                        End If

                    Catch ex As Exception

                    End Try

                End If

            End If

            Try
                Dim componentes As Object

                Dim i4 As Integer = 0

                ' swassy must be taken from swmodel here, because the loop reassigns swmodel to
                ' each component's model.
                swassy = swmodel

                ' True asks for top-level components only; False returns components at every
                ' level.
                If R_solo_sup.Checked Then

                    componentes = swassy.GetComponents(True)

                Else

                    componentes = swassy.GetComponents(False)
                End If

                h = 0
                Dim upperBound As Integer = UBound(componentes, 1)
                For i4 = 0 To upperBound

                    Try
                        swComp = componentes(i4)


                        ' Suppressed components, whose state is 0, are skipped because they have
                        ' no loaded model to read.
                        If swComp.GetSuppression <> 0 Then
                            swmodel = swComp.GetModelDoc2

                            Select Case swmodel.GetType

                                Case swDocumentTypes_e.swDocPART

                                    ' With Check_toolbox unchecked, any part whose toolbox type is
                                    ' not 0 is skipped by Continue For; if reading the type fails,
                                    ' the part is kept.
                                    If Check_toolbox.Checked Then

                                    Else
                                        Try


                                            Select Case swmodel.Extension.ToolboxPartType
                                                Case 0
                                                Case Else
                                                    Continue For

                                            End Select

                                        Catch ex As Exception

                                        End Try
                                    End If


                                Case swDocumentTypes_e.swDocASSEMBLY
                                    ' Sub-assemblies are skipped in parts mode, but their child
                                    ' parts still appear when R_solo_sup is unchecked, since all
                                    ' levels were returned.
                                    If R_piezas.Checked Then

                                        Continue For


                                    Else
                                    End If

                            End Select

                            fullname = swmodel.GetPathName

                            ' A component with no saved path leaves filelocation, filenamewithext
                            ' and Filename from the previous component.
                            If fullname <> "" Then

                                filelocation = Path.GetDirectoryName(fullname)
                                Debug.Print("Carpeta Documento: " & filelocation)
                                filenamewithext = Path.GetFileName(fullname)
                                Debug.Print("filenamewithext: ;" & filenamewithext)
                                Filename = Path.GetFileNameWithoutExtension(fullname)
                                Debug.Print("Filename: ;" & Filename)
                                Extension = Path.GetExtension(fullname)
                                Debug.Print("Extension: ;" & Extension)

                            End If

                            Debug.Print(swmodel.GetTitle)
                            Debug.Print(swComp.Name2)
                            ' The part number comes from the configuration this component instance
                            ' uses, not from the model's active one.
                            configname = swComp.ReferencedConfiguration
                            thisConfig = swmodel.GetConfigurationByName(configname)
                            Debug.Print(swComp.ReferencedConfiguration)
                            Debug.Print(thisConfig.Name)

                            Select Case thisConfig.BOMPartNoSource  'variable part number element item A1 con property

                                Case swBOMPartNumberSource_e.swBOMPartNumber_ConfigurationName

                                    partnumberppal = thisConfig.Name
                                Case 8
                                    partnumberppal = thisConfig.AlternateName

                                Case swBOMPartNumberSource_e.swBOMPartNumber_DocumentName
                                    ' Here Filename is the bare name from above, unlike the full
                                    ' path used for the top-level assembly.
                                    partnumberppal = Filename

                                Case swBOMPartNumberSource_e.swBOMPartNumber_ParentName
                                    swconfigpadre = thisConfig.GetParent
                                    partnumberppal = swconfigpadre.Name

                                Case swBOMPartNumberSource_e.swBOMPartNumber_UserSpecified
                                Case Else

                            End Select


                            If Check_planos.Checked = False Then

                                Dim mylistviewitem2 As ListViewItem
                                Dim yaexiste As Boolean = False

                                ' A file and configuration pair already in the list, including the
                                ' top-level row, is not added again. A bolt used ten times in one
                                ' configuration yields one row, and a second configuration of it
                                ' yields a second row.
                                For Each mylistviewitem2 In MyListView.Items

                                    If mylistviewitem2.SubItems(0).Text = filenamewithext And mylistviewitem2.SubItems(1).Text = configname Then

                                        yaexiste = True

                                    End If

                                Next


                                If yaexiste = True Then


                                Else

                                    Try
                                        item_a1 = MyListView.Items.Add(filenamewithext) ' SE AGREGA COMPONENTE
                                        item_a1.SubItems.Add(configname)
                                        item_a1.SubItems.Add(partnumberppal)
                                        item_a1.SubItems.Add(thisConfig.Description)
                                        If R_guardado_plano_nombre_doc.Checked Then
                                            item_a1.SubItems.Add(Filename)
                                        Else
                                            item_a1.SubItems.Add(Filename & "-" & configname)

                                        End If

                                        Try
                                            item_a1.SubItems.Add(fullname)
                                        Catch ex As Exception

                                        End Try
                                        Try

                                            item_a1.SubItems.Add(Path.GetDirectoryName(fullname))
                                        Catch ex As Exception

                                        End Try
                                    Catch ex As Exception

                                    End Try
                                End If


                            Else 'aqui hay que buscar planos si activan check planos

                                ' Same drawing path rule and duplicate check as in PIEZA; a match
                                ' jumps to salirfor and skips the disk check.
                                drawingname = filelocation & "\" & partnumberppal & ".slddrw"
                                Try

                                    If ruta_planos Is Nothing Then

                                    Else
                                        Dim n As Integer = 0

                                        Dim upperBoundRutas As Integer = UBound(ruta_planos, 1)
                                        For n = 0 To upperBoundRutas

                                            If drawingname = ruta_planos(n) Then
                                                GoTo salirfor
                                            End If
                                        Next
                                    End If
                                Catch ex As Exception

                                End Try
1:
                                Try
                                    If File.Exists(drawingname) Then

                                        obtener_formato_draw()


                                    End If
                                Catch ex As Exception

                                End Try
                            End If


                        End If
                    Catch ex As Exception

                    End Try
salirfor:
                Next


                Try




                    ' After every component is processed, each collected drawing becomes one row,
                    ' in the same column layout as in PIEZA.
                    If Check_planos.Checked = True Then

                        Try

                            Dim upperBoundRutas As Integer = UBound(ruta_planos, 1)


                            For i4 = 0 To upperBoundRutas


                                Try


                                    item_a1 = MyListView.Items.Add(Path.GetFileName(ruta_planos(i4))) ' ADD ITEM TO LISTVIE


                                Catch ex As Exception

                                End Try

                                Try


                                    item_a1.SubItems.Add(nombre_hoja_plano(i4))

                                Catch ex As Exception

                                End Try
                                Try

                                    ' Only the text before the first semicolon of the stored
                                    ' format is shown.
                                    Dim formato As Object = Split(formato_plano(i4), ";")

                                    formato = formato(0)


                                    item_a1.SubItems.Add(formato)

                                Catch ex As Exception

                                End Try

                                Try


                                    item_a1.SubItems.Add("")
                                Catch ex As Exception

                                End Try

                                Try
                                    ' Same export-name choice as for drawing rows in PIEZA: the
                                    ' file name alone, or the file name and sheet joined by a
                                    ' hyphen.
                                    If R_guardado_plano_nombre_doc.Checked Then
                                        Filename = Path.GetFileNameWithoutExtension(ruta_planos(i4))
                                        item_a1.SubItems.Add(Filename)

                                    Else
                                        Filename = Path.GetFileNameWithoutExtension(ruta_planos(i4))
                                        item_a1.SubItems.Add(Filename & "-" & nombre_hoja_plano(i4))
                                    End If
                                Catch ex As Exception

                                End Try

                                Try

                                    item_a1.SubItems.Add(ruta_planos(i4))
                                Catch ex As Exception

                                End Try
                                Try

                                    item_a1.SubItems.Add(Path.GetDirectoryName(ruta_planos(i4)))
                                Catch ex As Exception

                                End Try

                            Next


                        Catch ex As Exception

                        End Try

                    End If

                Catch ex As Exception

                End Try


            Catch ex As Exception

            End Try


        Catch ex As Exception

        End Try
    End Sub


End Class
