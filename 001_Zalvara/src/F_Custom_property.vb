' Lists the custom properties of the active SolidWorks part or assembly in a grid. The button
' handler rejects a missing document or a drawing, then calls getProperties twice: once with an
' empty configuration name for the document-level properties, and once with the active
' configuration's name, adding each name and resolved value as a grid row. getProperties returns a
' two-column array (name, resolved value), which is held in form fields that the Load handler
' clears. A separate function writes one property as text, either at document level or on the
' active configuration.
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished

Public Class F_Custom_property


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' swapp2 is copied into swApp before use, and ActiveDoc gives Nothing when no document is
        ' open, which the next check handles.
        swApp = swapp2
        swmodel = swApp.ActiveDoc

        If swmodel Is Nothing Then
            respuesta = swApp.SendMsgToUser2("No existe documento activo.", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
            Exit Sub

        End If

        ' Only drawings are rejected here, so parts and assemblies go on to the property listing.
        If swmodel.GetType = swDocumentTypes_e.swDocDRAWING Then
            respuesta = swApp.SendMsgToUser2("Esta función solo es aplicable a piezas y ensamblajes.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End If

        ' An empty configuration name asks getProperties for the document-level properties rather
        ' than those of any configuration.
        vector_propiedades_GENERAL_MODELO_qr = getProperties(swmodel, "")

        ' UBound on the first dimension is the last row index, so the loop covers rows 0 to v;
        ' with three properties v is 2 and three rows are added.
        Dim v As Integer = UBound(vector_propiedades_GENERAL_MODELO_qr, 1)
        fila = 0
        DataGridView_Propiedades.Rows.Clear()
        Do While fila <= v
            Debug.Print(vector_propiedades_GENERAL_MODELO_qr(fila, 0))
            ' The property name goes in the first grid column and its resolved value in the third,
            ' while the middle column is left empty.
            DataGridView_Propiedades.Rows.Add(vector_propiedades_GENERAL_MODELO_qr(fila, 0), Nothing, vector_propiedades_GENERAL_MODELO_qr(fila, 1))

            fila += 1
        Loop

        'Obtener propiedades Personalizadas
        Try


            thisConfig = swmodel.GetActiveConfiguration

            active_config_name = thisConfig.Name
            Debug.Print(thisConfig.Name)

            ' En raíz del documento:
            ConfigNames = swmodel.GetConfigurationNames


            numConfigs = swmodel.GetConfigurationCount


            ' Walks the configuration names until the active one is found, so only that
            ' configuration's properties are appended below the document-level rows; Exit For
            ' stops at the first match.
            For i = 0 To numConfigs - 1

                Debug.Print(ConfigNames(i))

                thisConfig = swmodel.GetConfigurationByName(ConfigNames(i))

                If ConfigNames(i) = active_config_name Then

                    vector_propiedades_PERSONALIZADAS_MODELO_qr = getProperties(swmodel, configName:=ConfigNames(i))

                    Dim y As Integer = UBound(vector_propiedades_PERSONALIZADAS_MODELO_qr, 1)
                    fila = 0
                    Do While fila <= y
                        Debug.Print(vector_propiedades_PERSONALIZADAS_MODELO_qr(fila, 0))
                        DataGridView_Propiedades.Rows.Add(vector_propiedades_PERSONALIZADAS_MODELO_qr(fila, 0), Nothing, vector_propiedades_PERSONALIZADAS_MODELO_qr(fila, 1))

                        fila += 1
                    Loop

                    Exit For
                End If

            Next i
        Catch ex As Exception

        End Try

    End Sub


    Private Function AÑADIR_PROPIEDAD_PERSONALIZADA(ByVal swmodel As SolidWorks.Interop.sldworks.ModelDoc, ByVal NOMBRE_PROPIEDAD As String, ByVal VALOR_NUMERICO As Double, ByVal VALOR_TEXTO As String, ByVal ES_TEXTO As Boolean, ByVal AÑADIR_EN_GENERAL As Boolean) As Boolean

        Dim Added As Boolean

        Added = True

        Try

            swConfig = swmodel.GetActiveConfiguration

            configname = swConfig.Name
            Debug.Print(configname)

            Dim swCustPropMgr As SolidWorks.Interop.sldworks.CustomPropertyManager = swmodel.Extension.CustomPropertyManager(configname)

            nNbrProps = swCustPropMgr.Count
            Debug.Print(nNbrProps)


            Debug.Print("Número de Propiedades de la Configuración:        " & nNbrProps)
            vPropNames = swCustPropMgr.GetNames

        Catch ex As Exception

        End Try


        ' True targets the document-level properties through the empty configuration name, while
        ' False uses the active configuration fetched in the Try block above.
        If AÑADIR_EN_GENERAL = True Then

            swCustPropMgr = swmodel.Extension.CustomPropertyManager("")

        Else

            swCustPropMgr = swConfig.CustomPropertyManager

        End If



        Try

        ' Deleting first makes the write replace any existing property of that name; Set and then
        ' Add2 both write the value, with Add2 giving it the text type.
        retval = swCustPropMgr.Delete(NOMBRE_PROPIEDAD)

        If ES_TEXTO = True Then

            bret = swCustPropMgr.Set(NOMBRE_PROPIEDAD, VALOR_TEXTO)

            bret = swCustPropMgr.Add2(NOMBRE_PROPIEDAD, swCustomInfoType_e.swCustomInfoText, VALOR_TEXTO)

        Else

            ' A numeric value is converted to its string form and stored as a text property, so
            ' 2.5 is written as text rather than as a number.
            VALOR_TEXTO = VALOR_NUMERICO

            bret = swCustPropMgr.Set(NOMBRE_PROPIEDAD, VALOR_TEXTO)

            bret = swCustPropMgr.Add2(NOMBRE_PROPIEDAD, swCustomInfoType_e.swCustomInfoText, VALOR_TEXTO)


        End If

        Catch ex As Exception
            ' Any exception while deleting or writing gives False; otherwise the result is True
            ' whatever retval and bret hold.
            Return False
        End Try

        Return True

    End Function

    Private Function getProperties(ByVal swModel As ModelDoc2, ByVal configName As String) As Object

        Dim swInfo As CustomPropertyManager
        Dim info As String = Nothing
        Dim i As Long
        Dim propNames As Object
        Dim status As Boolean
        Dim valueOut As String = Nothing
        Dim valueOut2 As String = Nothing

        Dim nNbrProps As Long

        Dim vector_propiedades(,) As Object = Nothing




        swInfo = swModel.Extension.CustomPropertyManager(configName)


        propNames = swInfo.GetNames

        'Get the Custom Properties used in the model
        nNbrProps = swInfo.Count


        If configName = "" Then

            info = "Global: "

        Else

            info = configName

        End If


        Try
            ' Makes one row per property, with column 0 for the name and column 1 for the value,
            ' so a count of 4 gives upper bounds 3 and 1.
            ReDim vector_propiedades(nNbrProps - 1, 1)

            For i = 0 To nNbrProps - 1

                ' Passing False reads the value without the cached copy; valueOut receives the raw
                ' text and valueOut2 the resolved value, and only the resolved value is kept.
                status = swInfo.Get4(propNames(i), False, valueOut, valueOut2)


                vector_propiedades(i, 0) = propNames(i)
                vector_propiedades(i, 1) = valueOut2


                info = info & vbCrLf & propNames(i) & " - " & valueOut2


            Next i

            info = info & vbCrLf & "________________________________________"

            getProperties = info

        Catch ex As Exception

        End Try
        ' The caller receives the array as the result, and the info text assigned just above is
        ' replaced by it.
        getProperties = vector_propiedades

    End Function

    Private Sub F_Custom_property_Load(sender As Object, e As EventArgs) Handles MyBase.Load



        Try

            ' Clears both arrays so the form starts with no properties from an earlier listing.
            vector_propiedades_PERSONALIZADAS_MODELO_qr = Nothing
            vector_propiedades_GENERAL_MODELO_qr = Nothing

        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Each row is one property, with column 0 holding the name and column 1 the resolved value, as
    ''' filled by getProperties.
    ''' </summary>
    Dim vector_propiedades_PERSONALIZADAS_MODELO_qr(,) As Object
    Dim vector_propiedades_GENERAL_MODELO_qr(,) As Object
    Dim ConfigNames As Object, Configuration As SolidWorks.Interop.sldworks.Configuration
    Dim numConfigs As Integer
    Dim active_config_name As String
End Class
