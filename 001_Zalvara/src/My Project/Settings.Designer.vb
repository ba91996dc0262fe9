' The add-in's own user settings (My.Settings): only the members its files use.
Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property check_options() As Boolean
            Get
                Return CType(Me("check_options"), Boolean)
            End Get
            Set(value As Boolean)
                Me("check_options") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Check_export_archivo_unico() As Boolean
            Get
                Return CType(Me("Check_export_archivo_unico"), Boolean)
            End Get
            Set(value As Boolean)
                Me("Check_export_archivo_unico") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Domain_ftp() As String
            Get
                Return CType(Me("Domain_ftp"), String)
            End Get
            Set(value As String)
                Me("Domain_ftp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Host_ftp() As String
            Get
                Return CType(Me("Host_ftp"), String)
            End Get
            Set(value As String)
                Me("Host_ftp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property user_ftp() As String
            Get
                Return CType(Me("user_ftp"), String)
            End Get
            Set(value As String)
                Me("user_ftp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Pass_ftp() As String
            Get
                Return CType(Me("Pass_ftp"), String)
            End Get
            Set(value As String)
                Me("Pass_ftp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property conSubDir() As Boolean
            Get
                Return CType(Me("conSubDir"), Boolean)
            End Get
            Set(value As Boolean)
                Me("conSubDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property conSubDir_print() As Boolean
            Get
                Return CType(Me("conSubDir_print"), Boolean)
            End Get
            Set(value As Boolean)
                Me("conSubDir_print") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property alldocs() As Boolean
            Get
                Return CType(Me("alldocs"), Boolean)
            End Get
            Set(value As Boolean)
                Me("alldocs") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("C:\SOLDAFEN\BIBLIOTECA CAD\PUERTAS\")> _
        Public Property Ruta_biblio_KV() As String
            Get
                Return CType(Me("Ruta_biblio_KV"), String)
            End Get
            Set(value As String)
                Me("Ruta_biblio_KV") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("C:\SOLDAFEN\PROYECTOS\")> _
        Public Property Ruta_referencias_KV() As String
            Get
                Return CType(Me("Ruta_referencias_KV"), String)
            End Get
            Set(value As String)
                Me("Ruta_referencias_KV") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("-1, -1")> _
        Public Property Location() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location"), Global.System.Drawing.Point)
            End Get
            Set(value As Global.System.Drawing.Point)
                Me("Location") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("927, 602")> _
        Public Property Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("Size"), Global.System.Drawing.Size)
            End Get
            Set(value As Global.System.Drawing.Size)
                Me("Size") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property IgnorarError() As Boolean
            Get
                Return CType(Me("IgnorarError"), Boolean)
            End Get
            Set(value As Boolean)
                Me("IgnorarError") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("*.slddrw")> _
        Public Property Filtro() As String
            Get
                Return CType(Me("Filtro"), String)
            End Get
            Set(value As String)
                Me("Filtro") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Calidad_Simple() As Integer
            Get
                Return CType(Me("Calidad_Simple"), Integer)
            End Get
            Set(value As Integer)
                Me("Calidad_Simple") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Calidad_Avanzada() As Integer
            Get
                Return CType(Me("Calidad_Avanzada"), Integer)
            End Get
            Set(value As Integer)
                Me("Calidad_Avanzada") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Export_normals() As Boolean
            Get
                Return CType(Me("Export_normals"), Boolean)
            End Get
            Set(value As Boolean)
                Me("Export_normals") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.Zalvara.My.MySettings
            Get
                Return Global.Zalvara.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
