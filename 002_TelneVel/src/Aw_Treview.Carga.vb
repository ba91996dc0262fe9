' Prepares the assembly-browsing form when it loads and provides small helpers for its list and
' COM calls. On load it fills the special-values combo, adds icons to the tree, creates folders
' under tmpPath, and reads printer settings. It then defines the ListView columns, connects to
' SolidWorks, and requires an open assembly, which it records as the starting model. Most steps
' sit in their own Try block, so a failure skips only that step and loading continues. The helpers
' wrap objects for COM, find which column a mouse position falls in, and copy the in-place combo's
' text into an edited cell.
Imports System.Drawing.Printing
Imports System.IO
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swdocumentmgr
Imports SolidWorks.Interop.swconst
Imports System.Reflection
Imports System.Runtime.InteropServices

Partial Public Class Aw_Treview
    Inherits System.Windows.Forms.Form

    Public WithEvents Check_rutas_excluidas As Global.System.Windows.Forms.CheckBox
    Public WithEvents Check_insertar_qr As Global.System.Windows.Forms.CheckBox

#Region "declaraciones  variables Solidworks"

#End Region


    Private Sub Treview_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            leer_ruta_propiedades()
        Catch ex As Exception


        End Try

        C_VALORES_ESPECIALES2.Items.Add("FileName")
        C_VALORES_ESPECIALES2.Items.Add("ConfigName/Sheet")

        insertar_qr_en_plano = False


        Try
            swapp.Visible = True
        Catch ex As Exception

        End Try

        Try
            C_IDIOMA.Text = "ESPAÑOL;ES"
        Catch ex As Exception

        End Try


        Dim imageList1 As New ImageList()
        Try
            ' The three icons are added in this order, so image indexes 0, 1 and 2 are drawing,
            ' part and assembly.
            imageList1.Images.Add(Image.FromFile(Path.GetFullPath(My.Application.Info.DirectoryPath + "\Resources\Drawings - small.bmp")))
            imageList1.Images.Add(Image.FromFile(Path.GetFullPath(My.Application.Info.DirectoryPath + "\Resources\part.bmp")))

            imageList1.Images.Add(Image.FromFile(Path.GetFullPath(My.Application.Info.DirectoryPath + "\Resources\assembly.bmp")))

            ' Asigna el imageList al Treeview
            TreeView1.ImageList = imageList1

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            CREAR_DIRECTORIO_TEMPORAL(tmpPath + "\log.txt")
        Catch ex As Exception

        End Try

        Try
            ' The images cache folder is created here so that calls later in this method can use
            ' it.
            carpeta_cache = tmpPath + "\images"

            If Directory.Exists(carpeta_cache) Then

            Else
                Dim di As DirectoryInfo = Directory.CreateDirectory(carpeta_cache)
            End If
        Catch ex As Exception

        End Try

        Try

            CREAR_DIRECTORIO_TEMPORAL(carpeta_cache)
        Catch ex As Exception

        End Try

        Try


            source_impresoras_config = tmpPath + "\Printer config.ini"

            leer_impresoras(source_impresoras_config)
        Catch ex As Exception

        End Try


        ''' aqui se prepara el listview '''''

        ListView1.View = System.Windows.Forms.View.Details
        ListView1.Columns.Add("Nombre", 230, HorizontalAlignment.Left) 'LEFT
        ListView1.Columns.Add("Hoja", 50, HorizontalAlignment.Left) 'LEFT
        ListView1.Columns.Add("Tamaño hoja", 110, HorizontalAlignment.Center) 'center
        ListView1.Columns.Add("Tamaño del papel", 110, HorizontalAlignment.Left) 'LEFT
        ListView1.Columns.Add("Impresora", 150, HorizontalAlignment.Left) 'LEFT
        ListView1.Columns.Add("Copias", 50, HorizontalAlignment.Center) 'center
        ListView1.Columns.Add("Ajustar Papel", 80, HorizontalAlignment.Left) 'LEFT

        ListView1.Columns.Add("Alta calidad", 80, HorizontalAlignment.Left)
        ' The four columns with width 0 hold hidden data per row. Positions matter because
        ' subitems are read by index: "Path" is index 9 and "Id" is index 11.
        ListView1.Columns.Add("Tipo Doc de plano", 0, HorizontalAlignment.Left)
        ListView1.Columns.Add("Path", 0, HorizontalAlignment.Left)
        ListView1.Columns.Add("Fila", 0, HorizontalAlignment.Left) 'LEFT
        ListView1.Columns.Add("Id", 0, HorizontalAlignment.Left) 'LEFT
        ListView1.Columns.Add("Nombre Guardado", 225, HorizontalAlignment.Left) 'LEFT

        Try
            If swapp Is Nothing Then
                ' A connection is attempted only when no SolidWorks object is held yet. If the
                ' call fails, the error is ignored.
                swapp = GetObject("", "SldWorks.Application")

            End If
        Catch ex As Exception

        End Try

        Try
            '''''''gestionar documento activo
            ''''''' definir conector con solidworks y apuntar al modelo en el que se va a trabajar
            swModel = CType(swapp.ActiveDoc, ModelDoc2)

            ' Veriry if there is an open document.
            If swModel Is Nothing Then
                ' Display a message to the user.
                respuesta = swapp.SendMsgToUser2("No existe documento activo.", 4, 2)
                Me.Focus()
                ' Leaving here skips recording the starting model and clearing the cache. Both
                ' steps only run when the active document is an assembly.
                Exit Sub
            ElseIf swModel.GetType <> swDocumentTypes_e.swDocASSEMBLY Then
                ' Display a message to the user.
                respuesta = swapp.SendMsgToUser2("Esta aplicación sólo es aplicable a Ensamblajes", 1, 2)
                Me.Focus()
                ' Any document type other than an assembly ends loading at this point.
                Exit Sub
            End If


            ' The assembly active at load is kept in SWMODEL_INICIAL, and its full path goes into
            ' fullname and ruta_archivo_principal.
            SWMODEL_INICIAL = swModel
            fullname = SWMODEL_INICIAL.GetPathName
            ruta_archivo_principal = fullname


        Catch ex As Exception

        End Try
        Try
            carpeta_cache = tmpPath + "\images"


            '' borrar caché antes de arrancar


            Call limpiar_cache(carpeta_cache)

        Catch ex As Exception

        End Try


        Try


            ' The folder check is repeated after limpiar_cache, so the images folder exists when
            ' loading ends.
            carpeta_cache = tmpPath + "\images"

            If Directory.Exists(carpeta_cache) Then

            Else
                Dim di As DirectoryInfo = Directory.CreateDirectory(carpeta_cache)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ' Function to convert array of objects to array of dispatch wrappers
    ' (which makes them COM accessible, i.e. from C++, VBA, VBS, etc.)
    ' Returns nothing on error.
    Public Function ObjectArrayToDispatchWrapperArray(ByVal Objects() As Object) As DispatchWrapper()
        Try

            Dim UpperBound As Integer = Objects.GetUpperBound(0)

            ' In VB the bound is the last index, so this array has UpperBound + 1 elements. An
            ' empty input gives a bound of -1 and an empty result.
            Dim Wrappers(UpperBound) As DispatchWrapper

            Dim i As Integer

            For i = 0 To UpperBound

                ' Each element is wrapped so that COM receives it as an IDispatch reference.
                Wrappers(i) = New DispatchWrapper(Objects(i))

            Next i

            Return Wrappers

        Catch ex As Exception

        End Try

    End Function

    Function getClickedRow(ByVal box As ListView, ByVal e As MouseEventArgs) As Integer
        Dim index As Integer
        Try

            Dim width As Integer = 0
            ' Starting at -1 means an X of 0 or less returns -1.
            index = -1

            ' Column widths are added until they pass the X position, so the result is a column
            ' index, not a row. For widths 230 and 50 and X = 250: after the first column the
            ' total is 230 and the index is 0; after the second it is 280 and the index is 1, so 1
            ' is returned.
            While width < e.X
                ' If X lies beyond the last column, the Columns lookup throws. The exception is
                ' caught, and the last column's index is returned.
                Dim c As ColumnHeader = box.Columns.Item(index + 1)
                width += c.Width
                index += 1
            End While
        Catch ex As Exception

        End Try
        Return index
    End Function

    Private Sub cbListViewCombo_SelectedValueChanged(ByVal sender As Object, _
       ByVal e As System.EventArgs) Handles cbListViewCombo.SelectedValueChanged
        ''' handles controla el evento valuechange en un control que ha de ser visible para que funcione


        Try
            ht.SubItem.Text = cbListViewCombo.Text
            ' The combo is hidden once its text has been written, ending the in-place edit.
            cbListViewCombo.Visible = False
        Catch ex As Exception

        End Try

    End Sub
End Class
