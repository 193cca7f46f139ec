' Declares the serializable enums and one response type of the CCService data contract, each
' mapped by XmlTypeAttribute into the SecureService data-contract namespace so that XmlSerializer
' can read and write them. XmlSerializer writes and reads enum members as their names, so each
' name must match the text on the wire. The numeric values matter only where code converts these
' enums to or from Integer. GetWeeklyDepositTotalResponse pairs its Total with a TotalSpecified
' flag, and the serializer uses that flag to tell a sent zero from an absent element.
Option Strict Off
Option Explicit On

' Data enums and types of the CCService web reference that its client methods and data types
' name, in the form the proxy generator gives them. The enums whose
' service twin 020 holds (libLockdown.CCService) carry the same members.

Namespace CreditCardFunctions

    ''' <summary>
    ''' XmlSerializer reads each member by its exact, case-sensitive name. A name in the XML that
    ''' the enum does not list makes deserialization fail rather than map to a default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Enum EnumsCCResponseCodes
        
        ''' <summary>
        ''' The explicit values 0 to 3 equal the default positions, so reordering the members here
        ''' would still keep each one's number.
        ''' </summary>
        TransactionApproved = 0
        
        TransactionDeclined = 1
        
        ProcessingError = 2
        
        HeldForReview = 3
    End Enum
    
    ''' <summary>
    ''' Code that casts between this enum and Integer depends on the numbers below. The XML carries
    ''' only the names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Enum PaymentMethodPaymentMethodTypes
        
        CreditCard = 0
        
        WorkReleaseDebit = 1
        
        PropertyCreditCard = 2
        
        VirtualDebitCard = 3
    End Enum
    
    ''' <summary>
    ''' Members without explicit values number from 0 in declaration order: Unspecified 0,
    ''' EmbeddedLockdown 1, eChargeResidentCard 2, eGiftCardBuy 3. Inserting a member in the middle
    ''' shifts the numbers after it, although their XML names stay the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Enum ATMTransactionSourceTypes
        
        Unspecified
        
        EmbeddedLockdown
        
        eChargeResidentCard
        
        eGiftCardBuy
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Enum ATMTransactionBatchMethods
        
        ''' <summary>
        ''' Realtime is 0 and Batch is 1 by position. The same two names in
        ''' ICCServiceAuthorizeBatchTypes form a separate type, so converting between the two needs
        ''' an explicit cast or a name lookup.
        ''' </summary>
        Realtime
        
        Batch
    End Enum
    
    ' The members of the enums below are named by no caller; they are the plain set the names give.
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Enum ATMTransactionAuthTypes
        
        Sale
        
        AuthOnly
        
        Capture
        
        Refund
        
        Void
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Enum ICCServiceAuthorizeBatchTypes
        
        Realtime
        
        Batch
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Enum AcculynkLanguages
        
        English
        
        Spanish
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Enum RemovePaymentMethodResponseResponseCodes
        
        Success
        
        Failure
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Enum AuthorizeCreditCardsResponseResponseCodes
        
        Success
        
        Failure
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Enum TransactionBatchBatchStatuses
        
        Open
        
        Processing
        
        Complete
        
        Failed
    End Enum
    
    ' The debit card libraries of libDebitCards.ModGeneral.DebitLibrary.
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Enum DebitCardErrorDebitCardLibrary
        
        ''' <summary>
        ''' dlDebitStore keeps its lower-case start because the serializer matches names exactly.
        ''' Capitalising it would break reading and writing that value.
        ''' </summary>
        Caldenex = 0
        
        Rapid = 1
        
        dlDebitStore = 2
        
        SecureDebit = 3
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Public Enum DebitCardErrorErrorType
        
        Load
        
        Unload
        
        Balance
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")>  _
    Partial Public Class GetWeeklyDepositTotalResponse
        
        ''' <summary>
        ''' Serialized as an xs:decimal element. When that element is absent, Total stays 0 and only
        ''' TotalSpecified shows the difference.
        ''' </summary>
        Public Total As Decimal
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. By the XmlSerializer's Specified-suffix rule,
        ''' Total is written only while this is True, and it is set True when Total is read from a
        ''' message.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public TotalSpecified As Boolean
    End Class
End Namespace
