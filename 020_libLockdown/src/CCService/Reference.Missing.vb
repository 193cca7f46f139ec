' Declares the types that the CCService web service client sends and receives as XML. Each is a
' plain class of public fields or properties, or an enum, and holds no logic. XmlSerializer writes
' each type under the XML namespace named in its XmlTypeAttribute. Responses carry a
' CCResponseCodes value, GetCCResponseResult nests an array of CCTransactionResponse beside a
' RequestResults status, and WSPaymentMethod2 carries a PaymentMethodTypes. The serializer turns
' field names and enum member names straight into XML text, so renaming a member or an enum value
' changes what is sent and what can be read back.
Option Strict Off
Option Explicit On

' Data types of the CCServiceLegacy web reference that its client methods send and return, in
' the form the proxy generator gives them. The same service's types stand in 007's
' ResidentCardService and 021's CreditCardFunctions, which 020 cannot reference.

Namespace CCService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Partial Public Class AccessTokenAnswerComponents
        
        ''' <summary>
        ''' Backing store for EncryptedAnswer. XmlSerializer ignores private fields, so this value
        ''' reaches the XML only through the public property.
        ''' </summary>
        Private encryptedAnswerField As String
        
        ''' <summary>
        ''' The property does no checking or conversion, so whatever string the caller sets, Nothing
        ''' included, is what gets serialized.
        ''' </summary>
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                Me.encryptedAnswerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer backing field, so an EmailCode that was never set reads as 0 rather than
        ''' Nothing.
        ''' </summary>
        Private emailCodeField As Integer
        
        ''' <summary>
        ''' Travels together with EncryptedAnswer. The same pair, named encryptedAnswer and
        ''' emailCode, opens every request body in the CSGDebitTimeProxy messages.
        ''' </summary>
        Public Property EmailCode() As Integer
            Get
                Return Me.emailCodeField
            End Get
            Set
                Me.emailCodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The explicit numbers 0 to 3 fix each member's integer value, but XmlSerializer writes enum
    ''' members by name, so the names are what travel in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Public Enum CCResponseCodes
        
        ''' <summary>
        ''' Has value 0, the default of any CCResponseCodes field that was never assigned, so a
        ''' newly constructed response already reads as TransactionApproved.
        ''' </summary>
        TransactionApproved = 0
        
        TransactionDeclined = 1
        
        ProcessingError = 2
        
        HeldForReview = 3
    End Enum
    
    ''' <summary>
    ''' Mapped by member name, like CCResponseCodes. CreditCard has value 0, so it is what a
    ''' WSPaymentMethod2 holds when its Type was never set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Public Enum PaymentMethodTypes
        
        CreditCard = 0
        
        WorkReleaseDebit = 1
        
        PropertyCreditCard = 2
        
        VirtualDebitCard = 3
    End Enum
    
    ''' <summary>
    ''' Status of a GetCCResponseResult call as a whole, kept apart from each transaction's own
    ''' CCResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Public Enum RequestResults
        
        Success = 0
        
        ErrorRetrievingData = 1
    End Enum
    
    ''' <summary>
    ''' No explicit values, so the members take 0, 1, 2 and 3 in declaration order. Inserting a
    ''' member shifts the integers of every member after it, though the XML names stay the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Public Enum SourceTypes
        
        Unspecified
        
        EmbeddedLockdown
        
        eChargeResidentCard
        
        eGiftCardBuy
    End Enum
    
    ''' <summary>
    ''' Realtime is 0 and Batch is 1, by declaration order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Public Enum BatchMethods
        
        Realtime
        
        Batch
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Partial Public Class CCAuthorizeResponse
        
        ''' <summary>
        ''' Public fields rather than properties. XmlSerializer handles both, writing each field as
        ''' an element named after it.
        ''' </summary>
        Public CCResponse As CCResponseCodes
        
        Public ResponseReasonCode As String
        
        ''' <summary>
        ''' GCNumber is Integer here but Long in CCTransaction. With Option Strict Off, assigning
        ''' that Long here compiles, but a value such as 3000000000, above 2147483647, throws
        ''' OverflowException at run time.
        ''' </summary>
        Public GCNumber As Integer
        
        Public TransactionID As Integer
        
        Public CCTransactionID As String
        
        Public CCAuthorization As String
        
        Public Message As String
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Partial Public Class CCAuthorizeEncryptedResponse
        
        ''' <summary>
        ''' Repeats every field of CCAuthorizeResponse and adds FirstName, Lastname and Last4CC. The
        ''' two classes share no base type, so code that handles both must copy them field by field.
        ''' </summary>
        Public CCResponse As CCResponseCodes
        
        Public ResponseReasonCode As String
        
        Public GCNumber As Integer
        
        Public TransactionID As Integer
        
        Public CCTransactionID As String
        
        Public CCAuthorization As String
        
        Public Message As String
        
        Public FirstName As String
        
        ''' <summary>
        ''' The field name is the element name, so Lastname keeps its lower-case n, unlike LastName
        ''' in WSPaymentMethod2.
        ''' </summary>
        Public Lastname As String
        
        Public Last4CC As String
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Partial Public Class CCTransactionResponse
        
        Public CCResponse As CCResponseCodes
        
        Public ResponseReasonCode As String
        
        Public GCNumber As Integer
        
        ''' <summary>
        ''' Identifies the transaction by a Guid, where the authorize responses use an Integer
        ''' TransactionID.
        ''' </summary>
        Public TransactionGUID As System.Guid
        
        Public CCTransactionID As String
        
        Public CCAuthorization As String
        
        Public Message As String
        
        Public Last4CC As String
        
        Public Depositor As String
        
        ''' <summary>
        ''' TotalAmount and FeeAmount are Integer while CCTransaction.Amount is Long, so the same
        ''' overflow rule applies when an amount moves between them.
        ''' </summary>
        Public TotalAmount As Integer
        
        Public FeeAmount As Integer
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Partial Public Class GetCCResponseResult
        
        ''' <summary>
        ''' If the reply has no transaction elements this array may come back as Nothing or with
        ''' zero length, so handle both cases before indexing it.
        ''' </summary>
        Public Transactions() As CCTransactionResponse
        
        Public RequestResult As RequestResults
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Partial Public Class CCTransaction
        
        ''' <summary>
        ''' ClientDatePosted and ServerDatePosted are non-nullable Date values, so XmlSerializer
        ''' always writes them. One that was never set goes out as Date.MinValue rather than being
        ''' left out.
        ''' </summary>
        Public GCNumber As Long
        
        Public DepositorGUID As System.Guid
        
        Public ResidentGUID As System.Guid
        
        Public Amount As Long
        
        Public Last4CC As String
        
        Public ATMCode As String
        
        Public ClientDatePosted As Date
        
        Public ServerDatePosted As Date
        
        Public CustomerCode As String
        
        ''' <summary>
        ''' Same name and type as CCTransactionResponse.TransactionGUID, so the two can be compared
        ''' directly.
        ''' </summary>
        Public TransactionGUID As System.Guid
        
        Public DepositorIP As String
        
        Public UserAgent As String
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Partial Public Class WSPaymentMethod2
        
        ''' <summary>
        ''' ExMonth and ExYear are strings, so nothing in this type checks that a month lies between
        ''' 1 and 12.
        ''' </summary>
        Public Name As String
        
        Public MaskedAccount As String
        
        Public PaymentTicket As System.Guid
        
        Public FirstName As String
        
        Public LastName As String
        
        Public MiddleName As String
        
        Public Suffix As String
        
        Public Address1 As String
        
        Public Address2 As String
        
        Public City As String
        
        Public State As String
        
        Public ZIP As String
        
        ''' <summary>
        ''' The brackets are needed because Type is a Visual Basic keyword. They do not change the
        ''' element name, which is still Type.
        ''' </summary>
        Public [Type] As PaymentMethodTypes
        
        Public ExMonth As String
        
        Public ExYear As String
        
        Public IsSubscriptionMethod As Boolean
        
        Public ID As Integer
        
        Public CardType As String
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Partial Public Class wsATMTransaction
        
        ''' <summary>
        ''' A flat record of one transaction with its card, depositor and recipient details. Every
        ''' value-type field, whether Integer, Date, Boolean or Guid, is always written, whether or
        ''' not it was set.
        ''' </summary>
        Public TransactionID As Integer
        
        Public CustomerID As Integer
        
        Public ATMCode As String
        
        Public ATMReceiptNumber As String
        
        Public TransactionType As Integer
        
        Public TotalAmount As Integer
        
        Public GiftCardAmount As Integer
        
        Public FeeAmount As Integer
        
        Public TaxAmount As Integer
        
        Public ServerDatePosted As Date
        
        Public ATMDatePosted As Date
        
        Public DepositComment As String
        
        Public Depositor As String
        
        ''' <summary>
        ''' A plain Integer here, unlike the CCResponseCodes fields of the response types, so it
        ''' goes into the XML as a number rather than as an enum member name.
        ''' </summary>
        Public CCResponse As Integer
        
        Public CCErrorCode As String
        
        Public CCErrorMessage As String
        
        Public CCNumber As String
        
        Public CCAuthorization As String
        
        Public CCAVSResponse As String
        
        Public CCAVSAddress As String
        
        Public CCAVSZIP As String
        
        Public CCLocation As String
        
        Public CCTransactionID As String
        
        Public CCExpiration As String
        
        ''' <summary>
        ''' InamteID is a String while InmateInternalID is an Integer. Both names are element names
        ''' and must stay as spelled.
        ''' </summary>
        Public InamteID As String
        
        Public InmateInternalID As Integer
        
        Public FirstName As String
        
        Public MiddleName As String
        
        Public LastName As String
        
        Public SurName As String
        
        Public Age As String
        
        Public IsACH As Boolean
        
        ''' <summary>
        ''' ACHBatchDate is a non-nullable Date, so a transaction whose IsACH is False still carries
        ''' a date, which is Date.MinValue when it was never set.
        ''' </summary>
        Public ACHBatchDate As Date
        
        Public AuthType As Integer
        
        Public DepositorIP As String
        
        Public UserAgent As String
        
        Public DepositorGUID As System.Guid
        
        Public RecipientGUID As System.Guid
        
        Public TransactionGUID As System.Guid
    End Class
End Namespace
