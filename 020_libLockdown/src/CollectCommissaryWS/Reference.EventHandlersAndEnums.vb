' Declares the completion-callback delegates for the CollectCommissary web service's asynchronous
' calls, along with two XmlSerializer enums, Codes and Statuses. Each delegate gives its handler
' the sender and an args object specific to one operation once that call finishes. Both enums sit
' in the service's XML namespace, so the member names, not the numbers, are what cross the wire.
Option Strict On
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CollectCommissaryWS
    
    ''' <summary>
    ''' Every delegate in this file has this shape, an Object sender and the operation's own args
    ''' type, and only the args type differs from one delegate to the next.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub ClearInvoiceReferenceCompletedEventHandler(ByVal sender As Object, ByVal e As ClearInvoiceReferenceCompletedEventArgs)
    
    ''' <summary>
    ''' Codes are serialized by member name, not number, so names must stay as written, including
    ''' the misspelled CreditCardTeirNotSet. Success is 0 here, unlike in TALSALIAResponseCodes, so an
    ''' unset Codes field reads as Success.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/CollectCommissary.asmx/")>  _
    Public Enum Codes
        
        Success = 0
        
        ''' <summary>
        ''' XmlSerializer writes and reads these values by name. A reply carrying a name that is
        ''' absent from this list makes deserialization throw, so a new server code has to be added
        ''' here before it can be received.
        ''' </summary>
        GeneralError = 1
        
        ReferenceNotValidForFacility = 2
        
        BatchNotInValidStatus = 3
        
        BatchNotFound = 4
        
        FacilityNotFound = 5
        
        ResidentGuidsMustBeSpecified = 6
        
        CreditCardTeirNotSet = 7
        
        InvalidCreditCardTier = 8
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetBatchStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchStatusCompletedEventArgs)
    
    ''' <summary>
    ''' GetHoldBalances and GetSettleHoldFailures each have their own handler type. A handler
    ''' written for one cannot be attached to the other's event, because the args types differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetHoldBalancesCompletedEventHandler(ByVal sender As Object, ByVal e As GetHoldBalancesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub GetSettleHoldFailuresCompletedEventHandler(ByVal sender As Object, ByVal e As GetSettleHoldFailuresCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub SettleHoldsCompletedEventHandler(ByVal sender As Object, ByVal e As SettleHoldsCompletedEventArgs)
    
    ''' <summary>
    ''' The default value 0 is Created, so a Statuses field left unset reads as Created. As with
    ''' Codes, values travel as names, and the numbers only govern in-process casts and comparisons.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.example/Services/CollectCommissary.asmx/")>  _
    Public Enum Statuses
        
        Created = 0
        
        Exported = 1
        
        ''' <summary>
        ''' The Holds, Settle and Credits stages each come as an Initiated value followed by its
        ''' Complete value one higher: HoldsInitiated 2 and HoldsComplete 3, SettleInitiated 4 and
        ''' SettleComplete 5, CreditsInitiated 6 and CreditsComplete 7.
        ''' </summary>
        HoldsInitiated = 2
        
        HoldsComplete = 3
        
        SettleInitiated = 4
        
        SettleComplete = 5
        
        CreditsInitiated = 6
        
        CreditsComplete = 7
        
        ReceiptsPosted = 8
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub TriggerHoldsCompletedEventHandler(ByVal sender As Object, ByVal e As TriggerHoldsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub UploadCreditDataCompletedEventHandler(ByVal sender As Object, ByVal e As UploadCreditDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub UploadOffsiteInvoiceReferenceCompletedEventHandler(ByVal sender As Object, ByVal e As UploadOffsiteInvoiceReferenceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub UploadOnsiteInvoiceReferenceCompletedEventHandler(ByVal sender As Object, ByVal e As UploadOnsiteInvoiceReferenceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub UploadReceiptDataCompletedEventHandler(ByVal sender As Object, ByVal e As UploadReceiptDataCompletedEventArgs)
    
End Namespace
