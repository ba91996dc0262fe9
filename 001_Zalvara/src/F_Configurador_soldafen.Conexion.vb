' Sets up a SQL Server configurator form. It connects with a server, login and password typed by
' the user, lists that server's databases and tables, and loads lookup lists and defaults when the
' form opens. The server, database and credentials live in shared fields (SERVER_NAME, bd_name,
' user_id, password), and each query builds its connection string from them. So a handler must
' copy the control text into those fields before it calls obtener_BD, obtener_tablas or
' Obtener_datos_tabla. Table data is read into dt and DT_GLOBAL, and page 0 is passed to
' mostrarDatos.
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Data.OleDb
Imports System
Imports System.Data.Sql
Imports System.Data

Partial Public Class F_Configurador_soldafen
    Inherits System.Windows.Forms.Form

#Region "declaraciones"
    ' bs is built once, as the fuller New BindingSource in F_Configurador_soldafen.Campos.vb.
    'Private WithEvents bs As BindingSource
    Private nombre_tabla As String
#End Region

#Region "Cargar formulario"
    Private Sub F_Configurador_Soldafen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' load_form stays True while every combo is filled and every default is assigned below,
        ' and it is cleared only at the end of this handler.
        load_form = True
        buscar_en_modelos = True
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FloralWhite
        DataGridView1.DefaultCellStyle.BackColor = Color.Beige
        ' The grid binds to the shared bs, so table data reaches it through that binding source
        ' rather than directly.
        DataGridView1.DataSource = bs
        listaBasesDatos.Text = bd_name
        cmbServidores.Text = SERVER_NAME
        T_user_name.Text = user_id
        T_password.Text = password

        cargar_datos_combobox("A01_Familias", "Nombre", C_FAMILIA_KV)
        cargar_datos_combobox("A02_Modelos", "Nombre", C_CODIGO_KV)
        cargar_datos_combobox("A00_Tipos", "Nombre", C_TIPO_KV)
        cargar_datos_combobox("A06_ACABADOS", "Nombre", C_ACABADO_KV)
        cargar_datos_combobox("CLIENTES", "Cliente", C_CLIENTE)
        cargar_datos_combobox("PROVEEDORES", "PROVEEDOR", C_PROVEEDOR)


        C_REFERENCIA.Items.Clear()
        nombre_tabla = "OFERTAS"
        columna_a_buscar = "ID"
        ' buscar_valor leaves its results in the shared value array, and AddRange reads them from
        ' there.
        sSel = "Select  DISTINCT REFERENCIA From " & nombre_tabla
        Try
            ' value is reset first so REFERENCIA items never come from an earlier query. If the
            ' lookup fails, AddRange gets Nothing and its exception is swallowed, which leaves the
            ' combo empty.
            value = Nothing
            Call buscar_valor(sSel, "REFERENCIA")
        Catch ex As Exception
        End Try
        Try
            'Carga de referencias en la tabla de ofertas

            C_REFERENCIA.Items.AddRange(value)
        Catch ex As Exception
        End Try
        C_PEDIDO.Items.Clear()
        nombre_tabla = "OFERTAS"
        columna_a_buscar = "ID"
        ' The same two-step pattern as for REFERENCIA, this time filling C_PEDIDO with each
        ' distinct Pedido.
        sSel = "Select  DISTINCT Pedido From " & nombre_tabla
        Try
            value = Nothing
            Call buscar_valor(sSel, "Pedido")
        Catch ex As Exception

        End Try
        Try
            'Carga de pedidos en la tabla de ofertas
            C_PEDIDO.Items.AddRange(value)
        Catch ex As Exception
        End Try
        ' These fixed defaults are set after the lists are loaded, while load_form is still True.
        C_CODIGO_KV.Text = "PHB10K1D"
        N_Ancho.Value = 960
        N_Alto.Value = 2500
        N_MANETA.Value = 1100
        C_PEDIDO.Text = "111"
        C_REFERENCIA.Text = "222"

        load_form = False

    End Sub
#End Region

    Private Sub listaBasesDatos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listaBasesDatos.SelectedIndexChanged
        ' Picking a database replaces bd_name and then reloads the table list from that database.
        bd_name = listaBasesDatos.Text
        Lista_Tablas.Items.Clear()
        Lista_Tablas.Text = ""
        obtener_tablas()
    End Sub

