Imports System.IO
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

''' <summary>
''' The routines of the pane's Utilidades tab. Each works on the document active in the host (swapp2);
''' a drawing of a part or assembly is folder\number.slddrw, the number from obtener_numero_de_plano.
''' </summary>
Public Module Utilidades

    Public addin_zalvara As SwAddin
    ''' <summary>The open "Cambiar Vistas Dibujo" page; its handler (PMPageHandler) applies the choice on OK.</summary>
    Public pagina_cambiar_vistas As PropertyManagerPage2

    ''' <summary>The active document, or Nothing after telling the user there is none.</summary>
    Private Function documento_activo() As ModelDoc2
        swApp = swapp2
        swmodel = swApp.ActiveDoc
        If swmodel Is Nothing Then respuesta = swApp.SendMsgToUser2("No existe documento activo.", swMessageBoxIcon_e.swMbStop, swMessageBoxBtn_e.swMbOk)
        Return swmodel
    End Function

    ''' <summary>The active document when it is a part or an assembly; a drawing is refused with its message.</summary>
    Private Function pieza_o_ensamblaje_activo() As ModelDoc2
        If documento_activo() Is Nothing Then Return Nothing
        If swmodel.GetType = swDocumentTypes_e.swDocDRAWING Then
            respuesta = swApp.SendMsgToUser2("Esta función solo es aplicable a piezas y ensamblajes.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Return Nothing
        End If
        Return swmodel
    End Function

    ''' <summary>The drawing of the configuration, as the drawing lookups name it (folder\number.slddrw).</summary>
    Private Function plano_de_configuracion(ByVal modelo As ModelDoc2, ByVal config As Configuration) As String
        Return Path.Combine(Path.GetDirectoryName(modelo.GetPathName), obtener_numero_de_plano(modelo, config) & ".slddrw")
    End Function

    ''' <summary>Iso Save Close: the active document in isometric view, zoomed to fit, saved and closed.</summary>
    Public Sub P_ISO_SAVE_CLOSE()
        If documento_activo() Is Nothing Then Exit Sub
        ISO_SAVE_CLOSE(swmodel)
    End Sub

    ''' <summary>The same for every open document.</summary>
    Public Sub P_ISO_SAVE_CLOSE_all_docs()
        If documento_activo() Is Nothing Then Exit Sub
        For Each doc As ModelDoc2 In swApp.GetDocuments
            ISO_SAVE_CLOSE(doc)
        Next
    End Sub

    Private Sub ISO_SAVE_CLOSE(ByVal doc As ModelDoc2)
        If doc.GetType <> swDocumentTypes_e.swDocDRAWING Then doc.ShowNamedView2("*Isometric", swStandardViews_e.swIsometricView)
        doc.ViewZoomtofit2()
        doc.Save3(swSaveAsOptions_e.swSaveAsOptions_Silent, nErrors, nWarnings)
        swApp.CloseDoc(doc.GetPathName)
    End Sub

    ''' <summary>Abrir Ubicación de archivo: the folder of the active document in the file browser.</summary>
    Public Sub P_ABRIR_CARPETA()
        If documento_activo() Is Nothing Then Exit Sub
        fullname = swmodel.GetPathName
        If fullname = "" Then
            respuesta = swApp.SendMsgToUser2("El documento no está guardado.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End If
        filelocation = Path.GetDirectoryName(fullname)
        Process.Start("explorer.exe", filelocation)
    End Sub

    ''' <summary>Abrir Plano de documento: opens the drawing of the active configuration.</summary>
    Public Sub ARBRIR_PLANO_CONF_ACTIVA()
        If pieza_o_ensamblaje_activo() Is Nothing Then Exit Sub
        thisConfig = swmodel.GetActiveConfiguration
        Dim plano As String = plano_de_configuracion(swmodel, thisConfig)
        If Not File.Exists(plano) Then
            respuesta = swApp.SendMsgToUser2("No existe el plano " & plano, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End If
        abrir_archivo(swApp, plano, False)
        swApp.ActivateDoc2(plano, False, nErrors)
    End Sub

    ''' <summary>
    ''' Buscar planos de documento: F_Abrir_planos lists the drawings under the model's folder that show the
    ''' active model in its active configuration (or a child of it).
    ''' </summary>
    Public Sub ARBRIR_PLANO_CONF_ACTIVA2()
        If pieza_o_ensamblaje_activo() Is Nothing Then Exit Sub
        FULLNAME_REFERENCIA = swmodel.GetPathName
        filenamewithext = Path.GetFileName(FULLNAME_REFERENCIA)
        configuracion_ref_doc_abierto = swmodel.GetActiveConfiguration.Name
        directorio = Path.GetDirectoryName(FULLNAME_REFERENCIA)
        Filtro = "*.slddrw"
        Dim form_abrir_planos As New F_Abrir_planos
        form_abrir_planos.Show()
    End Sub

    ''' <summary>
    ''' Generar Planos desde Referencia: the drawing of the active configuration is the reference; each
    ''' other configuration without a drawing gets a copy of it whose views show that configuration.
    ''' </summary>
    Public Sub GENERADOR_DE_PLANOS()
        If pieza_o_ensamblaje_activo() Is Nothing Then Exit Sub
        Dim modelo As ModelDoc2 = swmodel
        Dim referencia As String = plano_de_configuracion(modelo, modelo.GetActiveConfiguration)
        If Not File.Exists(referencia) Then
            respuesta = swApp.SendMsgToUser2("No existe el plano de referencia " & referencia, swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End If
        Dim generados As Integer = 0
        Dim cambio As New PMPageHandler
        cambio.Init(swApp, addin_zalvara)
        For Each nombre As String In modelo.GetConfigurationNames
            Dim plano As String = plano_de_configuracion(modelo, modelo.GetConfigurationByName(nombre))
            If File.Exists(plano) Then Continue For
            File.Copy(referencia, plano)
            swmodel = abrir_archivo(swApp, plano, False)
            swApp.ActivateDoc2(plano, False, nErrors)
            swDraw = swmodel
            cambio.cambiar_vistas(nombre)
            swmodel.Save3(swSaveAsOptions_e.swSaveAsOptions_Silent, nErrors, nWarnings)
            swApp.CloseDoc(plano)
            generados += 1
        Next
        swmodel = modelo
        respuesta = swApp.SendMsgToUser2("Planos generados: " & generados, swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
    End Sub

    ''' <summary>Abrir Documento de plano: opens the model (and configuration) shown in the active drawing.</summary>
    Public Sub P_ABRIR_DOC_DE_PLANO()
        If documento_activo() Is Nothing Then Exit Sub
        If swmodel.GetType <> swDocumentTypes_e.swDocDRAWING Then
            respuesta = swApp.SendMsgToUser2("Esta función solo es aplicable a planos.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End If
        swDraw = swmodel
        swView = swDraw.GetFirstView.GetNextView
        If swView Is Nothing Then
            respuesta = swApp.SendMsgToUser2("El plano no tiene vistas.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End If
        fullname = swView.GetReferencedModelName
        configname = swView.ReferencedConfiguration
        abrir_archivo(swApp, fullname, False)
        swApp.ActivateDoc2(fullname, False, nErrors)
        swmodel.ShowConfiguration2(configname)
    End Sub

    ''' <summary>
    ''' Cambiar Vistas Dibujo: a property page listing the configurations of the drawing's model; on OK
    ''' its handler (PMPageHandler.cambiar_vistas) sets every view and table to the one chosen.
    ''' </summary>
    Public Sub P_CAMBIO_VISTAS_DIBUJO()
        If documento_activo() Is Nothing Then Exit Sub
        If swmodel.GetType <> swDocumentTypes_e.swDocDRAWING Then
            respuesta = swApp.SendMsgToUser2("Esta función solo es aplicable a planos.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End If
        swDraw = swmodel
        swView = swDraw.GetFirstView.GetNextView
        If swView Is Nothing Then Exit Sub
        Dim modelo As ModelDoc2 = swView.ReferencedDocument
        Dim nombres() As String = modelo.GetConfigurationNames
        Dim handler As New PMPageHandler
        handler.Init(swApp, addin_zalvara)
        pagina_cambiar_vistas = swApp.CreatePropertyManagerPage("Cambiar Vistas Dibujo", swPropertyManagerPageOptions_e.swPropertyManagerOptions_OkayButton + swPropertyManagerPageOptions_e.swPropertyManagerOptions_CancelButton, handler, nErrors)
        Dim grupo As PropertyManagerPageGroup = pagina_cambiar_vistas.AddGroupBox(list_combo_cambiar_vistas - 1, "Configuración", swAddGroupBoxOptions_e.swGroupBoxOptions_Visible + swAddGroupBoxOptions_e.swGroupBoxOptions_Expanded)
        combobox1 = grupo.AddControl2(list_combo_cambiar_vistas, swPropertyManagerPageControlType_e.swControlType_Combobox, "Configuración", swPropertyManagerPageControlLeftAlign_e.swControlAlign_LeftEdge, swAddControlOptions_e.swControlOptions_Visible + swAddControlOptions_e.swControlOptions_Enabled, "Configuración de las vistas")
        combobox1.AddItems(nombres)
        valor_actual_combo_cambiar_vistas = swView.ReferencedConfiguration
        combobox1.CurrentSelection = Array.IndexOf(nombres, valor_actual_combo_cambiar_vistas)
        pagina_cambiar_vistas.Show2(0)
    End Sub

    ''' <summary>
    ''' Separar configuraciones: each configuration of the active model is saved beside it as its own file,
    ''' named after the configuration, holding only that configuration.
    ''' </summary>
    Public Sub SEPARAR_CONFIGURACIONES()
        If pieza_o_ensamblaje_activo() Is Nothing Then Exit Sub
        Dim modelo As ModelDoc2 = swmodel
        Dim nombres() As String = modelo.GetConfigurationNames
        Dim separados As Integer = 0
        For Each nombre As String In nombres
            Dim archivo As String = Path.Combine(Path.GetDirectoryName(modelo.GetPathName), nombre & Path.GetExtension(modelo.GetPathName))
            If String.Equals(archivo, modelo.GetPathName, StringComparison.OrdinalIgnoreCase) Then Continue For
            modelo.Extension.SaveAs(archivo, swSaveAsVersion_e.swSaveAsCurrentVersion, swSaveAsOptions_e.swSaveAsOptions_Copy + swSaveAsOptions_e.swSaveAsOptions_Silent, Nothing, nErrors, nWarnings)
            Dim copia As ModelDoc2 = abrir_archivo(swApp, archivo, False)
            copia.ShowConfiguration2(nombre)
            For Each otra As String In nombres
                If otra <> nombre Then copia.DeleteConfiguration2(otra)
            Next
            copia.Save3(swSaveAsOptions_e.swSaveAsOptions_Silent, nErrors, nWarnings)
            swApp.CloseDoc(archivo)
            separados += 1
        Next
        swmodel = modelo
        swApp.ActivateDoc2(modelo.GetPathName, False, nErrors)
        respuesta = swApp.SendMsgToUser2("Configuraciones separadas: " & separados, swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
    End Sub

    ''' <summary>
    ''' Centrar Componente en Origen: the selected component of the active assembly is moved to the
    ''' assembly origin (identity transform) and fixed there.
    ''' </summary>
    Public Sub FIJAR_COMP_ORIGEN()
        If documento_activo() Is Nothing Then Exit Sub
        If swmodel.GetType <> swDocumentTypes_e.swDocASSEMBLY Then
            respuesta = swApp.SendMsgToUser2("Esta función solo es aplicable a ensamblajes.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End If
        swassy = swmodel
        Dim selMgr As SelectionMgr = swmodel.SelectionManager
        swComp = selMgr.GetSelectedObjectsComponent4(1, -1)
        If swComp Is Nothing Then
            respuesta = swApp.SendMsgToUser2("Selecciona un componente.", swMessageBoxIcon_e.swMbWarning, swMessageBoxBtn_e.swMbOk)
            Exit Sub
        End If
        Dim swMathUtil As MathUtility = swApp.GetMathUtility
        swassy.UnfixComponent()
        swComp.Transform2 = swMathUtil.CreateTransform(New Double() {1, 0, 0, 0, 1, 0, 0, 0, 1, 0, 0, 0, 1, 0, 0, 0})
        swassy.FixComponent()
        swmodel.EditRebuild3()
    End Sub

End Module
