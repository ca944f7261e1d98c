' Exposes a set of application-scoped configuration values, each a web service endpoint address,
' through one shared, synchronized settings object reached as My.Settings. Each read-only property
' looks up its value by key in the ApplicationSettingsBase store, which uses the value from the
' application configuration when one exists and otherwise the default given in the property's
' attribute. When the project type is Windows Forms, the first read of Default also attaches a
' shutdown handler that saves the settings if the application asks for saving on exit. The module
' at the end forwards My.Settings to that same Default instance, so every caller shares one
' object.
Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.8.1.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Built once when the type is first used. Synchronized wraps the store so that reads
        ''' through the indexer are thread-safe. Synchronized returns the base settings type, so
        ''' CType casts the result back to MySettings so that the typed properties below are
        ''' reachable.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    ''' <summary>
    ''' Records whether AutoSaveSettings has already been attached to application shutdown. It is
    ''' read once outside the lock and again inside it, so that the handler is attached at most
    ''' once.
    ''' </summary>
    Private Shared addedHandler As Boolean

    ''' <summary>
    ''' Used only as the lock target while attaching the shutdown handler. A private object is used
    ''' so that no outside code can lock on it and block that step.
    ''' </summary>
    Private Shared addedHandlerLockObject As New Object

    ''' <summary>
    ''' Runs when the application raises Shutdown. It saves only when SaveMySettingsOnExit is True;
    ''' otherwise it does nothing, and no call persists the settings at exit.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region

        ''' <summary>
        ''' The single entry point to the shared instance; the My.Settings module property also goes
        ''' through here. Every call returns the same object. In Windows Forms builds the first call
        ''' also has the side effect of attaching the save-on-shutdown handler.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
               ' The unlocked check lets every call after the first skip the lock, so frequent
               ' reads of Default do not contend on it.
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        ' Checked again inside the lock because two threads can both pass the
                        ' outer check. Without this check both would call AddHandler, and
                        ' AutoSaveSettings would run twice at shutdown.
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                ' Reached in every build type; without the Windows Forms symbol only this line
                ' remains in the getter.
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' ApplicationScopedSetting makes the value read-only at run time, which is why no setter
        ''' exists. DefaultSettingValue supplies the string used when the configuration has no
        ''' entry. SpecialSetting marks the value as a web service URL.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://iportal.3300.ir/almassms.asmx"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_Negin_AlmasSms() As String
            Get
                ' The indexer key must match the property name character for character, because
                ' the store discovers its settings by reflecting over these properties. Renaming
                ' the property without changing the key makes the lookup fail at run time.
                Return CType(Me("RALVELIN_SMS_WS_Negin_AlmasSms"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://websms.ir/webservice/index.php"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_Websms_samWSDL() As String
            Get
                ' Same lookup pattern as above. The stored value is a string and is returned
                ' without any check or change.
                Return CType(Me("RALVELIN_SMS_WS_Websms_samWSDL"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://smsmelli.com/class/sms/webservice2/server.php"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_SmsMelli_smsserver() As String
            Get
                Return CType(Me("RALVELIN_SMS_WS_SmsMelli_smsserver"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://sms1000.ir/webservice/sms.asmx"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_Rahyab_sms() As String
            Get
                Return CType(Me("RALVELIN_SMS_WS_Rahyab_sms"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://parsasms.com/webservice/webservice.asmx"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_Parsasms_WebService() As String
            Get
                ' Returns the configured address as stored. A value from the configuration file
                ' replaces the attribute default without any check of its format.
                Return CType(Me("RALVELIN_SMS_WS_Parsasms_WebService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://79.175.138.148/webservice/server.php"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_Almas_SMSWebService_() As String
            Get
                Return CType(Me("RALVELIN_SMS_WS_Almas_SMSWebService_"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://sms.hostiran.net/webservice/index.php"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_Hostiran_SmsWebService() As String
            Get
                ' The key keeps the same casing as the property name. Changing either one alone
                ' makes the two stop matching.
                Return CType(Me("RALVELIN_SMS_WS_Hostiran_SmsWebService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.sepahansms.com/smsSendWebServiceforphp.asmx"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_Sepahan_smsSendWebServiceforPHP() As String
            Get
                Return CType(Me("RALVELIN_SMS_WS_Sepahan_smsSendWebServiceforPHP"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://smspanel.trez.ir/TrezSmsService.asmx"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_Trez_TrezSmsService() As String
            Get
                Return CType(Me("RALVELIN_SMS_WS_Trez_TrezSmsService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://payamkotah.ir/service.asmx"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_PayamKotah_SMSPanel() As String
            Get
                ' Like the other properties, this can return an address from configuration that
                ' differs from the default shown in its attribute.
                Return CType(Me("RALVELIN_SMS_WS_PayamKotah_SMSPanel"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://api.payamak-panel.com/post/Actions.asmx"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_MeliPayamak_Actions() As String
            Get
                Return CType(Me("RALVELIN_SMS_WS_MeliPayamak_Actions"),String)
            End Get
        End Property

        ''' <summary>
        ''' This and the two properties around it have defaults that differ only in the last path
        ''' segment, so each needs its own setting key.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://api.payamak-panel.com/post/Send.asmx"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_MeliPayamak_Send_Send() As String
            Get
                Return CType(Me("RALVELIN_SMS_WS_MeliPayamak_Send_Send"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://api.payamak-panel.com/post/Receive.asmx"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_MeliPayanak_Recive_Receive() As String
            Get
                ' The key repeats the property name exactly as spelled, so both must be changed
                ' together.
                Return CType(Me("RALVELIN_SMS_WS_MeliPayanak_Recive_Receive"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://smsapp.ir/webservice/v2.asmx"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_SmsApp_v2() As String
            Get
                Return CType(Me("RALVELIN_SMS_WS_SmsApp_v2"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://linepayamak.ir/Post/Send.asmx"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_linepayamak_Send() As String
            Get
                Return CType(Me("RALVELIN_SMS_WS_linepayamak_Send"),String)
            End Get
        End Property

        ''' <summary>
        ''' The default includes a query string, and the getter returns it as part of the value
        ''' without changing it.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://ecosms.ir/webservice/index.php?debug=1"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property RALVELIN_SMS_WS_SmsG_samWSDL() As String
            Get
                ' The last endpoint lookup. It follows the same indexer-and-cast pattern as every
                ' property above.
                Return CType(Me("RALVELIN_SMS_WS_SmsG_samWSDL"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without naming this module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        ''' <summary>
        ''' Lets code reach the shared settings instance as My.Settings instead of
        ''' MySettings.Default.
        ''' </summary>
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                ' Goes through Default rather than the private field. In Windows Forms builds, the
                ' first use of My.Settings is therefore what attaches the save-on-shutdown
                ' handler.
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
