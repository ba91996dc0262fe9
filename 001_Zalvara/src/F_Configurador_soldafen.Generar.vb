' Drives a SolidWorks generation workflow from this form. The form picks a model, either typed
' into the controls or copied from a database table row shown in DataGridView1. B_GENERAR reads
' the form values into shared fields and opens the model's template assembly in the hand-specific
' configuration. PACKANDGO then resizes it and copies its files, renamed after the code and size,
' into an order/reference CAD folder. Other buttons open the plans list and the path settings as
' modal dialogs, each replacing any earlier instance held in a shared field.
Imports System.IO
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swdocumentmgr


Partial Public Class F_Configurador_soldafen
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shows the plans list, but only when an assembly is active. It stops with a message if there
    ''' is no active document or the active one is a drawing or a part.
    ''' </summary>
    Private Sub B_Imprimir_Planos_kv_Click(sender As Object, e As EventArgs) Handles B_Imprimir_Planos_kv.Click

        Try
            swApp = swapp2
            swmodel = swApp.ActiveDoc
        Catch ex As Exception
        End Try

        Try
            If swmodel Is Nothing Then
                respuesta = swapp2.SendMsgToUser2("No existe documento activo.", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                Exit Sub
            Else
                If swmodel.GetType = swDocumentTypes_e.swDocDRAWING Or swmodel.GetType = swDocumentTypes_e.swDocPART Then
                    respuesta = swapp2.SendMsgToUser2("Esta función solo es aplicable a  ensamblajes.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try

        Try
            ' Disposes the previous list form before creating a new one, so the field only ever
            ' holds the dialog currently shown.
            If form_lista_planos IsNot Nothing Then
                form_lista_planos.Dispose()
                form_lista_planos = Nothing

            End If
        Catch ex As Exception

        End Try


        Try

            form_lista_planos = New F_Lista_Planos()
            form_lista_planos.swapp = swapp2 ' the list's host, as the pane's B_Imprimir_Planos gives it
            form_lista_planos.ShowDialog()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try

    End Sub


    Private Sub B_export_dxf_kv_Click(sender As Object, e As EventArgs) Handles B_export_dxf_kv.Click




    End Sub

    ''' <summary>
    ''' nombre_tabla gets brackets only when the name has a space, e.g. "Tabla A" becomes "[Tabla
    ''' A]". The query always brackets the list text and doubles any "]" so the name stays inside
    ''' its delimiters.
    ''' </summary>
    Private Sub Lista_Tablas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Lista_Tablas.SelectedIndexChanged
        nombre_tabla = Lista_Tablas.Text
        If InStr(nombre_tabla, " ") > 0 Then
            nombre_tabla = "[" & nombre_tabla & "]"
        End If
        cargar_registros("Select * From [" & Replace(Lista_Tablas.Text, "]", "]]") & "]", DataGridView1, bs)


    End Sub

    Private Sub N_Ancho_ValueChanged(sender As Object, e As EventArgs) Handles N_Ancho.ValueChanged

    End Sub

    Private Sub OB_Buscar_en_modelos_CheckedChanged(sender As Object, e As EventArgs) Handles OB_Buscar_en_modelos.CheckedChanged
        ' Mirrors the check box into buscar_en_modelos. RECUPERAR_DATOS_TABLA only fills the
        ' controls while this is True.
        If OB_Buscar_en_modelos.Checked = True Then
            buscar_en_modelos = True
        Else
            buscar_en_modelos = False
        End If

    End Sub

    Private Sub B_buscar_Click(sender As Object, e As EventArgs) Handles B_buscar.Click

        generar_codigo()
        busqueda_modelo()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles B_conf.Click

        Try
            ' As with the plans list, any earlier settings dialog is disposed before a fresh modal
            ' one is shown.
            If form_Configuracion_Rutas IsNot Nothing Then
                form_Configuracion_Rutas.Dispose()
                form_Configuracion_Rutas = Nothing

            End If
        Catch ex As Exception

        End Try


        Try

            form_Configuracion_Rutas = New F_Configuracion_Rutas()
            form_Configuracion_Rutas.ShowDialog()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try

    End Sub


    ''' <summary>
    ''' Copies the selected grid row into the cascading combo boxes. Each child list is loaded from
    ''' a view filtered by its parent's text, so the parent's text must be set first. For a row with
    ''' Tipo X, C_TIPO_KV becomes X, then families are loaded where Tipo = X. Thicknesses and
    ''' variants follow once the family is set.
    ''' </summary>
    Private Sub RECUPERAR_DATOS_TABLA()
        Select Case buscar_en_modelos

            Case True

                Dim stype As String = ""
                Dim sfamilia As String = ""
                Dim sespesor As String = ""
                Dim svariante As String = ""
                Dim smano As String = ""
                Dim scodigo As String = ""



                stype = DataGridView1.Item("Tipo", fila_seleccionada).Value
                sfamilia = DataGridView1.Item("familia", fila_seleccionada).Value
                sespesor = DataGridView1.Item("Espesor", fila_seleccionada).Value
                svariante = DataGridView1.Item("variante", fila_seleccionada).Value
                smano = DataGridView1.Item("mano", fila_seleccionada).Value
                scodigo = DataGridView1.Item("Codigo", fila_seleccionada).Value


                cargar_datos_combobox("A00_Tipos", "Nombre", C_TIPO_KV)
                C_TIPO_KV.Text = DataGridView1.Item("Tipo", fila_seleccionada).Value
                cargar_datos_combobox_where("V_FAMILIAS", "Tipo", C_TIPO_KV.Text, "Familia", C_FAMILIA_KV)
                C_FAMILIA_KV.Text = DataGridView1.Item("familia", fila_seleccionada).Value
                cargar_datos_combobox_where("V_ESPESOR_FAMILIAS", "Familia", C_FAMILIA_KV.Text, "Espesor", C_ESPESOR_KV)
                C_ESPESOR_KV.Text = sespesor
                cargar_datos_combobox_where("V_VARIANTES_FAMILIA", "Familia", C_FAMILIA_KV.Text, "Variante", C_VARIANTE_KV)
                C_VARIANTE_KV.Text = DataGridView1.Item("variante", fila_seleccionada).Value


                ' Only "D" selects the right-hand option. Any other value, empty included, selects
                ' MI.
                If DataGridView1.Item("mano", fila_seleccionada).Value = "D" Then
                    OptionButtonMD.Checked = True
                Else
                    OptionButtonMI.Checked = True
                End If

                C_CODIGO_KV.Text = DataGridView1.Item("codigo", fila_seleccionada).Value

            Case False

        End Select
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick


    End Sub

    Private Sub DataGridView1_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick
        ' Both mouse clicks and keyboard cell entry update the selected row. A header click gives
        ' RowIndex -1, which B_recovery rejects.
        fila_seleccionada = e.RowIndex
    End Sub

    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        fila_seleccionada = e.RowIndex

    End Sub

    Private Sub B_recovery_Click(sender As Object, e As EventArgs) Handles B_recovery.Click
        If fila_seleccionada < 0 Then Exit Sub
        RECUPERAR_DATOS_TABLA()

    End Sub

    Private Sub PHK1()

    End Sub


    Private Sub B_GP_kv_Click_kv(sender As Object, e As EventArgs) Handles B_GP_kv.Click

    End Sub

    Private Sub N_MANETA_ValueChanged(sender As Object, e As EventArgs) Handles N_MANETA.ValueChanged

    End Sub

    ''' <summary>
    ''' Copies the form into shared fields, requires a model code, and opens the template. It then
    ''' runs PACKANDGO, abrir_doc and AÑADIR_A_BASE_DE_DATOS in that order. Each runs in its own
    ''' Try, so a failure shows a message or is swallowed and the next step still runs.
    ''' </summary>
    Private Sub B_GENERAR_Click(sender As Object, e As EventArgs) Handles B_GENERAR.Click
        Try
            ALTO = N_Alto.Value
            ANCHO = N_Ancho.Value
            MANETA = N_MANETA.Value
            espesor = C_ESPESOR_KV.Text

            PEDIDO = C_PEDIDO.Text
            REFERENCIA = C_REFERENCIA.Text
            CLIENTE = C_CLIENTE.Text
            PROVEEDOR = C_PROVEEDOR.Text
            ' NumericUpDown.Value is Decimal. CType rounds it to the nearest integer, with halves
            ' going to the even number.
            CANTIDAD = CType(N_CANTIDAD.Value, Integer)

            ojo_buey = check_ojo_buey.Checked
            tirador = Check_tirador.Checked
            cerradura = Check_cerradura.Checked
            retenedor = Check_retenedor.Checked
        Catch ex As Exception

        End Try

        If C_CODIGO_KV.Text = "" Then
            respuesta = swapp2.SendMsgToUser2("Debes elegir un modelo...", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk) ' swApp is only set below
            Exit Sub
        End If

        swApp = swapp2

        ' The configuration name is the template file name plus the hand. For example,
        ' "...\PH-K1.SLDASM" with mano "D" opens configuration "PH-K1D".
        CONF_MODELO = Path.GetFileNameWithoutExtension(RUTA_MODELO_GENERAR) & mano

        Try
            ' Opened silently and read-only. The originals are never saved, and the copies are
            ' written by Pack and Go.
            swmodel = swApp.OpenDoc6(RUTA_MODELO_GENERAR, swDocumentTypes_e.swDocASSEMBLY, swOpenDocOptions_e.swOpenDocOptions_Silent Or swOpenDocOptions_e.swOpenDocOptions_ReadOnly, CONF_MODELO, nErrors, nWarnings)
        Catch ex As Exception
        End Try

        If swmodel Is Nothing Then
            respuesta = swApp.SendMsgToUser2("Error abriendo plantilla de modelo", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End If


        Try
            ' Makes the template the active document before the dimensions are changed on it.
            swmodel = swApp.ActivateDoc2(RUTA_MODELO_GENERAR, True, nErrors)
        Catch ex As Exception

        End Try
        '  MODIFICAR DIMENSIONES
        Try
            PACKANDGO()
        Catch ex As Exception
            MsgBox("ERROR PACK AND GO")
        End Try

        Try
            abrir_doc()
        Catch ex As Exception
            MsgBox("ERROR ABRIENDO MODELO")
        End Try

        Try
            AÑADIR_A_BASE_DE_DATOS()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds root\pedido\referencia\CAD, e.g. "C:\SOLDAFEN\PROYECTOS\" &amp; "P100" &amp;
    ''' "\R1\CAD". The root must end in a backslash because the order number is appended directly.
    ''' It then resizes the template and copies its files there under new names.
    ''' </summary>
    Private Sub PACKANDGO()


        If ruta_referencias_kv = "" Then ruta_referencias_kv = "C:\SOLDAFEN\PROYECTOS\" ' the root set in F_Configuracion_Rutas, else the fixed one

        RUTA_PEDIDO = ruta_referencias_kv & C_PEDIDO.Text
        RUTA_REFERENCIA = RUTA_PEDIDO & "\" & C_REFERENCIA.Text
        RUTA_CAD = RUTA_REFERENCIA & "\CAD"

        ' The paths above are built first, but an empty order or reference closes the template and
        ' writes nothing.
        If C_PEDIDO.Text = "" Then
            swApp.CloseDoc(RUTA_MODELO_GENERAR)
            Exit Sub
        End If

        If C_REFERENCIA.Text = "" Then
            swApp.CloseDoc(RUTA_MODELO_GENERAR)
            Exit Sub
        End If

        Try

            Dim RUTA_PEDIDO_EXISTE As Boolean = Directory.Exists(RUTA_PEDIDO)
            If RUTA_PEDIDO_EXISTE = True Then

            Else
                Directory.CreateDirectory(RUTA_PEDIDO)

            End If

            Dim RUTA_REFERENCIA_EXISTE As Boolean = Directory.Exists(RUTA_REFERENCIA)
            If RUTA_REFERENCIA_EXISTE = True Then

            Else
                Directory.CreateDirectory(RUTA_REFERENCIA)

            End If
            ' CreateDirectory creates any missing parents and does nothing when the folder exists,
            ' so this line needs no existence check.
            Directory.CreateDirectory(RUTA_REFERENCIA & "\CAD")


        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2("Error creando carpetas: " & ex.Message, swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
            swApp.CloseDoc(RUTA_MODELO_GENERAR)
            Exit Sub
        End Try

        Try
            ' The dimensions change in the active configuration before Pack and Go, so the copied
            ' files carry the new sizes.
            MODIFICAR_DIMENSIONES(swmodel, swmodel.GetActiveConfiguration)
        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2("Error modificando dimensiones: " & ex.Message, swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
            swApp.CloseDoc(RUTA_MODELO_GENERAR)
            Exit Sub
        End Try


        ' Only the "PH-K1" model folder has an extra per-model step.
        Select Case CARPETA_MODELO_GENERAR

            Case "PH-K1"
                PHK1()
        End Select


        swModelDocExt = swmodel.Extension

        Debug.Print("Pack and Go")

        swPackAndGo = swModelDocExt.GetPackAndGo

        ' Drawings are included so they appear in the names list and can be filtered by hand and
        ' renamed.
        swPackAndGo.IncludeDrawings = True


        status = swPackAndGo.GetDocumentNames(pgFileNames)

        If Not pgFileNames Is Nothing Then
            For i = 0 To UBound(pgFileNames)
                Debug.Print("    The path and filename is: " & pgFileNames(i))
            Next i
        End If




        Debug.Print("")
        Debug.Print("  Current default save-to filenames: ")

        Try

            pgFileNames = UCase(pgFileNames)


        Catch ex As Exception
        End Try


        If Not pgFileNames Is Nothing Then
            For i = 0 To UBound(pgFileNames)
                Debug.Print("   The path and filename is: " & pgFileNames(i))
                Debug.Print(LCase(Microsoft.VisualBasic.Right(pgFileNames(i), 8)))
                ' Keeps only drawings for the chosen hand. For "D", names ending "i.slddrw" are
                ' blanked and skip the renaming; for "I", names ending "d.slddrw" are.
                Select Case mano
                    Case "D"

                        If LCase(Microsoft.VisualBasic.Right(pgFileNames(i), 8)) = "i.slddrw" Then
                            pgFileNames(i) = vbNullString
                            GoTo salir_i
                        End If


                    Case "I"

                        If LCase(Microsoft.VisualBasic.Right(pgFileNames(i), 8)) = "d.slddrw" Then
                            pgFileNames(i) = vbNullString
                            GoTo salir_i
                        End If
                End Select




                Dim directorio As String = Path.GetDirectoryName(pgFileNames(i))
                myFileName = pgFileNames(i)
                Dim resultsplit As Object
                resultsplit = Nothing
                ' The third dash-separated piece of the old name is kept as a suffix. "PH-K1-3"
                ' gives "3", so with codigo K100, ANCHO 800 and ALTO 2000 the new name is
                ' "K100-800-2000-3.sldprt". With fewer pieces the index throws, the error is
                ' caught, and the suffix stays "0". A piece that is literally "0" also gives the
                ' name without a suffix.
                resultsplit = Split(Path.GetFileNameWithoutExtension(pgFileNames(i)), "-")

                Dim MODIFICACION_CODIGO As String = "0"

                Try
                    Debug.Print(resultsplit(2))
                    MODIFICACION_CODIGO = resultsplit(2)
                Catch ex As Exception

                End Try

                ' The type is found by the extension text anywhere in the lower-cased path. A name
                ' matching none of the three keeps its old name.
                If InStr(LCase(myFileName), "sldprt") > 0 Then
                    If MODIFICACION_CODIGO <> "0" Then
                        myFileName = codigo & "-" & ANCHO & "-" & ALTO & "-" & resultsplit(2) & ".sldprt"
                    Else
                        myFileName = codigo & "-" & ANCHO & "-" & ALTO & ".sldprt"
                    End If

                Else
                    If InStr(LCase(myFileName), "sldasm") > 0 Then
                        If MODIFICACION_CODIGO <> "0" Then
                            myFileName = codigo & "-" & ANCHO & "-" & ALTO & "-" & resultsplit(2) & ".sldasm"
                        Else
                            myFileName = codigo & "-" & ANCHO & "-" & ALTO & ".sldasm"
                        End If
                    Else
                        If InStr(LCase(myFileName), "slddrw") > 0 Then
                            If MODIFICACION_CODIGO <> "0" Then
                                myFileName = codigo & "-" & ANCHO & "-" & ALTO & "-" & resultsplit(2) & ".slddrw"
                            Else
                                myFileName = codigo & "-" & ANCHO & "-" & ALTO & ".slddrw"
                            End If
                        Else

                        End If

                    End If

                End If


                ' The new name is placed in the original folder and upper-cased, matching the
                ' earlier listing.
                pgFileNames(i) = UCase(directorio & "\" & myFileName)
                Debug.Print("    My path and filename is: " & pgFileNames(i))
salir_i:

                Debug.Print(Path.GetDirectoryName(pgFileNames(i)))


                ' Any file not directly in the template folder is blanked. Appending "\" makes
                ' GetDirectoryName return that folder itself. Entries blanked above also reach
                ' this check and stay blank.
                If LCase(Path.GetDirectoryName(FULL_CARPETA_MODELO_GENERAR & "\")) <> LCase(Path.GetDirectoryName(pgFileNames(i))) Then ' both sides in the same separators (Mono)
                    pgFileNames(i) = vbNullString

                End If

            Next i

        End If

        myPath = RUTA_CAD & "\"

        ' The per-file names are set before the save folder, so the renamed list is what
        ' SetSaveToName places into CAD.
        status = swPackAndGo.SetDocumentSaveToNames(pgFileNames)

        status = swPackAndGo.SetSaveToName(True, myPath)

        statuses = swModelDocExt.SavePackAndGo(swPackAndGo)

        ' For an assembly without a suffix this matches the name built in the loop, e.g.
        ' "...\CAD\K100-800-2000.SLDASM". The read-only template is closed afterwards.
        RUTA_MODELO_ABRIR = myPath & codigo & "-" & ANCHO & "-" & ALTO & ".SLDASM"
        swApp.CloseDoc(RUTA_MODELO_GENERAR)


    End Sub

End Class
