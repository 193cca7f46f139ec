' Plain data classes and enums that carry card deposit requests, ATM and card transaction records,
' stored payment methods and authorization results in XML form. Each class holds only public
' fields, which XmlSerializer writes as elements in declaration order under one shared XML
' namespace, so field names, order and types together make up the wire format. Requests such as
' clCCAuthorizeRequest go out, and results come back as CCAuthorizeResponse,
' CCAuthorizeEncryptedResponse or a GetCCResponseResult that wraps an array of
' CCTransactionResponse. Each result's status is read from CCResponseCodes. No type holds behavior
' or shared state, so no call order is needed.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ResidentCardService
    
    ''' <summary>
    ''' Every type repeats this XmlTypeAttribute namespace. Changing it on one type alone would make
    ''' that type's elements stop matching the schema the other side expects.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://secure.alvoza.example/Legacy")>  _
    Public Class clCCAuthorizeRequest
        
        Public JailCode As String
        
        Public SourceCode As String
        
        ''' <summary>
        ''' The amounts are separate Integer fields, and nothing here ties TotalAmount to the
        ''' others. Any rule that relates them must be kept by whoever fills the object.
        ''' </summary>
        Public TotalAmount As Integer
        
        Public GiftCardAmount As Integer
        
        Public FeeAmount As Integer
        
        Public TaxAmount As Integer
        
        Public ClientDatePosted As Date
        
        Public DepositComment As String
        
        Public DepositorFirstName As String
        
        Public DepositorLastName As String
        
        Public DepositorMiddleName As String
        
        Public DepositorSuffix As String
        
        Public DepositorName As String
        
        Public CCNumber As String
        
        Public CCAddress As String
        
        Public CCZIP As String
        
        Public CCExMonth As String
        
        Public CCExYear As String
        
        Public ResidentID As String
        
        Public ResidentInternalID As Integer
        
        Public ResidentFirstName As String
        
        Public ResidentMiddleName As String
        
        Public ResidentLastName As String
        
        Public ResidentSuffix As String
        
        Public ResidentAge As String
        
        Public CVC As String
        
        Public CCAction As String
        
        Public ECI As String
        
        Public CAVV As String
        
        Public CCTransactionID As String
        
        Public OrigAuthType As Integer
        
        Public Track1Data As String
        
        Public Track2Data As String
        
        ''' <summary>
        ''' A Guid serializes as its string form. An unset Guid field is still written rather than
        ''' left out, because it is a value type.
        ''' </summary>
        Public TransactionGUID As Guid
        
        Public UserIP As String
        
        Public UserAgentString As String
        
        Public PaymentMethodTicket As Guid
        
        Public IsEmailRenewal As Boolean
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://secure.alvoza.example/Legacy")>  _
    Public Class wsATMCustomer
        
        Public CustomerID As Integer
        
        Public Code As String
        
        Public Name As String
        
        Public Address As String
        
        Public City As String
        
        Public State As String
        
        Public ZIP As String
        
        Public Phone As String
        
        Public Fax As String
        
        Public ContactName As String
        
        Public SheriffName As String
        
        Public IsACH As Boolean
        
        Public BankName As String
        
        Public BankRoutingNumber As String
        
        Public BankAccountNumber As String
        
        Public BankAccountType As String
        
        Public IsActive As Boolean
        
        Public UTCOffset As Double
        
        Public DaylightSavingAdjust As Boolean
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://secure.alvoza.example/Legacy")>  _
    Public Class wsATMTransaction
        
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
        ''' XmlSerializer takes the element name from the field name exactly. Renaming InamteID
        ''' would therefore change the XML element, and incoming data would no longer fill it.
        ''' </summary>
        Public InamteID As String
        
        Public InmateInternalID As Integer
        
        Public FirstName As String
        
        Public MiddleName As String
        
        Public LastName As String
        
        Public SurName As String
        
        Public Age As String
        
        Public IsACH As Boolean
        
        Public ACHBatchDate As Date
        
        Public AuthType As Integer
        
        Public DepositorIP As String
        
        Public UserAgent As String
        
        Public DepositorGUID As Guid
        
        Public RecipientGUID As Guid
        
        Public TransactionGUID As Guid
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://secure.alvoza.example/Legacy")>  _
    Public Class CCTransactionResponse
        
        ''' <summary>
        ''' Enum fields are written by member name. If the CCResponse element is missing on input,
        ''' the field keeps its default 0, which is TransactionApproved.
        ''' </summary>
        Public CCResponse As CCResponseCodes
        
        Public ResponseReasonCode As String
        
        Public GCNumber As Integer
        
        Public TransactionGUID As Guid
        
        Public CCTransactionID As String
        
        Public CCAuthorization As String
        
        Public Message As String
        
        Public Last4CC As String
        
        Public Depositor As String
        
        Public TotalAmount As Integer
        
        Public FeeAmount As Integer
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://secure.alvoza.example/Legacy")>  _
    Public Class GetCCResponseResult
        
        ''' <summary>
        ''' Transactions stays Nothing when no array element arrives, so check it before iterating.
        ''' RequestResult separates Success from ErrorRetrievingData independently of the array.
        ''' </summary>
        Public Transactions() As CCTransactionResponse
        
        Public RequestResult As RequestResults
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://secure.alvoza.example/Legacy")>  _
    Public Class CCTransaction
        
        ''' <summary>
        ''' GCNumber is Long here but Integer in the response classes. Copying a value above
        ''' 2,147,483,647 into those classes with CInt throws OverflowException.
        ''' </summary>
        Public GCNumber As Long
        
        Public DepositorGUID As Guid
        
        Public ResidentGUID As Guid
        
        Public Amount As Long
        
        Public Last4CC As String
        
        Public ATMCode As String
        
        Public ClientDatePosted As Date
        
        Public ServerDatePosted As Date
        
        Public CustomerCode As String
        
        Public TransactionGUID As Guid
        
        Public DepositorIP As String
        
        Public UserAgent As String
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://secure.alvoza.example/Legacy")>  _
    Public Class WSPaymentMethod2
        
        Public Name As String
        
        Public MaskedAccount As String
        
        Public PaymentTicket As Guid
        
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
        ''' Type is a reserved word in Visual Basic, so the brackets are required. The serialized
        ''' element is still named Type.
        ''' </summary>
        Public [Type] As PaymentMethodTypes
        
        Public ExMonth As String
        
        Public ExYear As String
        
        Public IsSubscriptionMethod As Boolean
        
        Public ID As Integer
        
        Public CardType As String
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://secure.alvoza.example/Legacy")>  _
    Public Class CCAuthorizeEncryptedResponse
        
        Public CCResponse As CCResponseCodes
        
        Public ResponseReasonCode As String
        
        Public GCNumber As Integer
        
        Public TransactionID As Integer
        
        Public CCTransactionID As String
        
        Public CCAuthorization As String
        
        Public Message As String
        
        Public FirstName As String
        
        Public Lastname As String
        
        Public Last4CC As String
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://secure.alvoza.example/Legacy")>  _
    Public Class CCAuthorizeResponse
        
        Public CCResponse As CCResponseCodes
        
        Public ResponseReasonCode As String
        
        Public GCNumber As Integer
        
        Public TransactionID As Integer
        
        Public CCTransactionID As String
        
        Public CCAuthorization As String
        
        Public Message As String
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://secure.alvoza.example/Legacy")>  _
    Public Enum CCResponseCodes
        
        TransactionApproved = 0
        
        TransactionDeclined = 1
        
        ProcessingError = 2
        
        HeldForReview = 3
    End Enum
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://secure.alvoza.example/Legacy")>  _
    Public Enum PaymentMethodTypes
        
        CreditCard = 0
        
        WorkReleaseDebit = 1
        
        PropertyCreditCard = 2
        
        VirtualDebitCard = 3
    End Enum
    
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://secure.alvoza.example/Legacy")>  _
    Public Enum RequestResults
        
        Success = 0
        
        ErrorRetrievingData = 1
    End Enum
End Namespace
