' Mirrors a remote FTP server into a Windows Forms TreeView and copies files and folders between
' it and the local disk. The constructor clears old cache folders, makes a new temp folder,
' connects the one FtpClient that every later call shares, and builds a root node holding a
' "cargando..." placeholder. expandir replaces that placeholder when a node is first opened: it
' lists the remote folder, creates matching empty local folders and files under tmp so the shell
' can supply icons, and adds child nodes with their own placeholders. actualizar puts the
' placeholder back so the folder is listed again. The download and upload methods recurse through
' folders, copy in 8 KB blocks and report progress to the optional consola TextBox, while
' dentro_de keeps local paths built from remote names inside their base folder.
Imports Zalvara.Misc
Imports System.Net.FtpClient
Imports System.Windows.Forms
Imports System.Drawing

Class Ftp


    '/////////////// ELEMENTOS QUE PERMITEN ACCEDER AL ICONO DE LA APPLI //////////////
    'declaracion del subprograma que va a recuperar el icono al archivo del fs
    <System.Runtime.InteropServices.DllImport("Shell32.dll")>
    Shared Function SHGetFileInfo(ByVal pszPath As String, ByVal dwFileAttributes As UInteger, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As Integer, ByVal uFlags As UInteger) As IntPtr
    End Function
    ''' <summary>
    ''' Each icon lookup below adds the shell icon to the image list and then passes the same handle
    ''' to DestroyIcon, so shell icon handles are not left open across repeated expansions.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("User32.dll")>
    Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function
    'Structure que va a almacenar elinstanceo con la informacion del archivo
    Public Structure SHFILEINFO
        ''' <summary>
        ''' The field order and the fixed lengths 256 and 80 give the layout that SHGetFileInfo
        ''' writes into, and Marshal.SizeOf of this structure is passed as cbFileInfo; only hIcon is
        ''' read afterwards.
        ''' </summary>
        Public hIcon As IntPtr
        Public iIcon As Int32
        Public dwAttributes As UInt32
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=256)> Public szDisplayName As String
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=80)> Public szTypeName As String
    End Structure
    'constantes
    Const SHGFI_ICON = &H100
    ''' <summary>
    ''' The calls pass SHGFI_ICON Or SHGFI_SMALLICON without SHGFI_USEFILEATTRIBUTES, so the shell
    ''' inspects a real path; that is why expandir first creates a local folder or empty file before
    ''' it asks for an icon.
    ''' </summary>
    Const SHGFI_SMALLICON = &H1
    Const SHGFI_LARGEICON = &H0
    Const SHGFI_USEFILEATTRIBUTES = &H10
    '/////////////// FIN ELEMENTOS QUE PERMITEN ACCEDER AL ICONO DE LA APPLI //////////////

    Private clienteFtp As FtpClient = Nothing
    ''' <summary>
    ''' Root of the local mirror: a remote FullName such as "/a/b.txt" maps to tmp &amp; "\a\b.txt".
    ''' </summary>
    Private tmp As String = ""
    ''' <summary>
    ''' When this is Nothing, progress only goes to System.Console.
    ''' </summary>
    Public consola As TextBox = Nothing
    Private treeview As TreeView = Nothing

    ''' <summary>
    ''' limpiar_cache must run before the new folder is made, because it deletes every subfolder of
    ''' FileboxQr and would remove the folder this instance has just created.
    ''' </summary>
    Sub New(ByVal treeview As TreeView, ByVal host As String, ByVal usuario As String, ByVal password As String)

        Me.treeview = treeview

        'se guarda el directorio temporal
        limpiar_cache()

        'Se crea un directorio temporal para el treenview
        Try
            'crea un directorio para guardar los archivos que se descarguen o en los que se hará drag
            tmp = System.IO.Path.GetTempPath() & "FileboxQr\ftp_" & md5(Date.Now.ToString).Substring(0, 10)
            ' The folder name is "ftp_" plus the first 10 hex characters of the MD5 of the current
            ' time text, so instances started at different clock text get separate folders; errors
            ' are swallowed, so the folder may not exist afterwards.
            System.IO.Directory.CreateDirectory(tmp)
        Catch
        End Try

        clienteFtp = Nothing
        clienteFtp = New FtpClient()
        clienteFtp.Host = host
        clienteFtp.Credentials = New System.Net.NetworkCredential(usuario, password)

        ' Connect is outside any Try, so a failed connection propagates out of New and no tree is
        ' built.
        clienteFtp.Connect()

        iniciar_fs()

    End Sub

    ''' <summary>
    ''' Besides clearing the cache, this sets tmp to the FileboxQr base folder through
    ''' InlineAssignHelper; a call made after construction leaves tmp pointing at that base instead
    ''' of the ftp_ subfolder, and later mirroring goes there.
    ''' </summary>
    Public Sub limpiar_cache()
        Dim swTmp = InlineAssignHelper(tmp, System.IO.Path.GetTempPath() & "FileboxQr")

        Try
            If Not System.IO.Directory.Exists(swTmp) Then
                System.IO.Directory.CreateDirectory(swTmp)
            End If

            Dim list = System.IO.Directory.GetDirectories(swTmp)
            For Each directorio As String In list
                ' Each folder is deleted on its own, so one locked folder does not stop the rest
                ' from going; files placed directly in FileboxQr are not touched.
                Try
                    System.IO.Directory.Delete(directorio, True)
                Catch

                End Try
            Next
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' A new ImageList is created on every call, which drops icons cached earlier, so the "carpeta"
    ''' key is looked up again below.
    ''' </summary>
    Public Sub iniciar_fs()
        Try
            'vacio el treeview y creo un nodo inicial
            treeview.Nodes.Clear()
            'Se crea el objeto
            treeview.ImageList = New System.Windows.Forms.ImageList()
            treeview.ImageList.ColorDepth = ColorDepth.Depth32Bit

            Dim di As New System.IO.DirectoryInfo(tmp)

            ' The root shows "\" as its text, which expandir tests to recognise the root, while
            ' its Tag "/" is the remote path passed to GetListing.
            Dim root As New Windows.Forms.TreeNode("\")
            root.Tag = "/"

            'Busca el icono de la carpeta
            Dim a As SHFILEINFO = New SHFILEINFO()
            If Not treeview.ImageList.Images.ContainsKey("carpeta") Then
                ' The folder icon comes from tmp, a real local folder, and all folder nodes share
                ' it under the single key "carpeta".
                SHGetFileInfo(tmp, 0, a, Runtime.InteropServices.Marshal.SizeOf(a), SHGFI_ICON Or SHGFI_SMALLICON)
                treeview.ImageList.Images.Add("carpeta", Drawing.Icon.FromHandle(a.hIcon))
                DestroyIcon(a.hIcon)
            End If

            root.ImageKey = "carpeta"
            root.SelectedImageKey = "carpeta"
            root.StateImageKey = "carpeta"

            ' The placeholder gives the node an expand arrow; expandir recognises it by its Tag
            ' and replaces it with the real listing.
            Dim nodoInternoCarga As New Windows.Forms.TreeNode("cargando...")
            nodoInternoCarga.Tag = "cargando..."
            root.Nodes.Add(nodoInternoCarga)

            'Se añade el root al treeview
            treeview.Nodes.Add(root)

            treeview.SelectedNode = root
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' The folder is loaded only when the sole child is the placeholder, so opening a node that is
    ''' already loaded lists nothing; actualizar restores the placeholder to force a new listing.
    ''' </summary>
    Public Sub expandir(ByVal nodo As TreeNode)

        If nodo.Nodes.Count = 1 AndAlso nodo.Nodes(0).Tag.ToString = "cargando..." Then
            'Busca el directorio principal de la appli
            nodo.Nodes.Clear()
            Dim cr_appli_bd As Boolean = False

            ' In application mode a first listing only checks whether a folder named "FileboxQr-"
            ' & id_cliente exists at this level, leaving cr_appli_bd True when it is found.
            If Variables_Globales.usar_ftp_appli = True Then
                Try
                    For Each item As FtpListItem In clienteFtp.GetListing(nodo.Tag.ToString, FtpListOption.Modify Or FtpListOption.Size)
                        Select Case item.Type
                            Case FtpFileSystemObjectType.Directory
                                Dim id_direc_int As Integer = 0
                                If item.Name = "FileboxQr-" & Variables_Globales.id_cliente Then

                                    cr_appli_bd = True
                                    Exit For
                                End If
                        End Select
                    Next
                Catch ex As Exception

                End Try


                'Se añade el nodo para crear el directorio del cliente si no lo tiene
                Try
                    ' The client folder is created only when the root is expanded, and through a
                    ' separate connection built from the global host and credentials rather than
                    ' through clienteFtp; the listing below is fetched again after this step.
                    If nodo.Text = "\" Then
                        'SI TODAVIA NO EXISTE EL DIRECTORIO DEL USUARIO SE LE CREA
                        If cr_appli_bd = False Then
                            Dim transfer As New Utilities.FTP.FTPclient(Variables_Globales.host_FPT, Variables_Globales.USER_FPT, Variables_Globales.pass_FPT)
                            transfer.FtpCreateDirectory("/FileboxQr-" & Variables_Globales.id_cliente)
                        End If
                    End If
                Catch ex As Exception

                End Try

            End If


            'Busca los directorios del usuario donde este
            Try
                ' Listing errors end the whole load, leaving the node with no children and no
                ' placeholder until actualizar is called.
                For Each item As FtpListItem In clienteFtp.GetListing(nodo.Tag.ToString, FtpListOption.Modify Or FtpListOption.Size)
                    Select Case item.Type
                        Case FtpFileSystemObjectType.Directory
                            If Variables_Globales.usar_ftp_appli = True Then
                                Try
                                    Dim existe As Integer = InStr("/FileboxQr-" & Variables_Globales.id_cliente, item.FullName)
                                    'SOLO SE MOSTRARA EL DIRECTORIO DEL USUARIO
                                    Dim sub_carpeta As String = Left(item.FullName, Len("FileboxQr-" & Variables_Globales.id_cliente) + 1)
                                    ' Only directories whose FullName starts with "/FileboxQr-" &
                                    ' id_cliente are shown; with id 7 the first 12 characters are
                                    ' compared, so "/FileboxQr-7/docs" is kept, "/Otros" is
                                    ' skipped, and "/FileboxQr-70" also passes because its first
                                    ' 12 characters match.
                                    If sub_carpeta = "/FileboxQr-" & Variables_Globales.id_cliente Then
                                    Else
                                        Exit Select
                                    End If

                                Catch ex As Exception
                                End Try
                            End If

                            Try
                                Dim directorio = tmp & item.FullName.Replace("/"c, "\"c)
                                ' A remote name with ".." segments that would resolve outside tmp
                                ' fails this check, and that entry gets no local folder and no
                                ' node.
                                If Not dentro_de(tmp, directorio) Then
                                    Exit Select
                                End If
                                ' An empty local folder is made so that the mirror has a real
                                ' path, which the icon lookup needs.
                                If Not System.IO.Directory.Exists(directorio) Then
                                    System.IO.Directory.CreateDirectory(directorio)
                                End If
                                Dim di As New System.IO.DirectoryInfo(directorio)
                                Dim node As New Windows.Forms.TreeNode(di.Name)
                                ' The trailing "/" marks folder nodes: borrar deletes a whole
                                ' directory for such a path, and the same Tag is the path that
                                ' expandir lists when this node is opened.
                                node.Tag = item.FullName & "/"

                                Dim a As SHFILEINFO = New SHFILEINFO()
                                If Not treeview.ImageList.Images.ContainsKey("carpeta") Then
                                    SHGetFileInfo(directorio, 0, a, Runtime.InteropServices.Marshal.SizeOf(a), SHGFI_ICON Or SHGFI_SMALLICON)
                                    treeview.ImageList.Images.Add("carpeta", Drawing.Icon.FromHandle(a.hIcon))
                                    DestroyIcon(a.hIcon)
                                End If
                                node.ImageKey = "carpeta"
                                node.SelectedImageKey = "carpeta"
                                node.StateImageKey = "carpeta"

                                'Se añade un nodo interno donde se realizara la carga
                                Dim nodoInternoCarga As New Windows.Forms.TreeNode("cargando...")
                                nodoInternoCarga.Tag = "cargando..."
                                node.Nodes.Add(nodoInternoCarga)

                                nodo.Nodes.Add(node)
                            Catch

                            End Try

                        Case FtpFileSystemObjectType.File
                            Try
                                Dim fname As String = tmp & item.FullName.Replace("/"c, "\"c)    'para descargas el fichero en 'tmp'
                                If Not dentro_de(tmp, fname) Then
                                    Exit Select
                                End If

                                If Variables_Globales.usar_ftp_appli = True Then
                                    Try
                                        Dim direc_guardado As String = item.FullName
                                        Dim string_div() As String
                                        string_div = Split(direc_guardado, "/")
                                        Try
                                            ' In application mode files lying directly at the
                                            ' remote root are hidden: "/a.txt" splits on "/" into
                                            ' "" and "a.txt", two parts, while
                                            ' "/FileboxQr-7/a.txt" gives three parts and is shown.
                                            If string_div.Length = 2 Then
                                                Exit Select
                                            End If
                                        Catch ex As Exception

                                        End Try


                                    Catch ex As Exception

                                    End Try
                                End If
                                ' A zero-byte local file is created only when none exists, so a
                                ' copy downloaded earlier is kept; the file lets the shell choose
                                ' an icon from its extension.
                                If Not System.IO.File.Exists(fname.Replace("/"c, "\"c)) Then
                                    System.IO.File.Create(fname)    'si no existe el archivo local que coincide con el fichero que hemos visto, lo creamos
                                End If
                                Dim archivo As New System.IO.FileInfo(fname)    'cargamos la info del archivo
                                Dim node As New Windows.Forms.TreeNode(archivo.Name) 'creamos un nodo con el info del archivo

                                node.Tag = item.FullName.ToString()

                                Dim a As SHFILEINFO = New SHFILEINFO()
                                ' Icons are cached per extension, so the first file of each
                                ' extension supplies the image that every later file with that
                                ' extension shows.
                                If Not treeview.ImageList.Images.ContainsKey(archivo.Extension()) Then
                                    SHGetFileInfo(fname, 0, a, Runtime.InteropServices.Marshal.SizeOf(a), SHGFI_ICON Or SHGFI_SMALLICON)
                                    treeview.ImageList.Images.Add(archivo.Extension, Drawing.Icon.FromHandle(a.hIcon))
                                    DestroyIcon(a.hIcon)
                                End If
                                node.ImageKey = archivo.Extension
                                node.SelectedImageKey = archivo.Extension
                                node.StateImageKey = archivo.Extension
                                nodo.Nodes.Add(node)    'añadimos el nodo al padre
                            Catch

                            End Try
                        Case Else

                    End Select
                Next
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Sums the Size of the entries listed directly under ruta without going into subfolders, so
    ''' files of 100 and 250 bytes give 350; listing errors propagate to the caller.
    ''' </summary>
    Public Function obtener_tamaño_ftp(ByVal ruta As String) As Double
        Dim tamaño_ftp As Double = 0
        For Each item As FtpListItem In clienteFtp.GetListing(ruta, FtpListOption.Modify Or FtpListOption.Size)
            tamaño_ftp += item.Size
        Next
        Return tamaño_ftp
    End Function


    Function existeObjeto(ByVal dir As String, ByVal host As String, ByVal usuario As String, ByVal password As String) As Boolean
        'Evaluamos si el directorio existe : True /False
        Dim peticion As System.Net.FtpWebRequest = CType(System.Net.WebRequest.Create(New Uri(New Uri(host), dir)), System.Net.FtpWebRequest)
        peticion.Credentials = New System.Net.NetworkCredential(usuario, password)
        peticion.Method = "MDTM"
        peticion.UsePassive = False

        clienteFtp.Credentials = New System.Net.NetworkCredential(usuario, password)

        clienteFtp.Connect()
        Try
            Dim response As System.Net.FtpWebResponse = CType(peticion.GetResponse(), System.Net.FtpWebResponse)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The answer is also left in the shared Variables_Globales.bret, and any error counts as
    ''' False.
    ''' </summary>
    Function existe_directorio(ByVal dir As String) As Boolean


        Variables_Globales.bret = False
        Try
            Variables_Globales.bret = clienteFtp.DirectoryExists(dir)
        Catch ex As Exception
            Variables_Globales.bret = False
        End Try

        Return Variables_Globales.bret

    End Function

    ''' <summary>
    ''' Existence is judged by size: a zero or negative size gives False, and a size too large for
    ''' Integer makes the cast throw, which is caught and also gives False.
    ''' </summary>
    Function existe_file(ByVal file_path As String) As Boolean

        Dim fileSize As Integer = 0
        Variables_Globales.bret = False
        Try
            fileSize = CType(clienteFtp.GetFileSize(file_path), Integer)
            If fileSize > 0 Then
                Variables_Globales.bret = True
            End If
        Catch ex As Exception
            Variables_Globales.bret = False
        End Try

        Return Variables_Globales.bret

    End Function


    ''' <summary>
    ''' Putting the placeholder back makes the next expandir call list the folder again; expanding
    ''' and then collapsing when the node was closed before keeps its previous open or closed state.
    ''' </summary>
    Public Sub actualizar(ByVal nodo As TreeNode)
        Dim expanded = nodo.IsExpanded
        nodo.Collapse()
        nodo.Nodes.Clear()
        Dim nodoInternoCarga As New Windows.Forms.TreeNode("cargando...")
        nodoInternoCarga.Tag = "cargando..."
        nodo.Nodes.Add(nodoInternoCarga)
        nodo.Expand()

        If Not expanded Then
            nodo.Collapse()
        End If
    End Sub

    ''' <summary>
    ''' destino must end with a separator: origen "/a/b/" with destino "C:\d\" creates "C:\d\b" and
    ''' recurses with "C:\d\b\", while origen "/" trims to "" so its contents go straight into
    ''' destino.
    ''' </summary>
    Public Function download_carpeta(ByVal origen As String, ByVal destino As String) As Boolean
        download_carpeta = True
        Try
            Dim carpeta As String = origen.Trim("/"c)
            If carpeta <> "" Then
                carpeta = carpeta.Substring(carpeta.LastIndexOf("/"c) + 1)
                If Not dentro_de(destino, destino & carpeta) Then
                    Return False
                End If
                System.IO.Directory.CreateDirectory((destino & carpeta))
            End If
            For Each item As FtpListItem In clienteFtp.GetListing(origen, FtpListOption.Modify Or FtpListOption.Size)
                Select Case item.Type
                    Case FtpFileSystemObjectType.Directory
                        Try
                            ' A failing child sets the result to False but the loop goes on, so as
                            ' much as possible is copied and a single False reports that something
                            ' failed.
                            If download_carpeta(item.FullName & "/", destino & carpeta & "\") = False Then
                                download_carpeta = False
                            End If
                        Catch
                            download_carpeta = False
                        End Try

                    Case FtpFileSystemObjectType.File
                        Try
                            If download_fichero(item.FullName, destino & carpeta & "/") = False Then
                                download_carpeta = False
                            End If
                        Catch
                            download_carpeta = False
                        End Try
                End Select
            Next
        Catch
            download_carpeta = False
        End Try

        Return download_carpeta
    End Function

    ''' <summary>
    ''' The local name is the text after the last "/" of origen, and FileMode.Create overwrites any
    ''' existing file of that name; errors are shown in a MessageBox and return False.
    ''' </summary>
    Public Function download_fichero(ByVal origen As String, ByVal destino As String) As Boolean
        download_fichero = True
        Try
            ' Open an FTP Stream
            Using fs As System.IO.Stream = clienteFtp.OpenRead(origen)
                Try
                    Dim fname As String = origen.Substring(origen.LastIndexOf("/"c) + 1)
                    If Not dentro_de(destino, destino & fname) Then
                        download_fichero = False
                        Return download_fichero
                    End If
                    Dim ofs As System.IO.FileStream = New System.IO.FileStream((destino & fname), System.IO.FileMode.Create)
                    Dim readCount As Integer = 0
                    Dim buffer As Byte() = New Byte(8191) {}
                    Dim percent As Double
                    While InlineAssignHelper(readCount, fs.Read(buffer, 0, buffer.Length)) > 0
                        ' Progress is the position in the FTP stream divided by its length, so
                        ' 4096 bytes read out of 8192 prints as 50.00 %.
                        percent = CType(fs.Position / fs.Length, Double)
                        System.Console.WriteLine("Descargando: {0} {1:p}", fname, percent)
                        escribir_consola(String.Format("Descargando: {0} {1:p}", fname, percent))
                        ofs.Write(buffer, 0, readCount)
                    End While
                    ofs.Flush()
                    ofs.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    download_fichero = False
                Finally
                    fs.Close()
                End Try
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            download_fichero = False
        End Try
        Return download_fichero
    End Function

    ''' <summary>
    ''' With origen "C:\x\y\" and destino "/r/" the remote folder "/r/y" is created, each subfolder
    ''' z goes to upload_carpeta("C:\x\y\z\", "/r/y/"), and then the files of y are sent to "/r/y/".
    ''' </summary>
    Public Function upload_carpeta(ByVal origen As String, ByVal destino As String) As Boolean
        upload_carpeta = True
        Try
            Dim dirInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(origen)
            clienteFtp.CreateDirectory((destino & dirInfo.Name), True)
            Try
                Dim directorios() As String = System.IO.Directory.GetDirectories(origen)
                For Each directorio As String In directorios
                    Dim di As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(directorio)
                    ' Subfolders are sent before the files, and each block has its own Try, so a
                    ' failure in one still lets the other run and only sets the result to False.
                    If upload_carpeta((directorio & "\"), (destino & dirInfo.Name & "/")) = False Then
                        upload_carpeta = False
                    End If
                Next
            Catch

                upload_carpeta = False
            End Try

            Try
                Dim ficheros() As String = System.IO.Directory.GetFiles(origen)
                For Each fichero As String In ficheros
                    If upload_fichero(fichero, (destino & dirInfo.Name & "/")) = False Then
                        upload_carpeta = False
                    End If
                Next
            Catch

                upload_carpeta = False
            End Try

        Catch
            upload_carpeta = False
        End Try

        Return upload_carpeta
    End Function

    ''' <summary>
    ''' The remote name is the text after the last "\" of origen, appended to destino, which
    ''' therefore must end with "/"; progress is measured on the local file.
    ''' </summary>
    Public Function upload_fichero(ByVal origen As String, ByVal destino As String) As Boolean
        upload_fichero = True
        Try
            Dim fname As String = origen.Substring(origen.LastIndexOf("\"c) + 1)

            Using fs As System.IO.Stream = clienteFtp.OpenWrite((destino & fname))
                Try
                    Dim readCount As Integer = 0
                    Dim buffer() As Byte = New Byte(8191) {}
                    Dim ofs As System.IO.FileStream = System.IO.File.OpenRead(origen)
                    Dim percent As Double
                    While InlineAssignHelper(readCount, ofs.Read(buffer, 0, buffer.Length)) > 0
                        percent = CType(ofs.Position / ofs.Length, Double)
                        System.Console.WriteLine("Subiendo: {0} {1:p}", fname, percent)
                        escribir_consola(String.Format("Subiendo: {0} {1:p}", fname, percent))
                        fs.Write(buffer, 0, readCount)
                    End While
                    fs.Flush()
                    ofs.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    upload_fichero = False
                Finally
                    fs.Close()
                End Try
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            upload_fichero = False
        End Try

        Return upload_fichero
    End Function

    ''' <summary>
    ''' Works like upload_fichero, except that a non-empty file_ftp_name replaces the remote file
    ''' name.
    ''' </summary>
    Public Function upload_fichero_model(ByVal origen As String, ByVal destino As String, ByVal file_ftp_name As String) As Boolean
        upload_fichero_model = True
        Try
            Dim fname As String = origen.Substring(origen.LastIndexOf("\"c) + 1)
            If file_ftp_name <> "" Then fname = file_ftp_name
            Using fs As System.IO.Stream = clienteFtp.OpenWrite((destino & fname))
                Try
                    Dim readCount As Integer = 0
                    Dim buffer() As Byte = New Byte(8191) {}
                    Dim ofs As System.IO.FileStream = System.IO.File.OpenRead(origen)
                    Dim percent As Double
                    While InlineAssignHelper(readCount, ofs.Read(buffer, 0, buffer.Length)) > 0
                        percent = CType(ofs.Position / ofs.Length, Double)
                        System.Console.WriteLine("Subiendo: {0} {1:p}", fname, percent)
                        escribir_consola(String.Format("Subiendo: {0} {1:p}", fname, percent))
                        fs.Write(buffer, 0, readCount)
                    End While
                    fs.Flush()
                    ofs.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    upload_fichero_model = False
                Finally
                    fs.Close()

                End Try
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            upload_fichero_model = False
        End Try

        Return upload_fichero_model
    End Function

    ''' <summary>
    ''' Deletes the remote file, or the folder and all it holds when ruta ends in "/".
    ''' </summary>
    Public Sub borrar(ByVal ruta As String)
        If ruta.EndsWith("/") Then clienteFtp.DeleteDirectory(ruta, True) Else clienteFtp.DeleteFile(ruta)
    End Sub

    ''' <summary>
    ''' The result is always True; a failure shows up as an exception from CreateDirectory instead.
    ''' </summary>
    Public Function create_folder(ByVal destino As String) As Boolean
        create_folder = True
        clienteFtp.CreateDirectory((destino))
        Return create_folder
    End Function

    ''' <summary>
    ''' Each message replaces the whole text, and Refresh repaints at once so the progress can
    ''' appear while a copy loop runs without returning to the message loop between blocks.
    ''' </summary>
    Private Sub escribir_consola(ByVal texto As String)
        If consola IsNot Nothing Then
            consola.Text() = texto
            consola.SelectionStart() = consola.TextLength
            consola.ScrollToCaret()
            consola.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Both paths go through GetFullPath, so ".." segments are resolved before comparing; with base
    ''' "C:\t", the path "C:\t\..\x" becomes "C:\x" and gives False, and an empty base means the
    ''' current directory.
    ''' </summary>
    Private Shared Function dentro_de(ByVal base As String, ByVal ruta As String) As Boolean
        If String.IsNullOrEmpty(base) Then
            base = "."
        End If
        Dim raiz As String = System.IO.Path.GetFullPath(base)
        ' The trailing separator stops a sibling with a longer name from matching: base
        ' "C:\t\ftp_1" must not accept "C:\t\ftp_10\f".
        If Not raiz.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then
            raiz &= System.IO.Path.DirectorySeparatorChar
        End If
        Dim completa As String = System.IO.Path.GetFullPath(ruta)
        Return completa.StartsWith(raiz, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Lets a While condition store the count it reads and test it in one expression; limpiar_cache
    ''' uses it to set tmp and keep the same value.
    ''' </summary>
    Private Shared Function InlineAssignHelper(Of T)(ByRef target As T, ByVal value As T) As T
        target = value
        Return value
    End Function

    ''' <summary>
    ''' The text is encoded as ASCII before hashing, so non-ASCII characters become "?", and each of
    ''' the 16 hash bytes becomes two lowercase hex digits, giving 32 characters.
    ''' </summary>
    Public Shared Function md5(ByVal value As String) As String
        Dim m As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim a() As Byte = System.Text.Encoding.ASCII.GetBytes(value)
        a = m.ComputeHash(a)

        Dim salida As String = String.Empty

        For i As Integer = 0 To a.Length - 1
            salida &= a(i).ToString("x2").ToLower()
        Next

        Return salida
    End Function

End Class
