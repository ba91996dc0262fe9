' Opens a SolidWorks assembly and renames the configurations of its library parts, saves a row in
' the SQL Server table ofertas, and exports the form's grid to Excel. abrir_doc works through the
' shared fields swmodel, swassy, swConfig and swComp. It points swmodel at each component in turn
' and sets it back to the assembly at the end. AÑADIR_A_BASE_DE_DATOS reads the ids and ESTANDAR
' that the selection handlers set, so those selections must come first. It writes the new row's id
' into the custom property manager swCustPropMgr.
Imports System.IO
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports System.Data.SqlClient
Imports SolidWorks.Interop.swpublished
Imports System.Data.OleDb
Imports System.Data.Sql


Partial Public Class F_Configurador_soldafen
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each resolved component is renamed and given properties only if it sits in the RUTA_CAD
    ''' folder, so parts from elsewhere keep their configuration names.
    ''' </summary>
    Private Sub abrir_doc()

        Dim conf_partes As Object = Nothing
        Dim nombre_partes As Object = Nothing

        Try
            ' On failure the user sees the message and nothing after this runs, so swmodel and
            ' swConfig keep whatever they held before.
            swmodel = swApp.OpenDoc6(RUTA_MODELO_ABRIR, 2, 17, CONF_MODELO, nErrors, nWarnings)
            swConfig = swmodel.GetActiveConfiguration()
        Catch ex As Exception
            MsgBox("No se pudo abrir " & RUTA_MODELO_ABRIR & ": " & ex.Message)
            Exit Sub
        End Try

        ' An unsaved document has an empty path, and then the folder and name fields are left as
        ' they were.
        fullname = swmodel.GetPathName

        Dim nombrearchivo = fullname

        If fullname <> "" Then

            filelocation = Strings.Left(fullname, LastIndexOf(fullname, "\"))
            Debug.Print("Carpeta Documento: " & filelocation)
            filenamewithext = Strings.Right(fullname, Len(fullname) - Len(filelocation) - 1)
            Debug.Print("filenamewithext: ;" & filenamewithext)
            Filename = Strings.Left(filenamewithext, LastIndexOf(filenamewithext, "."))
            Debug.Print("Filename: ;" & Filename)
            Dim Extension = Strings.Right(fullname, Len(fullname) - LastIndexOf(fullname, "."))
            Debug.Print("Extension: ;" & Extension)
        End If

        ' The assembly is held in swassy because swmodel is pointed at each component in the loop
        ' below.
        swassy = swmodel

        Dim obj_comp As Object
        obj_comp = swassy.GetComponents(False)

        Dim Cont_comp1 As Integer = 0
        Dim cont_comp As Integer
        ' UBound assumes GetComponents returned an array; with False it lists components at every
        ' level, not only top-level ones.
        For cont_comp = 0 To UBound(obj_comp)

            swComp = obj_comp(cont_comp)

            ' Only components in either resolved state are processed, since their model document
            ' is needed below.
            If swComp.GetSuppression = swComponentSuppressionState_e.swComponentFullyResolved Or swComp.GetSuppression = swComponentSuppressionState_e.swComponentResolved Then
                swmodel = swComp.GetModelDoc2
                Debug.Print(swmodel.GetTitle)
                Debug.Print(swmodel.GetPathName)
                Debug.Print(swComp.Name2)
                ' Adding "\" makes GetDirectoryName return RUTA_CAD itself rather than its parent.
                ' For example, "C:\P\CAD" becomes "C:\P\CAD\", which yields "C:\P\CAD" to compare
                ' with the part's folder, ignoring case.
                If LCase(Path.GetDirectoryName(swmodel.GetPathName)) = LCase(Path.GetDirectoryName(RUTA_CAD & "\")) Then ' same separators (Mono)
                    Dim swParent As Component2 = swComp.GetParent
                    swConfig = swmodel.GetActiveConfiguration
                    configname = swComp.ReferencedConfiguration
                    Dim numero As String = "0"
                    Try
                        ' Both names are split on "-". A part file "X-Y-Z" gives {"X","Y","Z"},
                        ' and a configuration "P-Q-R" gives {"P","Q","R"}.
                        conf_partes = Split(Path.GetFileNameWithoutExtension(configname), "-")
                        nombre_partes = Split(Path.GetFileNameWithoutExtension(swmodel.GetPathName), "-")
                    Catch ex As Exception
                    End Try
                    ' numero stays "0" when the part name has fewer than three dash-separated
                    ' pieces.
                    Try
                        Debug.Print(nombre_partes(2))
                        numero = nombre_partes(2)
                    Catch ex As Exception
                    End Try
                    Try
                        thisConfig = swmodel.GetConfigurationByName(swComp.ReferencedConfiguration)
                        configname = thisConfig.Name
                        ' With the example above, the configuration becomes "X-Y-Z-R". If either
                        ' name has too few pieces, the exception is swallowed and the
                        ' configuration keeps its name.
                        thisConfig.Name = nombre_partes(0) & "-" & nombre_partes(1) & "-" & nombre_partes(2) & "-" & conf_partes(2)
                        thisConfig.BOMPartNoSource = 2
                        configname = thisConfig.Name
                    Catch ex As Exception
                    End Try
                    ' The properties go to the component's own model with its active
                    ' configuration, which is not necessarily the one just renamed.
                    AÑADIR_PROP(swmodel, swConfig)
                End If
            End If
        Next


        ' swmodel is set back to the assembly so that the rename below and any later caller act on
        ' it, not on the last component.
        swmodel = swassy
        Dim ssp_nombre As String = ""
        Select Case mano
            Case "D"
                ssp_nombre = Path.GetFileNameWithoutExtension(RUTA_MODELO_GENERAR) & "-I"
            Case "I"
                ssp_nombre = Path.GetFileNameWithoutExtension(RUTA_MODELO_GENERAR) & "-D"
        End Select

        Try
            swConfig = (swmodel.GetActiveConfiguration)
            ' The assembly's active configuration takes the assembly file name without extension;
            ' any failure is ignored.
            swConfig.Name = Path.GetFileNameWithoutExtension(swmodel.GetPathName)
            swConfig.BOMPartNoSource = 1
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Inserts one row into OFERTAS unless a row with the same PEDIDO, REFERENCIA and PUERTA
    ''' already exists, then copies the new id into the ID_OFERTAS custom property.
    ''' </summary>
    Private Sub AÑADIR_A_BASE_DE_DATOS()

        Dim Comando As New SqlCommand
        Dim cnnstring As String
        cnnstring = "data source =" & SERVER_NAME & "; initial catalog = " & bd_name & "; user id = " & user_id & "; password =" & password
        Dim conn1 As New SqlConnection(cnnstring)

        ' If a date does not parse, the exception is swallowed and FECHA_PEDIDO or FECHA_ENTREGA
        ' keeps its previous value.
        Try
            FECHA_PEDIDO = Convert.ToDateTime(F_PEDIDO.Text)
            FECHA_ENTREGA = F_ENTREGA.Text
        Catch ex As Exception
        End Try

        Dim RUTA_CAD As String

        ' This local path shadows the shared RUTA_CAD, so abrir_doc's folder check is unaffected.
        RUTA_CAD = C_PEDIDO.Text & "\" & C_REFERENCIA.Text & "\CAD"

        Dim PESO2 As String = ""
        Dim ALTO2 As String = ""
        Dim ANCHO2 As String = ""
        Dim MANETA2 As String = ""

        ' Decimal commas become points, so "12,5" is stored as "12.5".
        Try
            PESO2 = CStr(PESO)
            PESO2 = Replace(PESO2, ",", ".")
            ALTO2 = ALTO
            ALTO2 = Replace(ALTO2, ",", ".")
            ANCHO2 = ANCHO
            ANCHO2 = Replace(ANCHO2, ",", ".")
            MANETA2 = MANETA
            MANETA2 = Replace(MANETA2, ",", ".")
        Catch ex As Exception
        End Try

        ' An unselected finish (id 0) is stored as 1.
        If id_acabado = 0 Then
            id_acabado = 1
        End If
        Try
            Dim razon_social As String = "PEDIDO,Referencia,Cliente,Proveedor,Codigo,Cantidad,Acabado,Ancho,Alto,Peso,Puerta,Fecha_Pedido,Fecha_Entrega,Ruta,Procesado_Cad,Comentarios,Ojo_De_Buey,Cerradura,Tirador,Retenedor,Estandar"

            ' The order must match the column list above one for one: 21 names and 21 values.
            ' Puerta uses the raw ANCHO and ALTO, not the point-converted copies.
            Dim valores As String() = {Me.PEDIDO, Me.REFERENCIA, CStr(id_CLIENTE), CStr(id_PROVEEDOR), CStr(id_modelo), CStr(CANTIDAD), CStr(id_acabado), ANCHO2, ALTO2, PESO2, codigo & "-" & ANCHO & "-" & ALTO, CStr(FECHA_PEDIDO), CStr(FECHA_ENTREGA), RUTA_CAD, CStr(1), T_COMENTARIOS.Text, CStr(ojo_buey), CStr(cerradura), CStr(tirador), CStr(retenedor), ESTANDAR}
            Dim razon_social1 As String = ""
            ' This builds the placeholder list, for example "@p0,@p1,@p2" for three values, which
            ' is bound to valores by position below.
            For i As Integer = 0 To valores.Length - 1
                If i > 0 Then razon_social1 = razon_social1 & ","
                razon_social1 = razon_social1 & "@p" & i
            Next

            nombre_tabla = ("ofertas")

            columna_a_buscar = "PEDIDO"
            columna_a_buscar2 = "REFERENCIA"
            columna_a_buscar3 = "PUERTA"

            valor_a_buscar = PEDIDO
            valor_a_buscar2 = REFERENCIA
            ' The search key must be built exactly like the inserted Puerta value. For example,
            ' codigo "K1" with ANCHO "800" and ALTO "2000" gives "K1-800-2000".
            valor_a_buscar3 = codigo & "-" & ANCHO & "-" & ALTO
            sSel = "Select *  From " & nombre_tabla & " WHERE (" & columna_a_buscar & "= @valor_a_buscar) AND (" & columna_a_buscar2 & "= @valor_a_buscar2) AND (" & columna_a_buscar3 & "= @valor_a_buscar3)"

            Try
                Using connotro As SqlConnection = New SqlConnection(cnnstring)
                    connotro.Open()
                    Dim consulta As String = sSel
                    Dim cmd As New SqlCommand(consulta, connotro)
                    cmd.Parameters.AddWithValue("@valor_a_buscar", If(Me.valor_a_buscar, ""))
                    cmd.Parameters.AddWithValue("@valor_a_buscar2", If(Me.valor_a_buscar2, ""))
                    cmd.Parameters.AddWithValue("@valor_a_buscar3", If(Me.valor_a_buscar3, ""))
                    ' ExecuteScalar returns the first column of the first match, or Nothing when
                    ' no row matches, and only that case leads to the insert.
                    Dim dr As String = cmd.ExecuteScalar
                    If dr = Nothing Then
                        sSel = "INSERT INTO OFERTAS (" & razon_social & ") OUTPUT INSERTED.id Values (" & razon_social1 & ")"

                        conn1.Open()

                        Comando = New SqlCommand(sSel, conn1)
                        For i As Integer = 0 To valores.Length - 1
                            Comando.Parameters.AddWithValue("@p" & i, If(valores(i), ""))
                        Next
                        ' OUTPUT INSERTED.id makes the insert itself return the new row's id.
                        Dim id_insertado As Object = Comando.ExecuteScalar()
                        Try


                            ' The id returned by the insert identifies the row just inserted.
                            sSel = "Select * From OFERTAS Where id = @id"
                            consulta = sSel
                            cmd = New SqlCommand(consulta, connotro)
                            cmd.Parameters.AddWithValue("@id", id_insertado)
                            dr = cmd.ExecuteScalar()
                            ' Set updates an existing ID_OFERTAS and Add creates it when missing,
                            ' so one of the two stores the value; failures here do not stop the
                            ' insert.
                            bret = swCustPropMgr.Set("ID_OFERTAS", dr)


                            bret = swCustPropMgr.Add("ID_OFERTAS", CStr(30), dr)
                        Catch ex As Exception
                        End Try
                        conn1.Close()
                        conn1 = Nothing
                    End If
                    connotro.Close()
                End Using

            Catch ex As Exception
                ' The exception is passed on to the outer handler, which reports it to the user.
                conn1.Close()
                Throw
            End Try


            Debug.Print(sSel)
            If conn1 IsNot Nothing Then conn1.Close()

            conn1 = Nothing
        Catch ex As Exception
            If conn1 IsNot Nothing Then conn1.Close()
            conn1 = Nothing
            MsgBox("No se pudo guardar la oferta: " & ex.Message)

        End Try
    End Sub
    Private Sub C_ACABADO_KV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_ACABADO_KV.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Copies the grid into a DataTable using the header texts as column names, then writes it cell
    ''' by cell into a new Excel workbook. Duplicate header texts make the column add fail, and the
    ''' failure is shown in the message box.
    ''' </summary>
    Private Sub btnSaveToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveToExcel.Click

        Try

            Dim dataSet1 As New System.Data.DataSet
            dataSet1.Tables.Add()

            'the following code copies the columns
            Dim columnCount As Integer
            For columnCount = 0 To DataGridView1.ColumnCount - 1
                dataSet1.Tables(0).Columns.Add(DataGridView1.Columns(columnCount).HeaderText)
            Next

            'the following code copies the rows
            Dim rowIndex As Integer
            For rowIndex = 0 To DataGridView1.RowCount - 1
                Dim dr As DataRow
                dr = dataSet1.Tables(0).NewRow()
                Dim cellindex As Integer
                For cellindex = 0 To DataGridView1.Columns.Count - 1
                    dr(cellindex) = DataGridView1.Rows(rowIndex).Cells(cellindex).Value
                Next
                dataSet1.Tables(0).Rows.Add(dr)
            Next

            Dim excelApp As New Microsoft.Office.Interop.Excel.Application()
            Dim libro As Microsoft.Office.Interop.Excel.Workbook
            Dim hoja As Microsoft.Office.Interop.Excel.Worksheet

            libro = excelApp.Workbooks.Add()
            hoja = libro.ActiveSheet()

            Dim Table As System.Data.DataTable = dataSet1.Tables(0)

            ' Excel cells start at 1, and row 1 holds the headers, so data row fila is written to
            ' sheet row fila + 1; the first data row goes to row 2.
            Dim c = 0, fila = 0
            Dim Column As System.Data.DataColumn
            For Each Column In Table.Columns
                c = c + 1
                excelApp.Cells(1, c) = Column.ColumnName
            Next


            Dim Row As System.Data.DataRow
            For Each Row In Table.Rows
                fila = fila + 1
                c = 0
                For Each Column In Table.Columns

                    c = c + 1
                    excelApp.Cells(fila + 1, c) = Row(Column.ColumnName)
                Next
            Next
            hoja.Columns.AutoFit()
            ' The workbook is left open and visible for the user to save; it is not saved here.
            excelApp.Visible = True
        Catch ex As Exception
            MsgBox("No se pudo exportar a Excel: " & ex.Message)
        End Try

    End Sub

    Private Sub C_CLIENTE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_CLIENTE.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The chosen text and the table, id and name columns go to buscar_unico_valor_sql, and the
    ''' result is stored as id_CLIENTE, which AÑADIR_A_BASE_DE_DATOS writes into Cliente. The
    ''' supplier and finish handlers below work the same way.
    ''' </summary>
    Private Sub C_CLIENTE_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C_CLIENTE.SelectedValueChanged
        CLIENTE = C_CLIENTE.Text
        id_CLIENTE = buscar_unico_valor_sql(cs, "clientes", "Id", "Cliente", CLIENTE)
    End Sub

    Private Sub C_PROVEEDOR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_PROVEEDOR.SelectedIndexChanged

    End Sub

    Private Sub C_PROVEEDOR_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C_PROVEEDOR.SelectedValueChanged
        PROVEEDOR = C_PROVEEDOR.Text
        id_PROVEEDOR = buscar_unico_valor_sql(cs, "PROVEEDORES", "Id", "PROVEEDOR", PROVEEDOR)
    End Sub

    Private Sub C_ACABADO_KV_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C_ACABADO_KV.SelectedValueChanged
        acabado = C_ACABADO_KV.Text
        id_acabado = buscar_unico_valor_sql(cs, "A06_ACABADOS", "Id", "Nombre", acabado)
    End Sub

    ''' <summary>
    ''' Any state other than NO checked, including unchecking it, stores "SI" in the value saved to
    ''' the Estandar column.
    ''' </summary>
    Private Sub R_ESTANDARD_NO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R_ESTANDARD_NO.CheckedChanged
        If R_ESTANDARD_NO.Checked = True Then
            ESTANDAR = "NO"
        Else
            ESTANDAR = "SI"
        End If
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub OB_Buscar_en_ofertas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OB_Buscar_en_ofertas.CheckedChanged

    End Sub

    Private Sub B_AÑADIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_AÑADIR.Click

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

    End Sub

    Private Sub B_ISO_SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ISO_SAVE.Click

    End Sub
End Class
