' Places a QR code picture on the sheet format of the active SolidWorks drawing, saves the
' generated QR image to disk, and builds token patterns that compute new names for the rows of
' ListView1. INSERTAR_QR checks the chosen picture box and the image file. It then enters template
' editing, inserts the picture from nombre_qr, sizes it and positions it from the corner options
' and margin, and returns to the sheet. btGuardarQR_Click sets IMAGEN_QR_GUARDADA, which
' INSERTAR_QR requires before inserting from imgQR. Buttons append tokens such as PG[name]* to
' txtTextoQR2, and actualizar_nombres_en_listado splits that pattern on "*" and resolves each
' token per row through CAMBIAR_NOMBRE_GUARDADO_LISTADO.
Imports System.IO
Imports System.Data.OleDb
Imports EdmLib
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swdocumentmgr
Imports SolidWorks.Interop.swconst
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.Hosting

Imports System.Runtime.InteropServices
Imports ThoughtWorks.QRCode
Imports System
Imports System.Drawing
Imports System.Drawing.Color
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Strings


Partial Public Class Aw_Treview
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts the image behind the given picture box into the active drawing. The box's Name
    ''' selects which checks apply, and every early exit happens before any change to the drawing.
    ''' </summary>
    Public Sub INSERTAR_QR(ByVal IMAGEN_QR As System.Windows.Forms.PictureBox)

        Dim empty As Boolean
        Dim xline As Object
        Dim Ysize As Object
        Try
            swModel = swapp.ActiveDoc

            Dim swDraw As DrawingDoc
            swDraw = swModel

            Dim windowCaption As Object
            Dim vSheetProperties As Object
            Dim templateName As String
            Dim paperSize As Object
            Dim Width As Object
            Dim Height As Object
            Dim templateIn As Object
            Dim scale1 As Object
            Dim scale2 As Object
            Dim firstAngle As Object

            swView = swDraw.GetFirstView()
            swSheet = swDraw.GetCurrentSheet()

            ' GetProperties returns an array whose items 0 to 6 are paper size, template, scale
            ' numerator, scale denominator, first-angle flag, width and height. Width and height
            ' are in metres, so the millimetre values from the numeric controls are divided by
            ' 1000 below.
            vSheetProperties = swSheet.GetProperties()

            templateName = swSheet.GetName()
            Debug.Print("Name = " & templateName)
            Debug.Print("  TemplateName              = " & swSheet.GetTemplateName())

            paperSize = vSheetProperties(0)
            Debug.Print("  PaperSize                 = " & paperSize)

            templateIn = vSheetProperties(1)
            Debug.Print("  TemplateIn                = " & templateIn)

            scale1 = vSheetProperties(2)
            Debug.Print("  Scale1                    = " & scale1)

            scale2 = vSheetProperties(3)
            Debug.Print("  scale2                    = " & scale2)

            firstAngle = vSheetProperties(4)
            Debug.Print("  FirstAngle                = " & firstAngle)

            Width = vSheetProperties(5)
            Debug.Print("  Width                     = " & Width)

            Height = vSheetProperties(6)
            Debug.Print("  Height                    = " & Height)

            Dim savefile As New SaveFileDialog


            Dim X As Double
            Dim Y As Double
            Dim Angle As Double

            Dim vertices As Object
            Dim markerX As Double
            Dim markerY As Double


            '********************************************************
            ' INSERCION DE LA IMAGEN DE CODIGO QR
            If IsNothing(IMAGEN_QR.Image) Then
                ' Only the two known box names produce a message and exit. With any other name and
                ' no image, execution continues to the insert.
                Select Case IMAGEN_QR.Name
                    Case "imgQR"
                        respuesta = swapp.SendMsgToUser2("No se ha generado el Código QR. Antes de insertar debe generar un código QR.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                        Exit Sub
                    Case "imgQRExistente"
                        respuesta = swapp.SendMsgToUser2("No se ha cargado ningún Código QR. Antes de insertar debe cargar un código QR.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                        Exit Sub
                End Select
            End If
            ' For the generated code, a path in nombre_qr and the saved flag are both required.
            ' Both conditions are always evaluated because Or does not short-circuit.
            If IMAGEN_QR.Name = "imgQR" Then
                If nombre_qr = "" Or IMAGEN_QR_GUARDADA = False Then
                    respuesta = swapp.SendMsgToUser2("Debes Guardar la imagen antes de continuar..", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                    Exit Sub
                End If
                ' comprobamos que existe el archivo de imagen. 
                If File.Exists(nombre_qr) = False Then
                    respuesta = swapp.SendMsgToUser2("No se encuentra el archivo de imagen..", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                    Exit Sub
                End If
            End If
            '**********************************************************

            swModel.EditTemplate()
            ' Creamos la imagen
            Dim image_qr As SolidWorks.Interop.sldworks.SketchPicture

            ' Both kinds of picture box load the picture from the path in nombre_qr, so that path
            ' must point at the image meant for insertion.
            If IMAGEN_QR.Name = "imgQR" Then
                image_qr = swModel.SketchManager.InsertSketchPicture(nombre_qr)
            Else
                image_qr = swModel.SketchManager.InsertSketchPicture(nombre_qr)

            End If

            ' Tamaño de la imagen
            Dim ok As Boolean
            ' The picture is square, with N_tamaño given in millimetres. For example, 30 becomes
            ' 0.03 m on each side.
            ok = image_qr.SetSize(CDbl(N_tamaño.Value / 1000), CDbl(N_tamaño.Value / 1000), empty)

            ' Default origin if no position option is checked: the sheet's width and height, the
            ' top-right corner point.
            X = Width
            Y = Height


            Dim margen As Decimal
            margen = N_MARGEN.Value

            ' Each checked option overwrites X and Y in turn, so if several were checked the last
            ' one here wins. The arithmetic treats the origin as the picture's lower-left corner.
            ' For example, on a 0.297 × 0.21 sheet with size 30 and margin 10, top-left gives X =
            ' 0.01 and Y = 0.21 − 0.03 − 0.01 = 0.17.
            If B_SUP_IZQ.Checked = True Then
                X = CDbl(margen / 1000)
                Y = Height - (N_tamaño.Value / 1000) - (margen / 1000)
            End If
            If B_SUP_DCHA.Checked = True Then
                X = Width - (N_tamaño.Value / 1000) - (margen / 1000)
                Y = Height - (N_tamaño.Value / 1000) - (margen / 1000)
            End If
            If B_INF_IZQ.Checked = True Then
                X = CDbl(margen / 1000)
                Y = CDbl(margen / 1000)
            End If
            If B_INF_DCHA.Checked = True Then
                X = Width - (N_tamaño.Value / 1000) - (margen / 1000)
                Y = CDbl(margen / 1000)
            End If
            ' Custom placement takes the origin directly from N_x and N_y in millimetres, with no
            ' margin applied.
            If b_personalizado.Checked = True Then
                ' en milimetros
                X = CDbl(N_x.Value / 1000)
                Y = CDbl(N_y.Value / 1000)
            End If

            image_qr.SetOrigin(X, Y)

            'Get the width and height sizes
            image_qr.GetSize(xline, Ysize)
            'Get the angle
            Angle = image_qr.Angle
            ' The picture angle is in radians, and 57.3 is roughly degrees per radian.
            Debug.Print("  Angle = " & Angle * 57.3 & " degrees")

            ' Leaves template editing and rebuilds so the inserted picture shows on the sheet.
            swModel.EditSheet()
            swModel.EditRebuild3()

        Catch ex As Exception
            ' Any failure after EditTemplate still returns to sheet editing and rebuilds, so the
            ' drawing is not left in sheet format mode. The error itself is not reported.
            swModel.EditSheet()
            swModel.EditRebuild3()
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Saves the QR image currently in imgQR in the format the user picks. On success it sets
    ''' IMAGEN_QR_GUARDADA, which INSERTAR_QR checks.
    ''' </summary>
    Private Sub btGuardarQR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGuardarQR.Click
        comprobar_modelo_Actual()
        If swModel Is Nothing Then
            Me.Focus()
            Exit Sub
        End If
        Dim savefile As New SaveFileDialog
        Try
            If IsNothing(imgQR.Image) Then
                respuesta = swapp.SendMsgToUser2("No se ha generado el Código QR. Antes de guardar debe generar un código QR.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Else
                ' The order of these four entries fixes FilterIndex 1 to 4 in the Select Case
                ' below, so reordering the filter requires reordering the cases.
                savefile.Filter = "JPEG|*.jpg|Mapa de Bits|*.bmp|Gif|*.gif|PNG|*.png"
                savefile.Title = "Guardar código QR"
                ' Proposes the active model's file name, without extension, as the default name.
                savefile.FileName = Path.GetFileNameWithoutExtension(swModel.GetPathName)
                If savefile.ShowDialog() = DialogResult.OK Then
                    Try
                        If savefile.FileName <> "" Then
                            Select Case savefile.FilterIndex
                                Case 1
                                    imgQR.Image.Save(savefile.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
                                Case 2
                                    imgQR.Image.Save(savefile.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
                                Case 3
                                    imgQR.Image.Save(savefile.FileName, System.Drawing.Imaging.ImageFormat.Gif)
                                Case 4
                                    imgQR.Image.Save(savefile.FileName, System.Drawing.Imaging.ImageFormat.Png)
                            End Select
                        End If
                        ' The saved flag is set only when the file is actually on disk after the
                        ' save attempt.
                        If File.Exists(savefile.FileName) Then
                            IMAGEN_QR_GUARDADA = True
                            respuesta = swapp.SendMsgToUser2("Imagen guardada!", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                            Me.Focus()
                            Exit Sub
                        End If
                    Catch ex As Exception
                        respuesta = swapp.SendMsgToUser2("Error guardando la imagen", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                        Me.Focus()
                        Exit Sub
                    End Try
                End If
            End If
            Me.Focus()

        Catch ex As Exception
        End Try
        Me.Focus()
    End Sub



    Private Sub Check_rutas_excluidas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_rutas_excluidas.CheckedChanged

    End Sub

    ''' <summary>
    ''' Mirrors the checkbox into insertar_qr_en_plano and enables or disables the QR configuration
    ''' group to match.
    ''' </summary>
    Private Sub Check_insertar_qr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_insertar_qr.CheckedChanged
        If Check_insertar_qr.Checked = True Then
            Group_configuracion_qr.Enabled = True
            insertar_qr_en_plano = True
        Else
            Group_configuracion_qr.Enabled = False
            insertar_qr_en_plano = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub


    ''' <summary>
    ''' Fills C_PG_MODELO2 with property names read from properties.txt in the folder returned by
    ''' user preference string 25. Any failure leaves the combo empty.
    ''' </summary>
    Public Sub leer_ruta_propiedades()

        C_PG_MODELO2.Items.Clear()
        C_PG_MODELO2.Items.Clear()
        Try
            Dim csv_fichero As Object
            ' The path is joined with "\properties.txt", so the preference value is expected
            ' without a trailing backslash.
            csv_fichero = swapp.GetUserPreferenceStringValue(25)
            Call LEER_propiedades_personalizadas(csv_fichero & "\properties.txt")
            Try
                C_PG_MODELO2.Items.AddRange(datos_propiedades)
            Catch ex As Exception

            End Try
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Reads each line of the file into datos_propiedades, growing the array by one element per
    ''' line. The function returns no value; its result is datos_propiedades, with i as the shared
    ''' counter. If the file is missing, a message is shown and the array keeps whatever it held
    ''' before.
    ''' </summary>
    Function LEER_propiedades_personalizadas(ByVal [source] As String) As String

        Dim entrada_stream As StreamReader
        Dim linea As String
        Dim fname As String
        Dim tokens As Collections.ArrayList = New Collections.ArrayList()

        If My.Computer.FileSystem.FileExists([source]) Then
            entrada_stream = New StreamReader([source])
            i = 0
            fname = Nothing
            Do
                linea = entrada_stream.ReadLine
                If Not linea Is Nothing Then
                    ' On an error while storing a line, control jumps to the label at the loop
                    ' end, so that line is skipped and reading continues.
                    On Error GoTo hiciste_una_referencia_fuera_de_los_límites_de_la_matriz
                    ReDim Preserve datos_propiedades(i)
                    datos_propiedades(i) = linea
                    i += 1
                End If
hiciste_una_referencia_fuera_de_los_límites_de_la_matriz:
            Loop Until linea Is Nothing
            entrada_stream.Close()
        Else
            MsgBox("No se puede leer el archivo de configuración de propiedades personalizadas " & vbCrLf & [source], MsgBoxStyle.Critical, "error")
        End If
    End Function

    Private Sub B_AÑADIR_PG_MODELO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_AÑADIR_PG_MODELO.Click
        ' Each token ends with "*". actualizar_nombres_en_listado depends on that terminator to
        ' split tokens and to ignore the empty piece after the last one.
        txtTextoQR2.Text = txtTextoQR2.Text & T_PG_MODELO2.Text & "*"
    End Sub

    Private Sub B_AÑADIR_PP_MODELO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtTextoQR2.Text = txtTextoQR2.Text & T_PP_MODELO.Text & "*"
    End Sub

    Private Sub B_AÑADIR_VALOR_ESPECIAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_AÑADIR_VALOR_ESPECIAL.Click
        txtTextoQR2.Text = txtTextoQR2.Text & T_VALORES_ESPECIALES2.Text & "*"
    End Sub

    Private Sub B_AÑADIR_caracter_personalizado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_AÑADIR_caracter_personalizado.Click
        ' Custom literal text is wrapped as CP[text] and copied unchanged into the generated name.
        txtTextoQR2.Text = txtTextoQR2.Text & "CP[" & T_caracter_personalizado.Text & "]*"
    End Sub

    Private Sub B_borrar_txt_guardado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_borrar_txt_guardado.Click
        txtTextoQR2.Clear()
    End Sub

    ''' <summary>
    ''' Turning on the custom option clears the pattern and reloads the property list. The pattern
    ''' is cleared again afterwards in both states.
    ''' </summary>
    Private Sub R_personalizado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R_personalizado.CheckedChanged
        If R_personalizado.Checked = True Then

            Try
                txtTextoQR2.Clear()
            Catch ex As Exception

            End Try
            Try
                leer_ruta_propiedades()
            Catch ex As Exception

            End Try
            GroupBox_personalizado.Enabled = True
        Else
            GroupBox_personalizado.Enabled = False
        End If
        txtTextoQR2.Clear()
    End Sub


    Private Sub C_PG_MODELO2_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_PG_MODELO2.SelectedValueChanged
        ' Builds the PG[...] token form. Its two-letter code and brackets are what the name
        ' resolver parses.
        T_PG_MODELO2.Text = "PG[" & C_PG_MODELO2.Text & "]"
    End Sub


    Private Sub C_VALORES_ESPECIALES2_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_VALORES_ESPECIALES2.SelectedValueChanged
        T_VALORES_ESPECIALES2.Text = "VE[" & C_VALORES_ESPECIALES2.Text & "]"
    End Sub

    ''' <summary>
    ''' Row names are rebuilt only when cambios_tiempo_real is set.
    ''' </summary>
    Private Sub B_actualizar_nombres_guardado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If cambios_tiempo_real = True Then
                Call LLENAR_LISTVIEW_CON_MARCADOS_ARBOL_DEF()
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' For each row of ListView1, builds a new name by resolving every token of the txtTextoQR2
    ''' pattern and concatenating the results into column 11. This happens only when the custom
    ''' option is on.
    ''' </summary>
    Sub actualizar_nombres_en_listado()
        Try
            Dim nuevo_nombre_propiedades As String = ""
            Dim variable_nuevo As String = ""
            Dim codigo_propiedad As String = ""
            Dim texto_propiedad As String = ""
            Dim seleccion_configuracion As Integer


            vector_nuevo_nombre = Split(txtTextoQR2.Text, "*")

            If Me.R_personalizado.Checked = True Then

                Try


                    ' Per row, column 9 holds the file path and column 1 holds the configuration
                    ' name, or the sheet name for drawings. Errors on one row skip only that row.
                    For Each item In Me.ListView1.Items
                        Try

                            FULLNAME_LISTADO = item.SubItems.Item(9).Text
                            If FULLNAME_LISTADO = "" Then
                            Else
                                Variables_Globales.Extension = LCase(Path.GetExtension(FULLNAME_LISTADO))
                                Debug.Print("Extension: " & Variables_Globales.Extension)
                                'marco las opciones de partes
                                Select Case Variables_Globales.Extension
                                    Case ".sldprt"
                                        seleccion_configuracion = 1
                                        configname_LISTADO = item.SubItems.Item(1).Text

                                    Case ".sldasm"
                                        seleccion_configuracion = 2
                                        configname_LISTADO = item.SubItems.Item(1).Text
                                    Case ".slddrw"
                                        seleccion_configuracion = 3
                                        NOMBRE_HOJA_LISTADO = item.SubItems.Item(1).Text
                                End Select
                            End If
                            variable_nuevo = ""
                            ' Stops one short of UBound to skip the empty element after the
                            ' trailing "*". For example, "PG[Ref]*CP[-]*" splits into {"PG[Ref]",
                            ' "CP[-]", ""}, and only indices 0 and 1 are used.
                            For i = 0 To UBound(vector_nuevo_nombre) - 1
                                Try
                                    codigo_propiedad = Microsoft.VisualBasic.Strings.Left(vector_nuevo_nombre(i), 2)
                                    ' Takes the text between "XX[" and the closing bracket. For
                                    ' example, "PG[Ref]" has length 7, so Mid(…, 4, 3) gives
                                    ' "Ref", and the code is "PG".
                                    texto_propiedad = Mid(vector_nuevo_nombre(i), 4, Len(vector_nuevo_nombre(i)) - 4)

                                    nuevo_nombre_propiedades = CAMBIAR_NOMBRE_GUARDADO_LISTADO(FULLNAME_LISTADO, configname_LISTADO, texto_propiedad, codigo_propiedad)
                                    variable_nuevo = variable_nuevo + nuevo_nombre_propiedades
                                Catch ex As Exception
                                End Try
                            Next
                            ' A token that fails to resolve adds nothing, and the row gets the
                            ' concatenation of the rest.
                            item.SubItems.Item(11).Text = variable_nuevo
                        Catch ex As Exception
                        End Try
                    Next

                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resolves one token to its text. The file extension chooses the drawing or non-drawing
    ''' property reader for PG and PP. VE gives the file name or the configuration/sheet name, CP
    ''' returns its text unchanged, and any other code yields "".
    ''' </summary>
    Function CAMBIAR_NOMBRE_GUARDADO_LISTADO(ByVal FULLNAME_LISTADO As String, ByVal configname_LISTADO As String, ByVal nombre_propiedad_valor As String, ByVal tipo_campo As String) As String
        Dim seleccion_configuracion As Integer
        Dim valor_para_nombre As String = ""
        Dim nombre_documento As String = ""
        Dim nombre_hoja As String = ""

        If FULLNAME_LISTADO = "" Then
        Else
            Variables_Globales.Extension = LCase(Path.GetExtension(FULLNAME_LISTADO))
            Debug.Print("Extension: " & Variables_Globales.Extension)
            'marco las opciones de partes
            Select Case Variables_Globales.Extension
                Case ".sldprt"
                    seleccion_configuracion = 1
                Case ".sldasm"
                    seleccion_configuracion = 2
                Case ".slddrw"
                    seleccion_configuracion = 3
            End Select
        End If

        Select Case tipo_campo
            Case "PG"
                ' Both readers return their result through VALOR_PROPIEDAD_PARA_NOMBRE rather than
                ' a return value, so that variable is read straight after the call.
                If seleccion_configuracion = 3 Then
                    Call obtener_PROPIEDADES_PLANO_dcmngr(FULLNAME_LISTADO, configname_LISTADO, nombre_propiedad_valor, tipo_campo)
                Else
                    Call obtener_documento_dcmngr(FULLNAME_LISTADO, configname_LISTADO, nombre_propiedad_valor, tipo_campo)
                End If

                valor_para_nombre = VALOR_PROPIEDAD_PARA_NOMBRE
            Case "PP"
                If seleccion_configuracion = 3 Then
                    Call obtener_PROPIEDADES_PLANO_dcmngr(FULLNAME_LISTADO, configname_LISTADO, nombre_propiedad_valor, tipo_campo)
                Else
                    Call obtener_documento_dcmngr(FULLNAME_LISTADO, configname_LISTADO, nombre_propiedad_valor, tipo_campo)
                End If

                valor_para_nombre = VALOR_PROPIEDAD_PARA_NOMBRE
            Case "VE"
                If nombre_propiedad_valor = "FileName" Then
                    valor_para_nombre = System.IO.Path.GetFileNameWithoutExtension(FULLNAME_LISTADO)
                End If
                If nombre_propiedad_valor = "ConfigName/Sheet" Then
                    If seleccion_configuracion = 3 Then
                        ' For drawings, the sheet name comes from NOMBRE_HOJA_LISTADO, which the
                        ' calling loop sets from column 1.
                        valor_para_nombre = NOMBRE_HOJA_LISTADO
                    Else
                        valor_para_nombre = configname_LISTADO
                    End If
                End If
            Case "CP"
                valor_para_nombre = nombre_propiedad_valor
        End Select


        Try
        Catch ex As Exception
        End Try
        Return valor_para_nombre
    End Function


End Class
