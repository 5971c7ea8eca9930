Namespace My
    ' The user's settings, kept between runs: the window's options, the skin and the command tree.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property tray() As Boolean
            Get
                Return CType(Me("tray"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("tray") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property infobox() As Boolean
            Get
                Return CType(Me("infobox"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("infobox") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property wmp() As Boolean
            Get
                Return CType(Me("wmp"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("wmp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property nodes() As Boolean
            Get
                Return CType(Me("nodes"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("nodes") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("blue")> _
        Public Property skin() As String
            Get
                Return CType(Me("skin"), String)
            End Get
            Set(ByVal value As String)
                Me("skin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property cmds() As String
            Get
                Return CType(Me("cmds"), String)
            End Get
            Set(ByVal value As String)
                Me("cmds") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.EliteAMP.My.MySettings
            Get
                Return Global.EliteAMP.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