#Region "listas con bases de datos y servidores"
    Private Sub cmbServidores_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbServidores.LostFocus
        ' The lists are reset only when the typed server differs from the stored one, so leaving
        ' focus without a change keeps the listed databases and tables.
        If Not cmbServidores.Text = SERVER_NAME Then
            SERVER_NAME = cmbServidores.Text
            listaBasesDatos.Items.Clear()
            listaBasesDatos.Text = ""
            Lista_Tablas.Items.Clear()
            Lista_Tablas.Text = ""
            L_Estado.Text = "Not connected"
            L_Estado.ForeColor = Color.Red
        End If
    End Sub

    Private Sub cmbServidores_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbServidores.SelectedIndexChanged
        ' Unlike LostFocus, a selection always clears the lists and marks the form as not
        ' connected, even if the same server is picked again.
        SERVER_NAME = cmbServidores.Text
        listaBasesDatos.Items.Clear()
        listaBasesDatos.Text = ""
        Lista_Tablas.Items.Clear()
        Lista_Tablas.Text = ""
        L_Estado.Text = "Not connected"
        L_Estado.ForeColor = Color.Red
    End Sub

    Private Sub B_Conectar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Conectar.Click
        SERVER_NAME = cmbServidores.Text
        listaBasesDatos.Items.Clear()
        listaBasesDatos.Text = ""
        ' The credentials must be copied into the shared fields before obtener_BD, because it
        ' builds its connection string from them.
        user_id = T_user_name.Text
        password = T_password.Text
        Lista_Tablas.Items.Clear()
        Lista_Tablas.Text = ""
        obtener_BD()
    End Sub

    Public Sub obtener_tablas()
        ' bd_name must already hold the chosen database, since it becomes the initial catalog.
        cs = "data source =" & SERVER_NAME & "; initial catalog = " & bd_name & "; user id = " & user_id & "; password =" & password
        Dim conn As New SqlConnection(cs)
        Dim sqlQuery As String = "select * from INFORMATION_SCHEMA.tables"
        Dim da As New SqlDataAdapter(sqlQuery, conn)
        Dim ds As New DataSet
        Try
            ' Fill opens and closes the connection itself.
            da.Fill(ds)
            For Each dt As DataTable In ds.Tables
                Debug.Print(dt.TableName)
                Lista_Tablas.Items.Clear()
                For Each row As DataRow In dt.Rows
                    Debug.Print(row(2).ToString)
                    ' Column 2 of INFORMATION_SCHEMA.TABLES is TABLE_NAME.
                    Lista_Tablas.Items.Add(row(2).ToString)
                Next
            Next
            Lista_Tablas.Sorted = True
            conn.Close()
        Catch SqlEx As SqlException
            MsgBox(SqlEx.Message.ToString, vbCritical, "Connexion Failed")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Public Sub obtener_BD()
        ' This connects to master, so databases can be listed before one is chosen.
        Dim conn As String = "data source =" & SERVER_NAME & "; initial catalog = master; user id = " & user_id & "; password =" & password
        Dim sqlQuery As String = "select name from sys.databases;"
        Using sqlConnect As New SqlClient.SqlConnection(conn)
            Try
                sqlConnect.Open()
                Dim sqlCmd As New SqlClient.SqlCommand(sqlQuery, sqlConnect)
                Dim sqlReader As SqlClient.SqlDataReader = sqlCmd.ExecuteReader()
                listaBasesDatos.Items.Clear()
GetRow:
                ' The label loop reads one row per pass, adding each name in sys.databases until
                ' Read returns False.
                If sqlReader.Read() = True Then
                    listaBasesDatos.Items.Add(sqlReader(0).ToString())
                    GoTo GetRow
                End If
                listaBasesDatos.Sorted = True
                ' The status turns green only after every row has been read. On an exception the
                ' label keeps its earlier text.
                L_Estado.Text = "Connect"
                L_Estado.ForeColor = Color.Green
                listaBasesDatos.Text = "SOLDAFEN"
            Catch sqlError As SqlClient.SqlException
                MsgBox(sqlError.Message.ToString(), MsgBoxStyle.Critical, "Connexion Failed")
            Catch ex As Exception
                MsgBox(ex.Message.ToString())
            End Try
        End Using
    End Sub

    Public Sub Obtener_Servidores()
        ' buscar servidores
        Dim dataSources As SqlDataSourceEnumerator = SqlDataSourceEnumerator.Instance
        Dim table As DataTable = New DataTable()
        ' table was just created empty, so this test always passes and the network enumeration
        ' runs on each call.
        If (table.Rows.Count = 0) Then
            table = dataSources.GetDataSources()
            Dim listaServers As List(Of String) = New List(Of String)
            For Each dr As DataRow In table.Rows
                If String.IsNullOrEmpty(dr("InstanceName").ToString()) Then
                    listaServers.Add(dr("ServerName").ToString())
                Else
                    ' A named instance is shown as Server\Instance, which is the form a data
                    ' source expects.
                    listaServers.Add(dr("ServerName") & "\" & dr("InstanceName"))
                End If
            Next
            cmbServidores.DataSource = listaServers
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The parameter nombre_tabla hides the field of the same name, so only this call's table is
    ''' used.
    ''' </summary>
    Private Sub Obtener_datos_tabla(ByVal nombre_tabla As String, ByVal nombre_columna As String)
        ' creamos la cadena de conexion
        cs = "data source =" & SERVER_NAME & "; initial catalog = " & bd_name & "; user id = " & user_id & "; password =" & password
        ' creamos el objeto objConexion con la cadena de conexion
        Dim conn As New SqlConnection(cs)

        ' Creamos la sentencia SQL que ejecutara el dataAdapter
        sSel = "SELECT * FROM " & nombre_tabla & " ORDER BY ID"
        Try
            ' Creamos el DataAdapter, que es el que rellena la tabla
            da = New SqlDataAdapter(sSel, conn)
            ' creamos el MTA para esta tabla
            Dim MTA As New SqlCommandBuilder(da)

            Dim CurrentPage = 0
            dt = New DataTable
            da.Fill(dt)

            ' DT_GLOBAL points to the same DataTable as dt, and mostrarDatos is asked for page 0.
            DT_GLOBAL = dt
            mostrarDatos(CurrentPage)
            ' This prints the value array left by the last buscar_valor call. Any exception other
            ' than SqlException is swallowed without a message.
            For i = 0 To UBound(value)
                Debug.Print(value(i))
            Next
        Catch SqlEx As SqlException
            MsgBox(SqlEx.Message.ToString, vbCritical, "Connexion Failed")
        Catch ex As Exception
        End Try
    End Sub

End Class
