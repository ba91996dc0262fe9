' Connects to a SQL Server instance, lists its databases and tables, and shows query results in
' DataGridView1. It also sizes a unit from temperature, width and height: it finds thickness codes
' and a frame, computes a weight, then picks a motor by weight and a motor reference by
' orientation and frequency. Changing width, height or temperature runs CAMBIO_ALTO_ANCHO, then
' CARGAR_RESULTADOS and CALCULAR_PESO, which calls calcular_motor_segun_peso and then
' CALCULAR_REFERENCIA_MOTOR. Steps pass data through shared form fields such as SERVER_NAME,
' bd_name, cs, nombre_tabla, sSel, value, ALTO, ANCHO and PESO, and each step overwrites them
' before use. The server must be connected and a database chosen first, because cs and bd_name are
' set there.
Imports System.Data.SqlClient

Partial Class F_Configurador_Ixdaza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens its own connection and returns the first column of the first row. Table and column
    ''' names are joined into the text, and only the searched value goes in as a parameter. If no
    ''' row matches, the result is Nothing. Any exception returns 0, which the String return type
    ''' turns into "0".
    ''' </summary>
    Function buscar_unico_valor_sql(ByVal sCnn As String, ByVal nombre_tabla As String, ByVal columna_a_devolver As String, ByVal columna_a_buscar As String, ByVal valor_a_buscar As String) As String
        Try
            Using cnn As SqlConnection = New SqlConnection(sCnn)
                cnn.Open()
                'querystring usando parameters (just like stored procedures)
                Dim queryString As String = "Select " + columna_a_devolver + " From " + nombre_tabla + " WHERE (" + columna_a_buscar + "= @valor)"
                Dim command As New SqlCommand(queryString, cnn)
                ' A Nothing search value is sent as an empty string.
                command.Parameters.AddWithValue("@valor", If(valor_a_buscar, ""))
                buscar_unico_valor_sql = command.ExecuteScalar
            End Using
        Catch ex As Exception
            buscar_unico_valor_sql = 0
        End Try
    End Function

    ''' <summary>
    ''' Doubles each single quote so the text fits inside an N'...' literal; for example O'Neil
    ''' becomes O''Neil, and Nothing becomes an empty string.
    ''' </summary>
    Private Function texto_sql(ByVal texto As String) As String
        Return If(texto, "").Replace("'", "''")
    End Function


    ''' <summary>
    ''' Stores the server and credentials in shared fields and empties both lists, so no databases
    ''' or tables from an earlier server stay listed, before reloading the databases.
    ''' </summary>
    Private Sub B_Conectar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Conectar.Click
        'conectamos contra el servidor
        SERVER_NAME = cmbServidores.Text
        listaBasesDatos.Items.Clear()
        listaBasesDatos.Text = ""

        user_id = T_user_name.Text
        password = T_password.Text

        Lista_Tablas.Items.Clear()
        Lista_Tablas.Text = ""

        obtener_BD()

    End Sub

    Sub obtener_BD()
        ' No database is chosen yet at this point, so the connection uses master to read
        ' sys.databases.
        Dim cnStr = "data source =" + SERVER_NAME + "; initial catalog = master; user id = " + user_id + "; password =" + password
        Dim sql As String = "select name from sys.databases;"
        Using cn As SqlConnection = New SqlConnection(cnStr)
            Try

                cn.Open()
                Dim command As New SqlCommand(sql, cn)
                Dim reader As SqlDataReader = command.ExecuteReader()

                listaBasesDatos.Items.Clear()

                While reader.Read()
                    listaBasesDatos.Items.Add(reader.Item(0).ToString)
                End While
                ' Sorting is switched on after filling, which reorders the items already added.
                listaBasesDatos.Sorted = True
                L_Estado.Text = "Connect"
                L_Estado.ForeColor = Color.Green
                ' Proposes IXDAZA as the database name after a successful connection.
                listaBasesDatos.Text = "IXDAZA"


            Catch sqlex As SqlException
                MsgBox(sqlex.Message.ToString, MsgBoxStyle.Critical, "Connexion Failed")
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        End Using
    End Sub

    Sub obtener_tablas()

        ' The connection string is also kept in the shared cs field, which the table-selection
        ' handler reuses for its schema lookup.
        cs = "data source =" + SERVER_NAME + "; initial catalog = " + bd_name + "; user id = " + user_id + "; password =" + password
        Dim cn As SqlConnection = New SqlConnection(cs)
        Dim sql As String = "select * from INFORMATION_SCHEMA.tables"
        Dim da As SqlDataAdapter = New SqlDataAdapter(sql, cn)
        Dim ds As DataSet = New DataSet
        Try

            ' The query returns one result set, so Fill produces a single table; its third column
            ' is TABLE_NAME, which includes views as well as tables.
            da.Fill(ds)


            For Each table As DataTable In ds.Tables
                Debug.Print(table.TableName)
                Lista_Tablas.Items.Clear()

                For Each row As DataRow In table.Rows

                    Debug.Print(row(2).ToString)
                    Lista_Tablas.Items.Add(row(2).ToString)
                Next

            Next table
            Lista_Tablas.Sorted = True
            cn.Close()
        Catch sqlex As SqlException
            MsgBox(sqlex.Message.ToString, MsgBoxStyle.Critical, "Connexion Failed")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub

    Private Sub N_Ancho_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N_Ancho.ValueChanged

        ANCHO = N_Ancho.Value
        ALTO = N_Alto.Value

        CAMBIO_ALTO_ANCHO()


    End Sub

    '******************************************************************
    Public Sub CAMBIO_ALTO_ANCHO()
        'BUSCAMOS LOS ESPESORES

        columna_a_devolver = "Codigo"
        nombre_tabla = "A01_ESPESORES"
        ' Values are only listed if the temperature code matches and the current ALTO and ANCHO
        ' both fall inside the row's min/max ranges.
        sSel = "Select " & columna_a_devolver & " From " & nombre_tabla & " WHERE (( Codigo_Temperatura=N'" & texto_sql(C_TIPO_TEMPERATURA.Text) & "') AND (" & ALTO & "<=ALTO_Max) And (" & ALTO & ">=ALTO_Min) AND (" & ANCHO & "<=Ancho_Max) And (" & ANCHO & ">=Ancho_Min))"

        Try
            Dim suma As Integer
            ' value is cleared before each lookup. If buscar_valor does not assign it, value(0)
            ' throws and the nearest catch handles the failure.
            value = Nothing
            buscar_valor(sSel, "Codigo")

            Try

                ' The first returned code becomes the default thickness. With no result, the catch
                ' clears the thickness list and sets PESO to 0.
                espesor = value(0)
                C_ESPESOR.Items.Clear()

                Dim value_temp() As String

                value_temp = Nothing

                ' value_temp keeps a copy of the original codes, so later comparisons still use
                ' the original values after entries in value are blanked.
                For i = LBound(value) To UBound(value)
                    ReDim Preserve value_temp(i)
                    value_temp(i) = value(i)
                Next

                Dim j As Integer

                ' For each j, every other position k whose original code equals value(j) is
                ' blanked, so the first occurrence stays. Example: {"90","100","90"} becomes
                ' {"90","100",""}. When j reaches 2, value(2) is already empty and matches
                ' nothing. suma counts the blanked entries.
                For j = 0 To UBound(value)


                    Dim k As Integer
                    Dim r As Integer = 0

                    For k = 0 To UBound(value)

                        If value(j) = (value_temp(r)) And Not k = j Then
                            value(k) = ""
                            suma = suma + 1
                        End If


                        r = r + 1

                    Next


                Next


                Dim value2
                For Each value2 In value
                    If Not value2 = "" Then C_ESPESOR.Items.Add(value2)
                Next

                C_ESPESOR.Text = espesor
            Catch ex As Exception

                espesor = ""
                C_ESPESOR.Items.Clear()
                C_ESPESOR.Text = ""
                PESO = 0

            End Try
            'BUSCAMOS LOS BASTIDORES
            Try
                nombre_tabla = "A01_ESPESORES"
                value = Nothing

                columna_a_buscar = "Codigo"
                valor_a_buscar = espesor
                ' Looks up the frame code (Codigo_Bastidor) for the chosen thickness code. If the
                ' lookup fails, the combo is set to no selection.
                sSel = "Select * From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & texto_sql(valor_a_buscar) & "')"
                value = Nothing
                buscar_valor(sSel, "Codigo_Bastidor")
                C_BASTIDOR.Text = value(0)
            Catch ex As Exception
                C_BASTIDOR.SelectedIndex = -1

            End Try
        Catch ex As Exception

        End Try
        ' Both run even when the lookups above failed, because the outer catch swallows the error.
        CARGAR_RESULTADOS()
        CALCULAR_PESO()
    End Sub


    ''' <summary>
    ''' Fills the grid with every thickness row that matches the same temperature and size filter
    ''' used for the thickness list.
    ''' </summary>
    Public Sub CARGAR_RESULTADOS()

        Try
            nombre_tabla = "A01_ESPESORES"
            Try
                value = Nothing
                sSel = "Select * From " & nombre_tabla & " WHERE (( Codigo_Temperatura=N'" & texto_sql(C_TIPO_TEMPERATURA.Text) & "') AND (" & ALTO & "<=ALTO_Max) And (" & ALTO & ">=ALTO_Min) AND (" & ANCHO & "<=Ancho_Max) And (" & ANCHO & ">=Ancho_Min))"
                cargar_registros(sSel, DataGridView1, bs)
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try

    End Sub

    Private Sub N_Alto_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N_Alto.ValueChanged
        ANCHO = N_Ancho.Value
        ALTO = N_Alto.Value
        CAMBIO_ALTO_ANCHO()
    End Sub

    ''' <summary>
    ''' Picking a database sets bd_name and reloads its table list.
    ''' </summary>
    Private Sub listaBasesDatos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listaBasesDatos.SelectedIndexChanged
        bd_name = listaBasesDatos.Text

        Lista_Tablas.Items.Clear()
        Lista_Tablas.Text = ""

        obtener_tablas()

    End Sub

    ''' <summary>
    ''' One handler serves both radio buttons. CheckedChanged fires for the button being unchecked
    ''' and for the one being checked, so it can run twice per switch. Each run reads
    ''' R_frecuencia_50, so both runs agree.
    ''' </summary>
    Private Sub R_frecuencia_60_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R_frecuencia_50.CheckedChanged, R_frecuencia_60.CheckedChanged

        If R_frecuencia_50.Checked = True Then
            frecuencia = 50
        Else
            frecuencia = 60
        End If

        C_MOTOR.Items.Clear()

        ' C_MOTOR is refilled through cargar_datos_combobox_where with the motor table, the
        ' Frecuencia column and the new frequency, then the motor reference is recomputed.
        cargar_datos_combobox_where("A02_MOTORES", "Frecuencia", frecuencia, "Codigo", C_MOTOR)

        Try
            CALCULAR_REFERENCIA_MOTOR()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Lista_Tablas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lista_Tablas.SelectedIndexChanged

        ' Brackets let any table name be used in the query, qualified by its schema.
        nombre_tabla = "[" & Lista_Tablas.Text.Replace("]", "]]") & "]"
        ' Uses cs, which obtener_tablas sets. For example, table a]b in schema dbo gives
        ' [dbo].[a]]b].
        Dim esquema As String = buscar_unico_valor_sql(cs, "INFORMATION_SCHEMA.TABLES", "TABLE_SCHEMA", "TABLE_NAME", Lista_Tablas.Text)
        If Not String.IsNullOrEmpty(esquema) Then nombre_tabla = "[" & esquema.Replace("]", "]]") & "]." & nombre_tabla

        cargar_registros("Select * From " & nombre_tabla, DataGridView1, bs)

    End Sub

    ''' <summary>
    ''' Rebuilds cs from the shared fields on each call and keeps the adapter in the shared
    ''' SqlDataAdapter field. The SqlCommandBuilder derives insert, update and delete commands from
    ''' the select, so grid edits can later be written back through that adapter. Errors are shown
    ''' in a message box and are not rethrown.
    ''' </summary>
    Private Sub cargar_registros(ByVal sql As String, ByVal dv As DataGridView, ByVal bstemp As BindingSource)

        Try
            Dim Table As DataTable

            cs = "data source =" + SERVER_NAME + "; initial catalog = " + bd_name + "; user id = " + user_id + "; password =" + password

            SqlDataAdapter = New SqlDataAdapter(sql, cs)

            Dim sqlCmdBuilder As SqlCommandBuilder = New SqlCommandBuilder(SqlDataAdapter)

            Table = New DataTable
            SqlDataAdapter.Fill(Table)

            bstemp.DataSource = Table
            dv.DataSource = Nothing : dv.DataSource = bstemp ' Mono's grid takes the new table only when bound again
            dv.Refresh()
            ' Each reload resets the shared bEdit flag.
            bEdit = False

        Catch ex As SqlException
            MsgBox(ex.Message.ToString)

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub C_ESPESOR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_ESPESOR.SelectedIndexChanged

    End Sub

    Private Sub N_TEMPERATURA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N_TEMPERATURA.ValueChanged


        ' Finds the temperature code whose Temp_Min..Temp_Max range contains the value and shows
        ' it. Setting the combo text can raise its SelectedValueChanged handler, which reads
        ' PULSADO_TEMPERATURA.
        temperatura = N_TEMPERATURA.Value

        'ANALIZAMOS TEMPERATURAS
        columna_a_devolver = "Codigo"
        nombre_tabla = "A00_TEMPERATURAS"
        sSel = "Select " & columna_a_devolver & " From " & nombre_tabla & " WHERE ((" & temperatura & ">=Temp_Min) And (" & temperatura & "<=Temp_Max))"
        Try
            value = Nothing
            buscar_valor(sSel, "Codigo")
            TIPO_temperatura = value(0)
            C_TIPO_TEMPERATURA.Text = TIPO_temperatura

        Catch ex As Exception
        End Try
        ANCHO = N_Ancho.Value
        ALTO = N_Alto.Value
        CAMBIO_ALTO_ANCHO()
    End Sub

    Private Sub C_TIPO_TEMPERATURA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_TIPO_TEMPERATURA.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' When a thickness is chosen, the frame is updated for it and the grid is filtered down to
    ''' that thickness within the current temperature and size.
    ''' </summary>
    Private Sub C_ESPESOR_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_ESPESOR.SelectedValueChanged

        'ACTUALIZAMOS LOS BASTIDORES
        Try
            espesor = C_ESPESOR.Text
            nombre_tabla = "A01_ESPESORES"
            value = Nothing

            columna_a_buscar = "Codigo"
            valor_a_buscar = espesor
            sSel = "Select * From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & texto_sql(valor_a_buscar) & "')"
            value = Nothing
            buscar_valor(sSel, "Codigo_Bastidor")
            C_BASTIDOR.Text = value(0)
        Catch ex As Exception
        End Try
        'revisar si cambia espesor minimo
        Try
            nombre_tabla = "A01_ESPESORES"
            Try
                value = Nothing
                sSel = "Select * From " & nombre_tabla & " WHERE (( Codigo_Temperatura=N'" & texto_sql(C_TIPO_TEMPERATURA.Text) & "')  AND (Codigo=N'" & texto_sql(C_ESPESOR.Text) & "') AND (" & ALTO & "<=ALTO_Max) And (" & ALTO & ">=ALTO_Min) AND (" & ANCHO & "<=Ancho_Max) And (" & ANCHO & ">=Ancho_Min))"
                cargar_registros(sSel, DataGridView1, bs)
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Applies a preset temperature for a chosen code unless PULSADO_TEMPERATURA shows the user set
    ''' the number directly. The flag is then cleared, so only the next change is affected. For
    ''' example, picking CONG sets -25, which raises N_TEMPERATURA.ValueChanged and recomputes
    ''' everything. Codes other than the three listed keep the current temperature.
    ''' </summary>
    Private Sub C_TIPO_TEMPERATURA_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_TIPO_TEMPERATURA.SelectedValueChanged
        If PULSADO_TEMPERATURA = False Then

            Select Case C_TIPO_TEMPERATURA.Text
                Case "CONG"
                    N_TEMPERATURA.Value = -25
                Case "CONS"
                    N_TEMPERATURA.Value = 0
                Case "GC"
                    N_TEMPERATURA.Value = -40
            End Select
        End If

        PULSADO_TEMPERATURA = False
        CALCULAR_PESO()
    End Sub

    Private Sub C_TIPO_TEMPERATURA_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles C_TIPO_TEMPERATURA.SelectionChangeCommitted
        ' A selection made by the user in the list clears the flag, so that selection's preset is
        ' applied.
        PULSADO_TEMPERATURA = False
    End Sub

    Private Sub C_TIPO_TEMPERATURA_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles C_TIPO_TEMPERATURA.Validated

    End Sub

    Private Sub N_TEMPERATURA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N_TEMPERATURA.Click
        ' Clicking or leaving the temperature control marks the value as user-entered.
        PULSADO_TEMPERATURA = True
    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

    End Sub

    Private Sub N_TEMPERATURA_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles N_TEMPERATURA.Validated
        PULSADO_TEMPERATURA = True
    End Sub

    ''' <summary>
    ''' Weight is a formula in ALTO and ANCHO, each divided by 1000 and multiplied by 10, with its
    ''' own coefficients for each thickness. For example, thickness 100 with ALTO 2000 and ANCHO
    ''' 1000 gives 20 × (0.33412 + 10 × 0.13) + 10 × 0.4583427 + 10.7494186 ≈ 48.02, shown as 48.
    ''' Other thickness codes leave PESO at its previous value.
    ''' </summary>
    Sub CALCULAR_PESO()
        Try
            Select Case C_ESPESOR.Text
                'CASO 90--------------------------------------------------------------------------------------------------------------------
                Case "90"
                    PESO = ALTO / 1000 * 10 * (0.8574450000000410 + ANCHO / 1000 * 10 * 0.1342499999999940) + ANCHO / 1000 * 10 * 0.9816720000000390 + 11.3908758999997

                    'CASO 100--------------------------------------------------------------------------------------------------------------------
                Case "100"
                    PESO = ALTO / 1000 * 10 * (0.3341200000000090 + ANCHO / 1000 * 10 * 0.1299999999999990) + ANCHO / 1000 * 10 * 0.4583427070000110 + 10.7494186018999

                    'CASO 120  --------------------------------------------------------------------------------------------------------------------
                Case "120"
                    PESO = ALTO / 1000 * 10 * (1.0834950000000100 + ANCHO / 1000 * 10 * 0.1469999999999980) + ANCHO / 1000 * 10 * 1.2077220000000100 + 12.6965758999999

                    'CASO 140  --------------------------------------------------------------------------------------------------------------------
                Case "140"
                    PESO = ALTO / 1000 * 10 * (1.2342273999999700 + ANCHO / 1000 * 10 * 0.1555000000000040) + ANCHO / 1000 * 10 * 1.3584543999999700 + 13.9004407000002
            End Select

            ' Math.Round rounds halves to the even number.
            T_PESO.Text = System.Math.Round(PESO, 0)
        Catch ex As Exception
        End Try

        ' Runs even if the weight could not be computed.
        calcular_motor_segun_peso()
        CALCULAR_TAMBOR()

    End Sub

    Private Sub T_PESO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_PESO.TextChanged

    End Sub

    Sub calcular_motor_segun_peso()
        'ANALIZAMOS TEMPERATURAS

        temperatura = N_TEMPERATURA.Value
        columna_a_devolver = "Motor"
        nombre_tabla = "A09_Pesos_Vs_Motores"
        PESO = System.Math.Round(PESO, 0)

        Dim PESO_directo As Integer = Convert.ToInt32(PESO) 'Para evitar error de redondeo en 1000.00, repito cálculo

        ' Filters motor rows by thickness code, by the ALTO range and by the rounded weight lying
        ' inside Peso_Min..Peso_Max.
        sSel = "Select " & columna_a_devolver & " From " & nombre_tabla & " WHERE (( Codigo_Espesor=N'" & texto_sql(C_ESPESOR.Text) & "')   AND (" & ALTO & "<=ALTO_Max) And (" & ALTO & ">=ALTO_Min) AND (" & PESO_directo & "<=Peso_Max) And (" & PESO_directo & ">=Peso_Min))"

        Try
            value = Nothing
            buscar_valor(sSel, "Motor")

        Catch ex As Exception

        End Try

        Try
            ' If no motor is found, T_MOTOR is cleared, and the reference lookup
            ' below runs with that empty text.
            T_MOTOR.Text = value(0)

        Catch ex As Exception
            T_MOTOR.Text = ""


        End Try

        Try
            C_POSIBLES_MOTORES.Items.Clear()
            ' Every matching motor is offered as an option. If value is Nothing, AddRange throws,
            ' and the list is left empty.
            C_POSIBLES_MOTORES.Items.AddRange(value)

        Catch ex As Exception

        End Try
        CALCULAR_REFERENCIA_MOTOR()
    End Sub


    ''' <summary>
    ''' Looks up the motor code for the commercial reference in T_MOTOR, the current orientation and
    ''' the frequency. The frequency is compared as text, for example N'50'. If nothing is found,
    ''' the first catch is skipped silently and C_MOTOR is left with no selection.
    ''' </summary>
    Sub CALCULAR_REFERENCIA_MOTOR()
        'ANALIZAMOS TEMPERATURAS

        temperatura = N_TEMPERATURA.Value
        columna_a_devolver = "Codigo"
        nombre_tabla = "A02_MOTORES"

        columna_a_buscar = "Referencia_Comercial"
        valor_a_buscar = T_MOTOR.Text
        columna_a_buscar2 = "Orientacion"
        valor_a_buscar2 = ORIENTACION_MOTOR
        columna_a_buscar3 = "Frecuencia"
        valor_a_buscar3 = frecuencia

        sSel = "Select " & columna_a_devolver & "  From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & texto_sql(valor_a_buscar) & "') AND (" & columna_a_buscar2 & "= N'" & texto_sql(valor_a_buscar2) & "') AND (" & columna_a_buscar3 & "= N'" & texto_sql(valor_a_buscar3) & "')"

        Try
            value = Nothing
            buscar_valor(sSel, "Codigo")

        Catch ex As Exception


        End Try

        Try

            C_MOTOR.Text = value(0)


        Catch ex As Exception
            C_MOTOR.SelectedIndex = -1

        End Try

    End Sub

    ''' <summary>
    ''' Both orientation buttons share this handler. It sets the orientation from R_motor_vertical
    ''' and recomputes the motor reference, ignoring any error.
    ''' </summary>
    Private Sub R_motor_vertical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R_motor_vertical.CheckedChanged, R_motor_horizontal.CheckedChanged
        If R_motor_vertical.Checked = True Then
            ORIENTACION_MOTOR = "Vertical"
        Else
            ORIENTACION_MOTOR = "Horizontal"
        End If

        Try
            CALCULAR_REFERENCIA_MOTOR()

        Catch ex As Exception

        End Try

    End Sub

End Class
