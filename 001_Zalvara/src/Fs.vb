' Shows the file system in a Windows Forms TreeView, with shell icons and folders loaded only when
' needed. iniciar clears the tree and builds two top nodes: the Desktop, loaded at once, and "Mi
' PC" with one node per drive. A folder that is not yet loaded holds one placeholder child tagged
' "cargando...". expandir swaps that placeholder for real subfolder and file nodes. actualizar
' puts a placeholder back so the node can be loaded again. All methods share the TreeView's
' ImageList, which iniciar creates and which holds icons by string keys, so iniciar must run
' before the others.
Option Explicit On
Imports System.Drawing
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Class Fs
    ''' <summary>
    ''' The control given to the constructor; every method reads and changes its Nodes and
    ''' ImageList.
    ''' </summary>
    Dim treeview As TreeView

    ''' <summary>
    ''' Sequential layout and fixed-size inline strings (256 and 80 characters) let Marshal.SizeOf
    ''' return the size that SHGetFileInfo expects for cbFileInfo.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Structure SHFILEINFO
        Public hIcon As IntPtr ' : icon
        Public iIcon As Integer ' : index of icon
        Public dwAttributes As UInteger
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=256)>
        Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)>
        Public szTypeName As String
    End Structure

    ''' <summary>
    ''' Each call here uses SHGFI_ICON Or SHGFI_SMALLICON (&amp;H100 Or &amp;H1 = &amp;H101), so the
    ''' shell puts a small icon handle in hIcon.
    ''' </summary>
    Const SHGFI_ICON = &H100
    Const SHGFI_SMALLICON = &H1
    Const SHGFI_LARGEICON = &H0
    Const SHGFI_USEFILEATTRIBUTES = &H10

    ''' <summary>
    ''' Fills psfi for the given path; the code reads only psfi.hIcon afterwards.
    ''' </summary>
    <DllImport("Shell32.dll", EntryPoint:="SHGetFileInfo")>
    Public Shared Function SHGetFileInfo( _
ByVal pszPath As String, _
ByVal dwFileAttributes As UInteger, _
ByRef psfi As SHFILEINFO, _
ByVal cbFileInfo As Integer, _
ByVal uFlags As UInteger) As IntPtr
    End Function

    ''' <summary>
    ''' Frees an icon handle from SHGetFileInfo; each call comes after that icon has been added to
    ''' the ImageList.
    ''' </summary>
    <DllImport("User32.dll", EntryPoint:="DestroyIcon")>
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Only stores the tree view; nothing is loaded until iniciar runs.
    ''' </summary>
    Public Sub New(ByVal treeview As TreeView)
        Me.treeview = treeview
    End Sub

    ''' <summary>
    ''' A new ImageList replaces the old one, so icon keys added by earlier calls are lost and
    ''' fetched again.
    ''' </summary>
    Sub iniciar()
        treeview.Nodes.Clear()
        treeview.ImageList = New ImageList()
        treeview.ImageList.ColorDepth = ColorDepth.Depth32Bit
        'Añadir el Escritorio en la primera posición del TreeView
        Dim Escritorio As New TreeNode("Escritorio")
        ' A folder node's Tag is the directory path that expandir passes to
        ' Directory.GetDirectories and GetFiles.
        Escritorio.Tag = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim shinfo As New SHFILEINFO()
        Dim flags As UInteger = SHGFI_ICON Or SHGFI_SMALLICON

        Dim hImgSmall As IntPtr = SHGetFileInfo(Escritorio.Tag.ToString(), 0, shinfo, Marshal.SizeOf(shinfo), flags)

        ' Icon.FromHandle wraps the shell handle only long enough to add the image under
        ' "escritorio"; DestroyIcon then frees the handle.
        treeview.ImageList.Images.Add("escritorio", Icon.FromHandle(shinfo.hIcon))
        DestroyIcon(shinfo.hIcon)
        Escritorio.ImageKey = "escritorio"
        Escritorio.SelectedImageKey = "escritorio"
        Escritorio.StateImageKey = "escritorio"

        ' A placeholder child lets the node show an expand sign before its contents are read;
        ' expandir looks for exactly this Tag value.
        Dim nodoEscritorioCargando As New TreeNode("cargando...")
        nodoEscritorioCargando.Tag = "cargando..."
        Escritorio.Nodes.Add(nodoEscritorioCargando)

        'Expandir nodo "Escritorio" para añadir el contenido de la carpeta 
        'Documents and Settings\[Nombre del Usuario]\Desktop
        expandir(Escritorio)
        ' expandir has just loaded the Desktop's contents, so it appears open and filled when
        ' added as the first top-level node.
        Escritorio.Expand()
        treeview.Nodes.Add(Escritorio)

        treeview.SelectedNode = Escritorio

        Dim MiPC As New TreeNode("Mi PC")
        MiPC.Tag = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)

        shinfo = New SHFILEINFO()
        flags = SHGFI_ICON Or SHGFI_SMALLICON
        hImgSmall = SHGetFileInfo(MiPC.Tag.ToString(), 0, shinfo, Marshal.SizeOf(shinfo), flags)

        treeview.ImageList.Images.Add("mipc", Icon.FromHandle(shinfo.hIcon))
        DestroyIcon(shinfo.hIcon)
        MiPC.ImageKey = "mipc"
        MiPC.SelectedImageKey = "mipc"
        MiPC.StateImageKey = "mipc"

        MiPC.Expand()

        'Añadir cada uno de los discos que están en la carpeta "Mi PC"
        For Each drive As DriveInfo In DriveInfo.GetDrives()
            ' Each drive node's Tag is the drive root, for example "C:\"; the same string is also
            ' its image key, so every drive keeps its own icon.
            Dim nodoUnidad As New TreeNode()
            ' drive.Name(0) is the letter, so "C:\" with label "Data" shows "Unidad C: Data". A
            ' drive that is not ready gets only the letter and no placeholder, so it cannot be
            ' expanded.
            If (drive.IsReady) Then
                nodoUnidad.Text = String.Format("Unidad {0}: {1}", drive.Name(0), drive.VolumeLabel)

                Try
                    ' A drive gets a placeholder only if its root has at least one subfolder. If
                    ' listing fails, the exception is swallowed and the node stays without
                    ' children.
                    If (Directory.GetDirectories(drive.Name).Length > 0) Then
                        Dim nodoCargando As New TreeNode("cargando...")
                        nodoCargando.Tag = "cargando..."
                        nodoUnidad.Nodes.Add(nodoCargando)
                    End If
                Catch generatedExceptionName As Exception
                End Try
            Else
                nodoUnidad.Text = String.Format("Unidad {0}:", drive.Name(0))
            End If

            flags = SHGFI_ICON Or SHGFI_SMALLICON
            hImgSmall = SHGetFileInfo(drive.Name, 0, shinfo, Marshal.SizeOf(shinfo), flags)

            treeview.ImageList.Images.Add(drive.Name, Icon.FromHandle(shinfo.hIcon))
            DestroyIcon(shinfo.hIcon)
            nodoUnidad.ImageKey = drive.Name
            nodoUnidad.SelectedImageKey = drive.Name
            nodoUnidad.StateImageKey = drive.Name

            nodoUnidad.Tag = drive.Name
            MiPC.Nodes.Add(nodoUnidad)
        Next

        ' "Mi PC" is added after the Desktop, so it becomes the second top-level node.
        treeview.Nodes.Add(MiPC)
    End Sub

    ''' <summary>
    ''' Does something only while the node's single child is the placeholder, so a node that is
    ''' already loaded is left as it is. Any exception is swallowed.
    ''' </summary>
    Public Sub expandir(ByVal nodo As TreeNode)
        Try
            'buscar el nodo 'cargando'
            If (nodo.Nodes.Count = 1 AndAlso nodo.Nodes(0).Tag.ToString() = "cargando...") Then
                ' The placeholder is removed before listing. If GetDirectories then fails, the
                ' node stays empty, and later calls do nothing until actualizar adds the
                ' placeholder again.
                nodo.Nodes.Clear()
                Dim subdirectoryEntries As String()

                Try
                    'intentando hallar los subdirectorios
                    subdirectoryEntries = Directory.GetDirectories(nodo.Tag.ToString)
                Catch generatedExceptionName As Exception
                    Return
                End Try

                'añadir nodos para los subdirectorios
                For Each s As String In subdirectoryEntries
                    Dim di As New DirectoryInfo(s)
                    Dim nodoficheros As New TreeNode(di.Name)
                    ' A trailing backslash is added, so the Tag looks like "C:\Data\"; it still
                    ' works as a path for the later GetDirectories and GetFiles calls.
                    nodoficheros.Tag = s + "\"

                    Try
                        'buscar/añadir icono carpeta
                        If (Not treeview.ImageList.Images.ContainsKey("carpeta")) Then
                            'buscar icono carpeta
                            Dim shinfo As New SHFILEINFO()
                            Dim flags As UInteger = SHGFI_ICON Or SHGFI_SMALLICON
                            Dim hImgSmall As IntPtr = SHGetFileInfo(s, 0, shinfo, Marshal.SizeOf(shinfo), flags)

                            'Añadir icono carpeta a la lista de imágenes del TreeView
                            treeview.ImageList.Images.Add("carpeta", Icon.FromHandle(shinfo.hIcon))
                            DestroyIcon(shinfo.hIcon)
                        End If
                    Catch generatedExceptionName As Exception
                    End Try

                    ' The key is set even when fetching the icon failed.
                    nodoficheros.ImageKey = "carpeta"
                    nodoficheros.SelectedImageKey = "carpeta"
                    nodoficheros.StateImageKey = "carpeta"

                    Try
                        ' A subfolder gets a placeholder if it holds any subfolder or file. Drive
                        ' roots, by contrast, are checked only for subfolders.
                        If ((Directory.GetDirectories(s).Length) + (Directory.GetFiles(s).Length) > 0) Then
                            Dim nodoCargando As New TreeNode("cargando...")
                            nodoCargando.Tag = "cargando..."
                            nodoficheros.Nodes.Add(nodoCargando)
                        End If
                    Catch generatedExceptionName As Exception
                    End Try

                    nodo.Nodes.Add(nodoficheros)
                Next

                ' Files are listed after all folders, so folders come first. If GetFiles fails,
                ' the folder nodes stay and no file nodes are added.
                Dim Filenames As String()
                Try
                    'intentando hallar los archivos 
                    Filenames = System.IO.Directory.GetFiles(nodo.Tag.ToString)
                Catch generatedExceptionName As Exception
                    Return
                End Try

                'Añadir todos los archivos al nodo
                For Each filename As String In Filenames
                    Dim fi As New FileInfo(filename)
                    Dim nodoArchivo As New TreeNode(fi.Name)
                    ' File nodes carry a FileInfo in Tag, while folder nodes carry a path string.
                    nodoArchivo.Tag = fi

                    Try
                        ' Icons are stored per extension: the first ".txt" file met supplies the
                        ' icon for every later ".txt" file.
                        If (Not treeview.ImageList.Images.ContainsKey(fi.Extension)) Then
                            'buscar iconos de archivos por extensión
                            Dim shinfo As New SHFILEINFO()
                            Dim flags As UInteger = SHGFI_ICON Or SHGFI_SMALLICON
                            Dim hImgSmall As IntPtr = SHGetFileInfo(filename, 0, shinfo, Marshal.SizeOf(shinfo), flags)

                            'Añadir los iconos encontrados a la lista de imágenes del TreeView
                            treeview.ImageList.Images.Add(fi.Extension, Icon.FromHandle(shinfo.hIcon))
                            DestroyIcon(shinfo.hIcon)
                        End If

                        nodoArchivo.ImageKey = fi.Extension
                        nodoArchivo.SelectedImageKey = fi.Extension
                        nodoArchivo.StateImageKey = fi.Extension
                    Catch generatedExceptionName As Exception
                        ' If the icon lookup or Add throws, the node falls back to the key
                        ' "fichero".
                        nodoArchivo.ImageKey = "fichero"
                        nodoArchivo.SelectedImageKey = "fichero"
                        nodoArchivo.StateImageKey = "fichero"
                    End Try

                    'añadir los nodos
                    nodo.Nodes.Add(nodoArchivo)
                Next
            End If
        Catch generatedExceptionName As Exception
        End Try
    End Sub

    'Actualizar un nodo para ver nuevos archivos
    Public Sub actualizar(ByVal nodo As TreeNode)
        ' Keeps the node's open or closed state, resets its children to a single placeholder, and
        ' expands it. It collapses the node again if it was closed before. This method does not
        ' call expandir itself.
        Dim expandido As Boolean = nodo.IsExpanded
        nodo.Collapse()
        nodo.Nodes.Clear()
        Dim nodoCargando As New TreeNode("cargando...")
        nodoCargando.Tag = "cargando..."
        nodo.Nodes.Add(nodoCargando)
        nodo.Expand()
        If (expandido = False) Then nodo.Collapse()
    End Sub
End Class
