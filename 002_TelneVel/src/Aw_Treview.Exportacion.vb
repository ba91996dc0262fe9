' Prints and exports SolidWorks drawing sheets chosen in the form's ListView, either to a printer
' or as PDF, DWG and DXF files. ABRIR_PLANOS_PARA_EXPORTAR_PDF_DWG and imprimir_hoja each open a
' drawing silently and read-only, activate the sheet named in the row, stamp the OF custom
' property and pass the sheet to EXPORTACION_HOJA_PDF. That method picks the sheets, output folder
' and file name, saves the PDF and calls exportar_dxf_dwg for CAD formats. Work passes through
' class-level fields such as name_plano_para_imprimir, vector_impresion, filelocation, swModExt
' and swExportPDFData, so EXPORTACION_HOJA_PDF needs the target drawing active, and
' exportar_dxf_dwg needs the folder and save extension that EXPORTACION_HOJA_PDF has set.
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swdocumentmgr
Imports ThoughtWorks.QRCode.Codec
Partial Public Class Aw_Treview
    Inherits System.Windows.Forms.Form
#Region "IMPRIMIR HOJAS SOLIDWORKS"

    ''' <summary>
    ''' Prints one ListView row: opens the drawing in name_plano_para_imprimir, matches a printer
    ''' paper size to the sheet, sets page setup and the OF property, prints the sheet and, if any
    ''' export flag is on, exports it before closing the drawing.
    ''' </summary>
    Public Sub imprimir_hoja(tipo_documento_referenciado_en_el_plano As String, ByVal swSheet As SolidWorks.Interop.sldworks.Sheet, item As System.Windows.Forms.ListViewItem)
        Dim contador_hojas As Integer = 0
        Dim hojaactiva As Boolean = False
        Dim swModel As SolidWorks.Interop.sldworks.ModelDoc2
        Dim drawingDocTarget As SolidWorks.Interop.sldworks.DrawingDoc
        swModel = swApp.OpenDoc6(name_plano_para_imprimir, SolidWorks.Interop.swconst.swDocumentTypes_e.swDocDRAWING, swOpenDocOptions_e.swOpenDocOptions_Silent Or swOpenDocOptions_e.swOpenDocOptions_ReadOnly, "", nErrors, nWarnings)
        Try
            ' A failure to activate is ignored; whatever document is then active is treated as the
            ' drawing below.
            swModel = swApp.ActivateDoc2(name_plano_para_imprimir, True, errors)
        Catch ex As Exception
        End Try
        drawingDocTarget = swApp.ActiveDoc
        ' The sheet is read again after ActivateSheet, and that second read is the sheet used from
        ' here on.
        swSheet = drawingDocTarget.GetCurrentSheet
        hojaactiva = drawingDocTarget.ActivateSheet(name_HOJA_para_imprimir)
        swSheet = drawingDocTarget.GetCurrentSheet
        Try
            ' Colour changes are applied before printing so the printout and any export from this
            ' sheet show them; errors in either step are swallowed.
            If imprimir_iso_a_color = True Then
                poner_iso_a_color(swModel, swSheet)
            End If
        Catch ex As Exception
        End Try
        Try
            If imprimir_todo_a_color = True Then
                poner_todo_a_color(swModel, swSheet)
            End If
        Catch ex As Exception
        End Try
        Dim objname As Object = swSheet.GetSheetFormatName()
        objname = swSheet.GetTemplateName()
        Dim properties2 As Object = swSheet.GetProperties
        Dim paper_size As Integer
        Dim width As Double
        Dim height As Double
        ' GetSize returns a size code and fills width and height in metres; both are compared in
        ' millimetres further down.
        paper_size = swSheet.GetSize(width, height)
        swModel.Printer = impresora_plano
        Dim propiedades_hoja As Object = swSheet.GetProperties
        Dim tamañohoja As String = ""
        Dim impresora As String = impresora_plano
        ' GetPaperSize fills tamañohoja with a ";" separated text: field 0 is compared with "A4",
        ' field 1 goes to tamaño_papel and field 2 picks the orientation.
        GetPaperSize(properties2(0), tamañohoja)
        propiedades_hoja = swSheet.GetProperties

        impresora_plano = impresora
        Dim division_tamaño_papel As Object = Split(tamañohoja, ";")
        tamaño_papel = division_tamaño_papel(1)
        Dim extensionModel As SolidWorks.Interop.sldworks.PageSetup = swModel.PageSetup
        extensionModel.ScaleToFit = ajustar_papel

        impresora = impresora_plano
        Debug.Print(impresora)
        Dim settingString As String = vbNullString
        Dim settingPrinter As System.Drawing.Printing.PrinterSettings = New System.Drawing.Printing.PrinterSettings()
        'https://msdn.microsoft.com/en-us/library/system.drawing.printing.papersize(v=vs.110).aspx
        ''https://msdn.microsoft.com/en-us/library/system.drawing.printing.papersize.rawkind(v=vs.110).aspx

        If sehamodificado_tamaño_papel = True Then
            ' When the paper size was changed by the user, the printer lookup is skipped and
            ' indicador_tamaño_papel keeps the value already set.
            GoTo saltar
        End If

        ' Only the installed printer whose name equals impresora, ignoring case, has its paper
        ' list searched.
        For Each settingString In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            If LCase(settingString) = LCase(impresora) Then
                Dim m_objPrinter As System.Drawing.Printing.PrinterSettings
                m_objPrinter = New System.Drawing.Printing.PrinterSettings()
                m_objPrinter.PrinterName = settingString

                For Each paperSize As System.Drawing.Printing.PaperSize In m_objPrinter.PaperSizes
                    ' PaperSize measures in hundredths of an inch, so multiplying by 0.254 gives
                    ' millimetres, rounded on assignment to Integer: 1654 becomes 420 and 1169
                    ' becomes 297.
                    Dim altura_papel_mm As Integer = paperSize.Height * 0.254
                    Dim anchura_papel_mm As Integer = paperSize.Width * 0.254
                    Debug.Print(paperSize.PaperName & "--" & paperSize.Height * 2.54 & " :" & paperSize.Width * 2.54)
                    Debug.Print(paperSize.PaperName)
                    Debug.Print(altura_papel_mm)
                    Debug.Print(anchura_papel_mm)
                    Debug.Print("=============")

                    Dim tp As String = division_tamaño_papel(0)
                    ' For A4 sheets the first printer paper whose name contains "A4" wins, without
                    ' any size check.
                    If tp = "A4" Then
                        If InStr(1, paperSize.PaperName, tp) > 0 Then
                            indicador_tamaño_papel = paperSize.RawKind
                            GoTo saltar
                        End If
                    End If
                    ' Printer height is compared with sheet width and printer width with sheet
                    ' height: an A3 landscape sheet of 0.42 by 0.297 m gives 420 and 297, which
                    ' matches a paper of height 1654 and width 1169.
                    If altura_papel_mm = (width * 1000) And anchura_papel_mm = (height * 1000) Then
                        indicador_tamaño_papel = paperSize.RawKind
                        GoTo saltar
                    End If
                Next
            End If
        Next
saltar:
        ' If no paper matched, the paper size from an earlier call stays in
        ' indicador_tamaño_papel.
        extensionModel.PrinterPaperSize = indicador_tamaño_papel
        Debug.Print(extensionModel.PrinterPaperSize)
        extensionModel.HighQuality = True
        propiedades_hoja = swSheet.GetProperties
        ' Field 2 values 7 and 1 select orientation 1; anything else selects orientation 2.
        If division_tamaño_papel(2) = 7 Or division_tamaño_papel(2) = 1 Then
            extensionModel.Orientation = 1

            extensionModel.ScaleToFit = ajustar_papel
        Else
            extensionModel.Orientation = 2

            extensionModel.ScaleToFit = ajustar_papel
        End If
        If sehamodificado_tamaño_papel = True Then
            ' A user-chosen paper size always forces scale-to-fit, overriding ajustar_papel.
            extensionModel.ScaleToFit = True
        End If

        ' This replaces the HighQuality value set just after the paper size.
        extensionModel.HighQuality = alta_calidad
        Dim swModExt As IModelDocExtension
        Dim bool_retorned As Integer

        swModExt = swModel.Extension
        bool_retorned = extensionModel.Orientation
        Dim prop_mng2 As CustomPropertyManager = swModel.Extension.CustomPropertyManager("")

        ' Set follows Add2 so the OF value is written even when the property already exists in the
        ' file.
        Dim retval As Object = prop_mng2.Add2("OF", swCustomInfoType_e.swCustomInfoText, Orden_Fabricacion)

        retval = prop_mng2.Set("OF", Orden_Fabricacion)
        Dim modeldoc6 As ModelDoc2
        modeldoc6 = swApp.ActiveDoc
        Dim vnames_Hojas_del_documento As Object
        vnames_Hojas_del_documento = swModel.GetSheetNames()
        ' The sheet name is read again from column 1 of the row, so the search below uses this
        ' row's sheet.
        name_HOJA_para_imprimir = item.SubItems(1).Text
        For contador_hojas = 0 To UBound(vnames_Hojas_del_documento)
            If vnames_Hojas_del_documento(contador_hojas) = name_HOJA_para_imprimir Then
                If imprimir = True Then
                    ' PrintOut2 takes a 1-based page number, so the sheet's 0-based position in
                    ' GetSheetNames is raised by one.
                    swModel.Extension.PrintOut2(contador_hojas + 1, copias, False, impresora_plano, "")
                End If
                If imprimir_pdf = True Or IMPRIMIR_Dxf = True Or IMPRIMIR_DWG = True Then
                    ' True tells the export that colours were already applied here, so it does not
                    ' apply them again in separate-sheet mode.
                    EXPORTACION_HOJA_PDF(swSheet, item, True)
                End If
                Exit For
            End If
        Next
        ' The drawing is closed by its path after printing and exporting.
        swApp.CloseDoc(swModel.GetPathName)

    End Sub
    ''' <summary>
    ''' Assigns the drawing to swdraw and walks its views, reading the referenced model name and
    ''' configuration of the second view into locals.
    ''' </summary>
    Public Function OBTENER_MODEL_DOC_DE_DRAW(SWMODEL_TEMP As ModelDoc2)
        Dim nameDwg As String = ""
        Dim nameCnfg As String = ""
        swdraw = SWMODEL_TEMP
        swview = swdraw.GetFirstView
        Dim count As Integer = 0
        Dim viewBoxStatus As Integer
        'This While loop walks through each view on the sheet.
        While Not swview Is Nothing
            'The first view is the sheet format; only the view after it is read.
            If count = 1 Then
                ' The referenced model is loaded first when needed, so its name and configuration
                ' can be read from the view.
                If swview.IsModelLoaded = False Then viewBoxStatus = swview.LoadModel

                Debug.Print("  View = " & swview.Name)
                nameDwg = swview.GetReferencedModelName()
                nameCnfg = swview.ReferencedConfiguration
                Debug.Print("    Config = " & swview.ReferencedConfiguration)
            End If

            swview = swview.GetNextView
            count = count + 1
        End While


    End Function
#End Region
#Region "EXPORTAR DOCUMENTO PDF"
    ''' <summary>
    ''' Exports every checked ListView row: sets the OF value and language suffix, records the rows
    ''' for combined export, then opens each row's drawing and calls EXPORTACION_HOJA_PDF.
    ''' </summary>
    Public Sub ABRIR_PLANOS_PARA_EXPORTAR_PDF_DWG()
        Orden_Fabricacion = txtTextoQR2.Text
        ' C_IDIOMA holds "language;code"; for "X;EN" idioma becomes "X" and codigo_idioma "_EN",
        ' and a missing code part is caught and leaves codigo_idioma empty.
        Dim division_texto_idioma As Object = Split(C_IDIOMA.Text, ";")
        Try
            idioma = division_texto_idioma(0)
        Catch ex As Exception
        End Try
        Try
            codigo_idioma = "_" & division_texto_idioma(1)

        Catch ex As Exception
            codigo_idioma = ""
        End Try
        ' The counter restarts so the arrays below are filled from index 0 on each run.
        contador_vector_impresion = 0
        ' In combined mode the first pass lists every checked drawing path (column 9) with its
        ' sheet name (column 1) in two parallel arrays, which EXPORTACION_HOJA_PDF searches to
        ' pick the sheets of one file.
        If C_exportar_hojas_separadas.Checked = False Then
            For Each item As System.Windows.Forms.ListViewItem In ListView1.Items
                If item.Checked = True Then
                    Dim listviewI As System.Windows.Forms.ListViewItem = item
                    Debug.WriteLine(listviewI)
                    index = item.Index
                    name_plano_para_imprimir = item.SubItems(9).Text
                    name_HOJA_para_imprimir = item.SubItems(1).Text
                    ' Both arrays grow by one slot per checked row, keeping the same index for
                    ' path and sheet.
                    ReDim Preserve vector_impresion(contador_vector_impresion)
                    ReDim Preserve vector_hojas_impresion(contador_vector_impresion)
                    vector_impresion(contador_vector_impresion) = name_plano_para_imprimir
                    vector_hojas_impresion(contador_vector_impresion) = name_HOJA_para_imprimir
                    contador_vector_impresion = contador_vector_impresion + 1
                End If
            Next
        End If

        ' The second pass opens each checked row's drawing; column 8 holds the referenced document
        ' type used for the file name.
        For Each item As System.Windows.Forms.ListViewItem In ListView1.Items
            If item.Checked = True Then
                Dim listviewI As System.Windows.Forms.ListViewItem = item
                Debug.WriteLine(listviewI)

                index = item.Index
                name_plano_para_imprimir = item.SubItems(9).Text
                name_HOJA_para_imprimir = item.SubItems(1).Text
                Dim contador_hojas As Integer = 0
                Dim hojaactiva As Boolean = False
                tipo_documento_referenciado_en_el_plano = item.SubItems(8).Text
                Try
                    Dim swModel As SolidWorks.Interop.sldworks.ModelDoc2
                    swModel = swApp.OpenDoc6(name_plano_para_imprimir, SolidWorks.Interop.swconst.swDocumentTypes_e.swDocDRAWING, swOpenDocOptions_e.swOpenDocOptions_Silent Or swOpenDocOptions_e.swOpenDocOptions_ReadOnly, "", nErrors, nWarnings)
                    Dim drawingDocTarget As SolidWorks.Interop.sldworks.DrawingDoc
                    swApp.ActivateDoc2(name_plano_para_imprimir, True, errors)
                    drawingDocTarget = swApp.ActiveDoc
                    Dim swSheet As SolidWorks.Interop.sldworks.Sheet
                    swSheet = drawingDocTarget.GetCurrentSheet
                    hojaactiva = drawingDocTarget.ActivateSheet(name_HOJA_para_imprimir)
                    swSheet = drawingDocTarget.GetCurrentSheet

                    ' The OF property is written into the drawing before export, as in
                    ' imprimir_hoja.
                    Dim prop_mng As CustomPropertyManager = swModel.Extension.CustomPropertyManager("")
                    Dim retval As Object = prop_mng.Add2("OF", swCustomInfoType_e.swCustomInfoText, Orden_Fabricacion)
                    retval = prop_mng.Set("OF", Orden_Fabricacion)
                    Try
                        ''controlamos todos los errores que puede generar el componente que podemos tener alineado.
                        EXPORTACION_HOJA_PDF(swSheet, item, False)

                    Catch ex As Exception
                    End Try
                    ' Closing is inside the outer Try, so a failure in any earlier step skips it
                    ' and moves to the next row.
                    swApp.CloseDoc(swModel.GetPathName)
                Catch ex As Exception
                End Try
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds the list of sheets to export from the active document, picks the output folder and
    ''' file name, saves a PDF when IMPRIMIR_PDF is set and then calls exportar_dxf_dwg for DWG and
    ''' DXF.
    ''' </summary>
    Public Sub EXPORTACION_HOJA_PDF(ByVal swSheet As SolidWorks.Interop.sldworks.Sheet, item As System.Windows.Forms.ListViewItem, desde_boton_print As Boolean)
        Dim hojas_para_exportar() As Object
        Dim swSheetArray As System.Runtime.InteropServices.DispatchWrapper()
        Dim resultado_bool As Boolean

        Dim swModelActivo As ModelDoc2
        swModelActivo = swApp.ActiveDoc
        If C_exportar_hojas_separadas.Checked = True Then
            ' Colours are applied here only for calls from the export button, since imprimir_hoja
            ' has already applied them to the sheet.
            If desde_boton_print = False Then
                If IMPRIMIR_PDF = True Then
                    Try
                        If imprimir_iso_a_color = True Then
                            poner_iso_a_color(swModelActivo, swSheet)
                        End If
                    Catch ex As Exception
                    End Try
                    Try

                        If imprimir_todo_a_color = True Then
                            poner_todo_a_color(swModelActivo, swSheet)
                        End If
                    Catch ex As Exception
                    End Try
                End If

            End If
            ' In separate mode only the active sheet is exported, wrapped as a single-element
            ' array.
            swSheet = swModelActivo.GetCurrentSheet
            ReDim Preserve hojas_para_exportar(0)
            hojas_para_exportar(0) = swSheet
            ' SetSheets needs the sheet objects as DispatchWrapper entries to cross into COM.
            swSheetArray = ObjectArrayToDispatchWrapperArray(hojas_para_exportar)

        Else

            Dim vnames_Hojas_del_documento As Object
            Dim swDraw As SolidWorks.Interop.sldworks.DrawingDoc

            Try
                Try
                    swDraw = swApp.ActiveDoc
                    vnames_Hojas_del_documento = swDraw.GetSheetNames()
                Catch ex As Exception
                End Try
                ''hemos conseguido ver todos los nombre de las hojas
                Dim limite As Integer = UBound(vnames_Hojas_del_documento)
                Dim numero_hojas As Integer = 0
                ' Each sheet is activated in turn, so each exported sheet takes its QR while active; the last is left active.
                For contador_hojas As Integer = 0 To limite
                    ''recorre todas las hojas 
                    resultado_bool = swDraw.ActivateSheet(vnames_Hojas_del_documento(contador_hojas))
                    ' A sheet is kept when its drawing path and sheet name appear at the same
                    ' index of vector_impresion and vector_hojas_impresion; a sheet listed twice
                    ' is added twice.
                    For contador_busqueda_coincidencia As Integer = 0 To UBound(vector_impresion)
                        Debug.Print(vnames_Hojas_del_documento(contador_hojas))
                        ''Recorremos el vector completo que contiene que hojas y que planos hay que imprimir o exportar
                        If name_plano_para_imprimir = vector_impresion(contador_busqueda_coincidencia) And vnames_Hojas_del_documento(contador_hojas) = vector_hojas_impresion(contador_busqueda_coincidencia) Then
                            '"Hay coincidencia" 
                            Dim swSheet2 As SolidWorks.Interop.sldworks.Sheet
                            swSheet2 = swDraw.GetCurrentSheet
                            If imprimir_pdf = True Then

                                Try
                                    If imprimir_iso_a_color = True Then
                                        poner_iso_a_color(swModelActivo, swSheet2)
                                    End If
                                Catch ex As Exception
                                End Try
                                Try

                                    If imprimir_todo_a_color = True Then
                                        poner_todo_a_color(swModelActivo, swSheet2)
                                    End If
                                Catch ex As Exception
                                End Try
                                If insertar_qr_en_plano = True Then INSERTAR_QR(imgQR)
                            End If

                            ' The array grows by one for each matched sheet, and numero_hojas
                            ' counts them.
                            ReDim Preserve hojas_para_exportar(numero_hojas)
                            hojas_para_exportar(numero_hojas) = swSheet2
                            numero_hojas = numero_hojas + 1

                        End If
                    Next
                Next
                ' With no matched sheet the user is told and nothing is saved.
                If numero_hojas = 0 Then
                    MsgBox("No hay hojas para exportar: " & name_plano_para_imprimir)
                    Exit Sub
                End If
                swSheetArray = ObjectArrayToDispatchWrapperArray(hojas_para_exportar)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End If
        ' swModExt and swExportPDFData are kept in fields because exportar_dxf_dwg saves through
        ' them.
        swModExt = swModelActivo.Extension
        swExportPDFData = swApp.GetExportFileData(swExportDataFileType_e.swExportPdfData)

        ' Only the sheets collected above go into the PDF.
        resultado_bool = swExportPDFData.SetSheets(swExportDataSheetsToExport_e.swExportData_ExportSpecifiedSheets, swSheetArray)
        ' The three folder options are checked in order, so when several are on, the last one
        ' checked here decides filelocation; each result ends with a backslash.
        If b_misma_ubicacion.Checked = True Then
            ' swModel is not a local of this method, so this path is taken from that member rather
            ' than from swModelActivo.
            fullname = swModel.GetPathName()
            filelocation = IO.Path.GetDirectoryName(fullname)
            If Strings.Right(filelocation, 1) <> "\" Then
                filelocation = filelocation & "\"
            End If
        End If
        If b_misma_ubic__doc_abierto.Checked = True Then

            fullname = ruta_archivo_principal
            filelocation = IO.Path.GetDirectoryName(fullname)
            If Strings.Right(filelocation, 1) <> "\" Then
                filelocation = filelocation & "\"
            End If
        End If
        If b_seleccionar_ruta.Checked = True Then

            If Strings.Right(T_nueva_ruta.Text, 1) = "\" Then
                fullname = T_nueva_ruta.Text
            Else
                fullname = T_nueva_ruta.Text & "\"
            End If
            filelocation = fullname
        End If
        Debug.Print("Carpeta Documento: " & filelocation)
        Dim FILENAME_TEMP As String
        ' Column 12 of the row gives the base file name for every output format.
        FILENAME_TEMP = item.SubItems(12).Text
        If IMPRIMIR_PDF = True Then
            tipo_documento_referenciado_en_el_plano = item.SubItems(8).Text
            If C_exportar_hojas_separadas.Checked = True Then
                ' In separate mode an assembly drawing adds the sheet name: base "P100", sheet
                ' "H1" and code "_EN" give "P100-H1_EN.pdf"; a part gives "P100_EN.pdf"; any other
                ' type leaves Filename as it was.
                Select Case tipo_documento_referenciado_en_el_plano
                    Case "assy"
                        Filename = filelocation & FILENAME_TEMP & "-" & item.SubItems(1).Text & codigo_idioma & ".pdf"
                    Case "part"
                        Filename = filelocation & FILENAME_TEMP & codigo_idioma & ".pdf"
                End Select
            Else
                ' The combined PDF uses only the base name, without the language code.
                Filename = filelocation & item.SubItems(12).Text & ".pdf"
            End If

            ' In separate mode the QR is inserted here, before SaveAs, so it appears in the saved PDF.
            If insertar_qr_en_plano = True And C_exportar_hojas_separadas.Checked = True Then
                INSERTAR_QR(imgQR)

            End If
            ' The result of the PDF save is stored but not reported to the user.
            resultado_bool = swModExt.SaveAs(Filename, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, swExportPDFData, errors, warnings)
        End If
        Dim extension_salida As String = ""
        ' DWG and DXF are saved independently, so both can be written after the PDF in the same
        ' call.
        If IMPRIMIR_DWG = True Then
            extension_salida = ".dwg"
            exportar_dxf_dwg(extension_salida, FILENAME_TEMP)

        End If
        If IMPRIMIR_Dxf = True Then
            extension_salida = ".dxf"
            exportar_dxf_dwg(extension_salida, FILENAME_TEMP)
        End If

    End Sub

