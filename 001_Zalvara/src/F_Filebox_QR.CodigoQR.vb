' Builds a download link for a model file and draws it as a QR image in this form. Model property
' values or the model and configuration names are picked from combo boxes and appended to the
' destination file name. crear_ruta_destino then joins the domain, destination folder, file name
' and an extension chosen from the output file type into txtTextoQR. generar_qr encodes whatever
' that text box holds, so the link must be built before encoding. Most failures are shown to the
' user through swApp.SendMsgToUser2 rather than thrown.
Imports System.Text

Imports SolidWorks.Interop.swconst
Imports ThoughtWorks.QRCode.Codec

Partial Public Class F_Filebox_QR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Extension of the source model, used as the output extension when the file type is
    ''' "SolidWorks".
    ''' </summary>
    Private extension_modelo As String
    ''' <summary>
    ''' N x 2 arrays in the same shape getProperties returns: column 0 is the property name, column
    ''' 1 its value; the value handler searches column 0 for the selected name.
    ''' </summary>
    Dim vector_propiedades_PERSONALIZADAS_MODELO_qr As Object(,)
    Dim vector_propiedades_GENERAL_MODELO_qr As Object(,)

    ''' <summary>
    ''' Holds the file name while crear_ruta_destino assembles the link; each branch reloads it from
    ''' T_nombre_en_ftp before use.
    ''' </summary>
    Private valor_especial_temp As String

    ''' <summary>
    ''' Destination folder; the single value "\" means no folder, otherwise its first two characters
    ''' are dropped and the rest becomes the URL path.
    ''' </summary>
    Private ruta_destino As String

    ' Codificación QR
    Private colorFondoQR As Integer = Color.White.ToArgb()
    ''' <summary>
    ''' Colours are kept as ARGB integers and turned back into Color with Color.FromArgb when the
    ''' encoder is set up.
    ''' </summary>
    Private colorQR As Integer = Color.Black.ToArgb()

    Friend WithEvents opForzarUTF As System.Windows.Forms.CheckBox
    Friend WithEvents txtEscalaPixel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lsNivelCorreccion As System.Windows.Forms.ComboBox
    Friend WithEvents imgQR As System.Windows.Forms.PictureBox
    Friend WithEvents txtTextoQR As System.Windows.Forms.TextBox
    Friend WithEvents T_VALORES_ESPECIALES As System.Windows.Forms.TextBox

