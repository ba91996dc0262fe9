Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swpublished

''' <summary>
''' The add-in class the CAD host calls: ConnectToSW keeps the application and creates the task pane
''' (the control whose ProgId is SWTASKPANE_PROGID); DisconnectFromSW removes it.
''' </summary>
Public Class SwAddin
    Implements SolidWorks.Interop.swpublished.SwAddin

    Private taskpaneView As TaskpaneView

    Public Function ConnectToSW(ByVal ThisSW As Object, ByVal Cookie As Integer) As Boolean Implements SolidWorks.Interop.swpublished.SwAddin.ConnectToSW
        swapp2 = ThisSW
        swApp = swapp2
        addin_zalvara = Me
        ' Commands no pane control reaches: host menu items running the methods below.
        swapp2.SetAddinCallbackInfo2(0, Me, Cookie)
        swapp2.AddMenuItem4(SolidWorks.Interop.swconst.swDocumentTypes_e.swDocDRAWING, Cookie, "Cambiar formato Zentevel@ZalvaRa", -1, "CAMBIO_FORMATO_ZENTEVEL", "", "", "")
        swapp2.AddMenuItem4(SolidWorks.Interop.swconst.swDocumentTypes_e.swDocDRAWING, Cookie, "Opciones formatos Zentevel@ZalvaRa", -1, "opciones_formatos_zentevel", "", "", "")
        swapp2.AddMenuItem4(SolidWorks.Interop.swconst.swDocumentTypes_e.swDocASSEMBLY, Cookie, "Separar ensamblaje@ZalvaRa", -1, "separar_ensamblaje", "", "", "")
        taskpaneView = swapp2.CreateTaskpaneView2("", "ZalvaRa")
        OBJETO_ADDIN = taskpaneView.AddControl(SWTaskpaneHost_ZalvaRa.SWTASKPANE_PROGID, "")
        Return OBJETO_ADDIN IsNot Nothing
    End Function

    Public Function DisconnectFromSW() As Boolean Implements SolidWorks.Interop.swpublished.SwAddin.DisconnectFromSW
        taskpaneView.DeleteView()
        taskpaneView = Nothing
        OBJETO_ADDIN = Nothing
        Return True
    End Function

    Public Sub CAMBIO_FORMATO_ZENTEVEL()
        ZENTEVEL.CAMBIO_FORMATO_ZENTEVEL()
    End Sub

    Public Sub opciones_formatos_zentevel()
        ZENTEVEL.opciones_formatos_zentevel()
    End Sub

    Public Sub separar_ensamblaje()
        Mivanix.separar_ensamblaje()
    End Sub

End Class
