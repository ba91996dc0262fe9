Public Module Soldafen

    Public RUTA_MODELO_GENERAR As String
    Public RUTA_MODELO_ABRIR As String
    Public CARPETA_MODELO_GENERAR As String
    Public FULL_CARPETA_MODELO_GENERAR As String


    ''' <summary>
    ''' Fixed local library and project folders.
    ''' </summary>
    Public ruta_biblioteca_kv As String = My.Settings.Ruta_biblio_KV ' saved by F_Configuracion_Rutas; default "C:\SOLDAFEN\BIBLIOTECA CAD\PUERTAS\"
    Public ruta_referencias_kv As String = My.Settings.Ruta_referencias_KV ' default "C:\SOLDAFEN\PROYECTOS\"

    Public Ruta_archivos_Soldafen As String = My.Settings.Ruta_biblio_KV ' the library the code reads (F_Configuracion_Rutas sets it)


    ''' <summary>
    ''' Single form instances, created when the module is first used and shared by the whole
    ''' program.
    ''' </summary>
    Public form_Configurador_Soldafen As New F_Configurador_soldafen
    Public form_Configuracion_Rutas As New F_Configuracion_Rutas
End Module
