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
        ''' <summary>رنگ دکمه های فرمها.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Control")> _
        Public Property cmd_BackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("cmd_BackColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("cmd_BackColor") = value
            End Set
        End Property
        ''' <summary>رنگ زمینه فرمها.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Control")> _
        Public Property Form_BackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Form_BackColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Form_BackColor") = value
            End Set
        End Property
        ''' <summary>نشانی پیش فرض سرویس همگام سازی (Server_Sync نشانی Setting.xServer را به جای آن می گذارد).</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:7070/WS_Data.asmx")> _
        Public ReadOnly Property Assets_localhost_WS_Data() As String
            Get
                Return CType(Me("Assets_localhost_WS_Data"), String)
            End Get
        End Property
    End Class
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.Amval.My.MySettings
            Get
                Return Global.Amval.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
