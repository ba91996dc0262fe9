Imports System.Runtime.InteropServices
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished
Imports SolidWorks.Interop.swdocumentmgr
Imports SolidWorksTools
Imports System.IO
Imports System.Text
Imports System.Math
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.Net
Imports System.Data.SqlClient
Imports Zalvara.Propiedades
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class SWTaskpaneHost_ZalvaRa
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' When the pane loads, it resolves the database host to an address for later SQL checks and
    ''' disables the buttons until the licensing activator reports a status. It then restores saved
    ''' options from My.Settings, warns when the web version service reports a newer app or licensor
    ''' build, and shows or hides groups and tabs according to pairs of registry entries read by
    ''' leer_regedit. The activator calls back into returnLicenseStatus, which enables or disables
    ''' the buttons and can reopen the licensing dialog. The update button first checks the SQL
    ''' connection with verificarconexion, then compares versions through the same web service
    ''' before downloading the archive. Each step sits in its own Try block, so a failure in one
    ''' step never stops the rest of the load.
    ''' </summary>
    Private Sub SWTaskpaneHost_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
        
            Dim ssservidor As String = "license-server.example"
            ssservidor = "sql.vendor.example"
            Try
                Dim myIPHostEntry As IPHostEntry
                Dim myIPAddress As String
                ' Keeps the first resolved address in SERVER_NAME, which verificarconexion puts
                ' into its connection string; if resolution fails, the empty Catch leaves
                ' SERVER_NAME as it was.
                myIPHostEntry = Dns.GetHostEntry(ssservidor)
                myIPAddress = myIPHostEntry.AddressList(0).ToString
                Dim direccionipserver_ As String
                direccionipserver_ = myIPAddress
                SERVER_NAME = myIPAddress
            Catch ex As Exception

            End Try
            ' These run after the inner Try, so the credentials used by verificarconexion are set
            ' even when name resolution failed.
            user_id = user
            password = pass
        Catch ex As Exception

        End Try
        
        Try
            ' Buttons start disabled; only returnLicenseStatus(True), called by the activator,
            ' enables them again.
            desactivar_botones()
        Catch
        End Try

        ' The 118 number and its key are checked further down as the pair that unlocks every
        ' optional tab and group at once.
        Dim ssoftware As String = "118"
        Dim sclave As String = "<LICENSE_KEY_118>"

        Dim activator_venta As String = "131"

        Try
            ' Only one activator is kept; if creating it fails here, B_info_licencia_Click builds
            ' it later with the same arguments.
            If activatorGui Is Nothing Then
                activatorGui = New Licenciamiento_Mk2.Activator(appId, Me, graceDays, version_instalada)
            End If

        Catch ex As Exception
        End Try

        Try
            ' Each option sets both the checkbox and its matching global flag, so drawing searches
            ' follow the saved subdirectory choice before the user touches the box.
            With My.Settings
                Me.chkConSubDir.Checked = .conSubDir
                buscar_plano_con_SubDir = .conSubDir


                Me.chkConSubDir_print.Checked = .conSubDir_print
                buscar_plano_con_SubDir_imprimir = .conSubDir_print

                all_docs_open = .alldocs

                Soldafen.ruta_biblioteca_kv = .Ruta_biblio_KV
                Soldafen.ruta_referencias_kv = .Ruta_referencias_KV


            End With


        Catch ex As Exception

        End Try

        Try
            ' Or does not short-circuit, so both services are always queried; a newer version from
            ' either one only shows the message, and loading continues.
            If comprobar_version_servidor_web() = True Or comprobar_version_licenciamiento_web() Then
                respuesta = MsgBox("ZalvaRa debe actualizarse...", MsgBoxStyle.OkOnly, "ZalvaRa")


            End If
        Catch ex As Exception
        End Try

        Try
            id_cliente = leer_regedit_id_cliente(KeyPath, CLAVE)
        Catch ex As Exception
        End Try

        Try
            GroupBox_HRS.Visible = False

            'habilitar hrs tab
            Dim shrs As String = "147"
            Dim clavedehrs As String = "<LICENSE_KEY_147>"
            Dim resultado_hrs As Boolean
            ' A feature appears only when both lookups return True: the category number against
            ' CLAVE and its key against CLAVE_licencia. For example, if the number is found but
            ' the key is missing, GroupBox_HRS stays hidden.
            resultado_hrs = leer_regedit(Variables_Globales.KeyPath, Variables_Globales.CLAVE, shrs)
            Dim resultado_hrs_licencia As Boolean = leer_regedit(Variables_Globales.KeyPath, Variables_Globales.CLAVE_licencia, clavedehrs)

            If resultado_hrs = True And resultado_hrs_licencia = True Then
                GroupBox_HRS.Visible = True
            End If

        Catch ex As Exception

        End Try

        Try
            GroupBox_POWER.Visible = False

            'HABILITAR POWER
            Dim scategory As String = "131"
            Dim scaregoria_key As String = "<LICENSE_KEY_131>"
            Dim resultado_POWER As Boolean = leer_regedit(Variables_Globales.KeyPath, Variables_Globales.CLAVE, scategory)
            Dim resultado_POWER_licencia As Boolean = leer_regedit(Variables_Globales.KeyPath, Variables_Globales.CLAVE_licencia, scaregoria_key)

            If resultado_POWER = True And resultado_POWER_licencia = True Then

                GroupBox_POWER.Visible = True

            End If

        Catch ex As Exception

        End Try

       


        'TAB SOLDAFEN
        TabPage_Soldafen.Parent = Nothing
        Try
            Dim scategory As String = "133"
            Dim scaregoria_key As String = "<LICENSE_KEY_133>"
            Dim resultado_soldafen As Boolean = leer_regedit(Variables_Globales.KeyPath, Variables_Globales.CLAVE, scategory)
            Dim resultado_soldafen_licencia As Boolean = leer_regedit(Variables_Globales.KeyPath, Variables_Globales.CLAVE_licencia, scaregoria_key)
            If resultado_soldafen = True And resultado_soldafen_licencia = True Then
                ' The tab was detached just above, so adding it back places it at the end of
                ' TabControl's current tab order.
                TabControl.TabPages.Add(TabPage_Soldafen)
            End If
        Catch ex As Exception
        End Try

        'HABILITAR IXDAZA
        Try
            Dim scategory As String = "140"
            Dim scaregoria_key As String = "<LICENSE_KEY_140>"
            'leer regedit key
            Dim resultado_ixdaza As Boolean = leer_regedit(Variables_Globales.KeyPath, Variables_Globales.CLAVE, scategory)

            Dim resultado_ixdaza_licencia As Boolean = leer_regedit(Variables_Globales.KeyPath, Variables_Globales.CLAVE_licencia, scaregoria_key)
            If resultado_ixdaza = True And resultado_ixdaza_licencia = True Then

            End If
        Catch ex As Exception
        End Try
        ' The IXDAZA tab is detached whatever its own check gave, so it returns only through the
        ' 118 block below.
        TabPage_IXDAZA.Parent = Nothing


        'TAB PRUEBAS
        Try
            Tab_Pruebas.Parent = Nothing
        Catch ex As Exception
        End Try

        'TAB PROPIEDADES
        Try
            TabPage_PROPERTY.Parent = Nothing
        Catch ex As Exception
        End Try


        'HABILITAR PRUEBAS
        Try

            ' When the 118 pair matches, it adds the test, property, Soldafen and IXDAZA tabs and
            ' shows every group. Each addition has its own Try, so one failure does not stop the
            ' others.
            If Variables_Globales.leer_regedit(KeyPath, CLAVE, ssoftware) = True And leer_regedit(Variables_Globales.KeyPath, Variables_Globales.CLAVE_licencia, sclave) = True Then

                Try
                    TabControl.TabPages.Add(Tab_Pruebas)
                Catch ex As Exception
                End Try
                Try
                    TabControl.TabPages.Add(TabPage_PROPERTY)
                Catch ex As Exception
                End Try
                Try

                    GroupBox_html.Visible = True

                Catch ex As Exception
                End Try

                Try
                    GroupBox_POWER.Visible = True

                Catch ex As Exception
                End Try


                Try
                    TabControl.TabPages.Add(TabPage_Soldafen)

                Catch ex As Exception
                End Try

                Try
                    TabControl.TabPages.Add(TabPage_IXDAZA)


                Catch ex As Exception
                End Try

                Try
                    GroupBox_HRS.Visible = True
                Catch ex As Exception

                End Try

            End If
        Catch ex As Exception
        End Try

    End Sub

    
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Try
            ' Opens the link with the shell's default handler; any failure is ignored.
            System.Diagnostics.Process.Start("http://www.vendor.example/web")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage_home.Click

    End Sub

   
    Private Sub B_info_licencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_info_licencia.Click

        ' Only ObjectDisposedException is caught here, so other errors from creating or showing
        ' the dialog reach the caller.
        Try
            If activatorGui Is Nothing Then
                activatorGui = New Licenciamiento_Mk2.Activator(appId, Me, graceDays, version_instalada)
                activatorGui.SHOWDIALOG()
            Else
                activatorGui.SHOWDIALOG()
            End If

        Catch ex As ObjectDisposedException
        End Try

    End Sub

    ''' <summary>
    ''' Called back by the activator. False clears licencia_activada, disables the buttons and shows
    ''' the dialog again if it is hidden; True sets the flag and enables the buttons. The two Ifs
    ''' test opposite values, so exactly one branch runs.
    ''' </summary>
    Public Sub returnLicenseStatus(ByRef status As Boolean)
        Try
            If status = False Then
                licencia_activada = False
                desactivar_botones()
                Try
                    If (activatorGui.VISIBLE = False) Then
                        activatorGui.SHOWDIALOG()
                    End If

                Catch
                End Try

            End If

            If status = True Then
                licencia_activada = True
                ACTIVAR_BOTONES()
            End If
        Catch
        End Try


    End Sub

    Public Sub returnLicenseNumber(ByRef lic As String)
        Try
            ' The license number only goes to debug output; nothing stores it.
            Debug.Print(lic)
        Catch
        End Try
    End Sub

    Private Sub B_MENU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl.SelectTab(0)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl.SelectTab(0)

    End Sub

    Private Sub B_Utilidades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Utilidades.Click
        ' Index 1 refers to the current tab order, which the load handler changes as it detaches
        ' and re-adds tabs.
        TabControl.SelectTab(1)
    End Sub

    Private Sub B_actualización_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_actualización.Click

        ' When the connection test fails, verificarconexion has already shown its message and
        ' nothing else happens.
        If verificarconexion() = True Then

            Dim contador As Integer = 0
            Try
                Dim outPath As String = My.Application.Info.DirectoryPath + "\" + "UPDATE.exe"
                ' swApp is refreshed from swapp2, set when the add-in connected, because every
                ' message here goes through the host's SendMsgToUser2.
                swApp = swapp2

                Try
                    ' Only a newer app version leads to the download; the licensor version is not
                    ' checked here.
                    If comprobar_version_servidor_web() = True Then

                        MENSAJE_ES = "Existe una nueva actualización, pulsa Si para descargarla?"

                        respuesta = swApp.SendMsgToUser2(MENSAJE_ES, swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbYesNo)

                        If respuesta = vbYes Then
                        End If
                        If (respuesta = vbYes) Then

                            '-----------------ACTUALIZACION------------------------------------
                            If (True) Then
                                Try
                                    Dim ruta_awp As String = "http://www.vendor.example/APLICACIONES/SW/ZALVARA/"

                                    ruta_awp = "http://www.vendor.example/Zalvara/appdownload/"
                                    ruta_awp = "http://tools.vendor.example/appdownload/"

                                    ' Defaults to the add-in folder and stays there if the user
                                    ' cancels the folder dialog.
                                    Dim ruta_destino As String = My.Application.Info.DirectoryPath + "\"

                                    Dim myBrowserDialog_update As New FolderBrowserDialog()


                                    'EXPORTANDO
                                    Dim myBrowserDialog As New FolderBrowserDialog()
                                    ' do NOT allow the user to create New Files via the FolderBrowserDialog.
                                    myBrowserDialog.ShowNewFolderButton = False
                                    With myBrowserDialog_update
                                        ' Set the help text description for the FolderBrowserDialog.
                                        .Description = "Seleccionar el directorio de descarga"
                                        ' To set the root folder of the FolderBrowserDialog. Available parameters present in Environment.SpecialFolder
                                        .RootFolder = myBrowserDialog.RootFolder

                                        If .ShowDialog() = DialogResult.OK Then


                                            ruta_destino = .SelectedPath

                                        End If
                                    End With

                                    Try
                                        ' The old archive is removed first so the download does
                                        ' not collide with it; an error from the delete is
                                        ' ignored.
                                        File.Delete(ruta_destino + "\" + "ZalvaRa" + ".rar")
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        ' On failure the user gets both a message box and a host
                                        ' message, and the sub returns without the final
                                        ' instruction.
                                        My.Computer.Network.DownloadFile(ruta_awp + "ZalvaRa.rar", ruta_destino + "\" + "ZalvaRa" + ".rar", "<DOWNLOAD_USER>", "<DOWNLOAD_PASSWORD>")
                                    Catch ex As Exception
                                        MsgBox("Error descargando la actualización: " + ex.Message, MsgBoxStyle.Information, "Error")

                                        respuesta = swApp.SendMsgToUser2("Error descargando la actualización, pongase en contacto con soporte de Zalvara " + ex.Message, swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                                        Exit Sub
                                    End Try

                                    ' Nothing is installed here; the user is told to close the
                                    ' host and install from the chosen folder.
                                    respuesta = swApp.SendMsgToUser2("Cierre SolidWorks e instale la nueva versión desde: " + ruta_destino, swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)


                                Catch ex As Exception
                                    respuesta = swApp.SendMsgToUser2("Error descargando la actualización, pongase en contacto con soporte de Zalvara " + ex.Message, swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                                End Try

                            End If

                        End If

                    Else
                        'version actualizada
                        respuesta = swApp.SendMsgToUser2("No existen actualizaciones disponibles", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)

                    End If
                Catch ex As Exception

                End Try


            Catch ex As Exception
                respuesta = swApp.SendMsgToUser2("Error actualizando: " + ex.Message, swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
            End Try
        Else

        End If
    End Sub


    ''' <summary>
    ''' Returns True only if a connection to the APLICACIONES catalog opens, using SERVER_NAME and
    ''' the credentials set at load. On failure it shows a message and returns False. Close runs
    ''' again in Finally, and SqlConnection allows repeated Close calls.
    ''' </summary>
    Function verificarconexion() As Boolean
        Dim DB As String = "APLICACIONES"
        Dim conStr As String = "data source =" + SERVER_NAME + "; initial catalog = " + DB + "; user id = " + user_id + "; password =" + password
        Dim scn As New SqlConnection(conStr)

        Try
            scn.Open()
            scn.Close()

        Catch ex As Exception
            MsgBox("Error en la conexion:" & vbCrLf & _
                 "El servidor, puede encontrarse en mantenimiento.", MsgBoxStyle.Information, _
                 "Conexión Fallida")
            scn.Close()
            Return False
        Finally
            scn.Close()
        End Try
        Return True

    End Function


    ''' <summary>
    ''' Posts appid as a form field and reads the whole body as a plain integer version into
    ''' version_servidor_WEB. It returns True only when that number is greater than
    ''' version_instalada: a body of 12 against 11 installed gives True, and 11 gives False.
    ''' </summary>
    Function comprobar_version_servidor_web() As Boolean
        Try
            Dim request As WebRequest = WebRequest.Create("http://licencias.vendor.example/app/version")
            request.Method = "POST"
            Dim postData As String = "appid=" & appId
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(postData)
            request.ContentType = "application/x-www-form-urlencoded"
            request.ContentLength = byteArray.Length
            Dim dataStream As Stream = request.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
            dataStream.Close()
            Dim response As WebResponse = request.GetResponse()
            Console.WriteLine((DirectCast(response, HttpWebResponse)).StatusDescription)
            dataStream = response.GetResponseStream()
            Dim reader As New StreamReader(dataStream)
            Dim responseFromServer As String = reader.ReadToEnd()
            response.Close()

            ' Convert.ToInt32 throws on an empty or non-numeric body, and the Catch then returns
            ' False. A network failure does the same, so an unreachable server reads as "no
            ' update".
            version_servidor_WEB = Convert.ToInt32(responseFromServer)

            If version_servidor_WEB > version_instalada Then


                Return True
            Else


                Return False
            End If

        Catch ex As Exception


            Return False
        End Try

    End Function
    ''' <summary>
    ''' Same exchange as comprobar_version_servidor_web against the licensor endpoint; it stores
    ''' version_licenciamiento_WEB and compares it with licensorVersion, returning False on any
    ''' failure.
    ''' </summary>
    Function comprobar_version_licenciamiento_web() As Boolean
        Try
            Dim request As WebRequest = WebRequest.Create("http://licencias.vendor.example/licensor/version")
            request.Method = "POST"
            Dim postData As String = "appid=" & appId
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(postData)
            request.ContentType = "application/x-www-form-urlencoded"
            request.ContentLength = byteArray.Length
            Dim dataStream As Stream = request.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
            dataStream.Close()
            Dim response As WebResponse = request.GetResponse()
            Console.WriteLine((DirectCast(response, HttpWebResponse)).StatusDescription)
            dataStream = response.GetResponseStream()
            Dim reader As New StreamReader(dataStream)
            Dim responseFromServer As String = reader.ReadToEnd()
            response.Close()

            version_licenciamiento_WEB = Convert.ToInt32(responseFromServer)
            If version_licenciamiento_WEB > licensorVersion Then

                Return True
            Else

                Return False
            End If

        Catch ex As Exception

            Return False
        End Try

    End Function
End Class
