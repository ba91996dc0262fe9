' Export quality settings form: Save stores the two trackbar values in My.Settings and derives the
' normals flag from the advanced one, while Browse picks a template folder and ticks the template
' box only for an existing folder chosen in the dialog.
Imports SolidWorks.Interop.sldworks
Imports System.IO.Path
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports SolidWorksTools.File
Imports SolidWorks.Interop.swconst


Public Class F_HTML_EXPORT

    Private Sub B_EXIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_EXIT.Click
        Try
            Me.Dispose()
            Me.Finalize()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub B_SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SAVE.Click

        Dim Calidad_Da As Integer = TrackBar1.Value
        Dim Calidad_Avanzada As Integer = TrackBar2.Value

        With My.Settings
            .Calidad_Simple = Calidad_Da
            .Calidad_Avanzada = Calidad_Avanzada

            ' Nothing for an Integer is 0, so normals are exported only for a nonzero advanced
            ' quality: value 0 gives False, value 3 gives True.
            If Calidad_Avanzada = Nothing Then
                .Export_normals = False
            Else
                .Export_normals = True
            End If

            .Save()
        End With

        My.Settings.Save()


    End Sub

    Private Sub BrowseButton_Click(sender As System.Object, e As System.EventArgs) Handles BrowseButton.Click
        Try



            Dim dlg As New FolderBrowserDialog()
            Dim result As DialogResult

            dlg.ShowNewFolderButton = True


            result = dlg.ShowDialog()

            If result = Windows.Forms.DialogResult.OK Then
                T_nueva_ruta_plantilla.Text = dlg.SelectedPath
                Dim xyzz As Environment.SpecialFolder = dlg.RootFolder

            End If

            ' This check also runs after Cancel, so an empty or stale path clears the box and
            ' warns the user, while a still-existing earlier path leaves the box as it was.
            If IO.Directory.Exists(T_nueva_ruta_plantilla.Text) = False Then
                Check_plantilla.Checked = False
                respuesta = swApp.SendMsgToUser2("Debes seleccionar una ruta de guardado válida", 1, 2)
                Me.Focus()
                Exit Sub
            End If

            ' The template box is ticked only once a valid folder has been chosen.
            If result = Windows.Forms.DialogResult.OK Then
                Check_plantilla.Checked = True
            End If


        Catch ex As Exception

        End Try
    End Sub

End Class
