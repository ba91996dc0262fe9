' These are the Click and CheckedChanged handlers behind the task-pane buttons. Most handlers pass
' the work to a routine or form defined elsewhere and wrap it in Try/Catch, so a failure becomes a
' SolidWorks message through swapp2.SendMsgToUser2 rather than leaving the event. State is shared
' through module-level globals: swApp, swmodel and swmodel_inicial are refreshed from
' swapp2.ActiveDoc before the routines or forms that need them, and all_docs_open and the
' buscar_plano_con_SubDir flags mirror check boxes saved in My.Settings.
' comprobar_version_servidor compares the installed version with a database row, and the two
' toggle methods switch one fixed set of controls together.
Imports SolidWorksTools
Imports SolidWorksTools.File
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished
Imports System
Imports System.Windows.Forms
Imports System.Diagnostics
Imports System.Data.SqlClient


Partial Public Class SWTaskpaneHost_ZalvaRa
    Inherits System.Windows.Forms.UserControl

    ' The login of database APLICACIONES: comprobar_version_servidor's, and the update check's (the pane's Load hands
    ' it to the globals user_id and password that verificarconexion reads).
    Dim user As String = "sa"
    Dim pass As String = "<password>"

    ''' <summary>
    ''' Returns True only when the Version stored in APLICACIONES for appId is strictly greater than
    ''' version_instalada. It also leaves that value in the global version_servidor. Any failure
    ''' while connecting, querying or converting gives False, so the pane behaves as if it were up
    ''' to date.
    ''' </summary>
    Public Function comprobar_version_servidor() As Boolean
        Dim base As String = "APLICACIONES"
        Dim host As String = "sql.servidor.example"
        Dim campo_result As String = ""
        Dim tabla As String = ""
        Dim campo_where As String = ""
        Dim centro As String = ""
        Dim fabrica As String = ""
        Dim cadena_conexion As String = ""
        Dim origen As String = ""
        Dim cadena_SQL As String = ""
        Dim id_aplicacion As String = ""
        id_aplicacion = appId

        ' Seeding version_servidor with the installed version means an exception anywhere below
        ' leaves both versions equal, and the comparison then returns False.
        version_servidor = version_instalada
        'Construcción de la cadena de conexión
        tabla = "APLICACIONES"
        campo_where = "ID"
        campo_result = "Version"
        origen = id_aplicacion

        ' Uses SQL Server authentication with the class fields user and pass. Host and catalog are
        ' fixed literals, so changing the server means editing this method.
        cadena_conexion = "data source =" & host & "; initial catalog = " & base & "; user id = " & user & "; password =" & pass
        Try
            'Conectar con la base de datos
            Using conn As New SqlClient.SqlConnection(cadena_conexion)
                'Preparar la conexión con la base de datos
                conn.Open()
                'Construir la cadena de consulta
                cadena_SQL = "Select " & campo_result & "  " & "From " & tabla & " " & "WHERE" & " (" & campo_where & "= @origen)"

                ' Only the ID value is sent as a parameter. Table and column names are literals
                ' joined into the text, which gives "Select Version From APLICACIONES WHERE (ID=
                ' @origen)".
                Dim command As New SqlClient.SqlCommand(cadena_SQL, conn)
                command.Parameters.AddWithValue("@origen", origen)
                ' ExecuteScalar returns the first column of the first row, and CStr then CInt
                ' turns it into an Integer. For example, a stored "12" becomes 12, while a
                ' non-numeric value throws and is handled by the Catch below.
                version_servidor = CInt(CStr(command.ExecuteScalar()))
                conn.Close()
            End Using

        Catch ex As Exception
            version_servidor = version_instalada
        End Try

        Try
            ' The comparison is strict. With installed 3 and server 5 the result is True, but with
            ' 5 and 5, or 5 and 3, it is False.
            If version_instalada < version_servidor Then
                comprobar_version_servidor = True
            Else
                comprobar_version_servidor = False
            End If

        Catch ex As Exception
            comprobar_version_servidor = False
        End Try

    End Function
    ''' <summary>
    ''' Disables the controls that work on SolidWorks documents. ACTIVAR_BOTONES enables exactly the
    ''' same list, so a control added to one list must also be added to the other. Disabling a
    ''' panel, tab page or group box also disables every control inside it.
    ''' </summary>
    Public Sub desactivar_botones()
        B_ISO_SAVE.Enabled = False
        B_ABRIR_UBICACION.Enabled = False
        B_ABRIR_PLANO_CONF_ACTIVA.Enabled = False
        B_export_dxf.Enabled = False
        B_GP.Enabled = False
        B_Imprimir_Planos.Enabled = False
        B_Abrir_doc_plano.Enabled = False
        B_CAMBIO_VISTAS_DIBUJO.Enabled = False
        B_separar_conf.Enabled = False
        B_CALCULAR_VOLUMEN.Enabled = False
        B_FIJAR_COMP_ORIGEN.Enabled = False
        B_GP_POWER_0.Enabled = False
        B_Asignar_Peso.Enabled = False
        B_Crear_Chapa.Enabled = False
        Panel_Utilidades.Enabled = False
        Panel_soldafen.Enabled = False
        Panel_ixdaza.Enabled = False
        TabPage_Cod_QR.Enabled = False
        B_EXPORT_TOOL.Enabled = False
        GroupBox_html.Enabled = False

    End Sub

    ''' <summary>
    ''' Mirror of desactivar_botones: it enables the same controls in the same order.
    ''' </summary>
    Public Sub ACTIVAR_BOTONES()
        B_ISO_SAVE.Enabled = True
        B_ABRIR_UBICACION.Enabled = True
        B_ABRIR_PLANO_CONF_ACTIVA.Enabled = True
        B_export_dxf.Enabled = True
        B_GP.Enabled = True
        B_Imprimir_Planos.Enabled = True
        B_Abrir_doc_plano.Enabled = True
        B_CAMBIO_VISTAS_DIBUJO.Enabled = True
        B_separar_conf.Enabled = True
        B_CALCULAR_VOLUMEN.Enabled = True
        B_FIJAR_COMP_ORIGEN.Enabled = True
        B_GP_POWER_0.Enabled = True
        B_Asignar_Peso.Enabled = True
        B_Crear_Chapa.Enabled = True
        Panel_Utilidades.Enabled = True
        Panel_soldafen.Enabled = True
        Panel_ixdaza.Enabled = True
        TabPage_Cod_QR.Enabled = True
        B_EXPORT_TOOL.Enabled = True
        GroupBox_html.Enabled = True
    End Sub

    ''' <summary>
    ''' Every "home" button on the different tabs is wired to this handler and returns to the first
    ''' tab, index 0.
    ''' </summary>
    Private Sub B_MENU_Click_1(sender As Object, e As EventArgs) Handles B_MENU.Click, B_home_utilidades.Click, B_HOME_COD_QR.Click, Button15.Click, Button5.Click, Button11.Click
        TabControl.SelectTab(0)
    End Sub
    ''' <summary>
    ''' Saves the "all documents" check box, then runs the single-document or all-open-documents
    ''' save-and-close routine. Errors from either routine are rethrown to the outer Catch, which
    ''' shows them.
    ''' </summary>
    Private Sub B_ISO_SAVE_Click(sender As Object, e As EventArgs) Handles B_ISO_SAVE.Click
        If Check_todos_los_doc.Checked = True Then
            Dim recuperar_boton01 As Integer = 0
            Try

                My.Settings.alldocs = True
                ' The global is set before Save, and set again in the Catch, so the chosen mode
                ' still applies this session even if the settings cannot be written.
                all_docs_open = True
                My.Settings.Save()

            Catch ex As Exception
                all_docs_open = True

            End Try
        Else
            Try

                My.Settings.alldocs = False
                all_docs_open = False
                My.Settings.Save()

            Catch ex As Exception
                all_docs_open = False

            End Try
        End If

        Try
            ' all_docs_open is a Boolean, so only the False and True branches can run.
            Select Case all_docs_open
                Case False
                    Try
                        P_ISO_SAVE_CLOSE()
                    Catch ex As Exception
                        Throw
                    End Try
                Case True
                    Try
                        P_ISO_SAVE_CLOSE_all_docs()
                    Catch ex As Exception
                        Throw
                    End Try
                Case Else
            End Select

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps My.Settings.alldocs and all_docs_open in step whenever the box changes. Errors are
    ''' ignored, and B_ISO_SAVE_Click reads the box again before acting.
    ''' </summary>
    Private Sub Check_todos_los_doc_CheckedChanged(sender As Object, e As EventArgs) Handles Check_todos_los_doc.CheckedChanged
        Try
            My.Settings.alldocs = Check_todos_los_doc.Checked
            all_docs_open = My.Settings.alldocs
            My.Settings.Save()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub B_ABRIR_UBICACION_Click(sender As Object, e As EventArgs) Handles B_ABRIR_UBICACION.Click

        Try
            Dim config_noSAVE As Integer = 0
            Dim recuperar_boton01 As Integer = 0
            Dim recuperar_boton02 As Integer = 0
            P_ABRIR_CARPETA()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try

    End Sub

    Private Sub B_ABRIR_PLANO_CONF_ACTIVA_Click(sender As Object, e As EventArgs) Handles B_ABRIR_PLANO_CONF_ACTIVA.Click
        Try
            ARBRIR_PLANO_CONF_ACTIVA()

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the subfolder-search flag buscar_plano_con_SubDir: the setting and the
    ''' global are updated together and saved at once.
    ''' </summary>
    Private Sub chkConSubDir_CheckedChanged(sender As Object, e As EventArgs) Handles chkConSubDir.CheckedChanged
        Try
            My.Settings.conSubDir = chkConSubDir.Checked
            buscar_plano_con_SubDir = My.Settings.conSubDir
            My.Settings.Save()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the drawing-list dialog for the active document. Part and drawing documents are
    ''' rejected before the dialog opens.
    ''' </summary>
    Private Sub B_Imprimir_Planos_Click(sender As Object, e As EventArgs) Handles B_Imprimir_Planos.Click
        Try
            swApp = swapp2
            ' swApp and swmodel are refreshed here because the checks below and the routines
            ' behind the dialog read these globals, not swapp2 directly.
            swmodel = swApp.ActiveDoc
        Catch ex As Exception
        End Try
        Try
            If swmodel Is Nothing Then
                respuesta = swapp2.SendMsgToUser2("No existe documento activo.", 4, 2)
                Exit Sub
            End If
            ' ModelDoc2.GetType returns swDocumentTypes_e, where 1 is a part and 3 is a drawing.
            ' Only assemblies, type 2, pass this check.
            If swmodel.GetType = 3 Or swmodel.GetType = 1 Then
                respuesta = swapp2.SendMsgToUser2("Esta función solo es aplicable a  ensamblajes.", 1, 2)
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        Try
            ' Records the document that was active when the dialog opened in the shared
            ' swmodel_inicial.
            swmodel_inicial = swmodel
        Catch ex As Exception

        End Try
        Try
            ' Any earlier instance is disposed first, so only one list form exists at a time.
            If Not form_lista_planos Is Nothing Then
                form_lista_planos.Dispose()
                form_lista_planos = Nothing
            End If
        Catch ex As Exception

        End Try
        Try
            form_lista_planos = New F_Lista_Planos()
            form_lista_planos.swapp = swapp2
            ' ShowDialog is modal, so this handler waits until the user closes the list form.
            form_lista_planos.ShowDialog()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Calls traducir_TODO with no Try, so an exception from it is not turned into a SolidWorks
        ' message the way the other handlers do.
        traducir_TODO()
    End Sub

    Private Sub B_qr_panel_Click(sender As Object, e As EventArgs) Handles B_qr_panel.Click
        TabControl.SelectTab(TabPage_Cod_QR)
    End Sub

    Private Sub B_llenar_treeview_Click(sender As Object, e As EventArgs) Handles B_llenar_treeview.Click
        Try
            ' A new, non-modal tree form is made on each click, so several can be open at once.
            Dim form_treeview As New Aw_Treview
            form_treeview.swapp = swapp2
            form_treeview.Show()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub B_EXPORT_TOOL_Click(sender As Object, e As EventArgs) Handles B_EXPORT_TOOL.Click
        Try
            swApp = swapp2
            ' The active document is stored in both swmodel and swmodel_inicial before the export
            ' form is shown.
            swmodel = swApp.ActiveDoc
            swmodel_inicial = swmodel
            Dim form_export As New F_EXPORT_TOOL_V2
            form_export.Show()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub B_CREAR_PLANO_Click(sender As Object, e As EventArgs) Handles B_CREAR_PLANO.Click, Button14.Click, Button20.Click
        Try
            swApp = swapp2
            ' Three buttons share this handler. The active document is passed straight to
            ' crear_planos without first checking for an open document.
            crear_planos(swApp.ActiveDoc)
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub B_sep_parasolido_Click(sender As Object, e As EventArgs) Handles B_sep_parasolido.Click
        Try
            separar_ensamblaje()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub B_GP_Click(sender As Object, e As EventArgs) Handles B_GP.Click
        Try
            GENERADOR_DE_PLANOS()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub chkConSubDir_print_CheckedChanged(sender As Object, e As EventArgs) Handles chkConSubDir_print.CheckedChanged
        ' Sets the print-side subfolder flag and saves it, in the same way as chkConSubDir does
        ' for opening drawings.
        buscar_plano_con_SubDir_imprimir = chkConSubDir_print.Checked
        My.Settings.conSubDir_print = chkConSubDir_print.Checked
        My.Settings.Save()
    End Sub

    Private Sub B_Abrir_doc_plano_Click(sender As Object, e As EventArgs) Handles B_Abrir_doc_plano.Click

        Try
            P_ABRIR_DOC_DE_PLANO()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub B_CAMBIO_VISTAS_DIBUJO_Click(sender As Object, e As EventArgs) Handles B_CAMBIO_VISTAS_DIBUJO.Click
        Try
            P_CAMBIO_VISTAS_DIBUJO()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub TabPage_utilidades_Click(sender As Object, e As EventArgs) Handles TabPage_utilidades.Click

    End Sub

    Private Sub B_buscar_planos_Click(sender As Object, e As EventArgs) Handles B_buscar_planos.Click

        Try
            ARBRIR_PLANO_CONF_ACTIVA2()

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try

    End Sub

    Private Sub B_export_dxf_Click(sender As Object, e As EventArgs) Handles B_export_dxf.Click

    End Sub

    Private Sub B_separar_conf_Click(sender As Object, e As EventArgs) Handles B_separar_conf.Click
        Try
            SEPARAR_CONFIGURACIONES()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub B_CALCULAR_VOLUMEN_Click(sender As Object, e As EventArgs) Handles B_CALCULAR_VOLUMEN.Click
        Try
            CALCULAR_VOLUMEN()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub B_FIJAR_COMP_ORIGEN_Click(sender As Object, e As EventArgs) Handles B_FIJAR_COMP_ORIGEN.Click
        Try
            FIJAR_COMP_ORIGEN()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub B_info01_Click(sender As Object, e As EventArgs) Handles B_info01.Click

        ' Help PDFs are named from a two-digit prefix plus IDIOMA_INSTALACION, but always taken
        ' from the UsersGuide\ES folder. For example, a language value of "EN" opens
        ' ...\UsersGuide\ES\04_EN.pdf. Process.Start hands the path to the program linked to .pdf
        ' files.
        Dim fichero As String = "04_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            ' A missing file, or a machine with no PDF viewer, makes Process.Start throw. The
            ' Catch then names the file that could not be opened.
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info02_Click(sender As Object, e As EventArgs) Handles B_info02.Click

        ' B_info02 opens guide 05.
        Dim fichero As String = "05_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info03_Click(sender As Object, e As EventArgs) Handles B_info03.Click

        ' B_info03 opens guide 06.
        Dim fichero As String = "06_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info04_Click(sender As Object, e As EventArgs) Handles B_info04.Click

        ' B_info04 opens guide 07.
        Dim fichero As String = "07_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info05_Click(sender As Object, e As EventArgs) Handles B_info05.Click

        ' B_info05 opens guide 08.
        Dim fichero As String = "08_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info_crear_plano_Click(sender As Object, e As EventArgs) Handles B_info_crear_plano.Click

        ' The "create drawing" help opens guide 09.
        Dim fichero As String = "09_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info07_Click(sender As Object, e As EventArgs) Handles B_info07.Click

        ' B_info07 opens guide 10, while B_info06 below opens 11, so button numbers do not follow
        ' file numbers.
        Dim fichero As String = "10_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info06_Click(sender As Object, e As EventArgs) Handles B_info06.Click

        ' B_info06 opens guide 11.
        Dim fichero As String = "11_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info11_Click(sender As Object, e As EventArgs) Handles B_info11.Click

        ' B_info11 opens guide 12.
        Dim fichero As String = "12_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info08_Click(sender As Object, e As EventArgs) Handles B_info08.Click

        ' B_info08 opens guide 13.
        Dim fichero As String = "13_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info_desplegar_chapa_Click(sender As Object, e As EventArgs) Handles B_info_desplegar_chapa.Click

        ' The sheet-metal flattening help opens guide 14.
        Dim fichero As String = "14_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info_asignar_peso_Click(sender As Object, e As EventArgs) Handles B_info_asignar_peso.Click

        ' The weight-assignment help opens guide 15.
        Dim fichero As String = "15_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info09_Click(sender As Object, e As EventArgs) Handles B_info09.Click

        ' B_info09 opens guide 16.
        Dim fichero As String = "16_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info10_Click(sender As Object, e As EventArgs) Handles B_info10.Click

        ' B_info10 opens guide 17.
        Dim fichero As String = "17_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info_FileBoxQr_Click(sender As Object, e As EventArgs) Handles B_info_FileBoxQr.Click

        ' The QR filebox help opens guide 18.
        Dim fichero As String = "18_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info_Insertar_Qr_Click(sender As Object, e As EventArgs) Handles B_info_Insertar_Qr.Click

        ' The QR insertion help opens guide 19.
        Dim fichero As String = "19_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_info_export_tool_Click(sender As Object, e As EventArgs) Handles B_info_export_tool.Click

        ' The export tool help opens guide 20.
        Dim fichero As String = "20_" & IDIOMA_INSTALACION & ".pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub
    Private Sub B_help_Click(sender As Object, e As EventArgs) Handles B_help.Click

        ' The full user guide has no language suffix, so the same file opens for every
        ' IDIOMA_INSTALACION.
        Dim fichero As String = "UsersGuideZalvaRa.pdf"
        Dim fulfilename As String = My.Application.Info.DirectoryPath & "\UsersGuide\ES\" & fichero
        Try
            Process.Start(fulfilename)

        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("No se puede abrir el archivo de ayuda " & fichero, 1, 2)
        End Try

    End Sub

    Private Sub B_Asignar_Peso_Click(sender As Object, e As EventArgs) Handles B_Asignar_Peso.Click
        Try
            swApp = swapp2
            swmodel_inicial = swApp.ActiveDoc
            ' OrElse stops GetType from being called on Nothing. Drawings (type 3) are rejected,
            ' so only parts and assemblies get past this point.
            If swmodel_inicial Is Nothing OrElse swmodel_inicial.GetType = 3 Then
                respuesta = swapp2.SendMsgToUser2("Esta función solo es aplicable a piezas y ensamblajes.", 1, 2)
                Exit Sub
            End If
            ' The volume is read from the document's mass properties into the global Volume before
            ' the form opens, so F_Asignar_masa starts with the value already available.
            swMass = swmodel_inicial.Extension.CreateMassProperty
            Volume = swMass.Volume
            ' form_asignar_masa is replaced on each click. The previous instance is not closed
            ' here.
            form_asignar_masa = New F_Asignar_masa
            form_asignar_masa.Show()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub B_config_property_tool_Click(sender As Object, e As EventArgs) Handles B_config_property_tool.Click
        ' No Try here, so an exception while building or showing the form leaves this handler
        ' unhandled.
        Dim form_propiedades As New F_Custom_property
        form_propiedades.Show()
    End Sub

    Private Sub B_HTML_Click(sender As Object, e As EventArgs) Handles B_HTML.Click, Button21.Click
        Try
            ' Two buttons share this handler and each click opens a new HTML form.
            Dim formulario_html As New F_HTML
            formulario_html.Show()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub B_CONF_HTML_Click(sender As Object, e As EventArgs) Handles B_CONF_HTML.Click
        ' No Try here either, unlike the other form launchers in this file.
        Dim form_html_export As New F_HTML_EXPORT
        form_html_export.Show()
    End Sub

    Private Sub B_FILEBOXQR_Click(sender As Object, e As EventArgs) Handles B_FILEBOXQR.Click
        Try
            Dim form_filebox_qr As New F_Filebox_QR
            form_filebox_qr.Show()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub B_CONFIGURADOR_SOLDAFEN_Click(sender As Object, e As EventArgs) Handles B_CONFIGURADOR_SOLDAFEN.Click
        Try
            ' The form is reused while it is still alive. Closing a form shown with Show disposes
            ' it, so IsDisposed makes the next click create a new one instead of failing on the
            ' disposed instance.
            If form_Configurador_Soldafen Is Nothing OrElse form_Configurador_Soldafen.IsDisposed Then form_Configurador_Soldafen = New F_Configurador_soldafen
            form_Configurador_Soldafen.Show()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub B_CONFIGURADOR_IXDAZA_Click(sender As Object, e As EventArgs) Handles B_CONFIGURADOR_IXDAZA.Click
        Try
            ' Unlike the configurator above, this one is created new on every click, so repeated
            ' clicks open more windows.
            Dim form_configurador_ixdaza As New F_Configurador_Ixdaza
            form_configurador_ixdaza.Show()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

    Private Sub B_new_dxf_Click(sender As Object, e As EventArgs) Handles B_new_dxf.Click
        Try
            ' A new, non-modal DXF form is created on every click.
            Dim form_dxf As New F_DXF_NEW
            form_dxf.Show()
        Catch ex As Exception
            respuesta = swapp2.SendMsgToUser2("Error en la función: " & ex.Message, 1, 2)
        End Try
    End Sub

End Class
