Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("WELLGROW")> _
        Public Property BRANCH() As String
            Get
                Return CType(Me("BRANCH"), String)
            End Get
            Set(ByVal value As String)
                Me("BRANCH") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("COM1")> _
        Public Property COM_PORT() As String
            Get
                Return CType(Me("COM_PORT"), String)
            End Get
            Set(ByVal value As String)
                Me("COM_PORT") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("CSMN")> _
        Public ReadOnly Property DATA_SOURCE() As String
            Get
                Return CType(Me("DATA_SOURCE"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("CSMetal_SCALE")> _
        Public ReadOnly Property CATALOG() As String
            Get
                Return CType(Me("CATALOG"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.VallaRia.My.MySettings
            Get
                Return Global.VallaRia.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
