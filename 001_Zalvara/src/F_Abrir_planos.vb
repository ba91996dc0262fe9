' Lets the user pick a folder and a file filter, walks that folder (and optionally its subfolders)
' and lists each file whose references, read through the SolidWorks Document Manager, point at a
' given reference document and configuration. Listed drawings can then be opened in SolidWorks, or
' their folder shown in Explorer. Load restores the saved window bounds and options, then starts a
' search at once; Buscar re-runs the search or, while one is running, cancels it. BUSCAR_PLANOS
' drives recorrerDir, which calls swGetRefs for each file and reads the outcome back from shared
' variables (añadir_plano_a_listado, ref_conf) rather than from its return value. Each list row
' holds file name, matched configuration and folder, in that column order, and the open handlers
' rely on it.
Imports System.IO
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swpublished
Imports SolidWorks.Interop.swdocumentmgr
Imports Licenciamiento_Mk2

Public Class F_Abrir_planos
    ''' <summary>
    ''' Cancellation request, set when Buscar is pressed during a search or when the user picks
    ''' Cancel in the error dialog. recorrerDir checks it only on entering a folder, so the files of
    ''' the current folder are still finished, and BUSCAR_PLANOS clears it when the search ends.
    ''' </summary>
    Dim cancelar As Boolean
    ''' <summary>
    ''' Receives the result of GetPreviewPNGBitmap in swGetRefs; nothing else in this form reads it.
    ''' </summary>
    Dim value As Boolean
    ''' <summary>
    ''' True while a search runs. Because recorrerDir calls Application.DoEvents, a second click on
    ''' Buscar can re-enter BUSCAR_PLANOS, and this flag turns that re-entry into a cancel request.
    ''' </summary>
    Private estaBuscando As Boolean
    ''' <summary>
    ''' Persists the window bounds and the two check boxes. When the form is maximised or minimised,
    ''' RestoreBounds is stored instead, so the next start reopens at the normal size. Any failure
    ''' while saving is swallowed so closing always proceeds.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            With My.Settings
                If Me.WindowState = FormWindowState.Normal Then
                    .Location = Me.Location
                    .Size = Me.Size
                Else
                    .Location = Me.RestoreBounds.Location
                    .Size = Me.RestoreBounds.Size
                End If
                With My.Settings
                    .conSubDir = chkConSubDir.Checked
                    .IgnorarError = chkIgnorarError.Checked
                    .Save()
                End With
            End With
            My.Settings.Save()
        Catch ex As Exception
        End Try
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Settings
            ' Stored bounds are applied only when the saved X is non-negative; otherwise the
            ' designer's position and size stay.
            If .Location.X > -1 Then
                Me.Location = .Location
                Me.Size = .Size
            End If
            ' The folder comes from the shared directorio variable and the filter from Filtro, not
            ' from My.Settings; BUSCAR_PLANOS writes directorio back on each search.
            txtDir.Text = directorio
            txtFiltro.Text = Filtro
            chkConSubDir.Checked = .conSubDir
            chkIgnorarError.Checked = .IgnorarError
        End With
        With My.Application.Info
            LabelInfo.Text = .Title & " v" & .Version.ToString & " - " & .Copyright
        End With
        ' The open buttons stay disabled until a search finds at least one file.
        btnAbrirDir.Enabled = False
        btnAbrirFic.Enabled = False

        ' A search starts as soon as the form loads, using the restored folder and filter.
        Call BUSCAR_PLANOS()
    End Sub

    ''' <summary>
    ''' Lets the user pick the search folder, starting from the current text. The second dialog is
    ''' never shown and only supplies its default RootFolder. Only OK updates txtDir, and no search
    ''' is started here.
    ''' </summary>
    Private Sub btnExaminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExaminar.Click
        Dim fbdSelector As New FolderBrowserDialog
        Dim carpetaDefault As New FolderBrowserDialog
        carpetaDefault.ShowNewFolderButton = False
        With fbdSelector
            .Description = "Seleccionar el directorio de búsqueda"
            .RootFolder = carpetaDefault.RootFolder
            .SelectedPath = txtDir.Text
            If .ShowDialog = DialogResult.OK Then
                txtDir.Text = .SelectedPath
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs one search or, if one is already running, requests its cancellation and returns at
    ''' once; the running call sees cancelar at the next folder and unwinds. Options are saved first
    ''' because recorrerDir reads the filter, subfolder and ignore-error settings from My.Settings.
    ''' The Finally block resets both flags even if the walk throws, so a later click starts a fresh
    ''' search.
    ''' </summary>
    Sub BUSCAR_PLANOS()
        If estaBuscando Then
            cancelar = True
            btnBuscar.Text = "Cancelando..."
            ' Lets the new button caption paint before control goes back to the running search.
            Application.DoEvents()
            Exit Sub
        Else
            estaBuscando = True
        End If
        With My.Settings
            .Location = Me.Location
            .Size = Me.Size

            directorio = txtDir.Text
            .Filtro = txtFiltro.Text
            .conSubDir = chkConSubDir.Checked
            .IgnorarError = chkIgnorarError.Checked
            .Save()
        End With

        Try
        ' Exceptions from here on are not caught in this method; Finally still resets the flags.
        Dim di As New IO.DirectoryInfo(directorio)
        lvFics.Items.Clear()

        LabelInfo.Text = "Buscando los ficheros..."
        Me.Cursor = Cursors.AppStarting
        ' While searching, the Buscar button doubles as the cancel button, and its caption says
        ' so.
        btnBuscar.Text = "Cancelar.."
        Me.Refresh()
        Call recorrerDir(di)

        Me.Cursor = Cursors.Default
        LabelInfo.Text = "Se han hallado " & lvFics.Items.Count & " ficheros"
        btnBuscar.Text = "Buscar"
        ' The count includes only files that passed swGetRefs, so a cancelled search reports a
        ' partial count.
        If lvFics.Items.Count > 0 Then
            btnAbrirDir.Enabled = True
            btnAbrirFic.Enabled = True
        End If

        Me.Refresh()
        Finally
        cancelar = False
        estaBuscando = False
        End Try
        Dim n As Integer = lvFics.Items.Count
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        'Buscamos siempre
        Call BUSCAR_PLANOS()
    End Sub
    ''' <summary>
    ''' Depth-first walk: lists the matching files of this folder, then recurses into each subfolder
    ''' when conSubDir is set. DoEvents at entry keeps the form responsive and lets a Buscar click
    ''' set cancelar. Because every recursive call repeats the check that follows, the whole walk
    ''' unwinds once it is set.
    ''' </summary>
    Private Sub recorrerDir(ByVal di As IO.DirectoryInfo)
        Application.DoEvents()
        If cancelar Then Exit Sub

        LabelInfo.Text = di.FullName & "..."
        LabelInfo.Refresh()
        Dim fi As FileInfo()
        Dim di2 As DirectoryInfo()

        With My.Settings
            Try

                ' Only the folder's own files are read here; subfolders go through the explicit
                ' recursion below so each one gets its own cancel check and error handling.
                fi = di.GetFiles(.Filtro, SearchOption.TopDirectoryOnly)
                With lvFics
                    For Each f In fi
                        ' swGetRefs reports through shared state: the flag is reset before each
                        ' call and set True only on a match, and ref_conf then names the matching
                        ' view's configuration.
                        plano_a_comprobar = f.FullName
                        añadir_plano_a_listado = False
                        Try
                            swGetRefs(plano_a_comprobar)
                        Catch ex As Exception
                            ' A file that throws during the check is simply not listed.
                            añadir_plano_a_listado = False
                        End Try

                        If añadir_plano_a_listado Then
                            ' The column order (name, configuration, folder) is what the open
                            ' handlers read back as SubItems 0 and 2.
                            Dim Li As ListViewItem = .Items.Add(f.Name)
                            Li.SubItems.Add(ref_conf)
                            Li.SubItems.Add(f.DirectoryName)
                        End If
                    Next
                End With

                If .conSubDir Then
                    di2 = di.GetDirectories()
                    For Each d In di2
                        Call recorrerDir(d)
                    Next
                End If
            Catch ex As Exception
                ' With IgnorarError, a failing folder (for example, access denied on GetFiles or
                ' GetDirectories) is skipped together with its remaining files and subfolders, and
                ' the walk goes on with its siblings.
                If .IgnorarError Then Exit Sub
                If MessageBox.Show("Error: " & ex.Message & vbCrLf & "¿Quieres cancelar o continuar?", "Buscar en directorios",
                                   MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.Cancel Then
                    ' Cancel stops the whole walk through the same flag as the Buscar button; OK
                    ' continues with the next sibling folder.
                    cancelar = True
                    Application.DoEvents()
                End If
            End Try
        End With
    End Sub

    Sub comprobar_vistas()
        Dim text_taco As String = ""


        Dim doc10 As SwDMDocument10
        Dim doc12 As SwDMDocument12
        Dim doc13 As SwDMDocument13

    End Sub

    ''' <summary>
    ''' Opens a file read-only through the Document Manager and decides whether it should be listed.
    ''' A file qualifies when one of its external references equals FULLNAME_REFERENCIA and one of
    ''' its views references filenamewithext, either in configuracion_ref_doc_abierto or in a child
    ''' of swmodel's active configuration. The decision goes out through añadir_plano_a_listado and
    ''' ref_conf. The return value ("Error", the reference array or VariantType.Null) is ignored by
    ''' recorrerDir.
    ''' </summary>
    Function swGetRefs(ByVal sDocFileName As String)
        Dim lDocType As Long
        Dim lErrors As Long
        Dim swSearchOption As SwDMSearchOption
        Dim swApp As SwDMApplication3
        Dim swDoc As SwDMDocument16
        Dim swFact As SwDMClassFactory
        Dim swConfigMgr As SwDMConfigurationMgr
        Dim vRefNames As Object
        Dim lWmFiles As Object
        Dim vLightRefNames As Object
        Dim vDr As Object
        Dim VarRet As Object
        Dim vDrObj As SwDMView

        Dim swDoc10 As SwDMDocument10

        ' The type comes from the last seven characters, lowercased. "C:\P\Plano1.SLDDRW" gives
        ' ".slddrw", a drawing, while "pieza.prt" gives "eza.prt" and is rejected before any
        ' document is opened.
        Dim extension As String = Microsoft.VisualBasic.Right(LCase(sDocFileName), 7)
        Select Case extension

            Case ".slddrw"
                lDocType = SwDmDocumentType.swDmDocumentDrawing
            Case ".sldprt"
                lDocType = SwDmDocumentType.swDmDocumentPart
            Case ".sldasm"
                lDocType = SwDmDocumentType.swDmDocumentAssembly
            Case Else
                lDocType = 0
                swGetRefs = "Error"
                Exit Function
        End Select

        Try
            swFact = New SwDMClassFactory
            ' This local swApp is a Document Manager application and hides the shared swApp used
            ' by the open handlers.
            swApp = swFact.GetApplication(sLicenseKey)

            swSearchOption = swApp.GetSearchOptionObject
            ' The True argument opens the document read-only.
            swDoc = swApp.GetDocument(sDocFileName, lDocType, True, lErrors)

            swConfigMgr = swDoc.ConfigurationManager

            Debug.Print("File = " & swDoc.FullName)
            Debug.Print("  ActiveCfgName        = " & swConfigMgr.GetActiveConfigurationName)

            If lErrors = 1 Then
                MsgBox("File Missing")
                swGetRefs = VariantType.Null
                Exit Function
            End If

            ' Each returned reference is compared case-insensitively with FULLNAME_REFERENCIA;
            ' only a matching reference leads to the view checks.
            VarRet = swDoc.GetAllExternalReferences4(swSearchOption, lWmFiles, vRefNames, vLightRefNames)

            swGetRefs = VarRet

            For i = 0 To UBound(VarRet)
                If LCase(VarRet(i).ToString) = LCase(FULLNAME_REFERENCIA) Then

                    Dim bIsOK1 As Boolean = False
                    Dim bIsOK2 As Boolean = False
                    Dim bIsOK3 As Boolean = False
                    Dim bIsOK4 As Boolean = True

                    ' Views are read through the SwDMDocument10 interface of the same document
                    ' object.
                    swDoc10 = swDoc

                    vDr = swDoc10.GetViews
                    For Each vDrObj In vDr
                        Dim ref_doc As String

                        Dim drn As String = vDrObj.Name
                        ref_doc = vDrObj.ReferencedDocument
                        ' ref_conf is overwritten for every view, so after a match it names the
                        ' configuration that matched and becomes the list's second column.
                        ref_conf = vDrObj.ReferencedConfiguration

                        ' First test: same document and configuration, both compared
                        ' case-insensitively. Exit Function still runs Finally, so the document is
                        ' closed.
                        If LCase(ref_doc) = LCase(filenamewithext) And LCase(ref_conf) = LCase(configuracion_ref_doc_abierto) Then

                            añadir_plano_a_listado = True
                            Exit Function
                        Else
                            Try
                                Dim swModelConfig As SolidWorks.Interop.sldworks.Configuration
                                ' Fallback: the view's configuration may be a child of the active
                                ' configuration of swmodel. This name comparison is
                                ' case-sensitive, unlike the others. Any failure here, such as no
                                ' children, is swallowed and the next view is tried.
                                swModelConfig = swmodel.GetActiveConfiguration
                                Dim count As Integer = swModelConfig.GetChildrenCount

                                Dim v As Object = swModelConfig.GetChildren

                                Dim n As Integer
                                Dim swConfig As SolidWorks.Interop.sldworks.Configuration
                                For n = 0 To UBound(v)
                                    swConfig = v(n)
                                    If LCase(ref_doc) = LCase(filenamewithext) And swConfig.Name = ref_conf Then
                                        añadir_plano_a_listado = True

                                        Try
                                            Dim previewError As SwDmPreviewError

                                            ' The preview is only stored in value; a failure does
                                            ' not affect the match.
                                            value = swDoc10.GetPreviewPNGBitmap(previewError)
                                        Catch ex As Exception

                                        End Try

                                        Exit Function
                                    End If
                                Next

                            Catch ex As Exception

                            End Try

                        End If
                    Next

                End If
            Next
        Catch ex As Exception
            ' Any Document Manager failure leaves the flag False, so the file is not listed.
            swGetRefs = VariantType.Null
        Finally
            ' Runs on every exit path, including the early Exit Function on a match, so no
            ' document stays open during the folder walk.
            If swDoc IsNot Nothing Then swDoc.CloseDoc()
        End Try
    End Function

    ''' <summary>
    ''' A double-click on the first column opens the selected drawing in SolidWorks; anywhere to the
    ''' right of it opens the drawing's folder in Explorer. With a 200-pixel first column, X = 150
    ''' opens the drawing and X = 250 opens the folder. The open logic matches btnAbrirFic_Click.
    ''' </summary>
    Private Sub lvFics_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lvFics.MouseDoubleClick
        Try

        Catch ex As Exception

        End Try
        With lvFics
            Try
                If .SelectedIndices.Count = 0 Then Exit Sub
            Catch ex As Exception

            End Try
            Try
                If e.X < (.Columns(0).Width) Then
                    ' Rebuilds the full path from the folder (SubItems 2) and the file name
                    ' (SubItems 0) stored by recorrerDir.
                    Dim fic_con_dir As String = IO.Path.Combine(.SelectedItems(0).SubItems(2).Text, .SelectedItems(0).SubItems(0).Text)
                    Dim NumAlias_del_plano As String
                    NumAlias_del_plano = Nothing
                    Try
                        Dim fullname_abrir As String = fic_con_dir

                        Dim plano_abierto_que_voy_a_abrir_otra_vez As Boolean
                        'verificamos que el documento a abrir no esté ya abierto.

                        Dim jj As Integer
                        Dim swModel2a As ModelDoc2
                        Dim documentos_abiertos As Integer = swApp.GetDocumentCount

                        Debug.Print("NºDoc. abiertos:   ;" & documentos_abiertos)
                        Dim Docs_open_array As Object = swApp.GetDocuments
                        Dim nombre_doc_open As String

                        ' Paths are compared case-insensitively against every open document, so a
                        ' drawing that is already open is activated rather than opened twice.
                        For jj = LBound(Docs_open_array) To UBound(Docs_open_array)
                            swModel2a = Docs_open_array(jj)
                            nombre_doc_open = swModel2a.GetPathName
                            Debug.Print("Ruta del documento abierto núm." & jj & ": " & nombre_doc_open)
                            If LCase(fullname_abrir) = LCase(nombre_doc_open) Then
                                Debug.Print("plano abierto")
                                plano_abierto_que_voy_a_abrir_otra_vez = True
                            End If
                        Next
                        If plano_abierto_que_voy_a_abrir_otra_vez Then
                            ' An already open drawing is activated, rebuilt and becomes the shared
                            ' swdraw.
                            swModel2a = swApp.IActivateDoc3(fullname_abrir, True, lErrors)
                            swModel2a.EditRebuild3()
                            swdraw = swModel2a

                        Else
                            ' The file is opened silently as a drawing. lErrors is then mapped to
                            ' a message shown inside SolidWorks, and any unlisted code with a
                            ' non-null document counts as success.
                            swdraw = swApp.OpenDoc6(fullname_abrir, SolidWorks.Interop.swconst.swDocumentTypes_e.swDocDRAWING, SolidWorks.Interop.swconst.swOpenDocOptions_e.swOpenDocOptions_Silent, "", lErrors, lWarnings)

                            Select Case lErrors
                                Case 1
                                    Dim v As Boolean = swApp.SendMsgToUser2("Error Genérico: " & 1, 4, 2)
                                    Exit Sub
                                Case 2
                                    Dim v As Boolean = swApp.SendMsgToUser2("Plano no encontrado", 4, 2)
                                    Exit Sub
                                Case 65536
                                    Dim v As Boolean = swApp.SendMsgToUser2("Un plano con el mismo nombre está abierto", 4, 2)
                                    Exit Sub
                                Case 8192
                                    Dim v As Boolean = swApp.SendMsgToUser2("Archivo de versión futura", 4, 2)
                                    Exit Sub
                                Case Else
                                    If swdraw Is Nothing Then
                                        Dim v As Boolean = swApp.SendMsgToUser2("Error abriendo el plano", 4, 2)
                                        Exit Sub
                                    Else

                                    End If
                            End Select

                        End If

                    Catch ex As Exception
                        ' Exceptions from the SolidWorks calls are shown in a message box instead
                        ' of reaching the form.
                        MsgBox("Error abriendo el plano: " & ex.Message, MsgBoxStyle.Information, "Error")
                    End Try
                Else
                    Dim Fic_to_open As String
                    Fic_to_open = .SelectedItems(0).SubItems(2).Text
                    ' The path is quoted so that folders with spaces reach Explorer as one
                    ' argument.
                    Process.Start("explorer.exe", """" & Fic_to_open & """")
                End If
            Catch

            End Try
        End With

    End Sub

    ''' <summary>
    ''' Same open-or-activate logic as a double-click on the first column, applied to the first
    ''' selected row; it does nothing without a selection.
    ''' </summary>
    Private Sub btnAbrirFic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbrirFic.Click
        With lvFics
            If .SelectedIndices.Count = 0 Then Exit Sub
            Dim fic_con_dir As String = IO.Path.Combine(.SelectedItems(0).SubItems(2).Text, .SelectedItems(0).SubItems(0).Text)
            Dim NumAlias_del_plano As String
            NumAlias_del_plano = Nothing
            Try
                Dim fullname_abrir As String = fic_con_dir

                Dim plano_abierto_que_voy_a_abrir_otra_vez As Boolean
                'verificamos que el documento a abrir no esté ya abierto.

                Dim jj As Integer
                Dim swModel2a As ModelDoc2
                Dim documentos_abiertos As Integer = swApp.GetDocumentCount

                Debug.Print("NºDoc. abiertos:   ;" & documentos_abiertos)
                Dim Docs_open_array As Object = swApp.GetDocuments
                Dim nombre_doc_open As String

                For jj = LBound(Docs_open_array) To UBound(Docs_open_array)
                    swModel2a = Docs_open_array(jj)
                    nombre_doc_open = swModel2a.GetPathName
                    Debug.Print("Ruta del documento abierto núm." & jj & ": " & nombre_doc_open)
                    If LCase(fullname_abrir) = LCase(nombre_doc_open) Then
                        Debug.Print("plano abierto")
                        plano_abierto_que_voy_a_abrir_otra_vez = True
                    End If
                Next
                ' Either way the drawing ends up in swdraw, the shared drawing reference.
                If plano_abierto_que_voy_a_abrir_otra_vez Then
                    swModel2a = swApp.IActivateDoc3(fullname_abrir, True, lErrors)
                    swModel2a.EditRebuild3()
                    swdraw = swModel2a

                Else
                    swdraw = swApp.OpenDoc6(fullname_abrir, SolidWorks.Interop.swconst.swDocumentTypes_e.swDocDRAWING, SolidWorks.Interop.swconst.swOpenDocOptions_e.swOpenDocOptions_Silent, "", lErrors, lWarnings)

                    Select Case lErrors
                        Case 1
                            Dim v As Boolean = swApp.SendMsgToUser2("Error Genérico: " & 1, 4, 2)
                            Exit Sub
                        Case 2
                            Dim v As Boolean = swApp.SendMsgToUser2("Plano no encontrado", 4, 2)
                            Exit Sub
                        Case 65536
                            Dim v As Boolean = swApp.SendMsgToUser2("Un plano con el mismo nombre está abierto", 4, 2)
                            Exit Sub
                        Case 8192
                            Dim v As Boolean = swApp.SendMsgToUser2("Archivo de versión futura", 4, 2)
                            Exit Sub
                        Case Else
                            If swdraw Is Nothing Then
                                Dim v As Boolean = swApp.SendMsgToUser2("Error abriendo el plano", 4, 2)
                                Exit Sub
                            Else
                            End If
                    End Select

                End If

            Catch ex As Exception
                MsgBox("Error abriendo el plano: " & ex.Message, MsgBoxStyle.Information, "Error")
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Opens Explorer on the folder column of the first selected row; it does nothing when no row
    ''' is selected.
    ''' </summary>
    Private Sub btnAbrirDir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbrirDir.Click
        With lvFics
            If .SelectedIndices.Count = 0 Then Exit Sub
            Dim Fic_to_open As String
            Fic_to_open = .SelectedItems(0).SubItems(2).Text
            Process.Start("explorer.exe", """" & Fic_to_open & """")
        End With
    End Sub


    Private Sub chkConSubDir_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkConSubDir.CheckedChanged

    End Sub

    Private Sub txtDir_TextChanged(sender As Object, e As System.EventArgs) Handles txtDir.TextChanged

    End Sub

End Class
