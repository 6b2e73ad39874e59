Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property SAVEFILE_PATH() As String
            Get
                Return CType(Me("SAVEFILE_PATH"), String)
            End Get
        End Property

    End Class

    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.DTPA_485_3232.My.MySettings
            Get
                Return Global.DTPA_485_3232.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
