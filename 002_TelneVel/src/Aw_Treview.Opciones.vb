' Handles the options side of a form that batch-prints or exports drawings. It also shades drawing
' views, opens the document of the selected tree node, and generates and saves a QR image.
' Checkbox handlers copy their state into fields shared with the rest of the class, and START
' reads the action checkboxes the same way before it runs lanzar_impresion. START only launches
' the run after checking three things: at least one action is marked, at least one drawing is
' checked in ListView1, and no path in ruta_planos is open in SolidWorks. Many steps sit in Try
' blocks with empty Catch clauses, so their failures are silently skipped and the following code
' carries on.
Imports System.Math
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.IO
Imports SolidWorks.Interop.swpublished
Imports edmLib
Imports System.Drawing.Printing
Imports WinForms = System.Windows.Forms

Partial Public Class Aw_Treview
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the path of the selected tree node; B_open_Click reads its Text to decide which
    ''' document to open.
    ''' </summary>
    Private WithEvents txtName As System.Windows.Forms.TextBox

    Private Sub b_misma_ubicacion_CheckedChanged(sender As Object, e As EventArgs) Handles b_misma_ubicacion.CheckedChanged
    End Sub

    ''' <summary>
    ''' Checking the option opens a folder picker; if the picker is cancelled, the option stays
    ''' checked and the current path text is kept. Unchecking clears the path.
    ''' </summary>
    Private Sub b_seleccionar_ruta_CheckedChanged(sender As Object, e As EventArgs) Handles b_seleccionar_ruta.CheckedChanged
        If b_seleccionar_ruta.Checked = True Then
            Dim _folderDialog As New WinForms.FolderBrowserDialog
            _folderDialog.ShowNewFolderButton = True
            If (_folderDialog.ShowDialog() = WinForms.DialogResult.OK) Then
                T_nueva_ruta.Text = _folderDialog.SelectedPath
                Dim _rootFolder As System.Environment.SpecialFolder = _folderDialog.RootFolder
            End If
        Else
            T_nueva_ruta.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' When the option is already checked, the picker opens here. Otherwise the path is cleared and
    ''' the option is checked, which raises the CheckedChanged handler above, and that handler shows
    ''' the picker.
    ''' </summary>
    Private Sub BrowseButton_Click(sender As Object, e As EventArgs) Handles BrowseButton.Click
        If b_seleccionar_ruta.Checked = True Then
            Dim _folderDialog As New WinForms.FolderBrowserDialog
            _folderDialog.ShowNewFolderButton = True
            If (_folderDialog.ShowDialog() = WinForms.DialogResult.OK) Then
                T_nueva_ruta.Text = _folderDialog.SelectedPath
                Dim _rootFolder As System.Environment.SpecialFolder = _folderDialog.RootFolder
            End If
        Else
            T_nueva_ruta.Text = ""
            b_seleccionar_ruta.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the checkbox state into imprimir_iso_a_color so other class code can read it as a
    ''' plain field.
    ''' </summary>
    Private Sub Check_print_color_CheckedChanged(sender As Object, e As EventArgs) Handles Check_print_color.CheckedChanged
        If Check_print_color.Checked = True Then
            imprimir_iso_a_color = True
        Else
            imprimir_iso_a_color = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the checkbox state into imprimir_todo_a_color, the flag for shading every view.
    ''' </summary>
    Private Sub Check_print_ALL_color_CheckedChanged(sender As Object, e As EventArgs) Handles Check_print_ALL_color.CheckedChanged
        If Check_print_ALL_color.Checked = True Then
            imprimir_todo_a_color = True
        Else
            imprimir_todo_a_color = False
        End If
    End Sub

    ''' <summary>
    ''' Walks the drawing's views from GetFirstView through GetNextView, loading each view's model
    ''' if needed. A view is shaded only when its orientation name equals entry 7 of the referenced
    ''' model's view names and its type value is 7.
    ''' </summary>
    Public Sub poner_iso_a_color(ByVal swmodel As ModelDoc2, ByVal swSheet As Sheet)
        Dim swDraw As DrawingDoc
        Dim swView As View
        Dim vSheetProps As Object
        Dim longstatus As Integer
        Dim ref_doc As ModelDoc2

        swDraw = swmodel
        swView = swDraw.GetFirstView

        longstatus = 0

        Dim IncludeSheets As Boolean = True
        Dim IncludeViews As Boolean = True

        While Not swView Is Nothing
            If ((swView.IsModelLoaded = False)) Then
                vSheetProps = swView.LoadModel
            End If
            Try
                Debug.Print("    " + swView.GetName2 + " [" & swView.Type & "]")
                Dim n1 As String = swView.GetOrientationName
                Dim fig_bstatus As Boolean
                ref_doc = swView.ReferencedDocument
                ' This inner Try catches failures tied to the referenced model, so a view whose
                ' ReferencedDocument is Nothing, or whose name array has no entry 7, is left
                ' unshaded. The move to the next view below still runs.
                Try
                    vSheetProps = ref_doc.GetModelViewNames
                    If Not vSheetProps(7) Is Nothing Then
                        Debug.Print(vSheetProps(7))
                        If n1 = vSheetProps(7) Then
                            If swView.Type = 7 Then
                                ' Sets the shaded display mode on the matching view; the returned
                                ' status is stored but not checked.
                                fig_bstatus = swView.SetDisplayMode3(False, swDisplayMode_e.swSHADED, IncludeSheets, IncludeViews)
                            End If
                        End If
                    End If
                Catch ex As Exception

                End Try

                swView = swView.GetNextView
            Catch ex As Exception

            End Try

        End While

    End Sub

    ''' <summary>
    ''' Uses the same view walk as poner_iso_a_color but without the orientation-name test. It
    ''' shades every view whose type value is not 1.
    ''' </summary>
    Public Sub poner_todo_a_color(ByVal swmodel As ModelDoc2, ByVal swSheet As Sheet)
        Dim swDraw As DrawingDoc
        Dim swView As View
        Dim vSheetProps As Object
        Dim longstatus As Integer

        Dim ref_doc As ModelDoc2

        swDraw = swmodel
        swView = swDraw.GetFirstView

        longstatus = 0

        Dim IncludeSheets As Boolean = True
        Dim IncludeViews As Boolean = True

        While Not swView Is Nothing
            If ((swView.IsModelLoaded = False)) Then
                vSheetProps = swView.LoadModel
            End If
            Try
                Debug.Print("    " + swView.GetName2 + " [" & swView.Type & "]")
                Dim n1 As String = swView.GetOrientationName

                Dim fig_bstatus As Boolean

                ref_doc = swView.ReferencedDocument
                Try
                    ' The names themselves are not used, but this call throws when
                    ' ReferencedDocument is Nothing. That skips shading for a view that has no
                    ' model.
                    vSheetProps = ref_doc.GetModelViewNames
                    If swView.Type = 1 Then
                    Else
                        fig_bstatus = swView.SetDisplayMode3(False, swDisplayMode_e.swSHADED, IncludeSheets, IncludeViews)
                    End If
                Catch ex As Exception

                End Try

                swView = swView.GetNextView
            Catch ex As Exception

            End Try

        End While

    End Sub
    Private Sub C_IDIOMA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles C_IDIOMA.SelectedIndexChanged

    End Sub

    Private Sub C_IDIOMA_SelectedValueChanged(sender As Object, e As EventArgs) Handles C_IDIOMA.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' Both start buttons run the same START routine.
    ''' </summary>
    Private Sub B_START1_Click(sender As Object, e As EventArgs) Handles B_START1.Click
        START()
    End Sub

    Private Sub B_START2_Click(sender As Object, e As EventArgs) Handles B_START2.Click
        START()
    End Sub
    ''' <summary>
    ''' Validates the request, copies the action checkboxes into the IMPRIMIR flags, sizes the
    ''' progress bar and calls lanzar_impresion. Each failed check shows a SolidWorks message and
    ''' returns before any flag is changed.
    ''' </summary>
    Public Sub START()
        Try
            ' At least one of print, PDF, DXF or DWG must be marked.
            If Check_PRINT.Checked = False And Check_PDF.Checked = False And Check_DXF.Checked = False And Check_DWG.Checked = False Then
                respuesta = swapp.SendMsgToUser2("Marca al menos una acción a realizar.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                Me.Focus()
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        'Empezando

        'Comprobamos si hay planos marcados:

        Dim ha_planos_seleccionados As Boolean = False
        ' NumChecks counts the checked drawings; it later becomes the progress bar maximum.
        Dim NumChecks As Integer = 0
        Dim lvi As ListViewItem
        For Each lvi In ListView1.Items
            If lvi.Checked = True Then
                ha_planos_seleccionados = True
                NumChecks = NumChecks + 1

            End If
        Next lvi
        If ha_planos_seleccionados = False Then
            respuesta = swapp.SendMsgToUser2("Debes marcar al menos un plano", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Exit Sub
        End If

        Dim swModel_cadenas As Object
        ' GetDocuments lists the documents open in SolidWorks. When nothing is open it returns
        ' Nothing, which is swapped for an empty array so that UBound gives -1 and the inner loop
        ' runs zero times.
        swModel_cadenas = swapp.GetDocuments
        If swModel_cadenas Is Nothing Then swModel_cadenas = New Object() {}

        'Comprobamos si los planos seleccionados están abiertos, y le pedimos al usuario que los cierre.
        'Comprobamos si está abierto el archivo origen, si es así obligamos al usuario a cerrarlo para proseguir.
        'Miramos si tenemos todos los archivos que se van a imprimir cerrados, para no imprimir por error archivos abiertos, por si quedaban los originales abiertos.

        For i = 0 To UBound(formato_plano)
            ' ruta_planos, formato_plano and name_impresora_plano are read in parallel by the same
            ' index, so the other two arrays must be at least as long as formato_plano.
            Debug.Print(ruta_planos(i))
            Debug.Print(formato_plano(i))
            Debug.Print(name_impresora_plano(i))


            For j As Long = LBound(swModel_cadenas) To UBound(swModel_cadenas)
                swModel = swModel_cadenas(j)

                ' The paths are compared case-insensitively. Every entry of ruta_planos is tested,
                ' not only the checked rows, and a single match stops the whole run.
                If LCase(ruta_planos(i)) = LCase(swModel.GetPathName) Then
                    respuesta = swapp.SendMsgToUser2("Existen planos abiertos, cierrelos antes de continuar", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                    Me.Focus()
                    Exit Sub

                End If
            Next
        Next

        'Recuperamos que es lo que quiere imprimir:

        If Check_PRINT.Checked = True Then
            ' Each action checkbox is copied into its own flag here, after all checks have passed.
            IMPRIMIR = True
        Else
            IMPRIMIR = False
        End If
        If Check_PDF.Checked = True Then
            IMPRIMIR_PDF = True
        Else
            IMPRIMIR_PDF = False
        End If

        If Check_DXF.Checked = True Then
            IMPRIMIR_Dxf = True
        Else
            IMPRIMIR_Dxf = False
        End If

        If Check_DWG.Checked = True Then
            IMPRIMIR_DWG = True
        Else
            IMPRIMIR_DWG = False
        End If

        Try
            ProgressBar.Visible = True
            ' Minimum and Value are set to 1 while Maximum is still its previous value, and only
            ' then is Maximum set to the count. NumChecks is at least 1 at this point, so with
            ' three checked drawings the range is 1 to 3.
            ProgressBar.Minimum = 1
            ProgressBar.Value = 1
            ProgressBar.Refresh()
            ProgressBar.Maximum = NumChecks
        Catch ex As Exception

        End Try

        Try
            ' If lanzar_impresion throws, the error is swallowed. The bar is still hidden and the
            ' "finished" message is still shown.
            lanzar_impresion()
        Catch ex As Exception

        End Try
        ProgressBar.Visible = False
        Try
            respuesta = swapp.SendMsgToUser2("Impresión terminada!.", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
        Catch ex As Exception

        End Try

        Try
            Me.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub B_IMPRIMIR_DWG_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub C_exportar_hojas_separadas_CheckedChanged(sender As Object, e As EventArgs) Handles C_exportar_hojas_separadas.CheckedChanged



    End Sub

    Private Sub Check_componentes_con_plano_CheckedChanged(sender As Object, e As EventArgs) Handles Check_componentes_con_plano.CheckedChanged
        Try
            ' The flag is raised only for the duration of the tree refill triggered by this filter
            ' checkbox.
            cargar_sin_cambio_combo_conf = True
            LLENAR_TREEVIEW_LOAD()
            cargar_sin_cambio_combo_conf = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the checkbox state into cambios_tiempo_real.
    ''' </summary>
    Private Sub Check_cambios_tiempo_real_CheckedChanged(sender As Object, e As EventArgs) Handles Check_cambios_tiempo_real.CheckedChanged
        If Check_cambios_tiempo_real.Checked = True Then
            cambios_tiempo_real = True
        Else
            cambios_tiempo_real = False
        End If
    End Sub

    Private Sub C_configuraciones_QueryAccessibilityHelp(sender As Object, e As QueryAccessibilityHelpEventArgs) Handles C_configuraciones.QueryAccessibilityHelp

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Any earlier routes window is disposed first, so each click opens a fresh F_RUTAS as a modal
    ''' dialog. Focus returns to this form once the dialog closes.
    ''' </summary>
    Private Sub B_RUTAS_Click(sender As Object, e As EventArgs) Handles B_RUTAS.Click
        Try

            Try
                If form_Rutas Is Nothing = False Then
                    form_Rutas.Dispose()
                    form_Rutas = Nothing

                End If
            Catch ex As Exception

            End Try


            Try
                form_Rutas = New F_RUTAS()
                form_Rutas.ShowDialog()
                form_Rutas.Focus()

            Catch ex As Exception

                Exit Sub
            End Try



            Me.Focus()
        Catch ex As Exception

        End Try
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Opens the document named in txtName. Configuracion_nodo_seleccionado serves as the
    ''' configuration for a part or assembly and as the sheet name for a drawing.
    ''' </summary>
    Private Sub B_open_Click(sender As Object, e As EventArgs) Handles B_open.Click
        Dim swErrors As Integer
        Dim swWarnings As Integer

        If txtName.Text = "" Then
            respuesta = swapp.SendMsgToUser2("Selecciona un nodo...", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
            Exit Sub
        Else
            Dim texto As String = txtName.Text
            Extension = System.IO.Path.GetExtension(texto)
            Dim tipo_Archivo As Long

            ' The type is found by the text anywhere in the lowercased extension, tested in the order
            ' part, assembly, drawing; 1, 2 and 3 are passed to OpenDoc6 as the document type, and
            ' any other file returns without a message.
            If InStr(LCase(Extension), "sldprt", vbBinaryCompare) > 0 Then
                tipo_Archivo = 1
            ElseIf InStr(LCase(Extension), "sldasm", vbBinaryCompare) > 0 Then
                tipo_Archivo = 2
            ElseIf InStr(LCase(Extension), "slddrw", vbBinaryCompare) > 0 Then
                tipo_Archivo = 3
            Else
                Me.Focus()
                Exit Sub

            End If

            Dim swModel As ModelDoc2

            Select Case tipo_Archivo
                Case 1 'Archivo pieza
                    Try
                        ' The part is opened silently in the selected configuration.
                        swModel = swapp.OpenDoc6(texto, tipo_Archivo, swOpenDocOptions_e.swOpenDocOptions_Silent, Configuracion_nodo_seleccionado, swErrors, swWarnings)
                    Catch ex As Exception
                        respuesta = swapp.SendMsgToUser2("Error abriendo el archivo", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                        Me.Focus()
                        Exit Sub
                    End Try

                    Try
                        ' IActivateDoc3 brings the opened document to the front, and
                        ' ShowConfiguration2 then switches it to the node's configuration in case
                        ' it was already open in another one.
                        swModel = swapp.IActivateDoc3(texto, False, swErrors)
                        swModel.ShowConfiguration2(Configuracion_nodo_seleccionado)
                    Catch ex As Exception
                        respuesta = swapp.SendMsgToUser2("Error abriendo el archivo", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                        Me.Focus()
                        Exit Sub
                    End Try


                Case 2 'Archivo ensamblaje
                    Try
                        ' Assemblies follow the same open, activate and show-configuration steps
                        ' as parts.
                        swModel = swapp.OpenDoc6(texto, tipo_Archivo, swOpenDocOptions_e.swOpenDocOptions_Silent, Configuracion_nodo_seleccionado, swErrors, swWarnings)
                    Catch ex As Exception
                        respuesta = swapp.SendMsgToUser2("Error abriendo el archivo", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                        Me.Focus()
                        Exit Sub
                    End Try
                    Try
                        swModel = swapp.IActivateDoc3(texto, False, swErrors)
                        swModel.ShowConfiguration2(Configuracion_nodo_seleccionado)
                    Catch ex As Exception
                        respuesta = swapp.SendMsgToUser2("Error abriendo el archivo", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                        Me.Focus()
                        Exit Sub
                    End Try


                Case 3 'Plano

                    Try
                        ' Drawings are opened with an empty configuration name. A Nothing result
                        ' is reported the same way as a thrown error.
                        swModel = swapp.OpenDoc6(texto, tipo_Archivo, swOpenDocOptions_e.swOpenDocOptions_Silent, "", swErrors, swWarnings)
                        If swModel Is Nothing Then
                            respuesta = swapp.SendMsgToUser2("Error abriendo el archivo", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                            Me.Focus()
                            Exit Sub
                        End If

                    Catch ex As Exception
                        respuesta = swapp.SendMsgToUser2("Error abriendo el archivo", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                        Me.Focus()
                        Exit Sub
                    End Try

                    Try
                        swDraw = swModel

                        ' For a drawing, the node's stored value is used as the sheet to activate.
                        ' If this fails, the drawing stays open on whatever sheet it opened with.
                        BRET = swDraw.ActivateSheet((Configuracion_nodo_seleccionado))
                    Catch ex As Exception

                    End Try

            End Select
            Me.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Like the other filter checkboxes, this one refills the tree with the configuration-combo
    ''' flag raised.
    ''' </summary>
    Private Sub Check_ELEMENTOS_UNICOS_CheckedChanged(sender As Object, e As EventArgs) Handles Check_ELEMENTOS_UNICOS.CheckedChanged

        Try
            cargar_sin_cambio_combo_conf = True
            LLENAR_TREEVIEW_LOAD()
            cargar_sin_cambio_combo_conf = False
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Toggling the toolbox filter refills the tree the same way.
    ''' </summary>
    Private Sub Check_toolbox_CheckedChanged(sender As Object, e As EventArgs) Handles Check_toolbox.CheckedChanged

        Try
            cargar_sin_cambio_combo_conf = True
            LLENAR_TREEVIEW_LOAD()
            cargar_sin_cambio_combo_conf = False
        Catch ex As Exception

        End Try
    End Sub


    '   QR
    '----------------------------------------------------------

    Private Sub btGenerarQR_Click(sender As Object, e As EventArgs) Handles btGenerarQR.Click
        generar_qr()
    End Sub

    ''' <summary>
    ''' Builds a QR image from txtTextoQR and then tries to save it as a JPEG. The flag and the
    ''' image are cleared first, so a failed run leaves no stale image and IMAGEN_QR_GUARDADA stays
    ''' False.
    ''' </summary>
    Public Sub generar_qr()
        IMAGEN_QR_GUARDADA = False
        imgQR.Image = Nothing

        If txtEscalaPixel.Text.Trim = "" Then
            MsgBox("Debe indicar la escala de los píxeles del QR que se generará.", MsgBoxStyle.Information)
            txtEscalaPixel.Focus()

        Else
            ' Val reads only leading digits, so text such as "abc" gives 0 and becomes 4; the text
            ' is read again on the next lines and only its whole part is used.
            If Int(Val(txtEscalaPixel.Text)) = 0 Then
                txtEscalaPixel.Text = 4
            End If

            Dim qrEncoder As New ThoughtWorks.QRCode.Codec.QRCodeEncoder

            qrEncoder.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
            ' Only the whole part of the scale is used; for example, "3.9" gives a scale of 3.
            qrEncoder.QRCodeScale = CInt(Int(Val(txtEscalaPixel.Text)))

            ' The list text is matched exactly; any other text leaves the encoder's own default
            ' correction level in place.
            Select Case lsNivelCorreccion.Text
                Case "Bajo (7%)"
                    qrEncoder.QRCodeErrorCorrect = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ERROR_CORRECTION.L
                Case "Medio (15%)"
                    qrEncoder.QRCodeErrorCorrect = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ERROR_CORRECTION.M
                Case "Alto (25%)"
                    qrEncoder.QRCodeErrorCorrect = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ERROR_CORRECTION.Q
                Case "Muy alto (30%)"
                    qrEncoder.QRCodeErrorCorrect = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ERROR_CORRECTION.H
            End Select

            qrEncoder.QRCodeVersion = 0 'Determina la versión y el número de símbolos QR.
            ' Both colors are built from packed ARGB integers held in colorFondoQR and colorQR.
            qrEncoder.QRCodeBackgroundColor = Drawing.Color.FromArgb(colorFondoQR)
            qrEncoder.QRCodeForegroundColor = Drawing.Color.FromArgb(colorQR)

            Try
                If opForzarUTF.Checked = True Then 'Siempre que se use, debe estar desactivado por defecto.
                    ' When UTF-8 is forced, the text is encoded with that encoding; otherwise the
                    ' encoder's default overload is used.
                    imgQR.Image = qrEncoder.Encode(txtTextoQR.Text, System.Text.Encoding.UTF8)
                Else
                    imgQR.Image = qrEncoder.Encode(txtTextoQR.Text)
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)

            End Try
        End If

        ' This block runs even when the scale was blank; the image was cleared above, so only an
        ' image made by this run is saved under the current text.
        Try
            ' A blank scale or a failed encode leaves the image empty, so only the warning is
            ' shown.
            If IsNothing(imgQR.Image) Then
                respuesta = swapp.SendMsgToUser2("No se ha generado el Código QR. Antes de guardar debe generar un código QR.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Else
                'GUARDAR CÓDIGO QR.
                Try
                    ' The file name comes from the QR text itself. For example,
                    ' "C:\planos\A-100.SLDDRW" becomes "A-100", which is saved as
                    ' tmpPath\images\A-100.jpg.
                    nombre_qr = System.IO.Path.GetFileNameWithoutExtension(txtTextoQR.Text)
                    nombre_qr = tmpPath & "\images\" & nombre_qr & ".jpg"
                    nombre_qr = Path.GetFullPath(nombre_qr) ' GDI+ under Mono takes "/" only

                    imgQR.Image.Save(nombre_qr, System.Drawing.Imaging.ImageFormat.Jpeg)
                    ' The flag is set only after Save returns. Bad characters in the text or a
                    ' missing images folder make the save throw, and the flag then stays False.
                    IMAGEN_QR_GUARDADA = True
                Catch ex As Exception

                End Try
            End If

            Me.Focus()
        Catch ex As Exception

        End Try

    End Sub

End Class
