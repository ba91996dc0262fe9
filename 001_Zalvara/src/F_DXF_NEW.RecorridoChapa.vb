' Walks an assembly tree recursively and exports the files for its sheet-metal parts. For each
' unsuppressed sheet-metal part whose path and configuration pair is new, it records the part's
' data in shared export arrays and writes its files. TraverseComponent first lists the current
' level's children in shared arrays. It then checks each child against the shared _excel arrays,
' reads material and thickness, counts identical siblings as the quantity, and fills one slot at
' index contador_componentes_exportacion before incrementing it. Next it opens the part and,
' depending on the form's check boxes, saves an image, the flat-pattern DXF or DWG, and DXF/DWG or
' PDF exports of the part's drawing when that file exists. Every child, whatever happened to it,
' is then traversed one level deeper, so the shared counter and arrays accumulate over the whole
' tree.
Imports System.IO
Imports SolidWorks.Interop
Imports SolidWorks.Interop.swconst.swMessageBoxIcon_e
Imports SolidWorks.Interop.swconst.swMessageBoxBtn_e
Imports SolidWorks.Interop.swconst.swBodyType_e
Imports SolidWorks.Interop.swconst.swStandardViews_e
Imports SolidWorks.Interop.swconst.swExportToDWG_e
Imports SolidWorks.Interop.swconst.swSaveAsVersion_e
Imports SolidWorks.Interop.swconst.swSaveAsOptions_e

