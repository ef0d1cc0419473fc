Namespace My

    ''' <summary>
    ''' The program's settings; their values stand in AlexaDeviceGenerator.exe.config (App.config).
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("8080")>
        Public ReadOnly Property ListenPort() As Integer
            Get
                Return CType(Me("ListenPort"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("de-DE")>
        Public ReadOnly Property Locale() As String
            Get
                Return CType(Me("Locale"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.AlexaDeviceGenerator.My.MySettings
            Get
                Return Global.AlexaDeviceGenerator.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
