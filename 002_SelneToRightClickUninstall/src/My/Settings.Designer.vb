' The program's own settings: the addresses of the update server and of the feedback service.
Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8765/latest.txt")>
        Public Property UpdateServerUrl() As String
            Get
                Return CType(Me("UpdateServerUrl"), String)
            End Get
            Set
                Me("UpdateServerUrl") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8766/feedback")>
        Public Property FeedbackServerUrl() As String
            Get
                Return CType(Me("FeedbackServerUrl"), String)
            End Get
            Set
                Me("FeedbackServerUrl") = Value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.SelneTo.RightClickUninstall.My.MySettings
            Get
                Return Global.SelneTo.RightClickUninstall.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
