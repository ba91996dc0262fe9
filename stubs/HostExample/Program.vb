' Host example (not the CAD product): the host's part for the add-in, on the CAD stand-in. It creates the
' application, opens the documents named on its command line, creates the add-in (SwAddin), calls ConnectToSW
' and shows the task pane control in a window; closing the window disconnects the add-in.
Imports SolidWorks.Interop.sldworks

Module Program

    <STAThread>
    Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        Dim swApp As New SldWorks()
        Dim errors, warnings As Integer
        For Each documento In args
            Dim ruta = IO.Path.GetFullPath(documento)
            swApp.OpenDoc6(ruta, CadFile.TypeOfExtension(ruta), 1, "", errors, warnings)
        Next
        Dim addin As New Zalvara.SwAddin()
        addin.ConnectToSW(swApp, 0)
        Dim ventana As New Form With {.Text = "ZalvaRa", .Width = 520, .Height = 900}
        For Each vista In swApp.TaskpaneViews
            Dim panel As Control = vista.Control
            panel.Dock = DockStyle.Fill
            ventana.Controls.Add(panel)
        Next
        ' The add-in's menu items (host commands), run by name as the host's menu does.
        Dim menu As New MenuStrip()
        For Each comando In swApp.MenuItems.Keys
            Dim nombre = comando
            menu.Items.Add(nombre.Split("@"c)(0), Nothing, Sub() swApp.RunMenuItem(nombre))
        Next
        ventana.Controls.Add(menu)
        Application.Run(ventana)
        addin.DisconnectFromSW()
    End Sub

End Module