#Region "Valores Especiales QR"
    ''' <summary>
    ''' Returns every custom property of one configuration of swModel as an N x 2 array: column 0
    ''' the name, column 1 the resolved value. The text listing built beside it is only printed.
    ''' </summary>
    Private Function getProperties(ByVal swModel As SolidWorks.Interop.sldworks.ModelDoc2, ByVal configName As String)
        Dim longstatus As Long
        Dim valout As String, propValue As String, resolved As String, linkProp As Boolean
        Dim custPropMgr As SolidWorks.Interop.sldworks.CustomPropertyManager
        Dim prop_names As Object
        Dim prop_count As Long
        Dim folderName As String                      'folder name should be global: or the config name: SLDWORKS Tutorial
        Dim prop_value(,) As Object = Nothing                'suprisingly, you only want the value, not the resolved value

        Try
            'Get the custom property manager of the configname
            custPropMgr = swModel.Extension.CustomPropertyManager(configName)   'enter configname here to get that config specific property

            ' Names and Count come from the same manager, so each index below 'prop_count' has a
            ' matching name.
            prop_names = custPropMgr.GetNames               'returns string array
            prop_count = custPropMgr.Count

            If configName = "" Then
                folderName = "Global: "
            Else
                folderName = configName
            End If

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try

        Try ' get all the properties and values

            ' One row per property and two columns (name, value). If the first block failed,
            ' prop_count stays 0, the array has no rows and the loop below is skipped.
            ReDim prop_value(prop_count - 1, 1)  'suprisingly, we only want the prop value of the variant object

            For longstatus = 0 To prop_count - 1
                ' False asks for the value without using the cache; 'valout' gets the raw text and
                ' 'resolved' the evaluated value, and only the evaluated value is stored.
                linkProp = custPropMgr.Get4(prop_names(longstatus), False, valout, resolved) 'interrogate the custom property manager for prop value at indexer
                prop_value(longstatus, 0) = prop_names(longstatus)
                prop_value(longstatus, 1) = resolved

                folderName = folderName & vbCrLf & prop_names(longstatus) & " - " & resolved
            Next

            folderName = folderName & vbCrLf & "________________________________________"

            Debug.Print(folderName)

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
        End Try

        Return prop_value
    End Function

    Private Sub C_VALORES_ESPECIALES_SelectedIndexChanged(sender As Object, e As EventArgs) Handles C_VALORES_ESPECIALES.SelectedIndexChanged

    End Sub

    Private Sub C_VALORES_ESPECIALES_SelectedValueChanged(sender As Object, e As EventArgs) Handles C_VALORES_ESPECIALES.SelectedValueChanged
        Try

            ' C_CAMPOS chooses the source: general properties, custom properties, or the fixed
            ' special values.
            Select Case C_CAMPOS.Text

                Case "Propiedad General Modelo"
                    Try
                        ' UBound of dimension 1 gives the last row index. If the array was never
                        ' filled, this throws and the empty Catch leaves the text box unchanged.
                        Dim sizeOfvector = UBound(vector_propiedades_GENERAL_MODELO_qr, 1)
                        ' The scan does not stop at a match, so with duplicate names the last row
                        ' wins.
                        For i = 0 To sizeOfvector Step 1
                            If C_VALORES_ESPECIALES.Text = vector_propiedades_GENERAL_MODELO_qr(i, 0) Then
                                T_VALORES_ESPECIALES.Text = vector_propiedades_GENERAL_MODELO_qr(i, 1)
                            End If
                        Next i
                    Catch ex As Exception

                    End Try

                Case "Propiedad Personalizada Modelo"
                    Try
                        Dim sizeOfvector = UBound(vector_propiedades_PERSONALIZADAS_MODELO_qr, 1)
                        For i = 0 To sizeOfvector Step 1
                            If C_VALORES_ESPECIALES.Text = vector_propiedades_PERSONALIZADAS_MODELO_qr(i, 0) Then
                                T_VALORES_ESPECIALES.Text = vector_propiedades_PERSONALIZADAS_MODELO_qr(i, 1)
                            End If
                        Next i
                    Catch ex As Exception

                    End Try

                Case "Valores Especiales"
                    Select Case C_VALORES_ESPECIALES.Text
                        Case "Model Name"
                            ' File name without folder or extension, taken from the model's full
                            ' path.
                            T_VALORES_ESPECIALES.Text = System.IO.Path.GetFileNameWithoutExtension(SWMODEL_TEMP_QR.GetPathName)


                        Case "Configuration Name"
                            T_VALORES_ESPECIALES.Text = CONF_REF_MODEL_QR
                    End Select
            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub B_AÑADIR_VALOR_ESPECIAL_Click(sender As Object, e As EventArgs) Handles B_AÑADIR_VALOR_ESPECIAL.Click

        Try
            ' Appends instead of replacing, so each click adds the value again; for example,
            ' "Pieza" clicked twice after "A_" gives "A_PiezaPieza".
            T_nombre_en_ftp.Text = T_nombre_en_ftp.Text & T_VALORES_ESPECIALES.Text

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
        End Try
    End Sub

#End Region


