' Declares the completion-callback delegates for two asynchronous web service operations,
' BatchImported and ClearOverrideDate.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FacilityAch
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub BatchImportedCompletedEventHandler(ByVal sender As Object, ByVal e As BatchImportedCompletedEventArgs)
    
    ''' <summary>
    ''' This delegate uses the plain AsyncCompletedEventArgs, so the handler gets only Error,
    ''' Cancelled and UserState and no result value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ClearOverrideDateCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
End Namespace
