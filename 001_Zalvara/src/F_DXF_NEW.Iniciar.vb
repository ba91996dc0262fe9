' Exports files for the components ticked in DataGridView1 and can write the grid out as an XML
' listing, all driven from one button click. The handler first checks that a row and an output
' option are ticked and that the output folder exists or can be created. For each ticked row it
' opens the part in SolidWorks and shows the row's configuration. It then runs the selected
' exports: image, STEP, sheet-metal flat pattern, one file per drawing sheet, drawing PDF and a
' three-view file. State moves between steps through fields declared outside this method, such as
' sPathName, FULLNAME_PLANO and the document held active at the start, which is re-activated after
' each row and at the end.
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished
Imports System.Runtime.InteropServices
Imports SolidWorks.Interop.swdocumentmgr
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports ThoughtWorks.QRCode
Imports System.Drawing.Drawing2D
Imports Zalvara.Funciones
Imports System.Text
Imports Licenciamiento_Mk2
Imports SolidWorks.Interop.swpublished.SwPublishedConst
Imports System.Net.FtpClient
Imports Zalvara.Variables_Globales
Partial Public Class F_DXF_NEW
    Inherits Form

    ''' <summary>
    ''' The checks run in a fixed order (a ticked row, then the save folder, then at least one
    ''' option), and each one that fails shows a warning and returns before any document is opened.
    ''' </summary>
    Private Sub B_INICIAR_Click(sender As Object, e As EventArgs) Handles B_INICIAR.Click

        Dim NUM_CORTE, filepath, filename, fullname_pieza_referencia, NUM_LIGHTBURN, HACER_BUCLE_COMPLETO, componentes_marcados As String
        Dim tx As Boolean = True
        Dim alguna_marcada As Boolean = False
        Dim swModelPieza As ModelDoc2
        Dim swPart As PartDoc


        ' The scan stops at the first ticked row, so it only proves that one exists; the export
        ' loop later visits every row again.
        For Each row As DataGridViewRow In DataGridView1.Rows
            If row.Cells("check").Value = True Then

                alguna_marcada = True
                Exit For
            End If

        Next

        If alguna_marcada = False Then
            respuesta = swApp.SendMsgToUser2("Debes marcar al menos un componente", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Exit Sub
        End If

        ' Resets the shared export counter at the start of each run.
        contador_componentes_exportacion = 0

        Try
            ' Remembers the document that was active when the run began, so each row and the end
            ' of the run can return to it.
            swmodel_inicial = swApp.ActiveDoc

        Catch ex As Exception
        End Try
        Dim swModel_reset As ModelDoc2
        Try
            swModel_reset = swmodel_inicial
        Catch ex As Exception
        End Try
        ' The path of the starting document, used later so that the per-row cleanup never closes
        ' that document.
        Dim filename3 = swmodel_inicial.GetPathName


        ' The save folder is either the typed path or the folder of the document currently in
        ' swModel.
        If b_seleccionar_ruta.Checked Then
            carpeta_guardado = T_nueva_ruta.Text
        Else
            fullname = swModel.GetPathName
            carpeta_guardado = Path.GetDirectoryName(fullname)
            If Strings.Right(filelocation, 1) <> "\" Then filelocation = filelocation & "\"
        End If


        If b_misma_ubic_doc.Checked Then
        End If


        FORMATO_SALIDA = ".dxf"
        ' Nothing converts to False for a Boolean, and the first matching Case wins. So an
        ' unticked B_DXF gives ".dwg" and a ticked one gives ".dxf".
        Select Case B_DXF.Checked
            Case Nothing
                FORMATO_SALIDA = ".dwg"
            Case True
                FORMATO_SALIDA = ".dxf"
            Case False
                FORMATO_SALIDA = ".dxf"
        End Select


        If R_guardado_exportacion_num_pieza_mat.Checked = True Then
            sPathName = carpeta_guardado + "\" + System.IO.Path.GetFileNameWithoutExtension(FULLNAME_PLANO) + " - " + sMatName + " - " & Thickness & " mm - " & numComp & " qty"
        Else
            sPathName = carpeta_guardado + "\" + System.IO.Path.GetFileNameWithoutExtension(FULLNAME_PLANO)
        End If

        Dim Carpeta As String = carpeta_guardado
        Debug.Print(Carpeta)

        Dim OutputStr As String


        ' Dir returns an empty string when the folder is missing, and MkDir then creates it; the
        ' Directory.Exists check below catches a path that still cannot be used.
        OutputStr = Dir(Carpeta, vbDirectory)
        If OutputStr = vbNullString Then
            ' If folder doesn't exist, then create it.
            MkDir(Carpeta)
        End If

        If Directory.Exists(Carpeta) = False Then
            'ruta no válida
            respuesta = swApp.SendMsgToUser2("Debes seleccionar una ruta de guardado válida, error en el directorio seleccionado", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Exit Sub
        End If

        ' Seven output options count here, and the XML listing is one of them. The Excel listing
        ' box alone does not satisfy this check.
        If Check_generar_listado_xml.Checked = False And Check_EXPORTAR_STEP.Checked = False And Check_generar_imagen.Checked = False And Check_exportar_dxf_del_plano.Checked = False And Check_exportar_dxf_de_la_pieza.Checked = False And Check_exportar_pdf_del_plano.Checked = False And Check_3vistas.Checked = False Then
            ''''no hay nada marcado
            respuesta = swApp.SendMsgToUser2("Debes seleccionar al menos una opción", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Exit Sub
        End If

        ' The per-component loop runs only for the file exports; ticking just the XML listing
        ' skips it and goes straight to the listing.
        If Check_EXPORTAR_STEP.Checked = True Or Check_generar_imagen.Checked = True Or _
            Check_exportar_dxf_del_plano.Checked = True Or Check_exportar_dxf_de_la_pieza.Checked = True Or Check_exportar_pdf_del_plano.Checked = True Or Check_3vistas.Checked = True Then

            For Each row As DataGridViewRow In DataGridView1.Rows
                Try

                    ' Each row runs inside its own Try, so an exception in one component skips the
                    ' rest of that row and moves on to the next.
                    If row.Cells("check").Value = True Then


                        ' The row's values overwrite fields shared outside this method; the file
                        ' names built below and any helpers that read these fields see only the
                        ' current row.
                        fullname = row.Cells("fullname").Value
                        sMatName = row.Cells("Material").Value
                        Dim filename2 As String = row.Cells("FileName").Value
                        Thickness = row.Cells("Thickness").Value
                        Material = row.Cells("Material").Value
                        Dim SWconfigname As String = row.Cells("SWconfigName").Value
                        numComp = row.Cells("Qty.").Value
                        Dim Weight As String = row.Cells("Weight").Value

                        'perform tasks here

                        Try
                            ' Opens the path as a part (document type 1) silently; errors are
                            ' swallowed because ActivateDoc3 below also covers a part that is
                            ' already open.
                            swModelPieza = swApp.OpenDoc6(fullname, 1, 1, "", lErrors, lWarnings)
                        Catch ex As Exception
                        End Try
                        Try
                            swModelPieza = swApp.ActivateDoc3(fullname, True, loptions, lErrors)
                        Catch ex As Exception
                        End Try
                        ' Shows the configuration named in the row, so every export below reflects
                        ' that configuration rather than whichever was last active.
                        boolstatus = swModelPieza.ShowConfiguration2(SWconfigname)
                        swConfig = swModelPieza.GetConfigurationByName(SWconfigname)

                        Try
                            ' The drawing name feeds every output file name of this row; if the
                            ' lookup throws, the component is closed and the row is skipped.
                            FULLNAME_PLANO = OBTENER_DRAWING_NAME(swModelPieza, swConfig)
                        Catch ex As Exception
                            Try
                                swApp.CloseDoc((swModelPieza.GetPathName))
                            Catch ex2 As Exception
                            End Try
                            Continue For
                        End Try

                        ' Recomputed per row because the base name depends on this row's drawing,
                        ' material, thickness and quantity.
                        FORMATO_SALIDA = ".dxf"
                        Select Case B_DXF.Checked
                            Case Nothing
                                FORMATO_SALIDA = ".dwg"
                            Case True
                                FORMATO_SALIDA = ".dxf"
                            Case False
                                FORMATO_SALIDA = ".dxf"
                        End Select


                        ' Example: folder C:\out, drawing ABC.SLDDRW, material S235, thickness 3
                        ' and quantity 4 give "C:\out\ABC - S235 - 3 mm - 4 qty"; without the
                        ' option the result is "C:\out\ABC". Every export appends its own suffix
                        ' and extension.
                        If R_guardado_exportacion_num_pieza_mat.Checked = True Then
                            sPathName = carpeta_guardado + "\" + System.IO.Path.GetFileNameWithoutExtension(FULLNAME_PLANO) + " - " + sMatName + " - " & Thickness & " mm - " & numComp & " qty"
                        Else
                            sPathName = carpeta_guardado + "\" + System.IO.Path.GetFileNameWithoutExtension(FULLNAME_PLANO)
                        End If

                        ''''''''''''''''''''''''''''''''''''''''
                        '''AQUI COMENZAMOS TODAS LAS EXPORTACIONES
                        ''''''''''''''''''''''''''''''''''''''''


                        If Check_generar_imagen.Checked = True Then

                            Try
                                ' GetType returns the SolidWorks document type; 1 (part) and 2
                                ' (assembly) turn to the isometric view before fitting, and any
                                ' other type is only zoomed to fit.
                                Dim Document_Type As String = swModelPieza.GetType
                                Dim VistaAxo As Object = swModelPieza.GetModelViewNames()
                                If Document_Type = 1 Or Document_Type = 2 Then
                                    'si es pieza o ensamblaje
                                    Try
                                        swModelPieza.ShowNamedView2("", swStandardViews_e.swIsometricView)
                                    Catch ex As Exception
                                    End Try

                                    swModelPieza.ViewZoomtofit2()
                                Else
                                    'Es un plano
                                    swModelPieza.ViewZoomtofit2()
                                End If

                                Try
                                    If Check_generar_imagen.Checked = True Then

                                        Try
                                            ' Image errors are shown to the user, unlike the other
                                            ' exports, which fail silently.
                                            CREAR_IMAGEN(swModelPieza, SWconfigname, System.IO.Path.GetFileNameWithoutExtension(FULLNAME_PLANO), carpeta_guardado)
                                        Catch ex As Exception
                                            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                                        End Try
                                    End If

                                Catch ex As Exception
                                End Try
                            Catch ex As Exception
                            End Try

                        End If

                        Try
                            If Check_EXPORTAR_STEP.Checked = True Then
                                Dim sPathSTEP As String = sPathName + ".step"

                                ' SaveAs picks the STEP format from the ".step" extension of the
                                ' target path.
                                value = swModelPieza.Extension.SaveAs(sPathSTEP, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, Nothing, errors, warnings)

                            End If
                        Catch ex As Exception
                        End Try

                        Try
                            If Check_exportar_dxf_de_la_pieza.Checked = True Then

                                'Este proceso nos servirá si la pieza es externa (está en otra ubicación y por tanto requerirá que la abramos para exportarla)

                                Try
                                    sumar_bits()
                                Catch ex As Exception
                                End Try


                                ' Treats the component as a PartDoc so ExportToDWG2 can write its
                                ' sheet-metal flat pattern to the base name plus the chosen
                                ' extension.
                                swPart = swModelPieza
                                Try
                                    ' Reads the path of whatever document is active at this point;
                                    ' that value is not passed to the export call.
                                    swModel = swApp.ActiveDoc
                                    fullname_pieza_referencia = swModel.GetPathName
                                    swPart.ExportToDWG2(sPathName & FORMATO_SALIDA, swModelPieza.GetPathName, swExportToDWG_e.swExportToDWG_ExportSheetMetal, _
                                    ExportToSingleFile, Nothing, False, False, SheetMetalOptions, Nothing)

                                Catch ex As Exception
                                End Try
                                Try
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try


                        Try
                            If Check_exportar_dxf_del_plano.Checked = True Or Check_exportar_pdf_del_plano.Checked = True Then

                                Dim fullnameplano As String = FULLNAME_PLANO

                                ' The drawing is handled only when Verificar_Existe returns True
                                ' for its path; otherwise DXF and PDF of the drawing are skipped
                                ' for this row.
                                If Verificar_Existe(fullnameplano) = True Then
                                    Dim nummdocumentosabiertos As Integer = swApp.GetDocumentCount
                                    Debug.Print("NºDoc. abiertos:   ;" & nummdocumentosabiertos)

                                    Dim plano_abierto As Boolean = False
                                    Dim range As Object
                                    ' Walks all open documents and compares paths ignoring case,
                                    ' so it can tell whether the drawing was already open before
                                    ' this run.
                                    range = swApp.GetDocuments

                                    Dim i As Integer

                                    Dim LBound_range As Integer = LBound(range)
                                    Dim UBound_range As Integer = UBound(range)

                                    For i = LBound_range To UBound_range
                                        Dim swModelAbierto As ModelDoc2 = range(i)
                                        Dim filename3_anterior As String = swModelAbierto.GetPathName
                                        Debug.Print("Ruta del documento abierto núm." & i & ": " & filename3_anterior)
                                        If LCase(fullnameplano) = LCase(filename3_anterior) Then Debug.Print("plano abierto") : plano_abierto = True
                                    Next
                                    ' An already open drawing is activated and rebuilt; otherwise
                                    ' it is opened silently as a drawing (type 3). The flag
                                    ' decides later whether it gets closed.
                                    If plano_abierto = True Then
                                        swModel = swApp.IActivateDoc3(fullnameplano, True, lErrors)
                                        swModel.EditRebuild3()
                                        swdraw = swModel
                                    Else
                                        swdraw = swApp.OpenDoc6(fullnameplano, 3, 1, "", lErrors, lWarnings)
                                    End If
                                    plano_abierto_para_pdf = True


                                    If Check_exportar_dxf_del_plano.Checked = True Then
                                        '''Exportar DXF del plano

                                        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                                        'exportamos un archivo por cada hoja del plano
                                        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                                        Try
                                            Dim Obtener_hoja_actual As String
                                            Obtener_hoja_actual = (0)

                                            ''''''''''''''''''''''''''''''''''''''''''''''
                                            'obtenemos el nº de hoja del drawing
                                            ''''''''''''''''''''''''''''''''''''''''''''''
                                            swSheet = swdraw.GetCurrentSheet

                                            Dim swSheet11 As Sheet = swdraw.GetCurrentSheet()
                                            Debug.Print("Active sheet name: " & swSheet11.GetName)

                                            Dim numhojas
                                            numhojas = swdraw.GetSheetNames

                                            Dim hoja

                                            ' The sheet exports save through the active document,
                                            ' so this relies on the drawing being active after it
                                            ' is opened or activated.
                                            swModel = swApp.ActiveDoc
                                            ' UBound greater than 0 means more than one sheet.
                                            ' Each sheet is activated before SaveAs, because
                                            ' SaveAs to DXF/DWG writes the active sheet.
                                            If UBound(numhojas) > 0 Then
                                                For Each hoja In numhojas
                                                    Debug.Print("Other sheet name: " & hoja)
                                                    Dim swSheet22 As Sheet = swdraw.Sheet(hoja)
                                                    swdraw.ActivateSheet((hoja))

                                                    Try
                                                        ' Example: sheets Sheet1 and Sheet2 with base ABC
                                                        ' give ABC-Sheet1.dxf and ABC-Sheet2.dxf.
                                                        value = swModel.Extension.SaveAs(sPathName & "-" & hoja & FORMATO_SALIDA, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, Nothing, errors, warnings)

                                                    Catch ex As Exception
                                                    End Try
                                                Next
                                            Else
                                                ' A single-sheet drawing still gets its sheet name
                                                ' appended, so file names follow the same pattern
                                                ' either way.
                                                hoja = swSheet11.GetName
                                                Try
                                                    value = swModel.Extension.SaveAs(sPathName & "-" & hoja & FORMATO_SALIDA, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Silent, Nothing, errors, warnings)

                                                Catch ex As Exception
                                                End Try
                                            End If

                                        Catch ex As Exception
                                        End Try

                                    End If


                                    If Check_exportar_pdf_del_plano.Checked = True Then
                                        Try
                                            ' imprimir_pdf receives the drawing and the base name;
                                            ' the extension and sheet handling are up to that
                                            ' helper.
                                            imprimir_pdf(swdraw, sPathName) 'exportamos el PDF
                                        Catch ex As Exception
                                        End Try
                                        ' The drawing is closed in both branches, unless it was
                                        ' already open before this run.
                                        If Not plano_abierto Then swApp.CloseDoc(fullnameplano)
                                    Else
                                        If Not plano_abierto Then swApp.CloseDoc(fullnameplano)


                                    End If

                                End If

                            End If

                        Catch ex As Exception
                        End Try


                        Try
                            If Check_3vistas.Checked = True Then

                                ' The three-view output is named with a "-3views" suffix before
                                ' the chosen extension, e.g. "ABC-3views.dxf".
                                Dim sPathName3views As String = sPathName & "-3views" + FORMATO_SALIDA
                                CREAR_3_VISTAS_DXF(swModelPieza, SWconfigname, sPathName3views)
                            End If

                        Catch ex As Exception
                        End Try


                        Try
                            ' Closes the component unless it is the document that was active when
                            ' the run began, so the user's working document stays open.
                            If swModelPieza.GetPathName <> filename3 Then swApp.CloseDoc((swModelPieza.GetPathName))
                        Catch ex As Exception
                        End Try


                        Try
                            ' Returns to the starting document after every row, so the next row
                            ' begins from the same active document.
                            swModel = swApp.IActivateDoc3(swmodel_inicial.GetPathName, True, lErrors)
                        Catch ex As Exception
                        End Try

                    End If

                Catch ex As Exception
                End Try
            Next

        End If

        ' swModel_reset holds the same object as the starting document, and its path is used to
        ' activate it again once all rows are done.
        Try
            'volvemos a activar el modelo Inicial
            swmodel_inicial = swApp.ActivateDoc3(swModel_reset.GetPathName, True, loptions, lErrors)


        Catch ex As Exception
        End Try


        Try
            swConfig = swmodel_inicial.GetActiveConfiguration

            ' The starting model's drawing number, without extension, becomes the XML listing
            ' name, e.g. "PL-001" gives "PL-001.xml".
            numero_plano_swmodelinicial = Path.GetFileNameWithoutExtension(obtener_numero_de_plano(swmodel_inicial, swConfig))
        Catch ex As Exception
        End Try

        ''''AQUI COMIENZAN LA CREACIÓN DE LISTADOS
        Dim filename_listado_xml As String


        Try 'CREACIÓN DE LISTADOS DESDE AQUI

            'LISTADOS
            'CREACIÓN DE XML
            If Check_generar_listado_xml.Checked = True Then
                filename_listado_xml = numero_plano_swmodelinicial & ".xml"


                'creación del xml para registrar los componentes
                Try

                    Dim filepathxml As String
                    filepathxml = carpeta_guardado + "\" + filename_listado_xml

                    Dim dtTemp As DataTable, ds As DataSet, xml As String
                    Try
                        ' The grid, including rows left unticked, is turned into a DataTable.
                        ' Wrapping it in a DataSet named "data_xml" makes that the XML root
                        ' element.
                        dtTemp = GetDataTableFromDGV(Me.DataGridView1)

                    Catch ex As Exception

                    End Try

                    ds = New DataSet("data_xml")
                    ds.Tables.Add(dtTemp)

                    Dim xmlSavePath As String
                    xmlSavePath = filepathxml

                    Using stream As New MemoryStream
                        ds.WriteXml(stream, XmlWriteMode.IgnoreSchema)
                        xml = Encoding.UTF8.GetString(stream.ToArray)
                    End Using

                    ' IgnoreSchema writes only the data with no inline schema. The file goes to
                    ' the save folder, and an existing file of the same name is overwritten.
                    ds.WriteXml(filepathxml, XmlWriteMode.IgnoreSchema)

                Catch ex As Exception

                Finally
                End Try
            End If


            If Check_generar_listado_excel.Checked = True Then

                Try

                Catch ex As Exception

                End Try
            End If

        Catch ex As Exception
        Finally

        End Try

        Try
            ' The closing message is sent through swapp2, not swApp, and any error in showing it
            ' is ignored.
            respuesta = swapp2.SendMsgToUser2("Proceso Terminado", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)

        Catch ex As Exception
        End Try


    End Sub

End Class
