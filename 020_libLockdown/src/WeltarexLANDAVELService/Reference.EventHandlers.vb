' Declares the completion callback signatures for the asynchronous calls of a SOAP web-service
' client built on System.Web.Services. Every delegate takes the raising object as sender and a
' result type tied to one operation as e, so a handler written for one operation cannot be
' attached to another. With Option Strict On, a handler whose e parameter would need a narrowing
' conversion fails at compile time.
Option Strict On
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WeltarexLANDAVELService
    
    ''' <summary>
    ''' Each delegate pairs one operation with its own EventArgs type. Handlers are not
    ''' interchangeable between operations, even though the parameter shapes look alike.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub AddBondCompletedEventHandler(ByVal sender As Object, ByVal e As AddBondCompletedEventArgs)
    
    ''' <summary>
    ''' The three AvailableBonds handlers here differ only in their args type, one for each lookup:
    ''' by armband, by arrest, and full.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub AvailableBondsByArmbandCompletedEventHandler(ByVal sender As Object, ByVal e As AvailableBondsByArmbandCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub AvailableBondsByArrestCompletedEventHandler(ByVal sender As Object, ByVal e As AvailableBondsByArrestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub AvailableBondsFullCompletedEventHandler(ByVal sender As Object, ByVal e As AvailableBondsFullCompletedEventArgs)
    
    ''' <summary>
    ''' The lowercase "by" in AvailableBondsbyIncarno is part of the name, and the args type uses
    ''' the same spelling. Keep both unchanged when referring to them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub AvailableBondsbyIncarnoCompletedEventHandler(ByVal sender As Object, ByVal e As AvailableBondsbyIncarnoCompletedEventArgs)
    
    ''' <summary>
    ''' Anything the CellChanges call reports comes through e, so a handler reads it from e and not
    ''' from sender.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub CellChangesCompletedEventHandler(ByVal sender As Object, ByVal e As CellChangesCompletedEventArgs)
    
    ''' <summary>
    ''' ClearDirtyFlag has its own args type, so a CellChanges handler cannot be reused here even
    ''' though both take only sender and e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub ClearDirtyFlagCompletedEventHandler(ByVal sender As Object, ByVal e As ClearDirtyFlagCompletedEventArgs)
    
    ''' <summary>
    ''' Detainee lookups split by key the same way as the bond lookups: armband, Din and full each
    ''' report through a separate handler type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub DetaineeByArmBandCompletedEventHandler(ByVal sender As Object, ByVal e As DetaineeByArmBandCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub DetaineeByDinCompletedEventHandler(ByVal sender As Object, ByVal e As DetaineeByDinCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub DetaineeFullCompletedEventHandler(ByVal sender As Object, ByVal e As DetaineeFullCompletedEventArgs)
    
    ''' <summary>
    ''' HeldBondsALL and HeldBondsByBondNo need distinct handlers, and the "ALL" capitalisation is
    ''' part of the name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub HeldBondsALLCompletedEventHandler(ByVal sender As Object, ByVal e As HeldBondsALLCompletedEventArgs)
    
    ''' <summary>
    ''' The e parameter must be HeldBondsByBondNoCompletedEventArgs or a wider type, because Option
    ''' Strict On rejects a narrower one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub HeldBondsByBondNoCompletedEventHandler(ByVal sender As Object, ByVal e As HeldBondsByBondNoCompletedEventArgs)
    
End Namespace
