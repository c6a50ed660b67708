Namespace My

    ''' <summary>
    ''' The program's settings (My Project\Settings.settings): the SQL login and catalog (application scope),
    ''' the minimise mode and the report header texts (user scope, saved by My.Settings.Save).
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("office_auto")> _
        Public ReadOnly Property db() As String
            Get
                Return CType(Me("db"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("biotech")> _
        Public ReadOnly Property userid() As String
            Get
                Return CType(Me("userid"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("<LOGIN_PASSWORD>")> _
        Public ReadOnly Property pass() As String
            Get
                Return CType(Me("pass"), String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property min() As Integer
            Get
                Return CType(Me("min"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("min") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property rep_header() As String
            Get
                Return CType(Me("rep_header"), String)
            End Get
            Set(ByVal value As String)
                Me("rep_header") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property name_sherkat() As String
            Get
                Return CType(Me("name_sherkat"), String)
            End Get
            Set(ByVal value As String)
                Me("name_sherkat") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.Office_auto.My.MySettings
            Get
                Return Global.Office_auto.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
