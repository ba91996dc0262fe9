' Loads this form's startup data from SQL Server. Form load fills the lookup combo boxes and
' computes the next offer code. Each lookup goes through buscar_valor, which runs the query and
' hands the rows to mostrarDatos. mostrarDatos leaves the chosen column's values in the shared
' Lista_valores array. Because every caller reads that shared array and the shared sSel right
' after the call, the calls must stay sequential. Most failures are swallowed, which leaves the
' affected control empty or unchanged.
Imports Zalvara.myTarifas.modTarifas
Imports System.Data.SqlClient


Partial Friend Class F_Configurador_Ixdaza
    Inherits System.Windows.Forms.Form



#Region "BASE DE DATOS"

    Private Sub F_Configurador_Ixdaza_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            limpiar_cache()
        Catch ex As Exception
        End Try


        With DataGridView1
            .AlternatingRowsDefaultCellStyle.BackColor = Color.FloralWhite
            .DefaultCellStyle.BackColor = Color.Beige
            .DataSource = bs
        End With

        listaBasesDatos.Text = bd_name
        cmbServidores.Text = SERVER_NAME
        T_user_name.Text = user_id
        T_password.Text = password

        ' A table with no rows leaves Lista_valores as Nothing, so AddRange throws and the combo
        ' stays empty.
        cargar_datos_combobox("A00_TEMPERATURAS", "Codigo", C_TIPO_TEMPERATURA)
        cargar_datos_combobox("A01_ESPESORES", "Codigo", C_ESPESOR)
        ' Motors are filtered by the frequency chosen on the radio button, either 50 or 60.
        If R_frecuencia_50.Checked = True Then
            frecuencia = 50
        Else
            frecuencia = 60
        End If
        C_MOTOR.Items.Clear()
        cargar_datos_combobox_where("A02_MOTORES", "Frecuencia", frecuencia, "Codigo", C_MOTOR)

        cargar_datos_combobox("A03_BASTIDORES", "Codigo", C_BASTIDOR)
        cargar_datos_combobox("A04_MARCOS", "Codigo", C_MARCO)
        cargar_datos_combobox("CLIENTES", "Cliente", C_CLIENTE)
        cargar_datos_combobox("PROVEEDORES", "PROVEEDOR", C_PROVEEDOR)
        cargar_datos_combobox("A0_FAMILIAS", "Familia", C_FAMILIA)

        Try
            nombre_tabla = "A_RUTAS"
            sSel = "Select * From " & nombre_tabla
            Lista_valores = Nothing
            buscar_valor(sSel, "Ruta_configurador")
            ' Lista_valores comes back sorted as text, so this takes the alphabetically first
            ' path. With no rows, indexing Nothing throws, and ruta_biblioteca keeps its previous
            ' value.
            ruta_biblioteca = Lista_valores(0)
        Catch ex As Exception
        End Try




        ' cargar codigo de oferta
        Try
            nombre_tabla = "OFERTAS"
            sSel = "Select * From " & nombre_tabla
            Lista_valores = Nothing
            buscar_valor(sSel, "ID")
            Dim nombre_oferta As Integer
            If Lista_valores IsNot Nothing Then
                Array.Reverse(Lista_valores)
                ' Values arrive sorted as text, so "10" sorts before "9"; converting with CInt
                ' gives the numeric maximum. A non-numeric ID throws, and T_CODIGO is then left
                ' unchanged.
                nombre_oferta = Lista_valores.Max(Function(x) CInt(x)) + 1 ' the highest id, not the last in text order
                Dim str_nombre_oferta As String = Convert.ToString(nombre_oferta)
                Dim numero_digitos = Len(str_nombre_oferta)
                ' Pads the number to six digits after the "I" prefix. For example, a highest ID of
                ' 41 gives 42, which has 2 digits and becomes "I000042". Numbers of seven or more
                ' digits match no case and leave codigo_OFERTA unchanged.
                Select Case numero_digitos
                    Case Is < 2
                        codigo_OFERTA = "I00000" & nombre_oferta
                    Case Is < 3
                        codigo_OFERTA = "I0000" & nombre_oferta
                    Case Is < 4
                        codigo_OFERTA = "I000" & nombre_oferta
                    Case Is < 5
                        codigo_OFERTA = "I00" & nombre_oferta
                    Case Is < 6
                        codigo_OFERTA = "I0" & nombre_oferta
                    Case Is < 7
                        codigo_OFERTA = "I" & nombre_oferta
                End Select
            Else
                ' An empty OFERTAS table starts the numbering at 1.
                codigo_OFERTA = "I000001"
            End If

            Me.T_CODIGO.Text = codigo_OFERTA
        Catch ex As Exception
        End Try


    End Sub


    Private Sub cargar_datos_combobox(ByVal nombre_tabla As String, ByVal valor_a_cargar As String, ByVal combo As ComboBox)
        Try
            combo.Items.Clear()
            Lista_valores = Nothing
            sSel = "Select * From " & nombre_tabla
            Lista_valores = Nothing
            buscar_valor(sSel, valor_a_cargar)
            ' Items are loaded as strings in text-sorted order.
            combo.Items.AddRange(Lista_valores)
        Catch ex As Exception
        End Try
    End Sub


    Private Sub cargar_datos_combobox_where(ByVal nombre_tabla As String, ByVal columna_a_buscar As String, ByVal valor_a_buscar As String, ByVal valor_a_cargar As String, ByVal combo As ComboBox)
        Try
            combo.Items.Clear()
            Lista_valores = Nothing
            ' Doubling single quotes keeps the value inside the N'...' Unicode literal. Table and
            ' column names are inserted as given.
            sSel = "Select * From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= N'" & Replace(valor_a_buscar, "'", "''") & "')"
            Lista_valores = Nothing
            buscar_valor(sSel, valor_a_cargar)
            combo.Items.AddRange(Lista_valores)
        Catch ex As Exception
        End Try
    End Sub


    Private Sub buscar_valor(ByVal sql As String, ByVal columna_a_mostrar As String)
        Try

        Catch ex As Exception
        End Try
        Dim cmd As New SqlClient.SqlCommand
        ' Connection details come from the same globals the load handler shows in the server,
        ' database and login fields.
        Dim myConnStr As String = "data source =" & SERVER_NAME & "; initial catalog = " & bd_name & "; user id = " & user_id & "; password =" & password
        Dim myConn = New SqlConnection(myConnStr)
        sSel = sql
        Debug.Print(sSel)
        Try
            myConn.Open()

            da = New SqlClient.SqlDataAdapter(sSel, myConn)
            'CREA EL COMMANDBUILDER DEL ADAPTADOR
            Dim cmdBuilder As New SqlClient.SqlCommandBuilder(da)
            Dim j As Integer = 0

            'CREAR DATATABLE DE TIPOS
            dt_TIPO = New DataTable
            dt_TIPO.Clear()
            'RELLENA EL DATASET CON LOS DATOS
            da.Fill(dt_TIPO)
            ' The filled table is published through DT_GLOBAL for use elsewhere.
            DT_GLOBAL = dt_TIPO

            cmd.Connection = myConn
            cmd.CommandText = sSel
            Me.da.SelectCommand = cmd
            Me.myDS_TIPO.Clear()
            Try
                ' The result set is fetched a second time into myDS_TIPO through an explicit
                ' command on the same open connection. Errors here are ignored so the combo values
                ' are still produced.
                da.Fill(myDS_TIPO)
            Catch ex As Exception
            End Try

            ' Passing 0 as f means that only an empty table makes mostrarDatos leave Lista_valores
            ' as Nothing.
            mostrarDatos(j, columna_a_mostrar, dt_TIPO)
            If Lista_valores IsNot Nothing Then
                Array.Sort(Lista_valores)
                For i = 0 To UBound(Lista_valores)
                    Debug.Print(Lista_valores(i))
                Next
                Array.Sort(Lista_valores)
                myConn.Close()
                myConn = Nothing

                Exit Sub
            End If
            myConn.Close()
            myConn = Nothing
        Catch myerror As SqlException
            myConn.Close()
            myConn = Nothing
            Exit Sub
        End Try
    End Sub


    Private Sub mostrarDatos(ByVal f As Integer, ByVal COL As String, ByVal data_table As DataTable)
        ' g is -1 for an empty table, which triggers the early exit with Lista_valores already
        ' reset.
        Dim g As Integer = data_table.Rows.Count - 1
        Lista_valores = Nothing
        If f < 0 OrElse g < 0 Then
            Exit Sub
        End If
        Dim Columnas_Completas() As String
        Dim r As DataRow
        Dim N_COL As Integer
        For N_COL = 0 To data_table.Rows.Count - 1
            r = data_table.Rows(N_COL)
            ReDim Preserve Columnas_Completas(N_COL)
            ReDim Preserve Lista_valores(N_COL)
            ' A DBNull cell becomes an empty string. A column name not present in the table
            ' throws.
            Columnas_Completas(N_COL) = r.Item(COL).ToString
            Lista_valores(N_COL) = r.Item(COL).ToString
        Next


    End Sub

#End Region

End Class
