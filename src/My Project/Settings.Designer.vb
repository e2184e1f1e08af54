Namespace My

    'The application's settings, read through My.Settings. Their values come from the application's
    'configuration file (App.config, built as CharityShopClicker.exe.config), or else from the
    'defaults below.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        'The address of the Version.txt that the update check downloads.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://updates.example/charity-shop-clicker/Version.txt")> _
        Public ReadOnly Property UpdateUrl() As String
            Get
                Return CType(Me("UpdateUrl"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.CharityShopClicker.My.MySettings
            Get
                Return Global.CharityShopClicker.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
