' Reads each sheet of a SolidWorks drawing through the Document Manager, maps its paper size to
' the printer chosen for that size, and appends one row per sheet to a set of parallel form-level
' arrays used to fill a print list. The printers for each size come from a semicolon-separated
' file read by leer_impresoras. That function has to run before obtener_formato_draw, because
' GetPaperSize copies impresora_A4 through impresora_A0 into impresora_plano. Other members make
' sure configuration files and folders exist, load language lines, open the print configuration
' dialog, and switch the active assembly's configuration after checking that the active document
' is still the one the tree was built from.
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swdocumentmgr

Partial Public Class Aw_Treview
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one entry per sheet to every per-sheet array at the shared index j. This method does
    ''' not reset j, so each call appends after the rows left by earlier calls, and fila_listview
    ''' keeps counting the same way. A drawing that cannot be opened adds nothing.
    ''' </summary>
    Public Sub obtener_formato_draw(ByVal drawingname As String, ByVal tipo_documento As String)
        Dim nSheetCount As Long
        Dim swDrawing As SwDMDocument13
        Dim vSheetName As Object
        Dim currentSheetString As String
        Dim documentName As String
        Dim drawing_name As String

        drawing_name = drawingname 'acdemos de ruta de un archivo origen
        ' A fresh Document Manager application is created through COM on each call and unlocked
        ' with sLicenseKey, so drawings are read without going through the running SolidWorks
        ' session.
        swClassFact = CreateObject("SwDocumentMgr.SwDMClassFactory")
        swDocMgr = swClassFact.GetApplication(sLicenseKey)

        Dim nRet As SwDmDocumentOpenError
        ' On failure GetDocument returns Nothing and puts the reason in nRet; the check below then
        ' leaves quietly without touching any array.
        swDrawing = swDocMgr.GetDocument(drawing_name, SwDmDocumentType.swDmDocumentDrawing, True, nRet)

        If swDrawing Is Nothing Then
            Exit Sub
        End If

        Dim swDoc As SwDMDocument10 = swDrawing

        nSheetCount = swDrawing.GetSheetCount
        vSheetName = swDrawing.GetSheetNames

        Dim sheetname As String
        Dim y As Integer
        Dim c As Integer = 0
        ' The sheet names come back as a COM array, so LBound and UBound are used instead of
        ' assuming a zero base.
        For y = LBound(vSheetName) To UBound(vSheetName)

            Dim path As String = ""
            sheetname = vSheetName(y)
            Dim nResult As swSheetFormatPathResult = swDrawing.GetSheetFormatPath(sheetname, path)
            Debug.Print(sheetname + " ---- " + path + vbCrLf)
            Dim j1 = New Object()
            ' j1 receives the sheet properties as an array. Index 0 is read as the paper size
            ' code; the debug lines below treat 1 and 2 as width and height, 3 and 4 as the scale,
            ' 5 as first-angle, 6 as the template size and 7 as template visibility.
            Dim nResult2 As swSheetPropertiesResult = swDrawing.GetSheetProperties(sheetname, j1)

            ' The size code is rounded to one decimal before GetPaperSize compares it with whole
            ' numbers 0 to 12.
            Dim size As Double = Math.Round(j1(0), 1)
            Dim strTemplateSize As String = ""
            ' Cleared first so that sizes with no printer mapping (codes 0, 2 to 5 and 12) leave
            ' it empty, which sends the row to the default printer further down.
            impresora_plano = ""
            GetPaperSize(size, strTemplateSize)
            Debug.Print("Paper Size = " + strTemplateSize)


            ' The path, format, printer, sheet name and list-view arrays are all grown to j and
            ' filled together, so index j describes the same sheet in each of them.
            ReDim Preserve ruta_planos(j)
            ruta_planos(j) = drawingname
            ReDim Preserve formato_plano(j)
            formato_plano(j) = strTemplateSize

            Dim doc_printer As New Printing.PrintDocument
            ' A new PrintDocument reports the system default printer in
            ' PrinterSettings.PrinterName; that name is the fallback for this sheet.
            Dim name_impresora_predeter As String = doc_printer.PrinterSettings.PrinterName


            Try
                ReDim Preserve name_impresora_plano(j)
                name_impresora_plano(j) = impresora_plano
            Catch ex As Exception
                name_impresora_plano(j) = doc_printer.PrinterSettings.PrinterName
            End Try

            ' An empty impresora_plano means no printer was configured for this size. For example,
            ' an A3 sheet with "A3;" in the printer file gets the default printer instead of a
            ' blank name.
            Try
                If impresora_plano = Nothing Or impresora_plano = "" Then ''no hay impresora predeterminada
                    name_impresora_plano(j) = doc_printer.PrinterSettings.PrinterName
                End If
            Catch ex As Exception
                name_impresora_plano(j) = doc_printer.PrinterSettings.PrinterName
            End Try

            ReDim Preserve nombre_hoja_plano(j)
            nombre_hoja_plano(j) = sheetname

            ' Lines from here to the separator only write diagnostics and change no state.
            Debug.Print("Size = " & j1(1) & " x " & j1(2))
            Debug.Print("Scale = " & j1(3) & " : " & j1(4))
            Dim bAnswer2 As Boolean = False
            If j1(5) = 1 Then bAnswer2 = True
            Debug.Print("First angle = " & bAnswer2)
            Dim strSize As String = ""
            GetTemplateSize(Math.Round(j1(6), 1), strSize)
            Debug.Print("Template size = " + strSize)
            bAnswer2 = False
            If j1(7) = 1 Then bAnswer2 = True
            Debug.Print("Template visible = " & bAnswer2)
            Debug.Print("===========================================")

            'vista
            ReDim Preserve tipo_doc_listview(j)
            ' These rows also carry the list-view defaults for the sheet: one copy, no
            ' fit-to-paper, high quality, and an empty paper-size column. The printer column holds
            ' the name resolved above.
            tipo_doc_listview(j) = tipo_documento
            ReDim Preserve V_fila_listview(j)
            fila_listview = fila_listview + 1
            V_fila_listview(j) = fila_listview
            ReDim Preserve V_TAMAÑO_PAPEL(j)
            V_TAMAÑO_PAPEL(j) = ""
            ReDim Preserve V_IMPRESORA(j)
            V_IMPRESORA(j) = name_impresora_plano(j)
            ReDim Preserve V_COPIAS(j)
            V_COPIAS(j) = 1
            ReDim Preserve V_AJUSTAR_PAPEL(j)
            V_AJUSTAR_PAPEL(j) = "No"
            ReDim Preserve V_ALTA_CALIDAD(j)
            V_ALTA_CALIDAD(j) = "Si"

            j = j + 1
        Next

        ' Closes the Document Manager handle after all sheets are recorded; the arrays keep only
        ' strings and numbers copied from it.
        swDrawing.CloseDoc()

    End Sub

    ''' <summary>
    ''' Turns the sheet's paper code into "label;constant;code" and, for metric and A vertical
    ''' sizes, picks the matching configured printer. For example, code 8 gives
    ''' "A3;swDwgPaperA3size;8", sets impresora_plano to impresora_A3 and sets index_papersize to 8.
    ''' A code that matches no branch leaves outPaperType unchanged, but index_papersize is still
    ''' set through CInt.
    ''' </summary>
    Public Sub GetPaperSize(inpNum As Double, ByRef outPaperType As String)
        ' Get user-friendly papersize name
        If inpNum = 0 Then
            outPaperType = "A;swDwgPaperAsize;" & inpNum
        ElseIf inpNum = 1 Then 'vertical
            outPaperType = "A;swDwgPaperAsizeVertical;" & inpNum
            ' The A vertical size shares the A4 printer.
            impresora_plano = impresora_A4

        ElseIf inpNum = 2 Then
            outPaperType = "B;swDwgPaperBsize;" & inpNum
        ElseIf inpNum = 3 Then
            outPaperType = "C;swDwgPaperCsize;" & inpNum
        ElseIf inpNum = 4 Then
            outPaperType = "D;swDwgPaperDsize;" & inpNum
        ElseIf inpNum = 5 Then
            outPaperType = "E;swDwgPaperEsize;" & inpNum
        ElseIf inpNum = 6 Then 'A4 horizontal
            outPaperType = "A4;swDwgPaperA4size;" & inpNum
            impresora_plano = impresora_A4

        ElseIf inpNum = 7 Then ' A4 vertical
            outPaperType = "A4;swDwgPaperA4sizeVertical;" & inpNum
            impresora_plano = impresora_A4

        ElseIf inpNum = 8 Then
            outPaperType = "A3;swDwgPaperA3size;" & inpNum
            impresora_plano = impresora_A3

        ElseIf inpNum = 9 Then
            outPaperType = "A2;swDwgPaperA2size;" & inpNum
            impresora_plano = impresora_A2

        ElseIf inpNum = 10 Then
            outPaperType = "A1;swDwgPaperA1size;" & inpNum
            impresora_plano = impresora_A1

        ElseIf inpNum = 11 Then
            outPaperType = "A0;swDwgPaperA0size;" & inpNum
            impresora_plano = impresora_A0

        ElseIf inpNum = 12 Then
            outPaperType = "UserDefined;swDwgPapersUserDefined;" & inpNum
        End If
        ' This runs for every input, including codes with no matching branch, so index_papersize
        ' always follows the last size seen.
        index_papersize = CInt(inpNum)
    End Sub
    ''' <summary>
    ''' Only maps template codes 0 to 13 to constant names; any other value leaves outTemplateType
    ''' unchanged. In this file the result is used only for debug output.
    ''' </summary>
    Public Sub GetTemplateSize(inpNum As Double, ByRef outTemplateType As String)
        ' Get user-friendly template size name
        If inpNum = 0 Then
            outTemplateType = "swDwgTemplateAsize"
        ElseIf inpNum = 1 Then
            outTemplateType = "swDwgTemplateAsizeVertical"
        ElseIf inpNum = 2 Then
            outTemplateType = "swDwgTemplateBsize"
        ElseIf inpNum = 3 Then
            outTemplateType = "swDwgTemplateCsize"
        ElseIf inpNum = 4 Then
            outTemplateType = "swDwgTemplateDsize"
        ElseIf inpNum = 5 Then
            outTemplateType = "swDwgTemplateEsize"
        ElseIf inpNum = 6 Then
            outTemplateType = "swDwgTemplateA4size"
        ElseIf inpNum = 7 Then
            outTemplateType = "swDwgTemplateA4sizeVertical"
        ElseIf inpNum = 8 Then
            outTemplateType = "swDwgTemplateA3size"
        ElseIf inpNum = 9 Then
            outTemplateType = "swDwgTemplateA2size"
        ElseIf inpNum = 10 Then
            outTemplateType = "swDwgTemplateA1size"
        ElseIf inpNum = 11 Then
            outTemplateType = "swDwgTemplateA0size"
        ElseIf inpNum = 12 Then
            outTemplateType = "swDwgTemplateCustom"
        ElseIf inpNum = 13 Then
            outTemplateType = "swDwgTemplateNone"


        End If

    End Sub

    ''' <summary>
    ''' Loads "format;printer" lines into the parallel arrays formato and impresora. It then assigns
    ''' the first five printers to A4, A3, A2, A1 and A0 by line position, not by the format text.
    ''' For example, a second line "A3;PrinterX" makes impresora_A3 PrinterX. The function returns
    ''' False when fewer than five entries exist, and True otherwise.
    ''' </summary>
    Public Function leer_impresoras(ByVal source As String) As Boolean 'configurado para 3 idiomas
        Dim s As String : Dim s1() As String
        Dim nombres As String = Nothing
        Dim contenido_nombres As String
        Dim arraynombres As New ArrayList
        Dim writes__ado_conta As Integer

        Try
            If My.Computer.FileSystem.FileExists(source) = True Then
                Dim leer As IO.StreamReader = New IO.StreamReader(source)

                ' i is shared form state, reset here so reading starts at index 0.
                i = 0

                Try
                Do
                    s = leer.ReadLine

                    If Not s Is Nothing Then
                        ' A line without a semicolon has no element 1, so reading it throws. The
                        ' inner handler closes the reader and rethrows, and the outer handler then
                        ' applies the defaults.
                        datos_impresoras = Split(s, ";")
                        Debug.Print(datos_impresoras(0))
                        Debug.Print(datos_impresoras(1))

                        ReDim Preserve formato(i)
                        ReDim Preserve impresora(i)
                        formato(i) = datos_impresoras(0)
                        impresora(i) = datos_impresoras(1)
                        i = i + 1
                    End If
                Loop Until s Is Nothing
                Catch ex2 As Exception
                    leer.Close()
                    Throw
                End Try

                leer.Close()
            Else

                ' When the file is missing, its folder is created, then the file itself, and five
                ' "size;" lines with empty printer names are written and read back. A first run
                ' therefore ends with five entries and every size printer empty.
                Dim directorio_temporal As String = System.IO.Path.GetDirectoryName(source)

                If System.IO.Directory.Exists(directorio_temporal) Then
                Else
                    System.IO.Directory.CreateDirectory(directorio_temporal)
                End If

                Dim fs As IO.Stream = Nothing

                If Not System.IO.File.Exists(source) Then
                    ' The stream from File.Create is closed at once so the StreamWriter below can
                    ' open the same path.
                    fs = System.IO.File.Create(source)
                    fs.Close()
                    Try
                        Dim writer__ As New IO.StreamWriter(source)

                        i = 0
                        writer__.WriteLine("A4;")
                        writer__.WriteLine("A3;")
                        writer__.WriteLine("A2;")
                        writer__.WriteLine("A1;")
                        writer__.WriteLine("A0;")

                        writer__.Close()

                        Dim leer2 As IO.StreamReader = New IO.StreamReader(source)
                        i = 0
                        Try
                            Do
                                s = leer2.ReadLine

                                If Not s Is Nothing Then
                                    datos_impresoras = Split(s, ";")
                                    Debug.Print(datos_impresoras(0))
                                    Debug.Print(datos_impresoras(1))

                                    ReDim Preserve formato(i)
                                    ReDim Preserve impresora(i)
                                    formato(i) = datos_impresoras(0)
                                    impresora(i) = datos_impresoras(1)
                                    i = i + 1
                                End If
                            Loop Until s Is Nothing
                            leer2.Close()
                        Catch ex As Exception
                            leer2.Close()
                        End Try

                    Catch a As Exception

                    End Try
                End If
            End If

        Catch ex As Exception
            ' Any failure while reading or creating the file clears the five size printers and
            ' resets the first five formats to A4 through A0. Whatever impresora already holds is
            ' still used by the assignment block below.
            impresora_A4 = ""
            impresora_A3 = ""
            impresora_A2 = ""
            impresora_A1 = ""
            impresora_A0 = ""
            ReDim Preserve formato(4)
            formato(0) = "A4"
            formato(1) = "A3"
            formato(2) = "A2"
            formato(3) = "A1"
            formato(4) = "A0"
        End Try
        Try
            ' Indexes 0 to 4 must all exist; if an index is missing, the catch below returns
            ' False, and only the printers assigned before that index keep their new values.
            impresora_A4 = impresora(0)
            impresora_A3 = impresora(1)
            impresora_A2 = impresora(2)
            impresora_A1 = impresora(3)
            impresora_A0 = impresora(4)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Makes sure the file at source and its folder exist, creating an empty file when needed.
    ''' Errors are swallowed and the result is True in every case, so callers cannot tell whether
    ''' creation succeeded.
    ''' </summary>
    Function CREAR_DIRECTORIO_TEMPORAL(ByVal source As String) As Boolean
        Dim s As String : Dim s1() As String
        Dim nombres As String = Nothing
        Dim contenido_nombres As String
        Dim arraynombres As New ArrayList
        Dim writes__ado_conta As Integer

        Try


            If My.Computer.FileSystem.FileExists(source) = True Then
                Dim leer As IO.StreamReader = New IO.StreamReader(source)
                writes__ado_conta = 0
                leer.Close()
            Else
                Dim directorio_temporal As String = System.IO.Path.GetDirectoryName(source)


                If System.IO.Directory.Exists(directorio_temporal) Then
                Else
                    System.IO.Directory.CreateDirectory(directorio_temporal)
                End If

                Dim fs As IO.Stream = Nothing

                If Not System.IO.File.Exists(source) Then
                    fs = System.IO.File.Create(source)
                    fs.Close()
                End If
            End If

        Catch ex As Exception

        End Try

        Return True
    End Function

    ''' <summary>
    ''' Copies every line of the language file into datos_idiomas, starting at index 0 through the
    ''' shared counter i. A missing file only shows an error box and leaves datos_idiomas as it was.
    ''' </summary>
    Public Function LEER_IDIOMAS(ByVal source As String) As String 'configurado para 3 idiomas
        Dim s As String
        Dim nombres As String = Nothing
        Dim contenido_nombres As String

        Dim arraynombres As New ArrayList
        Dim writes__ado_conta As Integer


        If My.Computer.FileSystem.FileExists(source) = True Then
            Dim leer As IO.StreamReader = New IO.StreamReader(source)

            i = 0

            Do
                s = leer.ReadLine

                If Not s Is Nothing Then
                    ' An error while storing a line jumps to the label at the loop end, so that
                    ' line is skipped and reading continues with the next one.
                    On Error GoTo nombredearchivo
                    ReDim Preserve datos_idiomas(i)
                    datos_idiomas(i) = s
                    i = i + 1
                End If
nombredearchivo:
            Loop Until s Is Nothing

            leer.Close()


        Else
            MsgBox("No se puede leer el archivo de configuración de idiomas en la ruta: " + vbCrLf + source, MsgBoxStyle.Critical, "error")
        End If


    End Function

    ''' <summary>
    ''' Any earlier configuration form is disposed before a new one is built, so only one instance
    ''' exists. ShowDialog blocks until the user closes it, and focus then returns to this form.
    ''' </summary>
    Private Sub B_CONF_Click(sender As Object, e As EventArgs) Handles B_CONF.Click 'configuraciones generales
        Try
            Try
                If form_Print_Config Is Nothing Then
                Else
                    form_Print_Config.Dispose()
                    form_Print_Config = Nothing
                End If
            Catch ex As Exception

            End Try

            Try
                form_Print_Config = New Print_Config
                ' The new form is handed the same SolidWorks application object this form uses.
                form_Print_Config.swapp = swapp
                form_Print_Config.ShowDialog()
                form_Print_Config.Focus()
            Catch ex As Exception
                Exit Sub
            End Try
            Me.Focus()
        Catch ex As Exception
        End Try
        Me.Focus()
    End Sub

    ''' <summary>
    ''' cargar_sin_cambio_combo_conf blocks re-entry while LLENAR_TREEVIEW_LOAD refills the combo,
    ''' which would otherwise raise this event again. The flag is cleared on both the success and
    ''' the failure path so later user changes still apply.
    ''' </summary>
    Private Sub C_configuraciones_SelectedValueChanged(sender As Object, e As EventArgs) Handles C_configuraciones.SelectedValueChanged
        If cargar_sin_cambio_combo_conf = True Then Exit Sub
        Try
            If comprobar_modelo_Actual() = True Then
                swModel = swapp.ActiveDoc
                ' Activates the chosen configuration on the active document, which
                ' comprobar_modelo_Actual has just confirmed is the tracked assembly.
                swModel.ShowConfiguration2(C_configuraciones.Text)
                Try
                    cargar_sin_cambio_combo_conf = True
                    LLENAR_TREEVIEW_LOAD()
                    cargar_sin_cambio_combo_conf = False
                Catch ex As Exception
                    cargar_sin_cambio_combo_conf = False
                End Try

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when an active document exists, its type is 2 (the message treats that
    ''' type as an assembly), and its path matches SWMODEL_INICIAL. Each failed check informs the
    ''' user and returns False, so callers skip their action.
    ''' </summary>
    Public Function comprobar_modelo_Actual() As Boolean
        Try
            swModel = swapp.ActiveDoc
        Catch ex As Exception
            Return False
        End Try

        Try
            If swModel Is Nothing Then
                respuesta = swapp.SendMsgToUser2("No existe documento activo.", 4, 2)
                ' With no active document, the model name, configuration list and configuration
                ' name fields are cleared so they no longer show a closed model.
                Me.T_model_actual.Clear()
                Me.C_configuraciones.Items.Clear()
                Me.C_configuraciones.Text = ""
                Me.T_configname_swmodel.Clear()
                Me.Focus()
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

        Try
            If swModel.GetType <> 2 Then
                respuesta = swapp.SendMsgToUser2("Esta aplicación sólo es aplicable a Ensamblajes", 1, 2)
                Me.Focus()
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try


        Try
            ' A different path means the user switched documents. The new model becomes the
            ' tracked one and the tree is rebuilt. False is still returned so the pending action
            ' is not applied to a model the user has not reviewed.
            If swModel.GetPathName = SWMODEL_INICIAL.GetPathName Then
            Else
                respuesta = swapp.SendMsgToUser2("Ha cambiado el modelo activo, se actualizarán los datos", 1, 2)
                SWMODEL_INICIAL = swModel
                fullname = SWMODEL_INICIAL.GetPathName
                ruta_archivo_principal = fullname
                Me.LLENAR_TREEVIEW_LOAD()
                Me.Focus()
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    Private Sub C_configuraciones_SelectedIndexChanged(sender As Object, e As EventArgs) Handles C_configuraciones.SelectedIndexChanged

    End Sub


End Class