Partial Public Class F_DXF_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' nLevel is only passed on, one higher, to the recursive call. Most failures fall into empty
    ''' Catch blocks so one bad child does not stop the walk, while failures of a whole loop show a
    ''' numbered error message in SolidWorks.
    ''' </summary>
    Public Sub TraverseComponent(ByVal swComp As SldWorks.Component2, ByVal nLevel As Long)

        Dim swChildComp As SldWorks.Component2
        Dim swConfig As SldWorks.Configuration
        Dim swConfMgr As SldWorks.ConfigurationManager
        Dim swCompModel As SldWorks.ModelDoc2
        Dim swCustPropMgr As SldWorks.CustomPropertyManager
        Dim swModelDocExt As SldWorks.ModelDocExtension
        Dim thisFeature As SldWorks.SheetMetalFeatureData
        Dim swFeat As SldWorks.Feature

        Dim swPart As SldWorks.PartDoc
        Dim bIsSheetMetal As Boolean
        Dim retVal As Boolean
        Dim bPartSelected As Boolean
        Dim longstatus As Long
        Dim swRebuildOnActivation As Long

        Dim WriteNames As Boolean = True

        Dim i As Long
        Dim s As String
        Dim sMatDB As String

        Dim aa, ab, ac, ad, ae, af As String
        Dim conta As Integer = 0
        Dim k As Integer

        Dim UnitConvert As Double

        ' The quantity restarts at 0 for each part below, where it counts the children at this level
        ' with the same path and configuration.
        numComp = 0

        ' GetChildren gives the direct child components as an array, and both loops below index it
        ' from 0 to UBound.
        Dim aComponents As Object = swComp.GetChildren
        Dim consulta As String
        Dim swmodelactual As SldWorks.ModelDoc2
        Dim swobj As SldWorks.ModelDoc2
        Dim Hoja As Object


        Try
            ' The three level arrays are resized to i on each pass, so after this loop they hold
            ' exactly this level's children, replacing whatever an earlier call left there;
            ' recursive calls made in the second loop overwrite them again.
            For i = 0 To UBound(aComponents)
                swChildComp = aComponents(i)
                consulta = swChildComp.GetPathName & swChildComp.ReferencedConfiguration

                swCompModel = swChildComp.GetModelDoc2

                Try
                Catch ex As Exception
                End Try
                ReDim Preserve ID_piezas_exportar(i)
                ID_piezas_exportar(i) = consulta

                ReDim Preserve vector_piezas_exportar(i)
                vector_piezas_exportar(i) = swChildComp.GetPathName

                ReDim Preserve vector_configuraciones_piezas_exportar(i)
                vector_configuraciones_piezas_exportar(i) = swChildComp.ReferencedConfiguration
            Next
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: 05" & ex.Message, swMbWarning, swMbOk)
        End Try

        Try
            ' Second pass: each child is either exported or skipped, and in every case it ends at
            ' siguiente_paso and is recursed into.
            For i = 0 To UBound(aComponents)
                swChildComp = aComponents(i)
                consulta = swChildComp.GetPathName & swChildComp.ReferencedConfiguration
                If swChildComp.IsSuppressed() = False Then
                    swCompModel = swChildComp.GetModelDoc2
                    If swCompModel IsNot Nothing AndAlso swCompModel.GetType = 1 Then 'lo haga sólo para piezas
                        Try
                            ' Skips a part whose path and referenced configuration were already
                            ' exported anywhere in the tree. Before the first export the _excel
                            ' array is not allocated, so UBound throws and the enclosing Try lets
                            ' the part through as new. Example: children A/Default, A/Default,
                            ' B/Default; the first A is exported with quantity 2, and the second A
                            ' finds its pair here and is only recursed into.
                            For x = 0 To UBound(vector_piezas_exportar_excel)
                                Try
                                    If (vector_piezas_exportar_excel(x) = swCompModel.GetPathName And vector_configuraciones_piezas_exportar_excel(x) = swChildComp.ReferencedConfiguration) Then
                                        GoTo siguiente_paso
                                    End If
                                Catch ex As Exception
                                End Try
                            Next
                        Catch ex As Exception
                        End Try
                        swPart = swCompModel

                        ' aa is used only to build af, the path string printed for debugging
                        ' further down.
                        aa = Strings.Left(swComp.GetPathName, InStrRev(swComp.GetPathName, "\") - 1) 'devuelve el directorio sin la barra

                        Dim titulopieza As String = swCompModel.GetTitle

                        Dim ListBody As Object
                        Dim aBody As SldWorks.Body2

                        Dim ConfigureName As String

                        ConfigureName = swChildComp.ReferencedConfiguration

                        ' True limits the list to visible bodies of every type.
                        ListBody = swPart.GetBodies2(swAllBodies, True)

                        ' Only the first body decides whether the part counts as sheet metal. A
                        ' part that is not sheet metal, or has no body, goes straight to the recursion.
                        If ListBody Is Nothing Then GoTo siguiente_paso
                        aBody = ListBody(0)
                        If aBody.IsSheetMetal = 0 Then
                            GoTo siguiente_paso
                        End If
                        If aBody.IsSheetMetal = 1 Then
                            System.Diagnostics.Debug.Print("Processing component " & _
                                  titulopieza & " as a sheet metal component")
                            System.Diagnostics.Debug.Print("Current Config is : " & _
                                  ConfigureName)
                        Else
                        End If

                        swPart = swCompModel

                        ' sMatName is a shared field; the call returns the material name and fills
                        ' sMatDB with the material database name.
                        sMatName = swPart.GetMaterialPropertyName2(ConfigureName, sMatDB)
                        ' If there is no material allocated then assign one
                        If sMatName = "" Then sMatName = "None"

                        System.Diagnostics.Debug.Print(" Current material is : " & sMatName)
                        ' Every feature is walked, and each one of type SheetMetal overwrites the
                        ' shared Thickness, so the last such feature wins and a part with none
                        ' keeps the previous part's thickness.
                        swFeat = swCompModel.FirstFeature
                        Do While Not swFeat Is Nothing
                            If swFeat.GetTypeName = "SheetMetal" Then
                                thisFeature = swFeat.GetDefinition

                                ' Get Thickness and print it to Immediate window
                                Thickness = thisFeature.Thickness
                                ' The API gives thickness in meters, so multiplying by 1000 gives
                                ' millimetres, e.g. 0.002 becomes 2.
                                UnitConvert = 1000
                                Thickness = Thickness * UnitConvert
                                System.Diagnostics.Debug.Print(" Thickness is :" & Thickness & " mm")
                            End If

                            swFeat = swFeat.GetNextFeature
                        Loop

                        ' routes:
                        ac = T_nueva_ruta.Text
                        System.Diagnostics.Debug.Print(ac)

                        ' ac is the folder typed in T_nueva_ruta; Dir returns an empty string when
                        ' it does not exist, and it is then created.
                        If Dir(ac, vbDirectory) = "" Then
                            MkDir(ac)
                        End If

                        Try
                            ' Quantity is the number of siblings at this level with the same path
                            ' and configuration, the current child included, so it is at least 1;
                            ' occurrences under other subassemblies are not added in.
                            numComp = 0
                            For jj As Integer = 0 To UBound(aComponents)
                                If (aComponents(jj).GetPathName = swChildComp.GetPathName And aComponents(jj).ReferencedConfiguration = swChildComp.ReferencedConfiguration) Then
                                    numComp = numComp + 1
                                End If

                            Next
                        Catch ex As Exception
                            respuesta = swapp2.SendMsgToUser2("Error en la función: 04B" & ex.Message, swMbWarning, swMbOk)
                        End Try
                        ' All eleven export arrays grow together to
                        ' contador_componentes_exportacion + 1 slots, so one index describes one
                        ' exported part across all of them.
                        ReDim Preserve vector_ruta_PLANO_piezas_exportar_excel(contador_componentes_exportacion)
                        ReDim Preserve vector_NUM_PLANO_piezas_exportar_excel(contador_componentes_exportacion)
                        ReDim Preserve vector_piezas_exportar_excel(contador_componentes_exportacion)
                        ReDim Preserve vector_configuraciones_piezas_exportar_excel(contador_componentes_exportacion)
                        ReDim Preserve vector_cantidades_piezas_exportar_excel(contador_componentes_exportacion)
                        ReDim Preserve vector_espesor_piezas_exportar_excel(contador_componentes_exportacion)
                        ReDim Preserve vector_material_piezas_exportar_excel(contador_componentes_exportacion)

                        ReDim Preserve vector_volumen_piezas_exportar_excel(contador_componentes_exportacion)
                        ReDim Preserve vector_dimensiones_piezas_exportar_excel(contador_componentes_exportacion)
                        ReDim Preserve vector_alto_piezas_exportar_excel(contador_componentes_exportacion)
                        ReDim Preserve vector_ancho_piezas_exportar_excel(contador_componentes_exportacion)
                        ReDim Preserve vector_largo_piezas_exportar_excel(contador_componentes_exportacion)

                        swConfig = swCompModel.GetConfigurationByName(ConfigureName)
                        Try
                            ' If the drawing-name lookup throws, FULLNAME_PLANO keeps the previous
                            ' part's value, and that value then names this part's outputs.
                            FULLNAME_PLANO = OBTENER_DRAWING_NAME(swCompModel, swConfig)
                        Catch ex As Exception
                        End Try
                        Try
                            vector_ruta_PLANO_piezas_exportar_excel(contador_componentes_exportacion) = FULLNAME_PLANO
                            vector_NUM_PLANO_piezas_exportar_excel(contador_componentes_exportacion) = Path.GetFileNameWithoutExtension(FULLNAME_PLANO)
                            vector_piezas_exportar_excel(contador_componentes_exportacion) = swCompModel.GetPathName
                            vector_configuraciones_piezas_exportar_excel(contador_componentes_exportacion) = swChildComp.ReferencedConfiguration
                            vector_cantidades_piezas_exportar_excel(contador_componentes_exportacion) = numComp
                            vector_espesor_piezas_exportar_excel(contador_componentes_exportacion) = Thickness
                            vector_material_piezas_exportar_excel(contador_componentes_exportacion) = sMatName
                        Catch ex As Exception
                        End Try

                        ' Example: material Steel, 2 mm, part Bracket, configuration Default,
                        ' quantity 2 gives aa\Steel\2mm\Bracket - Default - Steel - 2mm - 2qty; it
                        ' is only printed.
                        af = aa & "\" & sMatName & "\" & Thickness & "mm\" & titulopieza & " - " & ConfigureName & " - " & sMatName & " - " & Thickness & "mm - " & numComp & "qty"
                        FORMATO_SALIDA = ".dxf"

                        ' An unchecked B_DXF selects DWG and a checked one selects DXF; Case Else
                        ' cannot be reached for a Boolean.
                        Select Case B_DXF.Checked
                            Case False
                                FORMATO_SALIDA = ".dwg"
                            Case True
                                FORMATO_SALIDA = ".dxf"
                            Case Else
                                FORMATO_SALIDA = ".dxf"
                        End Select
                        ' sPathName carries no extension; FORMATO_SALIDA, or a sheet suffix plus
                        ' FORMATO_SALIDA, is appended at each export. Example: drawing P-100,
                        ' Steel, 2 mm, quantity 3 gives carpeta_guardado\P-100 - Steel - 2 mm - 3
                        ' qty.
                        If R_guardado_exportacion_num_pieza_mat.Checked = True Then
                            sPathName = carpeta_guardado & "\" & Path.GetFileNameWithoutExtension(FULLNAME_PLANO) & " - " & sMatName & " - " & Thickness & " mm" & " - " & numComp & " qty"
                        Else
                            sPathName = carpeta_guardado & "\" & Path.GetFileNameWithoutExtension(FULLNAME_PLANO)
                        End If

                        System.Diagnostics.Debug.Print(af)
                        Try
                            Try
                                ' Opens the part silently as a part document (type 1, option 1)
                                ' and then activates it, so swobj is the window used for views,
                                ' image and export.
                                swobj = swApp.OpenDoc6(swCompModel.GetPathName, 1, 1, "", longstatus, lWarnings)
                            Catch ex As Exception
                            End Try
                            Try
                                swobj = swApp.ActivateDoc3(swCompModel.GetPathName, True, swRebuildOnActivation, longstatus) ' activar pieza
                            Catch ex As Exception

                            End Try
                        Catch ex As Exception

                        End Try
                        ' Shows the referenced configuration so that volume and dimensions are
                        ' measured for it rather than for the configuration last displayed.
                        bPartSelected = swCompModel.ShowConfiguration2(ConfigureName) 'configurar la pieza para calcular las dimensiones:
                        Try
                            Try
                                CALCULAR_VOLUMEN(swobj, swConfig)
                                ' CALCULAR_VOLUMEN reports through the shared fields
                                ' volumen_texto, DIMENSIONES, largo, ancho and alto. If it throws,
                                ' volume and dimensions stay empty in this slot, but largo, ancho
                                ' and alto are still copied from whatever values they already
                                ' hold.
                                vector_volumen_piezas_exportar_excel(contador_componentes_exportacion) = volumen_texto
                                vector_dimensiones_piezas_exportar_excel(contador_componentes_exportacion) = DIMENSIONES

                            Catch ex As Exception
                            End Try
                            Try
                                vector_largo_piezas_exportar_excel(contador_componentes_exportacion) = largo
                                vector_ancho_piezas_exportar_excel(contador_componentes_exportacion) = ancho
                                vector_alto_piezas_exportar_excel(contador_componentes_exportacion) = alto
                            Catch ex As Exception
                            End Try
                        Catch ex As Exception
                        End Try


                        ' Incremented before any file is written, so a part whose exports fail is
                        ' still recorded and counts as done for the duplicate check.
                        contador_componentes_exportacion = contador_componentes_exportacion + 1

                        Try
                            Dim doctype As String = swCompModel.GetType
                            Dim modelviews As Object = swCompModel.GetModelViewNames
                            ' Types 1 and 2 are parts and assemblies; they are turned to the
                            ' isometric view before zooming, so the image shows the whole model.
                            If doctype = 1 Or doctype = 2 Then
                                Try
                                    swobj.ShowNamedView2("", swIsometricView)
                                Catch ex As Exception
                                End Try
                                swobj.ViewZoomtofit2()
                            Else
                                swobj.ViewZoomtofit2()
                            End If
                        Catch ex As Exception
                        End Try

                        ''''''''''''''''''''tomar imagen:  1.0
                        Try
                            If Check_generar_imagen.Checked = True Then
                                Try
                                    ' The image is named after the drawing's file name, placed in
                                    ' carpeta_guardado, and taken for the referenced
                                    ' configuration.
                                    CREAR_IMAGEN(swobj, swChildComp.ReferencedConfiguration, Path.GetFileNameWithoutExtension(FULLNAME_PLANO), carpeta_guardado)
                                Catch ex As Exception
                                    respuesta = swApp.SendMsgToUser2(ex.Message, 2, 2)
                                End Try

                            End If
                        Catch ex As Exception
                        End Try
                        '''''' Creación de planos: pdf y dxf

                        Try
                            If Check_exportar_dxf_de_la_pieza.Checked = True Then
                                Try
                                    sumar_bits()
                                Catch ex As Exception

                                End Try


                                swPart = swCompModel

                                ' This modal message shows the target file, and the export waits
                                ' until the user dismisses it, once for each exported part.
                                respuesta = swapp.SendMsgToUser2(sPathName & FORMATO_SALIDA, swMbInformation, swMbOk)

                                Try
                                    swModel = swapp.ActiveDoc
                                    Dim pathaal As String = swModel.GetPathName
                                    ' Writes the part's sheet-metal flat pattern to sPathName plus
                                    ' the chosen extension; ExportToSingleFile and
                                    ' SheetMetalOptions are shared settings.
                                    swPart.ExportToDWG2(sPathName & FORMATO_SALIDA, swobj.GetPathName, swExportToDWG_ExportSheetMetal, ExportToSingleFile, Nothing, False, False, SheetMetalOptions, Nothing) 'exportar DXF de la pieza:

                                Catch ex As Exception

                                End Try

                                Try


                                Catch ex As Exception

                                End Try

                            End If


                        Catch ex As Exception
                        End Try


                        Try
                            '==========Creación de dibujos en pdf:
                            If (Check_exportar_dxf_del_plano.Checked = True) Or Check_exportar_pdf_del_plano.Checked = True Then
                                '______________________________PASO 1º Abrir el Documento DRAWING ___________________________________
                                Dim SWDRAWING_OUT As String = FULLNAME_PLANO
                                ' The drawing is handled only if its file exists. Open documents
                                ' are compared by lower-cased path to learn whether it is already
                                ' open, and this scan leaves swmodel_inicial pointing at the last
                                ' document listed.
                                If (Funciones.Verificar_Existe(SWDRAWING_OUT) = True) Then
                                    Dim numero_docs_activos_drawing As Integer
                                    numero_docs_activos_drawing = swApp.GetDocumentCount
                                    System.Diagnostics.Debug.Print("NºDoc. abiertos:   ;" & numero_docs_activos_drawing)
                                    Dim open_docs As Object
                                    open_docs = swApp.GetDocuments
                                    Dim a, b As Integer
                                    a = LBound(open_docs)
                                    b = UBound(open_docs)
                                    Dim salida As Boolean = False
                                    For k = a To b
                                        Variables_Globales.swmodel_inicial = open_docs(k)
                                        Dim document_path_open As String = swmodel_inicial.GetPathName
                                        System.Diagnostics.Debug.Print("Ruta del documento abierto núm." & k & ": " & document_path_open)
                                        If LCase(SWDRAWING_OUT) = LCase(document_path_open) Then

                                            System.Diagnostics.Debug.Print("plano abierto")
                                            salida = True
                                        End If
                                    Next

                                    If salida = True Then
                                        ' An already open drawing is activated and rebuilt so the
                                        ' exports reflect the current model; otherwise it is
                                        ' opened silently as a drawing (type 3).
                                        swmodelactual = swApp.IActivateDoc3(SWDRAWING_OUT, True, longstatus)
                                        '''forzar actualización:
                                        swmodelactual.EditRebuild3()
                                        swdraw = swmodelactual

                                    Else
                                        swdraw = swApp.OpenDoc6(SWDRAWING_OUT, 3, 1, "", longstatus, lWarnings) 'open
                                    End If

                                    plano_abierto_para_pdf = True

                                    If Check_exportar_dxf_del_plano.Checked = True Then
                                        Try
                                            Dim numstr As String = 0

                                            swSheet = (swdraw.GetCurrentSheet)
                                            Dim Sheet As SldWorks.Sheet = swdraw.GetCurrentSheet

                                            System.Diagnostics.Debug.Print("Active sheet name: " & Sheet.GetName)

                                            Dim sheetNames As Object
                                            sheetNames = swdraw.GetSheetNames
                                            swmodelactual = swApp.ActiveDoc

                                            ' UBound above 0 means several sheets. Each sheet is
                                            ' activated before its SaveAs, giving one file per
                                            ' sheet named sPathName, a dash, the sheet name and
                                            ' the extension, e.g. P-100-Sheet2.dxf. A single sheet
                                            ' is written once using the same naming.
                                            If UBound(sheetNames) > 0 Then
                                                For Each Hoja In sheetNames
                                                    System.Diagnostics.Debug.Print("Other sheet name: " & Hoja)
                                                    Dim swsheetactiva As SldWorks.Sheet = swdraw.Sheet(Hoja)
                                                    swdraw.ActivateSheet(Hoja)

                                                    Try
                                                        value = swmodelactual.Extension.SaveAs(sPathName & "-" & Hoja & FORMATO_SALIDA, swSaveAsCurrentVersion, swSaveAsOptions_Silent, Nothing, errors, warnings)
                                                    Catch ex As Exception
                                                    End Try
                                                Next

                                            Else 'hoja unica
                                                Hoja = Sheet.GetName

                                                Try
                                                    value = swmodelactual.Extension.SaveAs(sPathName & "-" & Hoja & FORMATO_SALIDA, swSaveAsCurrentVersion, swSaveAsOptions_Silent, Nothing, errors, warnings)
                                                Catch ex As Exception
                                                End Try

                                            End If
                                        Catch ex As Exception
                                        End Try
                                    End If

                                    If Check_exportar_pdf_del_plano.Checked = True Then
                                        Try
                                            ' imprimir_pdf receives the drawing and the base name
                                            ' without extension.
                                            imprimir_pdf(swdraw, sPathName)
                                        Catch ex As Exception

                                        End Try

                                        ' A drawing this export opened is closed whether or not a PDF
                                        ' was printed, so drawings do not pile up across parts; one the
                                        ' user had open stays open with its edits.
                                        If Not salida Then swApp.CloseDoc(SWDRAWING_OUT)

                                    Else
                                        If Not salida Then swApp.CloseDoc(SWDRAWING_OUT)
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                        End Try

                        ''salir de la pieza:
                        Try
                            ' Closes the part opened for this child, then re-activates
                            ' swmodel_inicial; after the drawing scan, that is the last document
                            ' the scan listed.
                            swApp.CloseDoc(swobj.GetPathName)
                        Catch ex As Exception
                        End Try
                        Try
                            swmodelactual = swApp.IActivateDoc3(swmodel_inicial.GetPathName, True, longstatus)
                        Catch ex As Exception

                        End Try
                    End If
                Else
                    ' Suppressed children are only logged here, but they still reach the recursion
                    ' below.
                    System.Diagnostics.Debug.Print("Skipped")
                End If

siguiente_paso:
                ' Reached by every child, whether exported, skipped or suppressed, so the whole
                ' tree is visited; each nested call overwrites the level arrays and numComp.
                TraverseComponent(swChildComp, nLevel + 1)
            Next
        Catch ex As Exception

            respuesta = swapp2.SendMsgToUser2("Error en la función: 056" & ex.Message, swMbWarning, swMbOk)
        End Try

    End Sub

End Class