#End Region
    ''' <summary>
    ''' Saves the active document as DWG or DXF under filelocation with the language suffix, using
    ''' the save extension and folder left by EXPORTACION_HOJA_PDF.
    ''' </summary>
    Public Sub exportar_dxf_dwg(extension_salida As String, FILENAME_TEMP As String)
        Dim resultado_bool As Boolean = False
        Dim K As Integer
        Try
            ' The current value of user preference 253 is kept in K so it can be put back after
            ' the save.
            K = swApp.GetUserPreferenceIntegerValue(253)
        Catch ex As Exception

        End Try
        Try
            ' Preference 253 is set to 2 only for the duration of this save.
            resultado_bool = swApp.SetUserPreferenceIntegerValue(253, 2)

        Catch ex As Exception

        End Try
        Try

            ' Base "P100", code "_EN" and ".dxf" give "P100_EN.dxf" in filelocation.
            Filename = filelocation & FILENAME_TEMP & codigo_idioma & extension_salida
        Catch ex As Exception
        End Try
        Try
            ' A False result or an exception is reported in a message box; the preference is
            ' restored afterwards in both cases.
            resultado_bool = swModExt.SaveAs(Filename, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, swExportPDFData, errors, warnings)
            If resultado_bool = False Then MsgBox("No se pudo guardar: " & Filename)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            ' Restores preference 253 to the value read before the save.
            resultado_bool = swApp.SetUserPreferenceIntegerValue(253, K)
        Catch ex As Exception

        End Try
    End Sub
End Class
