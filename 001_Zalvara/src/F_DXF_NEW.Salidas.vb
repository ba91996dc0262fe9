Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility.VB6.Support
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swdocumentmgr

Partial Public Class F_DXF_NEW
    Inherits System.Windows.Forms.Form

    Private bRet As Boolean

    Sub CREAR_EXCEL_SALIDA_DATOS()

    End Sub

    Public Sub CREAR_IMAGEN(ByVal SWMODEL As SolidWorks.Interop.sldworks.ModelDoc2, configname As String, num_pieza As String, RUTA_SALIDA As String)


        Dim RetPathName As String
        Dim docmgrapp As SolidWorks.Interop.swdocumentmgr.SwDMApplication
        Dim swClassFact As SolidWorks.Interop.swdocumentmgr.SwDMClassFactory
        Dim Doc As SolidWorks.Interop.swdocumentmgr.SwDMDocument13
        Dim openError As SwDmDocumentOpenError


        RetPathName = SWMODEL.GetPathName


        Try


            sDocFileName = RetPathName

            ' Determinar el tipo de documento.
            If InStr(LCase(sDocFileName), "sldprt") > 0 Then
                nDocType = SwDmDocumentType.swDmDocumentPart
            ElseIf InStr(LCase(sDocFileName), "sldasm") > 0 Then
                nDocType = SwDmDocumentType.swDmDocumentAssembly
            ElseIf InStr(LCase(sDocFileName), "slddrw") > 0 Then
                nDocType = SwDmDocumentType.swDmDocumentDrawing
            Else
                nDocType = 0
                GoTo QuitNow
            End If


            ''Lee la imagen de previsualización

            Try
                Try
                    ' Failures here are shown to the user and the method carries on. A later
                    ' Nothing reference then ends in a silent catch.
                    swClassFact = CreateObject("SwDocumentMgr.SwDMClassFactory")

                Catch ex As Exception
                    respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)

                End Try


                Try

                    docmgrapp = swClassFact.GetApplication(sLicenseKey)

                    If docmgrapp Is Nothing Then

                        respuesta = swApp.SendMsgToUser2("docmgrapp is nothing", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                    End If
                Catch ex As Exception
                    respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                End Try

                Try

                    Doc = docmgrapp.GetDocument(sDocFileName, nDocType, True, openError)


                Catch ex As Exception
                    respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                End Try

                Try
                    swDoc10 = Doc
                Catch ex As Exception
                    respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                End Try

                Try
                Catch ex As Exception

                End Try

                ' Obtener la administrador de configuración para el documento.
                swCfgMgr = swDoc10.ConfigurationManager

                ' Obtener los nombres de cada configuración
                vCfgNameArr = swCfgMgr.GetConfigurationNames

                swCfg = swCfgMgr.GetConfigurationByName(configname)

                Try
                    pPreview = swCfg.GetPreviewBitmap(nRetVal)
                    ' If the preview read throws, image stays Nothing, the Save below throws and
                    ' is caught, and no bitmap is written.
                    image = IPictureDispToImage(pPreview)

                Catch ex As Exception

                End Try




            Catch ex As Exception

            End Try


            Try

                Dim sPathName As String = (RUTA_SALIDA & "\" & num_pieza).Replace("\"c, System.IO.Path.DirectorySeparatorChar)

                Try
                    ' An existing bitmap at this path is kept and never overwritten. ".bmp" is
                    ' appended to RUTA_SALIDA, so "C:\out\A100" is written as "C:\out\A100.bmp".
                    If System.IO.File.Exists(sPathName & ".bmp") = True Then

                    Else
                        image.Save(sPathName & ".bmp", System.Drawing.Imaging.ImageFormat.Bmp)
                    End If
                Catch ex As Exception

                End Try

                ' respuesta becomes True whether or not the bitmap was saved.
                respuesta = True
                Try
                    Debug.Print("    Preview stream  = " & swDoc10.PreviewStreamName)
                Catch ex As Exception

                End Try


                Try
                    Doc.CloseDoc()
                    swDoc10.CloseDoc()
                Catch ex As Exception

                End Try
            Catch ex As Exception

            End Try

            ' image is a shared field. Clearing it stops a later call whose preview read fails
            ' from saving this call's picture.
            If image IsNot Nothing Then image.Dispose()
            image = Nothing


        Catch ex As Exception

        End Try

QuitNow:


    End Sub

    Public swCfgMgr As SolidWorks.Interop.swdocumentmgr.SwDMConfigurationMgr
    Public vCfgNameArr As Object
    Public swCfg As SolidWorks.Interop.swdocumentmgr.SwDMConfiguration13
    Public nDocType As Long


    Public image As Image

    Public sDocFileName As String

    Public swDoc10 As SolidWorks.Interop.swdocumentmgr.SwDMDocument10

    Public pPreview As stdole.IPictureDisp

    Public sPathName As String

    Public Function OBTENER_DRAWING_NAME(swmodel As ModelDoc2, configuration As Configuration) As String


        Dim config As Configuration

        Dim DrawingName As String = Nothing

        config = configuration


        'Obtener directorio de archivo de dibujo asociado a la pieza
        Dim PathFolder As String = System.IO.Path.GetDirectoryName(swmodel.GetPathName())

        'Obtener nombre del archivo de la pieza
        Filename = System.IO.Path.GetFileNameWithoutExtension(swmodel.GetPathName())


        'Determinar el origen del número de elemento de BOM
        Debug.Print(config.Name)


        ' For swCustomProperty, or any source not listed, DrawingName stays Nothing. It joins as
        ' empty text, so the result ends in "\.slddrw".
        Select Case config.BOMPartNoSource

            'CASO POR DEFECTO: 
            'EDICIÓN DIRECTA: ES POSIBLE INTRODUCIR UN NUEVO NOMBRE DE ARCHIVO DE DIBUJO EN EL CAMPO "ARCHIVO DE DIBUJO" DEL CUADRO DE DIALOGO DE CONFIGURACIÓN

            Case swBomPartNoSource_e.swConfiguration

                DrawingName = config.Name

            Case swBomPartNoSource_e.swAlternateConfiguration
                'CADENA ALTERNATIVA: CUADRO DE TEXTO SITUADO SOB LA OPCIÓN NOMBRE DE CADENA. 
                'PUEDE INTRODUCIRSE EN EL UNA VERSIÓN ALTERNATIVA DE NOMBRE DE ARCHIVO.
                DrawingName = config.AlternateName


            Case swBomPartNoSource_e.swCompName
                'CADENA DEL BLOQUE DE RÓTULO EN EL DIBUJO: CUADRO DE TEXTO SITUADO SOB LA OPCIÓN "CADENA DE BLOQUE DE RÓTULO".
                'PUEDE INTRODUCIRSE EN EL UNA VERSIÓN NUEVA DE NOMBRE DE ARCHIVO.

                DrawingName = Filename

            Case swBomPartNoSource_e.swParentConfiguration
                'CONFIGURACIÓN DE ENSAMBLAJE PRINCIPAL: ESTE ES EL VALOR POR DEFECTO DE LAS CONFIGURACIONES DE SUBENSAMBLAJE.
                Dim parentconfig As Configuration
                parentconfig = config.GetParent
                ' The recursion returns a full path, so its folder and extension are stripped to
                ' keep only the name. It climbs parent configurations until one uses another
                ' source. The folder always comes from swmodel.
                DrawingName = System.IO.Path.GetFileNameWithoutExtension(OBTENER_DRAWING_NAME(swmodel, parentconfig))

            Case swBomPartNoSource_e.swCustomProperty


        End Select

        Debug.Print("Nº PIEZA 1ª CONF.   :" & DrawingName)

        'Obtener el nombre del archivo de dibujo asociado a la configuración del modelo
        Dim NombreArchivoDeDibujo As String = PathFolder & "\" & DrawingName & ".slddrw"

        NombreArchivoDeDibujo = PathFolder & "\" & DrawingName & ".slddrw"

        Debug.Print("RUTA PLANO CONF.(0):   " & NombreArchivoDeDibujo)

        Return NombreArchivoDeDibujo


    End Function

    ' Exportar a Pdf

    Public Sub imprimir_pdf(ByVal swmodel As SolidWorks.Interop.sldworks.ModelDoc2, nombre_guardado As String)

        Dim errors As Integer
        Dim warnings As Integer


        ' This call is late bound because ModelDoc2 does not declare GetCurrentSheet, so swmodel
        ' must be a drawing.
        swSheet = CObj(swmodel).GetCurrentSheet

        Dim varSheetArr() As Object
        ReDim Preserve varSheetArr(0)

        ' Hace de la hoja de cálculo actual
        varSheetArr(0) = swSheet

        Dim dispWrappers() As DispatchWrapper = Nothing


        ' The wrappers make the sheets cross to COM as dispatch objects rather than variants.
        dispWrappers = ObjectArrayToDispatchWrapperArray(varSheetArr)

        Dim ModDoc As ModelDocExtension = swmodel.Extension

        Dim exportPDFData As ExportPdfData

        exportPDFData = swapp2.GetExportFileData(swExportDataFileType_e.swExportPdfData)
        Try
            bRet = exportPDFData.SetSheets(swExportDataSheetsToExport_e.swExportData_ExportAllSheets, dispWrappers)
        Catch ex As Exception

        End Try


        '' Set the name of the file.
        Filename = nombre_guardado & ".pdf"

        ' Save the drawing as a PDF file.
        bRet = False

        Try
            ' The silent option keeps SolidWorks from showing dialogs. Problems come back only
            ' through errors and warnings.
            bRet = ModDoc.SaveAs(Filename, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, exportPDFData, errors, warnings)

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
        End Try

        If Not bRet Then
            respuesta = swApp.SendMsgToUser2("No se pudo guardar el PDF " & Filename & " (errores: " & errors & ", avisos: " & warnings & ")", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
        End If

    End Sub

End Class
