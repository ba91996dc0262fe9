' Automates SolidWorks to split weldment parts into separate part files, either from the active
' assembly or one part at a time, and to create drawings of models. separar_ensamblaje dissolves
' the top-level subassemblies of the active assembly, collects the component models through
' recorrer_ensamblaje, and passes each distinct model to separar_parasolido together with the
' original assembly. separar_parasolido saves one body per cut-list folder as its own part, groups
' those parts in a new assembly, and can swap that assembly into the original one. The methods
' read and overwrite the common swApp, swmodel, swassy, fullname, filelocation and Filename
' variables, so each call works on whatever the previous call left there. Most steps sit inside
' empty Catch blocks, so a failing step is skipped and later steps run on the values still set.
Imports System.IO 'Para utilizar el FileIO
Imports System.Runtime.InteropServices
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swdocumentmgr


Public Module Mivanix

    ''' <summary>
    ''' Prefix for the new file names in separar_parasolido. It is taken from the active
    ''' configuration's BOM part-number source and keeps its value between calls.
    ''' </summary>
    Public partnumber0 As String

    ''' <summary>
    ''' Needs an assembly as the active document. Each unsuppressed top-level subassembly is
    ''' dissolved first, so its parts sit directly in the assembly. Every distinct component model
    ''' is then split, with the original assembly passed along so the result can replace the
    ''' component.
    ''' </summary>
    Sub separar_ensamblaje()
        '//obtener ensamblaje 
        swApp = swapp2
        Dim i As Integer
        swmodel = swApp.ActiveDoc
        swassy = swmodel
        ' Holds the assembly itself because swmodel is overwritten by the loop below and by the
        ' called methods.
        Dim swassy_origen As AssemblyDoc = swassy

        If swmodel Is Nothing Then
            respuesta = swApp.SendMsgToUser2("NO EXISTE DOCUMENTO ACTIVO.", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End If

        ' Only drawings and parts are rejected, so every other document type is treated as an
        ' assembly.
        If swmodel.GetType = swDocumentTypes_e.swDocDRAWING Or swmodel.GetType = swDocumentTypes_e.swDocPART Then
            respuesta = swApp.SendMsgToUser2("ESTA FUNCION SOLO ES APLICABLE A ENSAMBLAJES", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End If

        Dim v_Components As Object
        Dim j As Integer = 0
        Try
            ' Lightweight components are resolved and the assembly is rebuilt before components
            ' are read, so GetModelDoc2 can return their models. A failure here is ignored.
            nRetVal = swassy.ResolveAllLightWeightComponents(False)
            swassy.ForceRebuild2(True)
        Catch ex As Exception
        End Try

        ' True asks for top-level components only, so only those subassemblies are dissolved by
        ' this loop.
        v_Components = swassy.GetComponents(True)
        h = 0
        ' The If gives an upper bound of -1 when there are no components. The loop then runs zero
        ' times instead of calling UBound on Nothing.
        For j = 0 To If(v_Components Is Nothing, -1, UBound(v_Components))
            swComp = v_Components(j)
            If swComp.GetSuppression <> swComponentSuppressionState_e.swComponentSuppressed Then
                swmodel = swComp.GetModelDoc2
                If swmodel IsNot Nothing AndAlso swmodel.GetType = swDocumentTypes_e.swDocASSEMBLY Then
                    ' DissolveSubAssembly acts on the current selection. Select4 with append False
                    ' clears earlier selections, so only this component is dissolved.
                    bret = swComp.Select4(False, Nothing, False)
                    boolstatus = swassy.DissolveSubAssembly()
                End If
            End If
        Next

        ' Output arrays filled by recorrer_ensamblaje. Only the returned models array is used
        ' afterwards.
        Dim configuraciones As Object = Nothing
        Dim rutas_models As Object = Nothing
        Dim numeros_de_pieza As Object = Nothing
        Dim v_components_separados As Object = Nothing

        Try
            ' Returns one slot per component index, and slots of suppressed components hold
            ' Nothing. If this call throws, the array stays Nothing and the next block ends in its
            ' Catch.
            v_components_separados = recorrer_ensamblaje(swassy, configuraciones, rutas_models, numeros_de_pieza)
        Catch ex As Exception

        End Try

        Try
            ' A part can appear as several component instances, and this list keeps each model
            ' object from being split twice. Example: models (A, Nothing, A, B) split A, then B.
            Dim procesados As New System.Collections.Generic.List(Of Object)
            For j = 0 To UBound(v_components_separados)
                If v_components_separados(j) IsNot Nothing AndAlso Not procesados.Contains(v_components_separados(j)) Then
                    procesados.Add(v_components_separados(j))
                    separar_parasolido(v_components_separados(j), True, swassy_origen)
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the model and creates a drawing from the A-3 template in the application's templates
    ''' folder. The drawing gets standard three views plus one more view and is saved as
    ''' Filename.slddrw next to the model. The drawing and the model are then closed.
    ''' </summary>
    Public Sub crear_planos(ByVal swmodel As ModelDoc2)
        ' modo_lectura False opens the model for writing, and ActivateDoc2 then makes it the
        ' ActiveDoc read on the next lines.
        abrir_archivo(swApp, swmodel.GetPathName, False)
        swApp.ActivateDoc2(swmodel.GetPathName, True, nErrors)


        Dim swmodel1 As ModelDoc2 = swApp.ActiveDoc
        fullname = swmodel1.GetPathName
        ' For an unsaved model, filelocation and Filename keep the values of an earlier call, and
        ' the drawing is saved with those.
        If fullname = "" Then
        Else
            filelocation = Path.GetDirectoryName(fullname)
            Debug.Print("Carpeta Documento: " & filelocation)
            filenamewithext = Path.GetFileName(fullname)
            Debug.Print("filenamewithext: ;" & filenamewithext)
            Filename = Path.GetFileNameWithoutExtension(fullname)
            Debug.Print("Filename: ;" & Filename)
            Extension = Path.GetExtension(fullname)
            Debug.Print("Extension: ;" & Extension)
        End If

        Dim modeldoc As ModelDoc2 = Nothing
        Dim swmodeldoc As ModelDoc2 = Nothing

        Dim swIcam As DrawingDoc = Nothing
        Dim swAICModdoc As AssemblyDoc = Nothing
        Dim IsOpened As Boolean = False
        Dim errors As Integer = 0
        Dim warnings As Integer = 0

        modeldoc = swApp.ActiveDoc
        modeldoc.ViewZoomtofit2()

        thisConfig = modeldoc.GetActiveConfiguration

        Debug.Print(thisConfig.Name)

        Dim NewSWView As ModelView = Nothing
        Dim NewSwModel As ModelDoc2 = Nothing

        ' The template is looked up relative to the running program's folder.
        Dim s_plantilla As String = My.Application.Info.DirectoryPath & "\templates\A-3.DRWDOT"
        Dim swNewDrawing2 As ModelDoc2

        Try
            ' A paper size, width and height of 0 leave the sheet format to the template.
            swIcam = swApp.NewDocument(s_plantilla, 0, 0, 0)
            swNewDrawing2 = CType(swIcam, ModelDoc2)
            Try
                ' Creates the front, top and right views in third-angle projection from the model
                ' file.
                IsOpened = swIcam.Create3rdAngleViews2(swmodel1.GetPathName)
                Dim swSheet As Sheet = swIcam.GetCurrentSheet()
                Dim propValues() As Double

                Dim width As Double
                Dim height As Double

                ' The sheet size is used as the drop point of the extra view, which places its
                ' centre at the top-right corner.
                swSheet.GetSize(width, height)

                Dim swView As SolidWorks.Interop.sldworks.View
                Dim Dims As Object, Centers As Object, xs As Double, ys As Double

                '"*Isometric","*Trimetric","*Dimetric","Replacement Back","Replacement Bottom","Replacement Front","Replacement Left","Replacement Right","Replacement Top"

                Try
                    ' The view is taken by its name, so it does not depend on the order of the list.
                    swView = swIcam.CreateDrawViewFromModelView3(swmodel1.GetPathName, "Replacement Right", width, height, 0)
                Catch ex As Exception
                End Try
                ' GetOutline gives xmin, ymin, xmax and ymax, so xs and ys are the view's width
                ' and height. Moving the centre left and down by the full size pulls the view onto
                ' the sheet. Example: on a 0.42 × 0.297 sheet, a 0.1 × 0.08 view moves from (0.42,
                ' 0.297) to (0.32, 0.217).
                Dims = swView.GetOutline
                Centers = swView.Position
                xs = Dims(2) - Dims(0)
                ys = Dims(3) - Dims(1)
                Centers(0) = Centers(0) - xs
                Centers(1) = Centers(1) - ys
                swView.Position = Centers

                Dim myModelView2 As ModelDocExtension = swNewDrawing2.Extension

                Try
                    swmodel1.ViewZoomtofit2()
                Catch ex As Exception

                End Try
                ' Version 0 saves in the current format, and option 1 saves silently. The drawing
                ' is saved in the model's folder under the model's name.
                bret = myModelView2.SaveAs(filelocation & "\" & Filename & ".slddrw", 0, 1, Nothing, nErrors, nWarnings)
                If Not bret Then respuesta = swApp.SendMsgToUser2("NO SE HA PODIDO GUARDAR EL PLANO: " & filelocation & "\" & Filename & ".slddrw", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)

            Catch ex As Exception
                respuesta = swApp.SendMsgToUser2("ERROR AL CREAR EL PLANO: " & ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            End Try

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2("ERROR AL CREAR EL PLANO: " & ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try

        Try
            ' If the save failed, the drawing has no path and is closed by its title. The saved
            ' drawing and then the source model are closed by path.
            If swNewDrawing2 IsNot Nothing AndAlso swNewDrawing2.GetPathName = "" Then swApp.CloseDoc(swNewDrawing2.GetTitle)
            swApp.CloseDoc(filelocation & "\" & Filename & ".slddrw")
            swApp.CloseDoc(swmodel.GetPathName)
        Catch ex As Exception

        End Try



    End Sub

    ''' <summary>
    ''' Turns the part into a weldment and keeps the first body of each cut-list folder. With two or
    ''' more such bodies, each is saved as partnumber0 plus a 1-based number (.sldprt) in the part's
    ''' folder, and all are bundled in partnumber0.SLDASM. When desde_ensamblaje is set, that
    ''' assembly replaces the part in swassy_origen.
    ''' </summary>
    Public Sub separar_parasolido(ByVal SWMODEL As ModelDoc2, ByVal desde_ensamblaje As Boolean, ByVal swassy_origen As AssemblyDoc)

        Dim _swFeat As Feature
        Dim selMgr As SelectionMgr
        Dim _swSubFeat As Feature
        Dim _swFirstFeat As Feature
        Dim _swFeatMgr As FeatureManager
        Dim selCount As Long

        Dim ConfigurationDoc2 As Configuration
        Dim swPart As PartDoc
        Dim vAlias As Object

        Dim bodarray As Object
        Dim swFolder As BodyFolder
        Dim i As Long
        Dim myBodyFolder As BodyFolder
        Dim bodies() As Body2

        Dim k As Integer
        Dim numbodies As Integer
        Dim nombrepieza As String

        Dim ruta() As String
        Dim r As Integer = 0

        Dim rutas() As String
        Dim rutas_seg() As String

        Dim arch_nuevos As Object
        Dim boolstatus As Boolean

        Dim modeldoc As ModelDoc2 = Nothing

        Dim IsOpened As Boolean

        Dim Root As String
        Dim SubRoot As String
        Dim Main As String
        Dim Extension As String

        Try
            modeldoc = SWMODEL
            swApp.ActivateDoc2(SWMODEL.GetPathName, True, nErrors)
            SWMODEL.ViewZoomtofit2()

            selMgr = SWMODEL.SelectionManager
            _swFirstFeat = SWMODEL.FirstFeature
            _swFeatMgr = SWMODEL.FeatureManager
            swPart = SWMODEL
        Catch ex As Exception
        End Try
        Dim retorno As Object
        Try
            ' Adding the weldment feature makes the part keep cut-list folders, which the body
            ' search below reads.
            retorno = SWMODEL.FeatureManager.InsertWeldmentFeature
        Catch ex As Exception
        End Try

        Try
            SWMODEL.EditRebuild3()
            ' Non-weldments stop here, once the rebuild has had a chance to turn the part into a
            ' weldment.
            If swPart.IsWeldment = False Then
                respuesta = swApp.SendMsgToUser2("ESTA FUNCION SOLO ES APLICABLE A PIEZAS SOLDADAS", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                Exit Sub
            End If
        Catch ex As Exception
        End Try

        Dim INSERT_NUMBER_PIEZA As Boolean
        Dim subset_archivo_nuevo() As Object

        Try
            ' filelocation, filenamewithext, Filename and Extension are cut out of fullname with
            ' Left, Right and LastIndexOf. The common filelocation value becomes the folder of
            ' every new file.
            fullname = SWMODEL.GetPathName
            If fullname = "" Then
            Else
                filelocation = Left(fullname, LastIndexOf(fullname, "\"))

                Dim carpeta_familia As String = filelocation

                Debug.Print("Carpeta Documento: " & filelocation)
                filenamewithext = Right(fullname, Len(fullname) - Len(filelocation) - 1)
                Debug.Print("filenamewithext: ;" & filenamewithext)
                Filename = Left(filenamewithext, LastIndexOf(filenamewithext, "."))
                Debug.Print("Filename: ;" & Filename)
                Extension = Right(fullname, Len(fullname) - LastIndexOf(fullname, "."))
                Debug.Print("Extension: ;" & Extension)
            End If
            configname = CStr(nombre_conf_activa(SWMODEL))
        Catch ex As Exception
        End Try

        Dim vector_configs As Object = Nothing
        Dim vector_rutas_models As Object = Nothing
        Dim vector_nrpieza As Object = Nothing

        Dim config_num As String

        Dim vector_configuraciones As Object = Nothing
        Dim vector_rutas As Object = Nothing

        Dim configuraciones_masters As Object
        Try
            ' The original model is made active again and SWMODEL is reset to it before its
            ' configuration is read.
            swApp.ActivateDoc2(modeldoc.GetPathName, True, nErrors)
            SWMODEL = modeldoc


            thisConfig = SWMODEL.GetActiveConfiguration
            ' partnumber0 is the base of every new file name. For any other source, it is not set
            ' here and keeps its previous value.
            Select Case thisConfig.BOMPartNoSource  ' Get the path of the document to be saved
                Case swBOMPartNumberSource_e.swBOMPartNumber_ConfigurationName
                    partnumber0 = thisConfig.Name
                Case swBOMPartNumberSource_e.swBOMPartNumber_UserSpecified
                    partnumber0 = thisConfig.AlternateName
                Case swBOMPartNumberSource_e.swBOMPartNumber_DocumentName
                    partnumber0 = Filename
                Case swBOMPartNumberSource_e.swBOMPartNumber_ParentName
                    Dim swconfigpadre As Configuration = thisConfig.GetParent
                    partnumber0 = swconfigpadre.Name
                Case 3
            End Select
            Debug.Print("Nº PIEZA 1ª CONF.   :" & partnumber0)

            Debug.Print(thisConfig.Name)


        Catch ex As Exception

        End Try

        Try
            Dim carpeta_master As String = filelocation
            Dim nombre_pieza As String
            Dim partnumber As String
            ' Encabezado del estado del progreso
            Dim ip As Integer = 0
            ' Starts at -1 so the first body found lands at index 0.
            numbodies = -1


            _swFirstFeat = SWMODEL.FirstFeature
            _swFeatMgr = SWMODEL.FeatureManager

            ' Walks the top-level features until the first SolidBodyFolder. Exit Do stops the walk
            ' once that folder's subfeatures are read.
            Do Until (_swFirstFeat Is Nothing)

                Dim itemTypeName As String = _swFirstFeat.GetTypeName2

                If itemTypeName = "SolidBodyFolder" Then
                    Try
                        myBodyFolder = _swFirstFeat.GetSpecificFeature2
                        ' The cut list is refreshed so the folders reflect the current bodies
                        ' before they are counted.
                        boolstatus = myBodyFolder.UpdateCutList
                    Catch ex As Exception
                    End Try

                    _swFeat = _swFirstFeat.GetFirstSubFeature

                    Do While _swFeat IsNot Nothing

                        itemTypeName = _swFeat.GetTypeName2
                        ' Only the first body of each cut-list folder is kept, and empty folders
                        ' are skipped. Example: folders holding 3, 0 and 2 bodies give two
                        ' entries, at indexes 0 and 1.
                        If itemTypeName = "CutListFolder" Then
                            bodarray = Nothing
                            swFolder = _swFeat.GetSpecificFeature2
                            k = swFolder.GetBodyCount()
                            If (k < 1) Then
                            Else
                                bodarray = swFolder.GetBodies()
                            End If
                            If (bodarray IsNot Nothing) Then
                                numbodies += 1
                                ' ReDim Preserve grows the array by one while keeping the bodies
                                ' already stored.
                                ReDim Preserve bodies(numbodies)
                                bodies(numbodies) = bodarray(0)
                            End If
                        End If
                        Try

                            _swFeat = _swFeat.GetNextSubFeature()
                        Catch ex As Exception
                        End Try

                    Loop
                    Exit Do
                End If

                _swFirstFeat = _swFirstFeat.GetNextFeature
            Loop
            bodarray = bodies
            ' k is the highest body index. If no body was found, bodies is Nothing, UBound throws,
            ' and the Catch leaves rutas unset.
            k = UBound(bodarray)

            ReDim rutas(k)

            nombre_pieza = Replace(SWMODEL.GetTitle, ".sldprt", "")
            ReDim rutas_seg(k)

            ' Names are numbered from 1 while indexes start at 0. Example: partnumber0 "ABC" and k
            ' = 1 give ABC1.sldprt and ABC2.sldprt.
            For i = 1 To k + 1
                partnumber = partnumber0 & CStr(i)
                rutas(i - 1) = filelocation & "\" & partnumber & ".sldprt"
                rutas_seg(i - 1) = filelocation & "\" & partnumber & ".slddrw"
            Next

        Catch ex As Exception
        End Try

        Try
            arch_nuevos = rutas
            ' Pauses only when a debugger is attached and the model has one fixed path. Otherwise
            ' this has no effect.
            If Debugger.IsAttached AndAlso SWMODEL.GetPathName = "D:\Dropbox\WELDATEC\2017\01 PROYECTOS\P17-022 MIVANIX GENERAR PIEZA\stepsydxfmivanix\PARASOLIDO\Simetría" _
                & "S4816039G-refuerzo inferior 5 mm^" _
                & "S4816039G-CONTENEDOROPCION 2_v2.sldprt" Then
                Debugger.Break()

            End If

            _swFeatMgr = modeldoc.FeatureManager

            ' A part with fewer than two collected bodies is not split, but its file is still
            ' closed below.
            If bodies.Length > 1 Then
                Try
                    Dim myFeatSave As Feature
                    Dim nombre_archivo As String = filelocation & "\" & partnumber0 & ".SLDASM"
                    ' Saves each body in bodarray to the path at the same index of arch_nuevos and
                    ' builds the assembly nombre_archivo from them. Both arrays come from k, so
                    ' they have the same length and order.
                    myFeatSave = _swFeatMgr.CreateSaveBodyFeature(bodarray, arch_nuevos, nombre_archivo, False, False)
                    swApp.CloseDoc(nombre_archivo)

                    ' Only calls coming from an assembly swap the original part for the new
                    ' assembly. The component is matched by file path and searched at every level,
                    ' because GetComponents is called with False.
                    If desde_ensamblaje Then
                        Dim swmodel_origen As ModelDoc2 = swassy_origen
                        swApp.ActivateDoc2(swmodel_origen.GetPathName, True, nErrors)
                        swassy = swmodel_origen
                        Dim v_Components As Object
                        Try
                            nRetVal = swassy.ResolveAllLightWeightComponents(False)
                            swassy.ForceRebuild2(True)
                        Catch ex As Exception
                        End Try
                        v_Components = swassy.GetComponents(False)
                        h = 0
                        For i = 0 To UBound(v_Components)
                            swComp = v_Components(i)
                            If swComp.GetSuppression <> swComponentSuppressionState_e.swComponentSuppressed Then
                                If swComp.GetPathName = modeldoc.GetPathName Then
                                    boolstatus = swComp.Select4(False, Nothing, False)
                                    If boolstatus Then
                                        ' ReplaceAll is True, so every instance of the selected
                                        ' component is replaced, and one match is enough to end
                                        ' the loop.
                                        boolstatus = swassy_origen.ReplaceComponents(nombre_archivo, "", True, True)
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If


        Catch ex As Exception
            ' Only errors outside the inner Try blocks reach here. Exit Sub then skips closing the
            ' new files and the original part.
            respuesta = swApp.SendMsgToUser2("Error  1003: " & ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End Try


        Try
            ' The new part files are closed by path. When no paths were built, UBound throws and
            ' closing is skipped.
            For i = 0 To UBound(arch_nuevos)
                swApp.CloseDoc(arch_nuevos(i))
            Next
        Catch ex As Exception
        End Try


        Try
            swApp.CloseDoc(modeldoc.GetPathName)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens a file with the document type chosen by its lowercased extension, leaving 0 for any
    ''' other extension. The file is opened silently (1), and as read-only too (3) when modo_lectura
    ''' is True. The opened model is returned and also stored in swmodel.
    ''' </summary>
    Public Function abrir_archivo(ByVal swapp As SldWorks, ByVal nombre_archivo As String, ByVal modo_lectura As Boolean) As Object
        Dim stipo As Integer
        Dim versionopen As Boolean = True
        Dim longerror As Integer

        Dim extension As String = ""
        Dim par_docType As Integer
        Dim par_optional As Integer
        extension = LCase(System.IO.Path.GetExtension(nombre_archivo))

        Select Case extension
            Case ".sldprt"
                par_docType = 1
            Case ".sldasm"
                par_docType = 2
            Case ".slddrw"
                par_docType = 3
        End Select

        Select Case modo_lectura
            Case False
                par_optional = 1
            Case True
                par_optional = 3
        End Select

        Dim value As Integer
        swmodel = swapp.OpenDoc6(nombre_archivo, par_docType, par_optional, "", nErrors, nWarnings)

        Return swmodel
    End Function

    ''' <summary>
    ''' Returns the name of the model's active configuration.
    ''' </summary>
    Public Function nombre_conf_activa(ByVal swmodel As ModelDoc2) As Object
        Dim name As String = ""
        Dim thisConfig As Configuration = swmodel.GetActiveConfiguration
        name = thisConfig.Name
        Return name
    End Function

    ''' <summary>
    ''' Fills four parallel arrays, ByRef, indexed by component position j over components at every
    ''' level: model, referenced configuration, path and part number. Each array is grown up to j
    ''' only at unsuppressed components, so a suppressed component leaves Nothing in the slots below
    ''' a later one.
    ''' </summary>
    Public Function recorrer_ensamblaje(ByVal swassy As AssemblyDoc, ByRef vector_configuraciones As Object,
                                        ByRef vector_rutas_models As Object,
                                        ByRef vector_numeros_de_pieza As Object) As Object
        '//obtener ensamblaje 
        Dim v_modelos As Object = Nothing
        Dim configuraciones() As String
        Dim nombre_config As String = ""
        Try
            Dim v_Components As Object
            Dim j As Integer = 0
            Try
                nRetVal = swassy.ResolveAllLightWeightComponents(False)
                swassy.ForceRebuild2(True)

            Catch ex As Exception
            End Try
            v_Components = swassy.GetComponents(False)
            h = 0
            For j = 0 To UBound(v_Components)
                swComp = v_Components(j)
                If swComp.GetSuppression <> swComponentSuppressionState_e.swComponentSuppressed Then

                    Try
                        ' fullname ends as the component's own path, which replaces the model path
                        ' read just before.
                        swmodel = swComp.GetModelDoc2
                        fullname = swmodel.GetPathName
                        fullname = swComp.GetPathName
                    Catch ex As Exception
                    End Try

                    Try
                        ' The part number follows the BOM part-number source of the configuration
                        ' this component references, using the same cases as separar_parasolido.
                        configname = swComp.ReferencedConfiguration
                        Debug.Print(swComp.ReferencedConfiguration)
                        If swmodel IsNot Nothing Then
                            Try
                                thisConfig = swmodel.GetConfigurationByName(configname)
                                Debug.Print(thisConfig.Name)

                            Catch ex As Exception
                            End Try
                            Select Case thisConfig.BOMPartNoSource  ' Get the path of the document to be saved
                                Case swBOMPartNumberSource_e.swBOMPartNumber_ConfigurationName
                                    nombre_config = thisConfig.Name
                                Case swBOMPartNumberSource_e.swBOMPartNumber_UserSpecified
                                    nombre_config = thisConfig.AlternateName
                                Case swBOMPartNumberSource_e.swBOMPartNumber_DocumentName
                                    ' The component's own file name, without extension.
                                    nombre_config = Path.GetFileNameWithoutExtension(swComp.GetPathName)
                                Case swBOMPartNumberSource_e.swBOMPartNumber_ParentName
                                    swconfigpadre = thisConfig.GetParent
                                    nombre_config = swconfigpadre.Name
                                Case 3
                            End Select
                        End If
                    Catch ex As Exception
                    End Try

                    Try
                        ' ReDim Preserve to j keeps each array's index equal to the component
                        ' index. Example: components 0 and 2 unsuppressed and 1 suppressed give
                        ' arrays of length 3 with index 1 empty.
                        ReDim Preserve v_modelos(j)
                        ReDim Preserve vector_configuraciones(j)
                        ReDim Preserve vector_rutas_models(j)
                        ReDim Preserve vector_numeros_de_pieza(j)
                        Try
                            v_modelos(j) = swmodel
                        Catch ex As Exception
                        End Try
                        Try
                            vector_configuraciones(j) = configname
                        Catch ex As Exception
                        End Try
                        Try
                            vector_rutas_models(j) = fullname
                        Catch ex As Exception
                        End Try
                        Try
                            vector_numeros_de_pieza(j) = nombre_config
                        Catch ex As Exception
                        End Try

                    Catch ex As Exception
                    End Try
1:
                End If

            Next

        Catch ex As Exception
        End Try


        Return v_modelos
    End Function
    ''' <summary>
    ''' Returns the FileInfo entries matching filtro, from the top folder only or from all
    ''' subfolders. If the search fails, fi stays unset and Nothing is returned.
    ''' </summary>
    Public Function recorrerDir(di As DirectoryInfo, filtro As String, subdirectorios As Boolean) As Object
        Dim fi() As FileInfo
        Dim sdi() As DirectoryInfo
        Dim archivos() As Object = Nothing
        Dim mensaje As String

        Try
            If subdirectorios = False Then
                fi = di.GetFiles(filtro, SearchOption.TopDirectoryOnly)
            Else
                fi = di.GetFiles(filtro, SearchOption.AllDirectories)
            End If
        Catch ex As Exception
            mensaje = "Error: " & ex.Message & vbCrLf
            ' Choosing Cancel sets the CANCELAR flag, while OK only goes on and returns the empty
            ' result.
            If MessageBox.Show(mensaje & "¿Quieres cancelar o continuar?", "Buscar en directorios", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.Cancel Then CANCELAR = True
        End Try
        Return fi
    End Function

End Module
