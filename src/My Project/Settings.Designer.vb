Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SignInAutomatically() As Boolean
            Get
                Return CType(Me("SignInAutomatically"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SignInAutomatically") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property AlwaysOnTop() As Boolean
            Get
                Return CType(Me("AlwaysOnTop"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AlwaysOnTop") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property RememberMe() As Boolean
            Get
                Return CType(Me("RememberMe"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("RememberMe") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property StartWithWindows() As Boolean
            Get
                Return CType(Me("StartWithWindows"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("StartWithWindows") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property UseBuiltInProxy() As Boolean
            Get
                Return CType(Me("UseBuiltInProxy"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UseBuiltInProxy") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Username() As String
            Get
                Return CType(Me("Username"), String)
            End Get
            Set(ByVal value As String)
                Me("Username") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Password() As String
            Get
                Return CType(Me("Password"), String)
            End Get
            Set(ByVal value As String)
                Me("Password") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.Facebook_Chat_Desktop.My.MySettings
            Get
                Return Global.Facebook_Chat_Desktop.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
