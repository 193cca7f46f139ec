Option Strict On
Option Explicit On


Namespace My

<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.9.0.0"),  _
 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Friend NotInheritable Class MySettings
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
    
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
    
    Public Shared ReadOnly Property [Default]() As MySettings
        Get
            
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=(local)\SQLEXPRESS;Initial Catalog=PelnoLioDB1;Integrated Security=True")>  _
    Public ReadOnly Property PelnoLioDB1ConnectionString() As String
        Get
            Return CType(Me("PelnoLioDB1ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=(local)\PRIDELOR;Initial Catalog=PelnoLioDB48;Integrated Security=True")>  _
    Public ReadOnly Property PelnoLioDB48ConnectionString() As String
        Get
            Return CType(Me("PelnoLioDB48ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=devlaptop.example\PRIDELOR;Initial Catalog=PelnoLioDB12020;Integrated Secu"& _ 
            "rity=True")>  _
    Public ReadOnly Property PelnoLioDB12020ConnectionString() As String
        Get
            Return CType(Me("PelnoLioDB12020ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=dbhost1.example\PRIDELOR;Initial Catalog=PelnoLioDB4063;Integrated Security="& _ 
            "True")>  _
    Public ReadOnly Property PelnoLioDB4063ConnectionString() As String
        Get
            Return CType(Me("PelnoLioDB4063ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=pc1.example\PRIDELOR;Initial Catalog=PelnoLioDB5;Persist Security Info="& _ 
            "True")>  _
    Public ReadOnly Property PelnoLioDB5ConnectionString() As String
        Get
            Return CType(Me("PelnoLioDB5ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=dbhost1.example\PRIDELOR_NEW;Initial Catalog=PelnoLioDB5073;Integrated Securi"& _ 
            "ty=True")>  _
    Public ReadOnly Property PelnoLioDB5073ConnectionString() As String
        Get
            Return CType(Me("PelnoLioDB5073ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=(local)\PRIDELOR;Initial Catalog=PelnoLioDB70;Integrated Security=True")>  _
    Public ReadOnly Property PelnoLioDB70ConnectionString() As String
        Get
            Return CType(Me("PelnoLioDB70ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(10)&"<SerializableConnectionStrin"& _ 
            "g xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3"& _ 
            ".org/2001/XMLSchema"">"&Global.Microsoft.VisualBasic.ChrW(10)&"  <ConnectionString>Data Source=devlaptop.example\PRIDELOR;Initial Catal"& _ 
            "og=PelnoLioDB12022;Integrated Security=True;/ConnectionString>"&Global.Microsoft.VisualBasic.ChrW(10)&"  <ProviderName>System.Data.SqlClie"& _ 
            "nt</ProviderName>"&Global.Microsoft.VisualBasic.ChrW(10)&"</SerializableConnectionString>")>  _
    Public ReadOnly Property PelnoLioDB12022ConnectionString1() As String
        Get
            Return CType(Me("PelnoLioDB12022ConnectionString1"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
    Public ReadOnly Property PelnoLioDB15173ConnectionString() As String
        Get
            Return CType(Me("PelnoLioDB15173ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=dbhost1.example\PRIDELOR_NEW;Initial Catalog=TFSites;Integrated Security=Tr"& _ 
            "ue")>  _
    Public ReadOnly Property TFSitesConnectionString() As String
        Get
            Return CType(Me("TFSitesConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=pc2.example\PRIDELOR;Initial Catalog=PelnoLioDB18;Integrated Security"& _ 
            "=True")>  _
    Public ReadOnly Property PelnoLioDB18ConnectionString() As String
        Get
            Return CType(Me("PelnoLioDB18ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=pc1.example\PRIDELOR;Initial Catalog=PelnoLioDB5;Integrated Security=Tru"& _ 
            "e")>  _
    Public ReadOnly Property PelnoLioDB5ConnectionString1() As String
        Get
            Return CType(Me("PelnoLioDB5ConnectionString1"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=pc3.example\PRIDELOR;Initial Catalog=PelnoLioDB15169;Integrated Security=True")>  _
    Public ReadOnly Property PelnoLioDB15169ConnectionString() As String
        Get
            Return CType(Me("PelnoLioDB15169ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=pc4.example\SQLEXPRESS;Initial Catalog=PelnoLioDB74;Integrated Security"& _ 
            "=True")>  _
    Public ReadOnly Property PelnoLioDB74ConnectionString() As String
        Get
            Return CType(Me("PelnoLioDB74ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=pc3.example\PRIDELOR;Initial Catalog=PelnoLioDB17241;Integrated Security=True")>  _
    Public ReadOnly Property PelnoLioDB17241ConnectionString() As String
        Get
            Return CType(Me("PelnoLioDB17241ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=(local)\PRIDELOR;Initial Catalog=ElneRio15169;Integrated Security=True")>  _
    Public ReadOnly Property ElneRio15169ConnectionString() As String
        Get
            Return CType(Me("ElneRio15169ConnectionString"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Data Source=(local)\PRIDELOR;Initial Catalog=TormeVik;Integrated Security=True")>  _
    Public ReadOnly Property TormeVikConnectionString() As String
        Get
            Return CType(Me("TormeVikConnectionString"),String)
        End Get
    End Property
End Class

<Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
Friend Module MySettingsProperty

    <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
    Friend ReadOnly Property Settings() As Global.clDatabase.My.MySettings
        Get
            Return Global.clDatabase.My.MySettings.Default
        End Get
    End Property
End Module
End Namespace
