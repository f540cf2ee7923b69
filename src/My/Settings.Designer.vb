Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DefaultSourceDirectory() As String
            Get
                Return CType(Me("DefaultSourceDirectory"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultSourceDirectory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DefaultDestinationFileName() As String
            Get
                Return CType(Me("DefaultDestinationFileName"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultDestinationFileName") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Contotom.My.MySettings
            Get
                Return Global.Contotom.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