#Region " Ruta Destino "

    Sub crear_ruta_destino()
        Dim desactivar_todo As Boolean = True

        Try
            ' The Case False branch builds the link without an extension. 'desactivar_todo' is
            ' always True, so the second Case is the checked branch, which adds an extension.
            Select Case R_Active_model.Checked

                Case False

                    valor_especial_temp = T_nombre_en_ftp.Text

                    If ruta_destino <> "\" Then
                        Dim ruta_destino_temp As String
                        'La ruta de salida debe tener formato de URL, evitando la referencia absoluta de unidades de disco,
                        'en su nomemclatura, las rutas absolutas, inician con "\" Ejemplo: \FILEBOX\Imágenes\.png

                        Try
                            ' Mid is 1-based, so this keeps everything from the third character
                            ' on: "ab\c\d" becomes "\c\d", and after the replace "/c/d".
                            ruta_destino_temp = Mid(ruta_destino, 3)
                            ruta_destino_temp = ruta_destino_temp.Replace("\"c, "/"c)

                        Catch ex As Exception
                            ' If the path cannot be converted, the link falls back to domain plus
                            ' file name with no folder.
                            txtTextoQR.Text = T_Domain_ftp.Text & "/" & valor_especial_temp
                            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                            Me.Focus()
                            Exit Sub
                        End Try

                        txtTextoQR.Text = T_Domain_ftp.Text & "/" & ruta_destino_temp & "/" & valor_especial_temp

                    Else
                        txtTextoQR.Text = T_Domain_ftp.Text & "/" & valor_especial_temp
                    End If

                Case desactivar_todo
                    'Obtener extensión del archivo destino:
                    valor_especial_temp = valor_especial_temp & T_VALORES_ESPECIALES.Text

                    'Concatenar nombre archivo sin extensión con extensión origen, en caso de ser filebox o eDrawings
                    Select Case C_tipo_Archivo.Text


                        Case "SolidWorks"
                            Extension_salida = extension_modelo


                        Case "Pdf"
                            Extension_salida = ".pdf"

                        Case "Pdf 3D"
                            Extension_salida = ".pdf"

                        Case "Imagen"
                            Extension_salida = ".jpg"

                        Case "Edrawings"
                            ' GetType returns the SolidWorks document type: 1 part, 2 assembly, 3
                            ' drawing. Any other type leaves the extension unchanged.
                            Select Case swmodel.GetType

                                Case 1  'pieza 
                                    Extension_salida = ".eprt"

                                Case 2  'Assembly
                                    Extension_salida = ".easm"

                                Case 3 'Dibujo
                                    Extension_salida = ".edrw"

                            End Select
                        Case "Html"
                            Extension_salida = ".html"
                    End Select

                    valor_especial_temp = T_nombre_en_ftp.Text

                    'Concaneta extensión con nombre de archivo destino
                    If ruta_destino <> "\" Then
                        Dim ruta_destino_temp As String
                        'La ruta de salida debe tener formato de URL, evitando la referencia absoluta de unidades de disco,
                        'en su nomemclatura, las rutas absolutas, inician con "\" Ejemplo: \FILEBOX\Imágenes\.png

                        Try
                            ruta_destino_temp = Mid(ruta_destino, 3)
                            ruta_destino_temp = ruta_destino_temp.Replace("\"c, "/"c)

                        Catch ex As Exception
                            ' The fallback here keeps the extension but, unlike the unchecked
                            ' branch, shows no message.
                            txtTextoQR.Text = T_Domain_ftp.Text & "/" & valor_especial_temp & Extension_salida
                            Me.Focus()
                            Exit Sub
                        End Try

                        ' For example, domain "d", folder "ab\c", name "n" and ".pdf" produce
                        ' "d/\c" → "d//c/n.pdf"? No: Mid gives "\c", the replace gives "/c", and
                        ' the result is "d//c/n.pdf".
                        txtTextoQR.Text = T_Domain_ftp.Text & "/" & ruta_destino_temp & "/" & valor_especial_temp & Extension_salida

                    Else
                        txtTextoQR.Text = T_Domain_ftp.Text & "/" & valor_especial_temp & Extension_salida
                    End If

            End Select

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
        End Try

    End Sub


#End Region


    Private Sub btGenerarQR_Click(sender As Object, e As EventArgs)
        Try
            ' Only relays to generar_qr; that method already catches its own exceptions, so this
            ' Catch rarely runs.
            generar_qr()

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
        End Try


    End Sub

    Sub generar_qr()

        Try
            ' An empty scale stops generation and returns focus to the field so the user can fill
            ' it in.
            If txtEscalaPixel.Text.Trim = "" Then
                MsgBox("Debe indicar la escala de los píxeles del QR que se generará.", vbInformation + vbOKOnly)
                txtEscalaPixel.Focus()
                Exit Sub
            End If

            ' Val reads only leading digits, so "0" or text that starts with no digit is replaced
            ' by a scale of 4.
            If Val(txtEscalaPixel.Text) = 0 Then
                txtEscalaPixel.Text = 4
            End If

            Dim encoder As New QRCodeEncoder

            ' Byte mode encodes the link as raw bytes, so any character in the URL can be carried.
            encoder.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
            ' Integer.Parse is stricter than Val: text such as "5x" passes the check above, then
            ' throws here and is reported by the outer Catch.
            encoder.QRCodeScale = Integer.Parse(txtEscalaPixel.Text)

            ' Each label maps to a QR level (L, M, Q, H). Any other text leaves the encoder's own
            ' default level in place.
            Select Case lsNivelCorreccion.Text
                Case "Bajo (7%)"
                    encoder.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.L
                Case "Medio (15%)"
                    encoder.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.M
                Case "Alto (25%)"
                    encoder.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.Q
                Case "Muy alto (30%)"
                    encoder.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.H
            End Select

            encoder.QRCodeVersion = 0  '0 corresponde a AUTO para detectar la version más acorde
            encoder.QRCodeBackgroundColor = Color.FromArgb(colorFondoQR)
            encoder.QRCodeForegroundColor = Color.FromArgb(colorQR)

            'OP. forzar codificacion UTF
            Try
                If opForzarUTF.Checked = True Then
                    ' The UTF-8 overload lets non-ASCII characters in the link, such as accented
                    ' names, be read back correctly. The plain overload uses the encoder's default
                    ' encoding.
                    imgQR.Image = encoder.Encode(txtTextoQR.Text, Encoding.UTF8)
                Else
                    imgQR.Image = encoder.Encode(txtTextoQR.Text)
                End If
            Catch ex As Exception
                ' On an encoding error the previous image stays in imgQR.
                respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
                Me.Focus()
                Exit Sub
            End Try

        Catch ex As Exception
            respuesta = swApp.SendMsgToUser2(ex.Message, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Me.Focus()
        End Try


    End Sub

End Class
