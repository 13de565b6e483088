Namespace My

    ''' <summary>
    ''' The per-user settings of the library: the Google account that form_GoogleLogin remembers.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property GoogleUser() As String
            Get
                Return CType(Me("GoogleUser"), String)
            End Get
            Set(ByVal value As String)
                Me("GoogleUser") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property GooglePassword() As String
            Get
                Return CType(Me("GooglePassword"), String)
            End Get
            Set(ByVal value As String)
                Me("GooglePassword") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Google_Controls.My.MySettings
            Get
                Return Global.Google_Controls.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
