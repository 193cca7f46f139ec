''' <summary>
''' The project's settings, My.Settings (My/MySettingsProperty.vb): the default endpoints of the web
''' references, which their proxies' constructors read. An application's config file may override them.
''' </summary>
<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0")>
Partial Friend NotInheritable Class Settings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Private Shared defaultInstance As Settings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New Settings()), Settings)

    Public Shared ReadOnly Property [Default]() As Settings
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.ApplicationScopedSettingAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
     Global.System.Configuration.DefaultSettingValueAttribute("https://calrevel.example/InmateRepositoryUploadService.asmx")>
    Public ReadOnly Property libLockdown_CalrevelUploadService_InmateRepositoryUploadService() As String
        Get
            Return CType(Me("libLockdown_CalrevelUploadService_InmateRepositoryUploadService"), String)
        End Get
    End Property

    <Global.System.Configuration.ApplicationScopedSettingAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
     Global.System.Configuration.DefaultSettingValueAttribute("https://payments.example/services/ComAppDebitTimeProxy.asmx")>
    Public ReadOnly Property libLockdown_ComAppDebitTimeProxy_ComAppDebitTimeProxy1() As String
        Get
            Return CType(Me("libLockdown_ComAppDebitTimeProxy_ComAppDebitTimeProxy1"), String)
        End Get
    End Property

    <Global.System.Configuration.ApplicationScopedSettingAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
     Global.System.Configuration.DefaultSettingValueAttribute("https://deposits.example/services/HomeWAVDebitTimeProxy.asmx")>
    Public ReadOnly Property libLockdown_HomeWAVDebitTimeProxy_HomeWAVDebitTimeProxy1() As String
        Get
            Return CType(Me("libLockdown_HomeWAVDebitTimeProxy_HomeWAVDebitTimeProxy1"), String)
        End Get
    End Property

    <Global.System.Configuration.ApplicationScopedSettingAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
     Global.System.Configuration.DefaultSettingValueAttribute("http://oms-app.example:8081/OMS-API/Accounting")>
    Public ReadOnly Property libLockdown_OMSAccountingService_AccountingWSEJBService() As String
        Get
            Return CType(Me("libLockdown_OMSAccountingService_AccountingWSEJBService"), String)
        End Get
    End Property

    <Global.System.Configuration.ApplicationScopedSettingAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
     Global.System.Configuration.DefaultSettingValueAttribute("http://oms-app.example:8081/OMS-API/Book")>
    Public ReadOnly Property libLockdown_OMSBookingService_BookInmateWSEJBService() As String
        Get
            Return CType(Me("libLockdown_OMSBookingService_BookInmateWSEJBService"), String)
        End Get
    End Property
End Class
