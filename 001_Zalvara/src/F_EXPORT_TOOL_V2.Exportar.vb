' Builds and runs a batch export from SolidWorks documents, driven by a ListView of rows with
' checkboxes on this form. dibujo fills the list with one row per sheet of the active drawing.
' iniciar runs on a BackgroundWorker: it checks the user's choices, dispatches to an export
' routine by source and document type, then reactivates the starting document and reports the
' outcome. The routines share form-level state (swmodel, fullname, filelocation, Filename,
' thisConfig) and read list columns by fixed index, so column 1 holds the sheet or configuration
' name, column 4 the output name and column 5 the full source path. Each routine polls
' worker.CancellationPending between rows.
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorksTools
Imports System.Runtime.InteropServices
Imports System.IO
Imports Control_ListView_heredado

Partial Public Class F_EXPORT_TOOL_V2
   Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read at the end of iniciar to pick the "cancelled" or "finished" message, then reset to
    ''' False so the next run does not report a stale cancellation.
    ''' </summary>
    Dim pulsar_cancelar As Boolean
    ''' <summary>
    ''' Compared in iniciar against "pieza", "ensamblaje" and "dibujo"; any other value makes the
    ''' current-model branch export nothing.
    ''' </summary>
    Dim tipo_de_documento As String
    ''' <summary>
    ''' Appended after the folder and the output name when EXPORTAR_PIEZA builds a save path, so it
    ''' acts as the file suffix of the exported file.
    ''' </summary>
    Private FORMATO_SALIDA As String

    ''' <summary>
    ''' Tested in iniciar right after TIPOS_DE_SALIDA; when it is False the run stops before any
    ''' export.
    ''' </summary>
    Dim al_menos_uno As Boolean
    ''' <summary>
    ''' Loop counter for the open-documents scan in EXPORTAR_ENSAMBLAJE; as a field it keeps its
    ''' last value between calls.
    ''' </summary>
    Dim index As Integer

    ''' <summary>
    ''' Adds one list row per sheet of the active drawing. With R_guardado_plano_nombre_doc
    ''' unchecked, a drawing C:\P\A.SLDDRW with sheets Hoja1 and Hoja2 gives output names A-Hoja1
    ''' and A-Hoja2; with it checked both rows get A. All errors are swallowed, so a failure just
    ''' leaves fewer rows.
    ''' </summary>
    Public Sub dibujo()

        Try

            fullname = swmodel.GetPathName
            ' An unsaved document has an empty path, so the name fields keep whatever values they
            ' held before. For C:\P\A.SLDDRW this yields folder C:\P, name with extension
            ' A.SLDDRW, name A and extension .SLDDRW.
            If fullname <> "" Then
                filelocation = Path.GetDirectoryName(fullname)
                Debug.Print("Carpeta Documento: " + filelocation)
                filenamewithext = Path.GetFileName(fullname)
                Debug.Print("filenamewithext: " + filenamewithext)
                Filename = Path.GetFileNameWithoutExtension(fullname)
                Debug.Print("Filename: " + Filename)
                Extension = Path.GetExtension(fullname)
                Debug.Print("Extension: " + Extension)


            End If


            Try
                Dim lvi As ListViewItem = Nothing

                Dim swSelMgr As SelectionMgr
                swSelMgr = swApp.ActiveDoc.SelectionManager
                Dim swComp As Component2
                Dim swChildComp(), selComp As Component2
                swComp = swSelMgr.GetSelectedObjectComponent2(1)

                Dim nsw_model As ModelDoc2
                Dim NSWDRAW As DrawingDoc
                Dim Sh As Sheet

                ' Converting to DrawingDoc throws when the active model is a part or assembly; the
                ' outer Catch then ends the method with no rows added.
                NSWDRAW = swmodel

                '————————–>>>>>>>>>>>define la hoja activa de dibujo<<<<<

                swSheet = NSWDRAW.GetCurrentSheet
                Dim swSheet_act As Sheet
                swSheet_act = NSWDRAW.GetCurrentSheet
                Debug.Print("Active sheet name: " & swSheet_act.GetName)
                Dim Sh_todas As Object

                'ten en cuenta que solo salvo las hojas del plano pero no puedo mover las vistas     hasta la nueva hoja cambio la hoja para mover las vistas a la hoja

                Sh_todas = NSWDRAW.GetSheetNames
                Dim ShName As Object

                ' Walks every sheet name, not only the active one, so each sheet becomes its own
                ' export row.
                For Each ShName In Sh_todas
                    Debug.Print("Other sheet name: " & ShName)
                    Dim swOtherSheet As Sheet
                    swOtherSheet = NSWDRAW.Sheet(ShName)

                    ' Each row has its own Try, so a failure on one sheet does not stop the rest;
                    ' a row that fails midway stays in the list with only the sub-items added so
                    ' far.
                    Try


                        lvi = MyListView.Items.Add(filenamewithext)
                        lvi.SubItems.Add(ShName)

                        ' Column 3 is left empty so that the output name, full path and folder
                        ' land at columns 4, 5 and 6, the positions the export routines read.
                        lvi.SubItems.Add(partnumber)
                        lvi.SubItems.Add("")
                        If R_guardado_plano_nombre_doc.Checked = True Then
                            lvi.SubItems.Add(Filename)
                        Else
                            lvi.SubItems.Add(Filename & "-" & ShName)
                        End If

                        ' Column 5 is the path EXPORTAR_ENSAMBLAJE matches against open documents
                        ' and opens when it is not already open.
                        lvi.SubItems.Add(fullname)
                        lvi.SubItems.Add(System.IO.Path.GetDirectoryName(fullname))

                    Catch ex As Exception

                    End Try

                Next
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try

    End Sub






    ''' <summary>
    ''' Checks run in a fixed order: at least one checked row, then a valid folder when a custom
    ''' route is chosen, then at least one output type. Each failed check hides the form, shows a
    ''' SolidWorks message and shows the form again before leaving.
    ''' </summary>
    Function iniciar(ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs) As Long



        If sin_doc_activo_inicial = True Then
            ' esperar a ver que hace

        End If

        Try

        Catch ex As Exception

        End Try
        '——————————————————-comprueba que haya marcado al menos un componente—————>>>

        Dim al_menos_uno_en_on As Boolean
        ' Scans every row and sets the flag on any checked one; an empty list leaves it False.
        al_menos_uno_en_on = False
        Try
            For Each item In Me.MyListView.Items
                If item.Checked = True Then
                    al_menos_uno_en_on = True
                End If
            Next
        Catch ex As Exception

        End Try

        If Not al_menos_uno_en_on Then
            Me.Hide()
            respuesta = swapp2.SendMsgToUser2("Debes marcar al menos un componente", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
            Try
                Me.Show()
            Catch ex As Exception

            End Try

            Exit Function
        End If

        '——————————————————-comprueba que exista la ruta de guardado—————>>>
        If Me.b_seleccionar_ruta.Checked = True Then
            ' Only checked when the custom-route option is on; Directory.Exists is False for an
            ' empty or non-existent path.
            If IO.Directory.Exists(Me.T_nueva_ruta.Text) = False Then
                Me.Hide()
                respuesta = swapp2.SendMsgToUser2("Debes seleccionar una ruta de guardado válida", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                Try
                    Me.Show()
                Catch ex As Exception

                End Try

                Exit Function
            End If
        End If
     


        '——————————————————-selecciona al menos un tipo de salida—————>>>


        Try
            ' Runs before al_menos_uno is tested; an exception inside it is swallowed, leaving the
            ' flag with whatever value it had.
            TIPOS_DE_SALIDA()
        Catch ex As Exception

        End Try

        If Not al_menos_uno Then
            Me.Hide()
            respuesta = swapp2.SendMsgToUser2("Selecciona al menos un formato de salida!", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
            Try
                Me.Show()
            Catch ex As Exception

            End Try

            Exit Function
        End If

        '--------------------->
        '--------------------->>>>>>>>>>>>>>>>>>>>>>>>>>>

        'si el documento actual esta en el rbtn
        If Me.R_modelo_actual.Checked = True Then
            Try
                ' Parts and assemblies export their drawings when Check_planos is checked,
                ' otherwise the model itself; a drawing always goes to EXPORTAR_dibujo.
                Select Case Me.tipo_de_documento
                    Case "pieza"
                        If Check_planos.Checked = True Then
                            EXPORTAR_DIBUJOS_DE_PIEZA_Y_ASSEM(worker, e)

                        Else
                            EXPORTAR_PIEZA(worker, e)

                        End If

                    Case "ensamblaje"

                        If Check_planos.Checked = True Then
                            EXPORTAR_DIBUJOS_DE_PIEZA_Y_ASSEM(worker, e)

                        Else
                            EXPORTAR_ENSAMBLAJE(worker, e)

                        End If
                    Case "dibujo"
                        EXPORTAR_dibujo(worker, e)
                End Select
            Catch ex As Exception

            End Try

        End If

        '--------------------->
        '--------------------->>>>>>>>>>>>>>>>>>>>>>>>>>>>

        'si la carpeta esta en el rbtn
        ' chequea si he de exportar los planos de piezas sueltas del ensamblaje *****************************
        If R_seleccionar_carpeta.Checked = True Then

            ' In folder mode either the drawings in the folder are exported or the listed files go
            ' through EXPORTAR_ENSAMBLAJE, which opens each row's path.
            If Me.R_planos_carpeta.Checked = True Then
                ' pasos
                'abre todos los modelos llamados planos xxxxxxx.slddrw y los guarda según las características marcadas por el usuario  nombre etc
                Try
                    EXPORTAR_DIBUJOS_CARPETA(worker, e)

                Catch ex As Exception

                End Try
            Else

                Try
                    EXPORTAR_ENSAMBLAJE(worker, e)

                Catch ex As Exception

                End Try
            End If
            '---------------cerrar todos los documntos abiertos --------------

            Try
                ' Passing True closes every open document, including ones with unsaved changes, so
                ' files opened during the folder export are not left open.
                swApp2.CloseAllDocuments(True)
            Catch ex As Exception

            End Try

        End If

        '------------->>>>>>>>>>><<<<<<<<<<<------
        ' necesito saber donde cerraron los documentos y si se produjeron los archivos
        'de salida

        Try
            ' Reactivates the document that was active when the run started, by its path, so the
            ' user is returned to it; lErrors receives the activation error code.
            Try
                'VEO QUÉ DOCUMENTOS SE HAN QUEDADO ABIERTOS
                '----------------------------->

                swmodel = swApp2.IActivateDoc3(swmodel_inicial.GetPathName, True, lErrors)

            Catch ex As Exception

            End Try

            ' The flag is cleared right after use so the next run starts as not cancelled.
            If Me.pulsar_cancelar = True Then

                respuesta = swApp2.SendMsgToUser2("Proceso Cancelado", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                Me.pulsar_cancelar = False
            Else

                respuesta = swApp2.SendMsgToUser2("Proceso Terminado", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)

            End If

            Try
                ' Brings the form back after the final message.
                Me.Show()
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try



    End Function

    ''------------------------------------------------>

    Public Sub EXPORTAR_PIEZA(ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)


        'encuentra las configuraciones en las que está on

        '---------------------->

        Try
            ' For each checked row, switches the part to the configuration named in column 1,
            ' resolves the output folder and calls exportar; after the loop the starting
            ' configuration is restored.
            For Each item In MyListView.Items
                Try


                    ' revisa que no haya pulsado cancelar
                    If worker.CancellationPending Then
                        ' Exit For rather than Exit Sub, so the initial configuration is still
                        ' restored after a cancel.
                        e.Cancel = True

                        Exit For

                    End If
                    '--------------------------------------------------------->
                    If item.Checked = True Then


                        Dim Title As String

                        Title = swmodel.GetPathName
                        ' Here column 1 holds a configuration name, so the active configuration
                        ' changes before anything is exported.
                        swmodel.ShowConfiguration2(item.SubItems.Item(1).Text)


                        ' palnchedo lista simple de piezas, ahora

                        ' hay que empezar a exportar la información requerida.
                        '--------------------->
                        '--------------------->>>>>>>>>>>>>>>>>>>>>>>>>>>>
                        Try

                            thisConfig = swmodel.GetConfigurationByName(item.SubItems.Item(1).Text)

                        Catch ex As Exception

                        End Try

                        '____________________________________________________________________________________________

                        Try

                            '---------------------------------------------------->
                            'Selecciona la ristra de carpeta donde ha de salvar el fichero, la selecciona eligiendo una de los
                            '4 opciones: 1. docs activos 2. hojas 3. carpeta predeterminada de trabajó

                            If b_seleccionar_ruta.Checked = True Then
                                ' Both folder options are evaluated; if both are checked the
                                ' document's own folder wins because it is assigned second. If
                                ' neither is checked, filelocation keeps its previous value.
                                filelocation = Me.T_nueva_ruta.Text & "\"
                            End If

                            If b_misma_ubic_doc.Checked = True Then
                                fullname = swmodel.GetPathName

                                ' GetDirectoryName returns C:\ for C:\A.SLDPRT but C:\P for
                                ' C:\P\A.SLDPRT, so the trailing backslash is only added when it
                                ' is missing.
                                filelocation = System.IO.Path.GetDirectoryName(fullname)
                                '----------------

                                If Strings.Right(filelocation, 1) <> "\" Then filelocation = filelocation + "\"
                                '----------------
                            End If

                            '----------------------------------------------------------------------
                            '----------------------------------------------------------------------
                            '----------------------------------------------------------------------
                            '----------------------------------------------------------------------
                            '----------------------------------------------------------------------
                            '----------------------------------------------------------------------
                            '----------------------------------------------------------------------
                            '----------------------------------------------------------------------

                            ' procesando-cortar rutinas extraidas a modulos

                            Dim savepathpdf As String = filelocation & item.SubItems.Item(4).Text & FORMATO_SALIDA
                            '------------
                            '--------------------------
                            'tomo el modelo activo

                            Dim partDoc As PartDoc
                            ' The conversion to PartDoc throws for a non-part model; the Catch
                            ' skips to the next row without exporting.
                            partDoc = swmodel

                            '-----------------------------------


                            exportar(worker, e)

                        Catch ex As Exception

                        End Try


                        ' -------------------
                    End If
                Catch ex As Exception

                End Try

            Next

            ' Restores the configuration that was active before the loop, whether it ended
            ' normally or by cancel.
            swmodel.ShowConfiguration2(Me.configname_inicial)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' For each checked row, finds the document whose path matches column 5 among the open
    ''' documents; if found it is activated and rebuilt, otherwise it is opened with
    ''' ABRIR_ARCHIVO_SW. The result becomes swmodel, the name fields and the output folder are
    ''' refreshed from it, and exportar runs, with any export error shown to the user while the loop
    ''' continues.
    ''' </summary>
    Public Sub EXPORTAR_ENSAMBLAJE(ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Try

            'encuentra las configuraciones en las que está on

            '---------------------->

            For Each item In MyListView.Items

                    '--------------------------------------------------------->

                    ' revisa que no haya pulsado cancelar
                    If worker.CancellationPending Then
                        ' Leaves the whole method on cancel, so nothing after the loop runs.
                        e.Cancel = True
                        Exit Sub

                End If


                If item.Checked = True Then

                    Dim openDoc As Object
                    Dim ModeExp As ModelDoc2 = Nothing

                    Dim newnombre As String
                    Dim plano_abierto As Boolean = False

                    Try
                        '------------>>>>> abre los documentos
                        openDoc = swApp.GetDocuments

                        ' GetDocuments returns the open documents as an array, scanned from its
                        ' lower to upper bound.
                        For index = LBound(openDoc) To UBound(openDoc)

                            ModeExp = openDoc(index)


                            newnombre = ModeExp.GetPathName

                            Debug.Print("Ruta del documento abierto núm." & index & ": " & newnombre)
                            Debug.Print(item.SubItems.Item(5).Text)


                            ' Paths are lowered before comparing, so C:\P\ASM.SLDASM matches
                            ' c:\p\asm.sldasm; the scan stops at the first match.
                            If LCase(item.SubItems.Item(5).Text) = LCase(newnombre) Then Debug.Print("plano abierto") : plano_abierto = True : Exit For

                        Next

                    Catch ex As Exception


                    End Try


                    ' caso documento abierto
                    Try
                        Me.Focus()
                    Catch ex As Exception

                    End Try

                    If plano_abierto Then
                        Try
                            ' An already open document is activated instead of reopened, then
                            ' EditRebuild3 rebuilds it so the export reflects current geometry.
                            ModeExp = swApp.IActivateDoc3(item.SubItems.Item(5).Text, True, lErrors)

                            ModeExp.EditRebuild3()


                        Catch ex As Exception

                        End Try
                    Else
                        '--------------------------------->


                        Try
                            ModeExp = ABRIR_ARCHIVO_SW(swApp, item.SubItems.Item(5).Text)

                        Catch ex As Exception

                        End Try
                        '--------------------------------->
                    End If
                    ' Skips the row when no document could be obtained, avoiding calls on Nothing
                    ' below.
                    If ModeExp Is Nothing Then Continue For
                    '------------------>>>

                    swmodel = ModeExp

                    '-----------------------

                    swmodel.ShowConfiguration2(Me.item.SubItems.Item(1).Text)
                    ' Name fields are refreshed from the newly active document so later steps use
                    ' its folder and file name.
                    fullname = swmodel.GetPathName
                    If fullname <> "" Then
                        filelocation = Path.GetDirectoryName(fullname)
                        Debug.Print("Carpeta Documento: " + filelocation)
                        filenamewithext = Path.GetFileName(fullname)
                        Debug.Print("filenamewithext: ;" + filenamewithext)
                        Filename = Path.GetFileNameWithoutExtension(fullname)
                        Debug.Print("Filename: ;" + Filename)
                        Extension = Path.GetExtension(fullname)
                        Debug.Print("Extension: ;" + Extension)
                    End If


                    '--------------------->
                    '--------------------->>>>>>>>>>>>>>>>>>>>>>>>>>>>

                    Try

                        thisConfig = swmodel.GetConfigurationByName(item.SubItems.Item(1).Text)
                    Catch ex As Exception

                    End Try


                    '--------------------------------------
                    Try
                        'Selecciona la ristra de carpeta donde ha de salvar el fichero, la selecciona eligiendo una de los
                        '4 opciones: 1. docs activos 2. hojas 3. carpeta predeterminada de trabajó

                        ' define la carpeta seleccionada  en class.seleccionar_ruta por el usuario

                        If b_seleccionar_ruta.Checked = True Then
                            ' Same folder rule as in EXPORTAR_PIEZA: the document folder overrides
                            ' the custom route when both are checked.
                            filelocation = Me.T_nueva_ruta.Text & "\"
                        End If

                        If b_misma_ubic_doc.Checked = True Then
                            fullname = swmodel.GetPathName
                            filelocation = System.IO.Path.GetDirectoryName(fullname)

                            '----------------
                            '-----------------
                            If Strings.Right(filelocation, 1) <> "\" Then filelocation = filelocation + "\"
                            '----------------
                        End If

                        '----------------------------------------------------------------------
                        '----------------------------------------------------------------------
                        '----------------------------------------------------------------------
                        '----------------------------------------------------------------------
                        '----------------------------------------------------------------------
                        '----------------------------------------------------------------------
                        '----------------------------------------------------------------------
                        '----------------------------------------------------------------------

                        ' procesando-cortar rutinas extraidas a modulos

                        ' verifica si es una pieza o un ensamblaje-y crea el objeto acorde
                        '------------------------------------------------------------------>

                        Try
                            ' Type 1 is a part document; only then is the model also held as a
                            ' PartDoc.
                            If swmodel.GetType = 1 Then
                                Dim partDoc As PartDoc
                                partDoc = swmodel

                                '-----------------------------------
                            End If
                        Catch ex As Exception

                        End Try

                        Try

                            exportar(worker, e)
                        Catch ex As Exception
                            ' The message names the row's file from column 0 and the exception
                            ' text, for example "Error al exportar A.SLDASM: ...", and the loop
                            ' then moves to the next row.
                            respuesta = swApp2.SendMsgToUser2("Error al exportar " & item.SubItems.Item(0).Text & ": " & ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)

                        End Try

                    Catch ex As Exception

                    End Try

                End If

            Next

        Catch ex As Exception

    End Try
End Sub

End Class
