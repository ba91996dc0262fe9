''' <summary>
''' Lets the user choose two folders, one for the library and one for references, and keeps them in
''' My.Settings. On load, the form fills the two text boxes from the saved settings. Each Examinar
''' button opens a folder dialog that starts at the path currently in its text box. Saving writes
''' both text boxes to My.Settings and copies the values into Soldafen fields, so the program sees
''' the new paths without re-reading settings.
''' </summary>
Public Class F_Configuracion_Rutas

    Private Sub btnExaminar_Click(sender As Object, e As EventArgs) Handles btnExaminar.Click
        Dim dlg As FolderBrowserDialog = New FolderBrowserDialog()
        Dim dlgNewFolder As FolderBrowserDialog = New FolderBrowserDialog
        dlgNewFolder.ShowNewFolderButton = False

        With dlg
            .Description = "Seleccionar el directorio de Biblioteca"
            ' The root folder is taken from the default of a freshly created dialog.
            .RootFolder = dlgNewFolder.RootFolder
            .SelectedPath = txtDir_biblio.Text
            ' On Cancel the text box keeps its previous path.
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                txtDir_biblio.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub B_SAVE_Click(sender As Object, e As EventArgs) Handles B_SAVE.Click
        Try
            With My.Settings
                .Ruta_biblio_KV = txtDir_biblio.Text
                ' The Soldafen fields are set from the setting itself, so they hold exactly the
                ' value that was stored.
                Soldafen.ruta_biblioteca_kv = .Ruta_biblio_KV
                Soldafen.Ruta_archivos_Soldafen = .Ruta_biblio_KV ' the name the configurator reads the library by
                .Save()
            End With
        Catch ex As Exception
        End Try

        ' This is a separate Try, so a failure saving the library path does not stop the
        ' references path from being saved; either error is swallowed without notice.
        Try
            With My.Settings
                .Ruta_referencias_KV = txtDir_referencias.Text
                Soldafen.ruta_referencias_kv = .Ruta_referencias_KV
                .Save()
            End With
        Catch ex As Exception
        End Try

    End Sub

    Private Sub B_EXIT_Click(sender As Object, e As EventArgs) Handles B_EXIT.Click
    End Sub

    Private Sub btnExaminar_referencias_Click(sender As Object, e As EventArgs) Handles btnExaminar_referencias.Click
        Dim dlg As FolderBrowserDialog = New FolderBrowserDialog()
        Dim dlgNewFolder As FolderBrowserDialog = New FolderBrowserDialog
        dlgNewFolder.ShowNewFolderButton = False

        With dlg
            .Description = "Seleccionar el directorio de Referencias"
            .RootFolder = dlgNewFolder.RootFolder
            .SelectedPath = txtDir_referencias.Text
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                txtDir_referencias.Text = .SelectedPath
            End If
        End With
    End Sub

    ''' <summary>
    ''' If reading the settings throws, the text boxes are left as they were and the form still
    ''' opens.
    ''' </summary>
    Private Sub F_Configuracion_Rutas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            With My.Settings
                txtDir_biblio.Text = .Ruta_biblio_KV
                txtDir_referencias.Text = .Ruta_referencias_KV
            End With
        Catch ex As Exception
        End Try
    End Sub
End Class
