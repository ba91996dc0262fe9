Imports System.IO
Imports Xunit
Imports Zalvara
Imports System.Reflection
Imports TelneVel

Namespace Ftp
    ' FileBox QR against the FTP server test.sh starts: pure-ftpd on 127.0.0.1, user zalvara, files in Root.
    ' The form is created as the pane's B_FILEBOXQR creates it; the host stand-in answers its messages.
    Public Class FileboxQrTests
        Implements IDisposable

        Const Root As String = "/tmp/zalvara-ftp/root"
        ''' <summary>
        ''' Eight hex characters of a fresh GUID, so repeated or parallel runs never share a folder.
        ''' The same value names the remote folder and is part of the local folder name. In the
        ''' hosted tests it is also the customer id.
        ''' </summary>
        Private ReadOnly dir As String = "t" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ''' <summary>
        ''' This is the local folder that LocalFolder walks to. Its name carries dir, so it cannot
        ''' collide with another run's folder.
        ''' </summary>
        Private ReadOnly local As String = Path.Combine(Path.GetTempPath(), "ftptest-" & dir)
        ''' <summary>
        ''' Set once per test, either by OpenAndConnect or from the open forms after the pane opens
        ''' it. C looks every control up inside it.
        ''' </summary>
        Private f As F_Filebox_QR

        ''' <summary>
        ''' Seeds one remote file and one local file before each test, so both trees have a known
        ''' entry to list, upload or download.
        ''' </summary>
        Public Sub New()
            Directory.CreateDirectory(Path.Combine(Root, dir))
            File.WriteAllText(Path.Combine(Root, dir, "remoto.txt"), "remote text")
            Process.Start("chmod", "-R a+rwX " & Path.Combine(Root, dir)).WaitForExit() ' the server writes as its own user
            Directory.CreateDirectory(local)
            File.WriteAllText(Path.Combine(local, "local.txt"), "local text")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Closes every open form first, iterating over a copied list because closing changes
            ' OpenForms. It then resets the customer id that the hosted tests set and removes both
            ' folders, plus the hosted folder when one was made.
            For Each o In Application.OpenForms.Cast(Of Form).ToList() : o.Close() : Next
            Variables_Globales.id_cliente = ""
            Directory.Delete(Path.Combine(Root, dir), True)
            Directory.Delete(local, True)
            If Directory.Exists(Path.Combine(Root, "FileboxQr-" & dir)) Then Directory.Delete(Path.Combine(Root, "FileboxQr-" & dir), True)
        End Sub

        ' Runs a user action, answering each message the host shows (a message box under Mono) with answer.
        Private Function Answering(answer As DialogResult, action As Action) As List(Of String)
            Dim texts As New List(Of String)
            ' The shown box exposes no public text, so its private text field is read by
            ' reflection. If that internal name changes, GetField returns Nothing and the tick
            ' handler fails on GetValue.
            Dim field = GetType(Form).Assembly.GetType("System.Windows.Forms.MessageBox+MessageBoxForm").GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' A WinForms timer ticks on the UI thread while action runs its modal message loop, so
            ' the handler can see each shown box and close it by setting DialogResult. Without it,
            ' a message would block the test.
            Using t As New Timer With {.Interval = 50}
                AddHandler t.Tick, Sub()
                                       ' The matching forms are copied to a list first, because
                                       ' setting DialogResult closes the box and alters OpenForms.
                                       ' Only visible boxes count, so an answered box is not
                                       ' recorded twice.
                                       For Each m In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm" AndAlso x.Visible).ToList()
                                           texts.Add(CStr(field.GetValue(m)))
                                           m.DialogResult = answer
                                       Next
                                   End Sub
                t.Start()
                action()
                ' Stopped as soon as action returns, so the list holds the messages that action
                ' produced, in the order they were shown.
                t.Stop()
            End Using
            Return texts
        End Function

        Private Function C(Of T As Control)(name As String) As T
            ' Searches nested containers as well. Index 0 throws when no control has that name,
            ' which fails the test at the lookup.
            Return CType(f.Controls.Find(name, True)(0), T)
        End Function

        ' Opens the form and connects with the user's FTP settings (host, user, password, domain).
        Private Sub OpenAndConnect(Optional hosted As Boolean = False, Optional app As SolidWorks.Interop.sldworks.SldWorks = Nothing)
            ' Only the first call creates the application object and the form. A later call, or
            ' one after the pane opened the form into f, just refills the settings and clicks
            ' connect again.
            If f Is Nothing Then
                ' swapp2 is set before the form is built, so the form sees the given application
                ' with its open document, or a fresh one with none.
                swapp2 = If(app, New SolidWorks.Interop.sldworks.SldWorks())
                f = New F_Filebox_QR
                f.Show()
            End If
            C(Of TextBox)("T_host_ftp").Text = "127.0.0.1"
            C(Of TextBox)("T_user_ftp").Text = "zalvara"
            C(Of TextBox)("T_pass_ftp").Text = "zalvara"
            C(Of TextBox)("T_Domain_ftp").Text = "http://files.example"
            ' This only ever switches hosted mode on, never off, so a form reused from an earlier
            ' call keeps whatever it had.
            If hosted Then C(Of CheckBox)("Check_FTP_Appli").Checked = True
            C(Of Button)("B_Conect_ftp").PerformClick()
        End Sub

        ' Walks a tree from a top node, expanding each level as a user would, and selects the last node.
        Private Function Walk(tree As String, ParamArray texts() As String) As TreeNode
            Dim tv = C(Of TreeView)(tree)
            ' Each text must equal a node's Text at its level, e.g. "\" then dir then "remoto.txt"
            ' in the remote tree. First throws if a level is missing, and Expand runs before
            ' descending so the node's children are listed.
            Dim nodes As TreeNodeCollection = tv.Nodes
            Dim n As TreeNode = Nothing
            For Each t In texts
                n = nodes.Cast(Of TreeNode).First(Function(x) x.Text = t)
                n.Expand()
                nodes = n.Nodes
            Next
            ' The selection is made inside Answering so any message it raises is closed with OK
            ' instead of blocking. n stays Nothing when no texts are given, and the collected
            ' messages are discarded.
            Answering(DialogResult.OK, Sub() tv.SelectedNode = n) ' selecting rebuilds the URL, which may report an error
            Return n
        End Function

        Private Function LocalFolder(ParamArray more() As String) As TreeNode
            ' The local tree shows "Mi PC", then the root drive entry with its volume label, then
            ' each segment of local with slashes trimmed. So /tmp/ftptest-t1a2b3c4 adds "tmp" and
            ' "ftptest-t1a2b3c4", followed by any extra names such as "local.txt".
            Return Walk("filesystem_local", {"Mi PC", "Unidad /: " & New DriveInfo("/").VolumeLabel}.Concat(local.Trim("/"c).Split("/"c)).Concat(more).ToArray())
        End Function

        <Fact> Public Sub ConnectsAndBrowsesBothTrees()
            ' Opened from the licensed pane's B_FILEBOXQR, the pane as SwAddin creates it on the host stand-in.
            Dim addin As New SwAddin()
            ' Connecting sets OBJETO_ADDIN to the task pane, which the cast on the next line
            ' relies on.
            addin.ConnectToSW(New SolidWorks.Interop.sldworks.SldWorks(), 1)
            Dim pane = CType(OBJETO_ADDIN, SWTaskpaneHost_ZalvaRa)
            ' Reporting a valid licence enables the pane's buttons, so the click below reaches the
            ' form.
            pane.returnLicenseStatus(True)
            Dim boton = pane.Controls.Find("B_FILEBOXQR", True)(0)
            ' OnClick is protected, so it is invoked by reflection to raise Click as a user click
            ' would. Single then requires exactly one open form of that type.
            Answering(DialogResult.OK, Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(boton, {EventArgs.Empty}))
            f = Application.OpenForms.OfType(Of F_Filebox_QR).Single()
            Answering(DialogResult.OK, Sub() OpenAndConnect())
            ' The form is already open and the assertions only read the form, so the add-in can be
            ' disconnected here.
            addin.DisconnectFromSW()
            Assert.Equal("Connect", C(Of Label)("L_Estado").Text)
            Dim remoto = Walk("filesystem_remoto", "\", dir)
            Assert.Contains("remoto.txt", remoto.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Contains("local.txt", LocalFolder().Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        End Sub

        ' With no document open, the pane's B_FILEBOXQR shows only the no-document message.
        <Fact> Public Sub OpensWithNoDocumentShowingOnlyThatMessage()
            Dim addin As New SwAddin()
            addin.ConnectToSW(New SolidWorks.Interop.sldworks.SldWorks(), 1)
            Dim pane = CType(OBJETO_ADDIN, SWTaskpaneHost_ZalvaRa)
            pane.returnLicenseStatus(True)
            Dim boton = pane.Controls.Find("B_FILEBOXQR", True)(0)
            Dim textos = Answering(DialogResult.OK, Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(boton, {EventArgs.Empty}))
            addin.DisconnectFromSW()
            ' The whole list is compared, so any second message would fail the test.
            Assert.Equal({"No Existe ningún documento activo, solo podrá subir archivos desde el explorador"}, textos.ToArray())
        End Sub

        ' A refused folder upload, and a failed one, leave the window usable.
        <Fact> Public Sub RefusedOrFailedUploadLeavesTheWindowUsable()
            Answering(DialogResult.OK, Sub() OpenAndConnect())
            C(Of RadioButton)("r_pc_file").Checked = True
            ' With no file named, the folder itself is the upload source, which is what the folder
            ' refusal needs.
            LocalFolder()
            Walk("filesystem_remoto", "\", dir)
            Assert.Contains("No se pueden subir Carpetas al directorio FTP", Answering(DialogResult.OK, Sub() C(Of Button)("b_upload").PerformClick()))
            Assert.True(C(Of Panel)("contenedor").Enabled)
            Assert.Equal(Cursors.Default, f.Cursor)
            ' Selecting "Mi PC" alone leaves the upload an empty path. Whatever message appears,
            ' the window must come back enabled with the default cursor.
            Walk("filesystem_local", "Mi PC") ' its empty path fails inside upload
            Answering(DialogResult.OK, Sub() C(Of Button)("b_upload").PerformClick())
            Assert.True(C(Of Panel)("contenedor").Enabled)
            Assert.Equal(Cursors.Default, f.Cursor)
        End Sub

        <Fact> Public Sub UploadsDownloadsCreatesAndDeletes()
            Answering(DialogResult.OK, Sub() OpenAndConnect())
            C(Of RadioButton)("r_pc_file").Checked = True
            LocalFolder("local.txt")
            Walk("filesystem_remoto", "\", dir)
            Assert.Contains("Subida finalizada", Answering(DialogResult.OK, Sub() C(Of Button)("b_upload").PerformClick()))
            ' The check on disk proves the server actually received the file, not only that a
            ' message was shown.
            Assert.Equal("local text", File.ReadAllText(Path.Combine(Root, dir, "local.txt")))

            Walk("filesystem_remoto", "\", dir, "remoto.txt")
            ' A remote file dropped into the local folder lands at local/remoto.txt.
            LocalFolder()
            Answering(DialogResult.OK, Sub() C(Of Button)("b_download").PerformClick())
            Assert.Equal("remote text", File.ReadAllText(Path.Combine(local, "remoto.txt")))
            ' Selecting the remote folder instead downloads it as a whole, so the file lands at
            ' local/<dir>/remoto.txt.
            Walk("filesystem_remoto", "\", dir)
            LocalFolder()
            Answering(DialogResult.OK, Sub() C(Of Button)("b_download").PerformClick())
            Assert.Equal("remote text", File.ReadAllText(Path.Combine(local, dir, "remoto.txt")))

            Walk("filesystem_remoto", "\", dir)
            C(Of TextBox)("T_new_ftp_folder").Text = "nueva"
            Answering(DialogResult.OK, Sub() C(Of Button)("B_new_folder_ftp").PerformClick())
            Assert.True(Directory.Exists(Path.Combine(Root, dir, "nueva")))

            Walk("filesystem_remoto", "\", dir, "nueva")
            ' Yes answers the delete confirmation, after which the folder must be gone from disk.
            Answering(DialogResult.Yes, Sub() C(Of Button)("B_delete_file_ftp").PerformClick())
            Assert.False(Directory.Exists(Path.Combine(Root, dir, "nueva")))
        End Sub

        <Fact> Public Sub UploadsTheActiveModelAsPdfUnderTheChosenName()
            Dim pieza = Path.Combine(local, "pieza.SLDPRT")
            ' Minimal content that the application object opens as a part with one configuration,
            ' giving the form an active model to export.
            File.WriteAllText(pieza, "type part" & vbLf & "config Default" & vbLf)
            Dim app As New SolidWorks.Interop.sldworks.SldWorks()
            app.OpenDoc6(pieza, 1, 0, "", 0, 0)
            Answering(DialogResult.OK, Sub() OpenAndConnect(app:=app))
            Walk("filesystem_remoto", "\", dir)
            C(Of ComboBox)("C_tipo_Archivo").SelectedItem = "Pdf"
            C(Of TextBox)("T_nombre_en_ftp").Text = "plano"
            Assert.Contains("Subida finalizada", Answering(DialogResult.OK, Sub() C(Of Button)("B_upload_model").PerformClick()))
            Assert.StartsWith("exported PDF", File.ReadAllText(Path.Combine(Root, dir, "plano.pdf")))
            Assert.Equal("http://files.example/" & dir & "/plano.pdf", C(Of TextBox)("txtTextoQR").Text)
        End Sub

        ' Transfers to a folder removed since it was listed show their error, are not reported as finished and leave the window usable.
        <Fact> Public Sub FailedTransfersAreNotReportedAsFinished()
            Directory.CreateDirectory(Path.Combine(Root, dir, "borrada"))
            Directory.CreateDirectory(Path.Combine(local, "borrada"))
            Dim pieza = Path.Combine(local, "pieza.SLDPRT")
            File.WriteAllText(pieza, "type part" & vbLf & "config Default" & vbLf)
            Dim app As New SolidWorks.Interop.sldworks.SldWorks()
            app.OpenDoc6(pieza, 1, 0, "", 0, 0)
            Answering(DialogResult.OK, Sub() OpenAndConnect(app:=app))
            Walk("filesystem_remoto", "\", dir, "borrada")
            ' The folder is removed after it is selected, so the tree still shows it and the
            ' transfers below fail on the server.
            Directory.Delete(Path.Combine(Root, dir, "borrada"))
            C(Of ComboBox)("C_tipo_Archivo").SelectedItem = "Pdf"
            C(Of TextBox)("T_nombre_en_ftp").Text = "plano"
            For Each accion In {"B_upload_model", "b_upload"}
                ' The first pass runs the model upload with the PC option off, the second the file
                ' upload with it on. Each must show at least one message, and neither may claim
                ' the upload finished.
                C(Of RadioButton)("r_pc_file").Checked = accion = "b_upload"
                LocalFolder("local.txt")
                Dim textos = Answering(DialogResult.OK, Sub() C(Of Button)(accion).PerformClick())
                Assert.NotEmpty(textos)
                Assert.DoesNotContain("Subida finalizada", textos)
            Next
            Walk("filesystem_remoto", "\", dir, "remoto.txt")
            LocalFolder("borrada")
            ' The download target gets the same treatment: the local folder is deleted after it
            ' has been selected.
            Directory.Delete(Path.Combine(local, "borrada"))
            Dim descarga = Answering(DialogResult.OK, Sub() C(Of Button)("b_download").PerformClick())
            Assert.NotEmpty(descarga)
            Assert.DoesNotContain("Descarga finalizada", descarga)
            Assert.True(C(Of Panel)("contenedor").Enabled)
            Assert.Equal(Cursors.Default, f.Cursor)
        End Sub

        <Fact> Public Sub UploadBuildsTheUrlAndItsQrImage()
            Answering(DialogResult.OK, Sub() OpenAndConnect())
            C(Of RadioButton)("r_pc_file").Checked = True
            LocalFolder("local.txt")
            Walk("filesystem_remoto", "\", dir)
            Answering(DialogResult.OK, Sub() C(Of Button)("b_upload").PerformClick())
            Dim url = "http://files.example/" & dir & "/local.txt"
            Assert.Equal(url, C(Of TextBox)("txtTextoQR").Text)
            ' Decodes the image the form shows and requires it to carry the same URL as the text
            ' box.
            Dim qr = New ZXing.BarcodeReader().Decode(CType(C(Of PictureBox)("imgQR").Image, Bitmap))
            Assert.Equal(url, qr.Text)
        End Sub

        ' Hosted mode (FileBoxQR): the customer (id dir) sees only FileboxQr-<id> (made on first use) and nothing lands at the root.
        <Fact> Public Sub HostedModeKeepsTheCustomerInsideItsFolder()
            Variables_Globales.id_cliente = dir
            ' The hosted FTP account comes from these globals, not from the form's text boxes.
            Variables_Globales.host_FPT_APPLI = "127.0.0.1" : Variables_Globales.USER_FPT_APPLI = "zalvara" : Variables_Globales.pass_FPT_APPLI = "zalvara"
            Answering(DialogResult.OK, Sub() OpenAndConnect(hosted:=True))
            Dim raiz = Walk("filesystem_remoto", "\")
            ' The root listing must hold exactly one entry, the customer's folder.
            Assert.Equal({"FileboxQr-" & dir}, raiz.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
            C(Of RadioButton)("r_pc_file").Checked = True
            LocalFolder("local.txt")
            Walk("filesystem_remoto", "\")
            Assert.Contains("No se pueden subir elementos en el directorio raíz de FileBoxQR", Answering(DialogResult.OK, Sub() C(Of Button)("b_upload").PerformClick()))
            Walk("filesystem_remoto", "\", "FileboxQr-" & dir)
            ' Deleting the customer's own folder is refused even with Yes as the answer, and the
            ' folder must still exist afterwards.
            Assert.Contains("No se puede borrar el elemento seleccionado", Answering(DialogResult.Yes, Sub() C(Of Button)("B_delete_file_ftp").PerformClick()))
            Assert.True(Directory.Exists(Path.Combine(Root, "FileboxQr-" & dir)))
        End Sub

        <Fact> Public Sub UploadIsRefusedOverTheHostedQuota()
            Directory.CreateDirectory(Path.Combine(Root, "FileboxQr-" & dir))
            Using big = File.Create(Path.Combine(Root, "FileboxQr-" & dir, "big.bin"))
                ' SetLength gives the file a length of 100000001 bytes without writing data. The
                ' test expects the quota refusal with only id_cliente set, without checking hosted
                ' mode.
                big.SetLength(100000001) ' sparse: the listing reports the size
            End Using
            Variables_Globales.id_cliente = dir
            Answering(DialogResult.OK, Sub() OpenAndConnect())
            C(Of RadioButton)("r_pc_file").Checked = True
            LocalFolder("local.txt")
            Walk("filesystem_remoto", "\", dir)
            Assert.Contains("Ha superado su cuota máxima de almacenamiento en FileBoxQr", Answering(DialogResult.OK, Sub() C(Of Button)("b_upload").PerformClick()))
            ' When the quota message appears, nothing may reach the server.
            Assert.False(File.Exists(Path.Combine(Root, dir, "local.txt")))
        End Sub
    End Class
End Namespace
