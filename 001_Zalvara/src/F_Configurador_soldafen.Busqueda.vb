' Runs a selection form over a SQL Server database: combo boxes for type, family, thickness,
' variant and hand narrow a query on the models view or the offers view. The results fill the code
' list and a grid, and the chosen values are joined into a code shown in T_PUERTA. State travels
' through shared form fields. Each lookup writes its SELECT into sSel, and buscar_valor runs it
' and leaves one column's values, sorted, in the value array, which callers index or add to a
' combo. Every combo handler first checks buscar_parametros_en_modelos, so
' busqueda_parametros_modelos can write the combos from a picked code without starting new
' searches. Picking a code also resolves the model's Id and SolidWorks assembly paths into
' Soldafen fields.
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports System.Runtime.InteropServices

Partial Public Class F_Configurador_soldafen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills value with the nombre_columna text of every row in dt, one entry per row; f acts only
    ''' as a guard. A negative f or an empty table returns with value left as it was, and a row
    ''' whose read throws keeps what that slot held before, or Nothing.
    ''' </summary>
    Private Sub mostrarDatos(ByVal f As Integer) 'Muestra los datos del Modelo
        Dim lastRecord As Integer = dt.Rows.Count - 1
        If (f < 0) OrElse (lastRecord < 0) Then
            Exit Sub
        End If
        Dim hold() As String
        Dim dr As DataRow
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            dr = dt.Rows(i)
            ReDim Preserve hold(i)
            ReDim Preserve value(i) 'Define las filas del campo Codigo
            Try
                value(i) = dr(nombre_columna).ToString
            Catch ex As Exception
            End Try
        Next i
    End Sub

    ''' <summary>
    ''' Runs sql into a new DataTable and binds it through bstemp to dv. It also stores the
    ''' connection string in cs and the adapter in SqlDataAdapter for later use. Errors go to a
    ''' message box rather than to the caller, and bEdit is reset only when the load succeeds.
    ''' </summary>
    Private Sub cargar_registros(sql As String, dv As DataGridView, bstemp As BindingSource) 'Cargamos dataGrid
        Try
            cs = "data source =" & SERVER_NAME & "; initial catalog = " & bd_name & "; " & _
                "user id = " & user_id & "; password =" & password
            SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, cs)
            Dim SqlCommandBuilder As New SqlClient.SqlCommandBuilder(SqlDataAdapter)
            Dim DataTable As New DataTable()
            SqlDataAdapter.Fill(DataTable)
            bstemp.DataSource = DataTable
            With dv
                .DataSource = Nothing : .DataSource = bstemp ' Mono's grid takes the new table only when bound again
                .Refresh()
            End With
            bEdit = False
            'Practicamente la misma rutina que utilizamos en la búsqueda de código
        Catch sex As SqlClient.SqlException
            MsgBox(sex.Message.ToString)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs sql and leaves the text of columna_a_mostrar for every returned row in the shared value
    ''' array, sorted alphabetically, so value(0) is the smallest value rather than the first row. A
    ''' SqlException is swallowed and leaves value as the caller set it; other exceptions reach the
    ''' caller, and every caller here wraps the call in Try.
    ''' </summary>
    Private Sub buscar_valor(sql As String, columna_a_mostrar As String)
        Dim sSel As String
        Dim cmd As New SqlClient.SqlCommand
        Dim cnTemp As String = "data source =" & SERVER_NAME & "; initial catalog = " & bd_name & "; " & _
                   "user id = " & user_id & "; password =" & password
        Dim cn As New SqlClient.SqlConnection(cnTemp)
        sSel = sql
        Debug.Print(sSel)
        Dim dt_TIPO As DataTable
        Try
            cn.Open()
            ' The table is filled through this adapter on the open connection; da then gets cmd,
            ' with the same text, as its SelectCommand and fills myDS_TIPO, with any error there
            ' ignored.
            da = New SqlClient.SqlDataAdapter(sSel, cn)
            Dim cb As New SqlClient.SqlCommandBuilder(da)
            Dim f As Integer = 0
            dt_TIPO = New DataTable
            dt_TIPO.Clear()
            da.Fill(dt_TIPO)
            DT_GLOBAL = dt_TIPO
            cmd.Connection = cn
            cmd.CommandText = sSel
            da.SelectCommand = cmd
            myDS_TIPO.Clear()
            Try
                da.Fill(myDS_TIPO)
            Catch ex As Exception
            End Try
            'Aquí mostramos el datos del parámetro que nos interese:
            mostrarDatos(f, columna_a_mostrar, dt_TIPO)
            ' With no rows value is Nothing here, so a caller that reads value(0) afterwards gets
            ' an exception.
            If value Is Nothing Then Exit Sub
            Array.Sort(Of String)(value) 'ordena alfabeticamente la matriz
            For i As Integer = 0 To UBound(value, 1)
                Debug.Print(value(i))
            Next i
            Array.Sort(Of String)(value)

            ' Setting cn to Nothing on success makes the Finally block skip a second Close.
            cn.Close()
            cn = Nothing
        Catch ex As SqlClient.SqlException
            cn.Close()
            cn = Nothing
        Finally
            If cn IsNot Nothing Then cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same loop as the one-argument overload, with the column and table passed in. value is set to
    ''' Nothing first, so an empty table or a negative f leaves it Nothing. For rows A, C, B in COL,
    ''' value ends as {A, C, B}, and buscar_valor then sorts it.
    ''' </summary>
    Private Sub mostrarDatos(ByVal f As Integer, COL As String, data_table As DataTable)
        Dim lastRecord As Integer = data_table.Rows.Count - 1
        value = Nothing
        If (f < 0) OrElse (lastRecord < 0) Then
            Exit Sub
        End If
        Dim hold() As String
        Dim dr As DataRow
        Dim i As Integer
        For i = 0 To data_table.Rows.Count - 1
            dr = data_table.Rows(i)
            ReDim Preserve hold(i)
            ReDim Preserve value(i) 'Define las filas del campo Codigo
            'para ver que info hay:
            hold(i) = dr(COL).ToString
            value(i) = dr(COL).ToString
        Next i
    End Sub


    ''' <summary>
    ''' Returns, as text, the first column of the first row where columna_a_buscar equals
    ''' valor_a_buscar. Only the value is a parameter, and a null value is sent as an empty string;
    ''' table and column names are joined into the SQL text. Any exception, a failed connection
    ''' included, returns "0", so a caller's CInt gives 0 instead of throwing.
    ''' </summary>
    Private Function buscar_unico_valor_sql(sCnn As String, nombre_tabla As String, _
        columna_a_devolver As String, columna_a_buscar As String, valor_a_buscar As String) As String
        Try
            Using e_cnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(sCnn)
                e_cnn.Open()
                Dim Sql As String = "Select " & columna_a_devolver & _
                " From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= @valor)"
                Dim e_cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(Sql, e_cnn)
                e_cmd.Parameters.AddWithValue("@valor", If(valor_a_buscar, ""))
                buscar_unico_valor_sql = CStr(e_cmd.ExecuteScalar())
            End Using
        Catch ex As Exception
            buscar_unico_valor_sql = CStr(0)
        End Try
    End Function

    ''' <summary>
    ''' All selection work for this combo is done in the SelectedValueChanged handler below.
    ''' </summary>
    Private Sub C_TIPO_KV_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles C_TIPO_KV.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Choosing a type restarts the selection. Dependent combos and T_PUERTA are cleared and
    ''' BORRAR_VARIABLES empties the selection fields; only then is tipo set, because
    ''' BORRAR_VARIABLES would clear it. The family list is reloaded for the new type before
    ''' busqueda_modelo searches with the lower levels emptied.
    ''' </summary>
    Private Sub C_TIPO_KV_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles C_TIPO_KV.SelectedValueChanged
        If buscar_parametros_en_modelos = True Then Exit Sub
        OB_Buscar_en_modelos.Checked = True
        C_FAMILIA_KV.Items.Clear()
        C_ESPESOR_KV.Items.Clear()
        C_CODIGO_KV.Items.Clear()
        C_VARIANTE_KV.Items.Clear()
        T_PUERTA.Clear()
        BORRAR_VARIABLES()
        cargar_datos_combobox_where("V_FAMILIAS", "Tipo", C_TIPO_KV.Text, "Familia", C_FAMILIA_KV)
        tipo = C_TIPO_KV.Text
        busqueda_modelo()
        generar_codigo()
    End Sub

    ''' <summary>
    ''' Loads combo with the valor_a_cargar column of every row in nombre_tabla, sorted. If nothing
    ''' comes back value stays Nothing, AddRange throws, and the Catch leaves the combo empty.
    ''' </summary>
    Private Sub cargar_datos_combobox(nombre_tabla As String, _
                                         valor_a_cargar As String, _
                                         combo As ComboBox)
        Try
            combo.Items.Clear()
            'primero borramos datos anteriores
            value = Nothing
            sSel = "Select * From " & nombre_tabla
            'cargamos datos
            value = Nothing
            buscar_valor(sSel, valor_a_cargar)
            'Metemos en la combobox los registros que interesen
            combo.Items.AddRange(value)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works like cargar_datos_combobox but keeps only rows where columna_a_buscar equals
    ''' valor_a_buscar. The value becomes a Unicode literal with each quote doubled, so O'K is sent
    ''' as N'O''K'; table and column names go into the text as given.
    ''' </summary>
    Private Sub cargar_datos_combobox_where(nombre_tabla As String, _
                                         columna_a_buscar As String, _
                                         valor_a_buscar As String, _
                                         valor_a_cargar As String, _
                                         combo As ComboBox)
        Try
            combo.Items.Clear()
            'primero borramos datos anteriores
            value = Nothing
            sSel = "Select * From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')"
            'cargamos datos
            value = Nothing
            buscar_valor(sSel, valor_a_cargar)
            'Metemos en la combobox los registros que interesen
            combo.Items.AddRange(value)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub C_FAMILIA_KV_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles C_FAMILIA_KV.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Choosing a family reloads its thickness and variant lists. It then rebuilds the code before
    ''' searching, so the offers search, which filters on T_PUERTA, sees the new code.
    ''' </summary>
    Private Sub C_FAMILIA_KV_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles C_FAMILIA_KV.SelectedValueChanged
        If buscar_parametros_en_modelos = True Then Exit Sub
        OB_Buscar_en_modelos.Checked = True
        cargar_datos_combobox_where("V_ESPESOR_FAMILIAS", "Familia", C_FAMILIA_KV.Text, "Espesor", C_ESPESOR_KV)
        cargar_datos_combobox_where("V_VARIANTES_FAMILIA", "Familia", C_FAMILIA_KV.Text, "Variante", C_VARIANTE_KV)
        familia = C_FAMILIA_KV.Text
        variante = C_VARIANTE_KV.Text
        generar_codigo()
        busqueda_modelo() 'busqueda en OFERTAS o MODELOS...
        'Hay que tener en cuenta una cosa, si los parámetros de SH y VH, tenemos ojo buey, tirador y retenedor
        If (familia = "SH") Or (familia = "VH") Then
            check_ojo_buey.Enabled = True
            Check_cerradura.Enabled = True
            Check_tirador.Enabled = True
            Check_retenedor.Enabled = True
        Else
            check_ojo_buey.Checked = False
            Check_cerradura.Checked = False
            Check_tirador.Checked = False
            Check_retenedor.Checked = False
            check_ojo_buey.Enabled = False
            Check_cerradura.Enabled = False
            Check_tirador.Enabled = False
            Check_retenedor.Enabled = False
        End If
    End Sub

    Private Sub C_MODELO_KV_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles C_CODIGO_KV.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Picking a code loads its parameters into the other combos, rebuilds the code text, looks up
    ''' the model's Id and derives the assembly paths from its Ruta column. An exception in
    ''' busqueda_parametros_modelos is caught here and the guard flag is reset, so later combo
    ''' changes search again.
    ''' </summary>
    Private Sub C_MODELO_KV_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles C_CODIGO_KV.SelectedValueChanged
        Dim clases As Object
        Try
            busqueda_parametros_modelos()
        Catch ex As Exception
            buscar_parametros_en_modelos = False
        End Try
        Try
            generar_codigo()
        Catch ex As Exception
        End Try
        codigo = C_CODIGO_KV.Text
        ' Both exits of busqueda_parametros_modelos run cargar_registros, which rebuilds cs, so cs
        ' is current here unless that Sub threw first. A failed lookup returns "0" and id_modelo
        ' becomes 0.
        id_modelo = CInt(buscar_unico_valor_sql(cs, "A02_MODELOS", "Id", "Nombre", codigo))
        'Busqueda de la ruta del modelo y cambiando las variables, para la rescritura del KVG:
        Try
            nombre_tabla = "A02_MODELOS"
            value = Nothing
            columna_a_buscar = "Nombre"
            valor_a_buscar = C_CODIGO_KV.Text
            sSel = "Select * From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')"
            value = Nothing
            ' Because value is sorted, several rows for the name yield the alphabetically first
            ' Ruta below.
            buscar_valor(sSel, "Ruta") 'Buscamos la ruta
        Catch ex As Exception
        End Try
        clases = Nothing
        ' Ruta must contain at least one backslash, because clases(1) is the text after the first
        ' one. For Ruta "A\B" the folder is "B" and the assembly path is Ruta_archivos_Soldafen &
        ' "A\B\B.sldasm". With no backslash, or with no row found (value is Nothing), this line
        ' throws outside any Try.
        clases = Split(value(0), "\", -1)
        Soldafen.CARPETA_MODELO_GENERAR = CStr(clases(1))
        Soldafen.RUTA_MODELO_GENERAR = CStr(Ruta_archivos_Soldafen & value(0) & "\" & clases(1) & ".sldasm")
        Soldafen.FULL_CARPETA_MODELO_GENERAR = Ruta_archivos_Soldafen & value(0)
        Soldafen.RUTA_MODELO_ABRIR = CStr(clases(1)) 'Ruta donde esta el modelo a abrir!
    End Sub

    ''' <summary>
    ''' Builds codigo from the selection fields and shows codigo-ANCHO-ALTO in T_PUERTA. With
    ''' variant and thickness both set the code is familia, espesor, variante and mano joined: SH,
    ''' 40, 2, D with width 800 and height 2000 give SH402D-800-2000. With only one of them set the
    ''' code is familia &amp; espesor; with neither set, codigo keeps its previous value.
    ''' </summary>
    Private Sub generar_codigo()
        Try
            If variante <> "" And espesor <> "" Then
                codigo = familia & espesor & variante & mano
            Else
                If variante <> "" Then
                    codigo = familia & espesor
                End If
                If espesor <> "" Then
                    codigo = familia & espesor
                End If
            End If
            ANCHO = CStr(N_Ancho.Value)
            ALTO = CStr(N_Alto.Value)
            T_PUERTA.Text = Trim(codigo & "-" & ANCHO & "-" & ALTO)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Empties every selection field except mano, which keeps the last hand chosen; ANCHO and ALTO
    ''' are untouched as well.
    ''' </summary>
    Private Sub BORRAR_VARIABLES()
        tipo = ""
        familia = ""
        espesor = ""
        variante = ""
        acabado = ""
        modelo = ""
        codigo = ""
    End Sub

    ''' <summary>
    ''' Searches the models view when buscar_en_modelos is True and otherwise hands off to
    ''' busqueda_modelo_ofertas; nothing runs while load_form is True.
    ''' </summary>
    Private Sub busqueda_modelo()
        If load_form = True Then Exit Sub
        If buscar_en_modelos = False Then
            If C_CODIGO_KV.Text = "" And C_CLIENTE.Text = "" Then
            End If
            busqueda_modelo_ofertas()
            Exit Sub
        End If

        ' concurrencia ends as the deepest filled level in the order Tipo, Familia, Espesor,
        ' Variante, and each level filters on every column above it plus Mano. Levels are not
        ' skipped: with Tipo X, Familia empty and Espesor 40 the level is 3, so the query also
        ' requires Familia = N''.
        Dim concurrencia As Integer = 1
        C_CODIGO_KV.Items.Clear() 'Referencia..
        nombre_tabla = "V_MODELOS2"
        columna_a_buscar = "Tipo"
        valor_a_buscar = C_TIPO_KV.Text
        If C_TIPO_KV.Text <> "" Then
            concurrencia = 1
        End If
        columna_a_buscar2 = "Familia"
        valor_a_buscar2 = C_FAMILIA_KV.Text
        If C_FAMILIA_KV.Text <> "" Then
            concurrencia = 2
        End If
        columna_a_buscar3 = "Espesor"
        valor_a_buscar3 = C_ESPESOR_KV.Text
        If C_ESPESOR_KV.Text <> "" Then
            concurrencia = 3
        End If
        columna_a_buscar4 = "Variante"
        valor_a_buscar4 = C_VARIANTE_KV.Text
        If C_VARIANTE_KV.Text <> "" Then
            concurrencia = 4
        End If
        columna_a_buscar6 = "Acabado"
        valor_a_buscar6 = C_ACABADO_KV.Text
        If C_ACABADO_KV.Text <> "" Then
            concurrencia = concurrencia ' was 6, which no Case serves: the finish is no column of V_MODELOS2, the level stays
        End If
        ' Mano is always filtered, using the mano field rather than a control, so it still holds
        ' the last hand after BORRAR_VARIABLES.
        columna_a_buscar5 = "Mano"
        valor_a_buscar5 = mano

        Select Case concurrencia
            Case 1
                sSel = "Select *  From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')" & " AND (" & columna_a_buscar5 & "= N'" & Replace(valor_a_buscar5, "'", "''") & "')"
            Case 2
                sSel = "Select *  From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')" & _
                " AND (" & columna_a_buscar2 & "= N'" & Replace(valor_a_buscar2, "'", "''") & "')" & " AND (" & columna_a_buscar5 & "= N'" & Replace(valor_a_buscar5, "'", "''") & "')"
            Case 3
                sSel = "Select *  From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')" & _
                " AND (" & columna_a_buscar2 & "= N'" & Replace(valor_a_buscar2, "'", "''") & "')" & " AND (" & columna_a_buscar3 & "= N'" & Replace(valor_a_buscar3, "'", "''") & "')" & "AND (" & columna_a_buscar5 & "= N'" & Replace(valor_a_buscar5, "'", "''") & "')"
            Case 4
                sSel = "Select *  From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')" & _
                " AND (" & columna_a_buscar2 & "= N'" & Replace(valor_a_buscar2, "'", "''") & "')" & " AND (" & columna_a_buscar3 & "= N'" & Replace(valor_a_buscar3, "'", "''") & "')" & " AND (" & columna_a_buscar4 & "= N'" & Replace(valor_a_buscar4, "'", "''") & "')" & " AND (" & columna_a_buscar5 & "= N'" & Replace(valor_a_buscar5, "'", "''") & "')"
        End Select
        ' The found codes fill the code list. If there are none, AddRange throws on Nothing and
        ' the list stays empty. The same sSel then runs again for the grid.
        Try
            value = Nothing
            buscar_valor(sSel, "Codigo")
            Try
                C_CODIGO_KV.Items.AddRange(value)
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
        'Cargamos los datos en el DataGrid:
        Try
            cargar_registros(sSel, Me.DataGridView1, bs)
        Catch ex As Exception
        End Try
        Try
            generar_codigo()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Searches V_OFERTAS, shows the result in the grid and then rebuilds the code text.
    ''' </summary>
    Private Sub busqueda_modelo_ofertas()

        Dim concurrencia As Integer = 2

        nombre_tabla = "V_OFERTAS"
        If C_CODIGO_KV.Text <> "" And N_Ancho.Value = 0 And N_Alto.Value = 0 And C_ACABADO_KV.Text = "" Then
            columna_a_buscar = "Codigo"
            valor_a_buscar = C_CODIGO_KV.Text
            concurrencia = 1
        End If
        If N_Ancho.Value <> 0 And C_CODIGO_KV.Text = "" And N_Alto.Value = 0 And C_ACABADO_KV.Text = "" Then
            concurrencia = 1
            columna_a_buscar = "ANCHO"
            valor_a_buscar = CStr(N_Ancho.Value)
        End If
        If N_Alto.Value <> 0 And C_CODIGO_KV.Text = "" And N_Ancho.Value = 0 And C_ACABADO_KV.Text = "" Then
            concurrencia = 1
            columna_a_buscar = "ALTO"
            valor_a_buscar = CStr(N_Alto.Value)
        End If
        ' These lines run after the tests above whatever they chose, so the query always filters
        ' PUERTA on the current T_PUERTA text, e.g. WHERE (PUERTA= N'SH402D-800-2000'). T_PUERTA
        ' is read before the generar_codigo call below refreshes it.
        concurrencia = 1
        columna_a_buscar = "PUERTA"
        valor_a_buscar = T_PUERTA.Text

        Select Case concurrencia
            Case 1
                sSel = "Select *  From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')"
            Case 2
                sSel = "SELECT Id, Pedido, Referencia, Cliente, Proveedor, Codigo, Cantidad, " & _
                        "Acabado, Ancho, Alto, Metraje, Peso, Puerta, Fecha_Pedido, Fecha_Entrega, Ruta, Procesado_Cad, Comentarios " & _
                         "From V_OFERTAS Where (ANCHO =" & CStr(N_Ancho.Value) & ") Or " & vbCrLf & _
                         "                         (ALTO = " & CStr(N_Alto.Value) & ") Or" & vbCrLf & _
                         "                         (Proveedor = N'" & Replace(C_PROVEEDOR.Text, "'", "''") & "') OR" & vbCrLf & _
                         "                         (Cliente = N'" & Replace(C_CLIENTE.Text, "'", "''") & "') OR" & vbCrLf & _
                         "                         (Pedido = '" & Replace(C_PEDIDO.Text, "'", "''") & "') OR" & vbCrLf & _
                         "                         (Referencia = '" & Replace(C_REFERENCIA.Text, "'", "''") & "') OR" & vbCrLf & _
                         "                         (Acabado = '" & Replace(C_ACABADO_KV.Text, "'", "''") & "') OR" & vbCrLf & _
                         "                         (Codigo = N'" & Replace(C_CODIGO_KV.Text, "'", "''") & " ')"
        End Select


        Try
            cargar_registros(sSel, Me.DataGridView1, bs)
        Catch ex As Exception
        End Try
        Try
            generar_codigo()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub busqueda_parametros_modelos()
        ' While this flag is True the combo handlers return at once, so writing the combos below
        ' does not start new searches. It is reset at the two exits, and by the caller when an
        ' exception before them, such as value(0) on a code with no row, leaves the Sub.
        buscar_parametros_en_modelos = True
        ' Each parameter is read from the model's row by Codigo in a separate query. Each child
        ' combo's list is reloaded for the new parent value before the child text is written.
        nombre_tabla = "V_MODELOS2"
        codigo = C_CODIGO_KV.Text
        valor_a_buscar = codigo
        columna_a_buscar = "Codigo"
        'y se debe encontrar por el código del tipo...
        'Hay que obtener el tipo
        Try
            value = Nothing
            sSel = "Select * From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')"
            value = Nothing
            buscar_valor(sSel, "Tipo")
        Catch ex As Exception
        End Try
        ' If the code has no row, value is Nothing and this line throws; the exception leaves the
        ' Sub and is caught by the code-pick handler.
        tipo = value(0)
        C_TIPO_KV.Text = tipo
        cargar_datos_combobox_where("V_FAMILIAS", "Tipo", C_TIPO_KV.Text, "Familia", C_FAMILIA_KV)
        'para la familia (en la BBDD verdadera estará el código para mantener el orden
        Try
            value = Nothing
            sSel = "Select * From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')"
            value = Nothing
            buscar_valor(sSel, "Familia")
        Catch ex As Exception
        End Try
        familia = value(0)
        C_FAMILIA_KV.Text = familia
        cargar_datos_combobox_where("V_VARIANTES_FAMILIA", "Familia", C_FAMILIA_KV.Text, _
            "Variante", C_VARIANTE_KV)
        'para la variante....
        Try
            value = Nothing
            sSel = "Select * From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')"
            value = Nothing
            buscar_valor(sSel, "variante")
        Catch ex As Exception
        End Try
        variante = value(0)
        C_VARIANTE_KV.Text = variante
        cargar_datos_combobox_where("V_ESPESOR_FAMILIAS", "Familia", C_FAMILIA_KV.Text, _
            "Espesor", C_ESPESOR_KV)
        'para el espesor
        Try
            value = Nothing
            sSel = "Select * From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')"
            value = Nothing
            buscar_valor(sSel, "Espesor")
        Catch ex As Exception
        End Try
        espesor = value(0)
        C_ESPESOR_KV.Text = espesor
        'para la mano......
        Try
            value = Nothing
            sSel = "Select * From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')"
            value = Nothing
            buscar_valor(sSel, "Mano")
        Catch ex As Exception
        End Try
        mano = value(0)
        If mano = "D" Then OptionButtonMD.Checked = True Else OptionButtonMI.Checked = True
        ' The numeric thickness comes from V_ESPESOR_FAMILIAS for the family and thickness pair.
        ' With no row, or text that is not a number, V_espesor keeps its previous value.
        Try
            'primero Buscamos el valor de ESPESOR:
            nombre_tabla = "V_ESPESOR_FAMILIAS"
            value = Nothing
            columna_a_buscar = "Familia"
            valor_a_buscar = C_FAMILIA_KV.Text
            columna_a_buscar2 = "Espesor"
            valor_a_buscar2 = C_ESPESOR_KV.Text
            sSel = "Select *  From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')" & " AND (" & columna_a_buscar2 & "= N'" & Replace(valor_a_buscar2, "'", "''") & "')"
            value = Nothing
            buscar_valor(sSel, "Valor_Espesor")
            V_espesor = CDbl(value(0))
        Catch ex As Exception
        End Try
        ' On the offers path the flag is reset only after busqueda_modelo_ofertas, so its grid
        ' load and code rebuild also run under the guard.
        If buscar_en_modelos = False Then
            busqueda_modelo_ofertas()
            buscar_parametros_en_modelos = False
            Exit Sub
        End If
        nombre_tabla = "V_MODELOS2"
        modelo = C_CODIGO_KV.Text
        valor_a_buscar = codigo 'Sería mejor buscar por el ID
        columna_a_buscar = "Codigo"
        'SOLO RELLENAMOS EL DATAGRID, SI NO, NO DA TIEMPO!!!!
        Try
            value = Nothing
            sSel = "Select * From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')"
            cargar_registros(sSel, Me.DataGridView1, bs)
        Catch ex As Exception
        End Try
        buscar_parametros_en_modelos = False
    End Sub

    Private Sub OptionButtonMI_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptionButtonMI.CheckedChanged
    End Sub

    Private Sub OptionButtonMD_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptionButtonMD.CheckedChanged
        If buscar_parametros_en_modelos = True Then Exit Sub
        OB_Buscar_en_modelos.Checked = True
        If OptionButtonMD.Checked = True Then mano = "D" Else mano = "I"
        busqueda_modelo()
    End Sub

    Private Sub C_VARIANTE_KV_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles C_VARIANTE_KV.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Variant and thickness changes update their field and search again; busqueda_modelo rebuilds
    ''' the code text at its end unless load_form is True.
    ''' </summary>
    Private Sub C_VARIANTE_KV_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles C_VARIANTE_KV.SelectedValueChanged
        If buscar_parametros_en_modelos = True Then Exit Sub
        OB_Buscar_en_modelos.Checked = True
        variante = C_VARIANTE_KV.Text
        busqueda_modelo()
    End Sub

    Private Sub C_ESPESOR_KV_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles C_ESPESOR_KV.SelectedIndexChanged
    End Sub

    Private Sub C_ESPESOR_KV_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles C_ESPESOR_KV.SelectedValueChanged
        If buscar_parametros_en_modelos = True Then Exit Sub
        OB_Buscar_en_modelos.Checked = True
        espesor = C_ESPESOR_KV.Text
        busqueda_modelo()
    End Sub

End Class
