' Builds a door model for an order from a library assembly chosen by family and thickness. The
' form values are read first, and the assembly path is resolved with a fallback folder. An order
' folder is created, or the user confirms replacing it, before the assembly is opened.
' modificar_excel then writes the form values into the assembly's design table and reports through
' excel_ok. The click handler then rebuilds the assembly and hands off to PACKANDGOV3.
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.sldworks
Partial Class F_Configurador_Ixdaza
    Inherits System.Windows.Forms.Form


    Private Sub B_GENERAR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_GENERAR.Click



        Try

            ' Everything here shares one Try, so a failed conversion skips the remaining
            ' assignments and those globals keep their previous values.
            ALTO = N_Alto.Value
            ANCHO = N_Ancho.Value
            espesor = C_ESPESOR.Text
            PEDIDO = C_PEDIDO.Text
            REFERENCIA = C_REFERENCIA.Text
            CLIENTE = C_CLIENTE.Text
            PROVEEDOR = C_PROVEEDOR.Text
            CANTIDAD = CInt(N_CANTIDAD.Value)


        Catch ex As Exception

        End Try

        Try


            ' This reads RUTA_MODELO_GENERAR before it is recomputed further down, so it uses the
            ' value left by an earlier run or its initial value.
            FULL_CARPETA_MODELO_GENERAR = System.IO.Path.GetDirectoryName(RUTA_MODELO_GENERAR) 'RUTA DE LA CARPETA DEL MODELO BASE
            RUTA_MODELO_ABRIR = RUTA_MODELO_GENERAR 'RUTA DEL MODELO BASE

        Catch ex As Exception

        End Try

        ' The application object is taken here, before any SendMsgToUser2 call in this handler.
        swApp = swapp2

        '--------------------------------Busqueda de configuracion-----------------------------------------------------------    


        Select Case espesor

            ' Two-digit thicknesses are padded to three digits because the padded text names both
            ' the library subfolder and the configuration opened later. For example, "90" becomes
            ' "090".
            Case "90"
                espesor = "090"

            Case "80"
                espesor = "080"

        End Select
        CONF_MODELO = espesor

        'eventualmente se buscara la configuracion para el espesor del modelo a abrir
        ruta_ENSAMBLAJE_GENERAR = C_FAMILIA.Text & "\" ' never set before: the family's folder and assembly of the library
        NOMBRE_ENSAMBLAJE_GENERAR = C_FAMILIA.Text & ".SLDASM"
        ' With family "X" and thickness "090", the first candidate is ruta_biblioteca &
        ' "X\090\X.SLDASM".
        RUTA_MODELO_GENERAR = ruta_biblioteca & ruta_ENSAMBLAJE_GENERAR & espesor & "\" & NOMBRE_ENSAMBLAJE_GENERAR

        'se comprueba si existe el modelo base, si, se abre, no se abre, se indica y se sale 

        If Not (IO.File.Exists(RUTA_MODELO_GENERAR)) Then

            ' Fallback without the thickness subfolder, for example ruta_biblioteca &
            ' "X\X.SLDASM". If this file is missing too, generation stops.
            RUTA_MODELO_GENERAR = ruta_biblioteca & ruta_ENSAMBLAJE_GENERAR & NOMBRE_ENSAMBLAJE_GENERAR


            If Not IO.File.Exists(RUTA_MODELO_GENERAR) Then

                respuesta = swApp.SendMsgToUser2("No existe el modelo CAD", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                Me.Focus()


                Exit Sub
            End If

        End If


        ' The order folder is built from the library root, the projects path and the offer code. A
        ' "CAD" subfolder is created along with it.
        FULL_CARPETA_MODELO_A_GUARDAR = ruta_biblioteca & ruta_proyectos & codigo_OFERTA


        If Not IO.Directory.Exists(FULL_CARPETA_MODELO_A_GUARDAR) Then

            Try

                IO.Directory.CreateDirectory(FULL_CARPETA_MODELO_A_GUARDAR)
                IO.Directory.CreateDirectory(FULL_CARPETA_MODELO_A_GUARDAR & "\" & "CAD")

            Catch ex As Exception

                respuesta = swApp.SendMsgToUser2("Error creando la carpeta del pedido", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
                Me.Focus()

                Exit Sub

            End Try

        Else
            ' An existing folder is only reused, not emptied, here. Generation continues only on
            ' answer code 6, and any other answer returns focus and leaves.
            respuesta = swApp.SendMsgToUser2("El pedido ya existe, desea reemplazarlo?", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbYesNo)

            If respuesta = 6 Then

            Else
                Me.Focus()

                Exit Sub

            End If

        End If

        'se abre el modelo que se va a trabajar
        Try

            ' The assembly opens silently and read-only, in the configuration named by the padded
            ' thickness. A non-zero nErrors counts as failure even when a model is returned.
            swmodel = swApp.OpenDoc6(RUTA_MODELO_GENERAR, swDocumentTypes_e.swDocASSEMBLY, swOpenDocOptions_e.swOpenDocOptions_Silent Or swOpenDocOptions_e.swOpenDocOptions_ReadOnly, CONF_MODELO, nErrors, nWarnings)

        Catch ex As Exception
            swmodel = Nothing
        End Try

        If swmodel Is Nothing OrElse nErrors <> 0 Then
            respuesta = swApp.SendMsgToUser2("Error abriendo el modelo CAD", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
            Me.Focus()

            Exit Sub
        End If

        ' The outcome is reported only through excel_ok, which is checked right after.
        modificar_excel()

        If Not excel_ok Then
            respuesta = swApp.SendMsgToUser2("Error editando la tabla de diseño", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
            Me.Focus()

            Exit Sub
        End If

        Try
            swassy = swmodel
            ' Lightweight components are resolved and a forced rebuild follows, so the parameters
            ' from the design table reach every component. Errors from these steps are ignored.
            nRetVal = swassy.ResolveAllLightWeightComponents(False)
            swassy.ForceRebuild2(True)
        Catch ex As Exception
        End Try

        Try
            ' Any exception from the pack-and-go step ends up in a plain message box.
            PACKANDGOV3()
        Catch ex As Exception


            MsgBox("Error PACK And GO")
        End Try

    End Sub

    ''' <summary>
    ''' Set by modificar_excel and read by the click handler once that call returns.
    ''' </summary>
    Private excel_ok As Boolean

    ''' <summary>
    ''' Opens the design table in Excel, writes the order data and the dimensions into fixed cells,
    ''' then closes the table edit. excel_ok is true only if the table was selected and an Excel
    ''' instance was obtained. The cells are still written when it is false.
    ''' </summary>
    Sub modificar_excel()

        Dim App As Microsoft.Office.Interop.Excel.Application = Nothing
        excel_ok = False

        Try

            boolstatus = swmodel.Extension.SelectByID2("Tabla de diseño", "DESIGNTABLE", 0, 0, 0, False, 0, Nothing, 0)
            swmodel.InsertFamilyTableEdit()
            App = GetObject(, "Excel.Application")

        Catch ex As Exception

        End Try

        If App Is Nothing Then App = CreateObject("Excel.Application") ' GetObject(, ...) fails under Mono: the running one
        excel_ok = boolstatus AndAlso App IsNot Nothing
        Try
            ' Failures here are ignored, for example when the sheet has no protection.
            App.ActiveSheet.Unprotect(Password:="h23q382")
        Catch ex As Exception

        End Try

        Try
            ' Rows 24 to 27 hold the order data, while rows 8 to 20 hold the geometry.
            App.Range("B24").Value = PEDIDO
            App.Range("B25").Value = REFERENCIA
            App.Range("B26").Value = CLIENTE
            App.Range("B27").Value = PROVEEDOR
        Catch ex As Exception

        End Try

        Try
            ALTURA_DINTEL = N_ALTURA_DINTEL.Value
            GAP_DINTEL_GUIA = N_GAP_DINTEL_GUIA.Value
            ESPESOR_PANEL = N_ESPESOR_PANEL.Value
            ALTO_LUZ_INCRUSTADA = N_ALTO_LUZ_INCRUSTADA.Value
            ANCHO_LUZ_INCRUSTADA = N_ANCHO_LUZ_INCRUSTADA.Value
            INCUSTRADA = N_INCUSTRADA.Value
            TIPO_INCRUSTADA = N_TIPO_INCRUSTADA.Value
            ESPACIO_HUECO_PANEL = N_ESPACIO_HUECO_PANEL.Value
            LADO_MOTOR = N_LADO_MOTOR.Value
            MUELLES = N_MUELLES.Value

        Catch ex As Exception

        End Try
        Try
            App.Range("B8").Value = ALTO
            App.Range("B9").Value = ANCHO
            ' The original combo text is written here, for example "90" rather than the padded
            ' "090".
            App.Range("B10").Value = C_ESPESOR.Text
            App.Range("B11").Value = ALTURA_DINTEL
            App.Range("B12").Value = GAP_DINTEL_GUIA
            App.Range("B13").Value = ESPESOR_PANEL
            App.Range("B14").Value = ALTO_LUZ_INCRUSTADA
            ' The light width goes to row 20, out of sequence with rows 15 to 19.
            App.Range("B20").Value = ANCHO_LUZ_INCRUSTADA
            App.Range("B15").Value = INCUSTRADA
            App.Range("B16").Value = TIPO_INCRUSTADA
            App.Range("B17").Value = ESPACIO_HUECO_PANEL
            App.Range("B18").Value = LADO_MOTOR
            App.Range("B19").Value = MUELLES
        Catch ex As Exception

        End Try
        Try
            ' Ends the design table edit opened by InsertFamilyTableEdit.
            swmodel.CloseFamilyTable()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Picks the drum code from thickness and height. The string espesor is compared numerically,
    ''' so "090" matches Case 90. For example, thickness 120 with ALTO 3700 gives ffnl08, and ALTO
    ''' 3701 gives ffnl12. Thickness 80, unlisted thicknesses and an unmatched temperature type
    ''' leave C_TAMBOR unchanged.
    ''' </summary>
    Sub CALCULAR_TAMBOR()


        Select Case espesor
            Case 80

            Case 90
                If ALTO <= 3700 Then

                    C_TAMBOR.Text = "ffnl08"
                Else
                    C_TAMBOR.Text = "ffnl12"
                End If

            Case 100
                If C_TIPO_TEMPERATURA.Text = "CONS" Then
                    If ALTO <= 3700 Then

                        C_TAMBOR.Text = "ffnl08"
                    Else
                        C_TAMBOR.Text = "ffnl12"
                    End If

                ElseIf C_TIPO_TEMPERATURA.Text = "CONG" Then
                    ' Type CONG always gets ffnl08, whatever the height.
                    C_TAMBOR.Text = "ffnl08"

                Else : End If


            Case 120
                If ALTO <= 3700 Then

                    C_TAMBOR.Text = "ffnl08"
                Else
                    C_TAMBOR.Text = "ffnl12"
                End If


            Case 140
                If ALTO <= 3700 Then

                    C_TAMBOR.Text = "ffnl08"
                Else
                    C_TAMBOR.Text = "ffnl12"
                End If

        End Select

    End Sub


End Class
