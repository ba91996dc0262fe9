' The globals that TelneVel and the add-in (Zalvara) read and write, unqualified or as Variables_Globales.X.
' One module, one copy of each global (Zalvara imports the TelneVel namespace).
Public Module Variables_Globales
    ' FileBox QR (FTP): the connection in use, the hosted service's and the customer id (from the registry).
    Public DOMAIN_FPT, host_FPT, USER_FPT, pass_FPT As String
    Public DOMAIN_FPT_APPLI, host_FPT_APPLI, USER_FPT_APPLI, pass_FPT_APPLI As String
    Public usar_ftp_appli As Boolean
    Public id_cliente As String = ""
    Public bret As Boolean

    ' The CAD host and the documents being worked on.
    Public swApp, swapp2 As SolidWorks.Interop.sldworks.SldWorks
    Public swmodel, swmodel_inicial, modelo_inicial As SolidWorks.Interop.sldworks.ModelDoc2
    Public swassy As SolidWorks.Interop.sldworks.AssemblyDoc
    Public swComp As SolidWorks.Interop.sldworks.Component2
    Public swConfig, thisConfig, swconfigpadre As SolidWorks.Interop.sldworks.Configuration
    Public swCustPropMgr As SolidWorks.Interop.sldworks.CustomPropertyManager
    Public swDraw As SolidWorks.Interop.sldworks.DrawingDoc
    Public swView As SolidWorks.Interop.sldworks.View
    Public swSheet As SolidWorks.Interop.sldworks.Sheet
    Public swMass As SolidWorks.Interop.sldworks.MassProperty
    ' The configuration list of the pane's "Cambiar Vistas Dibujo" page (id list_combo_cambiar_vistas).
    Public combobox1 As SolidWorks.Interop.sldworks.PropertyManagerPageCombobox
    ' Document Manager (reads documents without opening them in the host).
    Public swClassFact As SolidWorks.Interop.swdocumentmgr.SwDMClassFactory
    Public swDocMgr As SolidWorks.Interop.swdocumentmgr.SwDMApplication
    Public swCfgMgr As SolidWorks.Interop.swdocumentmgr.SwDMConfigurationMgr
    Public swCfg As SolidWorks.Interop.swdocumentmgr.SwDMConfiguration13
    Public vCfgNameArr As Object
    Public nDocType As SolidWorks.Interop.swdocumentmgr.SwDmDocumentType
    ' Forms of this library kept open between calls.
    Public form_Print_Config As Print_Config
    Public form_Rutas As F_RUTAS

    ' Paths and names of the document being worked on.
    Public fullname, filelocation, filenamewithext, Filename, Extension, configname As String
    Public ruta_archivo_principal, ruta_modelo_Actual, RUTA_HTML_MODELO_FINAL, numero_de_plano, TITLE As String
    ' Working folder: cache of images, printer per paper size, excluded folders.
    Public tmpPath As String = IO.Path.GetTempPath() & "ZalvaRa"
    Public carpeta_cache, source_impresoras_config, rutas_excluidas As String
    Public datos_RUTAS(), datos_RUTAS_excluidas() As String
    ' Document Manager key (the CAD maker's, given by the user; empty here).
    Public sLicenseKey As String = ""
    ' Printing: printer per paper size and the print list's columns.
    Public impresora_A4, impresora_A3, impresora_A2, impresora_A1, impresora_A0 As String
    Public impresora_plano, tamaño_papel, name_plano_para_imprimir, Orden_Fabricacion, idioma, codigo_idioma As String
    Public formato(), impresora(), datos_impresoras(), datos_idiomas() As String
    Public ruta_planos(), nombre_hoja_plano(), formato_plano(), name_impresora_plano(), name_plano_con_impresora(), tipo_doc_listview() As String
    Public V_TAMAÑO_PAPEL(), V_IMPRESORA(), V_AJUSTAR_PAPEL(), V_ALTA_CALIDAD() As String
    Public V_COPIAS(), V_fila_listview(), V_id_nodo() As Integer
    Public añadir_plano_a_listview() As Boolean
    Public contador_ruta_planos, contador_vector_id_nodo, index_papersize, indicador_tamaño_papel, copias, fila_listview As Integer
    Public ajustar_papel, alta_calidad As Boolean
    ' Counters and results of calls into the CAD host.
    Public i, j, h, index, fila, respuesta, nRetVal, nErrors, nWarnings, errors, warnings, lErrors, lWarnings, loptions, nNbrProps As Integer
    Public boolstatus, boolOK, CANCELAR As Boolean
    Public retval, vPropNames As Object
    ' Task pane: licence and registry keys, server and versions, options.
    Public SERVER_NAME, user_id, password, MENSAJE_ES, valor_actual_combo_cambiar_vistas As String
    Public version_servidor, version_servidor_WEB, version_licenciamiento_WEB As Integer
    ' The add-in's licence id and installed versions (as the licence dialog knows them); the registry key whose
    ' values CLAVE (customer code) and CLAVE_licencia (that customer's key) open the pane's feature tabs.
    Public appId As String = "zalvara"
    Public version_instalada As Integer = 4
    Public licensorVersion As Integer = 3
    Public KeyPath As String = "HKEY_CURRENT_USER\Software\ZalvaRa"
    Public CLAVE As String = "id_cliente"
    Public CLAVE_licencia As String = "clave_licencia"
    Public list_combo_cambiar_vistas As Integer = 2
    Public buscar_plano_con_SubDir, buscar_plano_con_SubDir_imprimir, all_docs_open, licencia_activada As Boolean
    ' Forms of the add-in kept open between calls (their classes live in the add-in).
    Public form_lista_planos, form_asignar_masa, OBJETO_ADDIN As Object
    ' Export, DXF and mass tools.
    Public FORMATO_SALIDA, carpeta_guardado, numero_plano_swmodelinicial, unidades As String
    Public numComp, contador_componentes_exportacion As Integer
    Public plano_abierto_para_pdf As Boolean
    Public largo, ancho, alto, Mass, Volume, Density, masa As Double
    Public ID_piezas_exportar(), vector_piezas_exportar(), vector_configuraciones_piezas_exportar() As String
    Public vector_cantidades_piezas_exportar() As Integer
    Public vector_piezas_exportar_excel(), vector_configuraciones_piezas_exportar_excel(), vector_ruta_PLANO_piezas_exportar_excel(), vector_NUM_PLANO_piezas_exportar_excel() As String
    Public vector_material_piezas_exportar_excel(), vector_volumen_piezas_exportar_excel(), vector_dimensiones_piezas_exportar_excel() As String
    Public vector_cantidades_piezas_exportar_excel() As Integer
    Public vector_espesor_piezas_exportar_excel(), vector_largo_piezas_exportar_excel(), vector_ancho_piezas_exportar_excel(), vector_alto_piezas_exportar_excel() As Double
    ' Opening drawings from a folder.
    Public directorio, Filtro, plano_a_comprobar, ref_conf, FULLNAME_REFERENCIA, configuracion_ref_doc_abierto As String
    Public IgnorarError, añadir_plano_a_listado As Boolean

    ''' <summary>True when the registry value path\valueName holds code (a customer code or its key).</summary>
    Public Function leer_regedit(ByVal path As String, ByVal valueName As String, ByVal code As String) As Boolean
        Return leer_regedit_id_cliente(path, valueName) = code
    End Function

    ''' <summary>The registry value path\valueName as text ("" when missing).</summary>
    Public Function leer_regedit_id_cliente(ByVal path As String, ByVal valueName As String) As String
        Return CStr(Microsoft.Win32.Registry.GetValue(path, valueName, ""))
    End Function

    ''' <summary>0-based position of the last subcadena in s (-1 when absent); "\" also finds "/", the folder separator under Mono.</summary>
    Public Function LastIndexOf(ByVal s As String, ByVal subcadena As String) As Integer
        If subcadena = "\" Then Return s.LastIndexOfAny({"\"c, "/"c})
        Return s.LastIndexOf(subcadena)
    End Function

    ''' <summary>Reads the excluded folders, one per line, into datos_RUTAS (empty when the file is missing).</summary>
    Public Sub leer_rutas(ByVal source As String)
        datos_RUTAS = If(IO.File.Exists(source), IO.File.ReadAllLines(source), New String() {})
    End Sub

End Module
