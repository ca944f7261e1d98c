Namespace My

    ''' <summary>
    ''' The addresses of the web services (data, server check, update). They point at this machine;
    ''' the program's configuration file may set others.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/WS_Data_Web.asmx")>
        Public ReadOnly Property RALVELIN_Tools_Webserice_Data_Web_WS_Data_Web() As String
            Get
                Return CType(Me("RALVELIN_Tools_Webserice_Data_Web_WS_Data_Web"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/Check_Server.asmx")>
        Public ReadOnly Property RALVELIN_Tools_WebService_Check_Server_Check_Server() As String
            Get
                Return CType(Me("RALVELIN_Tools_WebService_Check_Server_Check_Server"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/Update_WSDL.asmx")>
        Public ReadOnly Property RALVELIN_Tools_ir_sytetia_update_Update_WSDL() As String
            Get
                Return CType(Me("RALVELIN_Tools_ir_sytetia_update_Update_WSDL"), String)
            End Get
        End Property
    End Class
End Namespace
