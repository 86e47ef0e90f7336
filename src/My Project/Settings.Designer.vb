Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        'True when the English window is the one to open at the start.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property EnglishCheck() As Boolean
            Get
                Return CType(Me("EnglishCheck"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("EnglishCheck") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.TweakPrefetch.My.MySettings
            Get
                Return Global.TweakPrefetch.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
