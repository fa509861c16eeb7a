'------------------------------------------------------------------------------
' The application settings (app.config): the addresses the three SOAP proxies read.
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://app.vendor.example/LorlavoWebserverService.asmx")> _
        Public ReadOnly Property lorlavo_lorlavo_LorlavoWebserverService() As String
            Get
                Return CType(Me("lorlavo_lorlavo_LorlavoWebserverService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://ws.valdara.ir/SMS_WebServer.asmx")> _
        Public ReadOnly Property lorlavo_ir_valdara_ws_SMS_WebServer_Service() As String
            Get
                Return CType(Me("lorlavo_ir_valdara_ws_SMS_WebServer_Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay")> _
        Public ReadOnly Property lorlavo_smsservice_MessageRelayService() As String
            Get
                Return CType(Me("lorlavo_smsservice_MessageRelayService"), String)
            End Get
        End Property
    End Class
End Namespace
