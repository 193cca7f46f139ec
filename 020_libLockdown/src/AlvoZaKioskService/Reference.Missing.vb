' Defines the request and reply shapes that the web service client exchanges: plain data holders
' whose public properties each read and write one private backing field. XmlTypeAttribute places
' every type except ResponseBase and GenericResponse in the service's XML namespace; those two are
' declared in WSResponseObjects. With no element attributes, XmlSerializer turns each public
' property into an element of the same name, in declaration order. Renaming or reordering a
' property therefore changes what goes over the wire. Serializable also lets the runtime
' formatters serialize the backing fields. Value-type members are never Nothing, so an element
' missing from a reply leaves them at their type's default.
Option Strict Off
Option Explicit On

' Data types of the kiosk web reference (AlvoZaKioskService1) that its client methods send and
' return, in the form the proxy generator gives them, with the members the program uses.

Namespace AlvoZaKioskService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/alvozakioskservice/")>  _
    Partial Public Class AnswerComponents
        
        ''' <summary>
        ''' Kept and sent exactly as set; nothing in this class encrypts or decrypts it, so the
        ''' caller supplies the final text.
        ''' </summary>
        Private encryptedAnswerField As String
        
        Public Property EncryptedAnswer() As String
            Get
                ' The getter returns the stored field directly; reading never computes or changes
                ' anything.
                Return Me.encryptedAnswerField
            End Get
            Set
                ' The setter stores the value as given, with no trimming, range or null check and
                ' no change notification. Every property in this file follows the same plain field
                ' pattern.
                Me.encryptedAnswerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer, so the code is never Nothing: left unset it goes out as 0, and leading zeros
        ''' are not kept.
        ''' </summary>
        Private emailCodeField As Integer
        
        Public Property EmailCode() As Integer
            Get
                Return Me.emailCodeField
            End Get
            Set
                Me.emailCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/alvozakioskservice/")>  _
    Partial Public Class SendDepositToPhoneProviderResult
        
        ''' <summary>
        ''' An enum member. XmlSerializer reads and writes enum values by member name, so a reply
        ''' naming a member this enum lacks fails to deserialize instead of arriving as a number.
        ''' </summary>
        Private responseField As Responses
        
        Public Property Response() As Responses
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ErrorCode is text, not a number or enum, so callers compare it as a string; it stays
        ''' Nothing when the reply omits it.
        ''' </summary>
        Private errorCodeField As String
        
        Public Property ErrorCode() As String
            Get
                Return Me.errorCodeField
            End Get
            Set
                Me.errorCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Message is free text from the reply and may be Nothing alongside any Response value.
        ''' </summary>
        Private messageField As String
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/alvozakioskservice/")>  _
    Partial Public Class DebitCustFinancials
        
        ''' <summary>
        ''' Decimal keeps the amount exact in base ten. When the reply leaves it out it stays 0,
        ''' which cannot be told apart from a reported zero.
        ''' </summary>
        Private availableFundsField As Decimal
        
        Public Property AvailableFunds() As Decimal
            Get
                Return Me.availableFundsField
            End Get
            Set
                Me.availableFundsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/alvozakioskservice/")>  _
    Partial Public Class RemoteTransV2
        
        ''' <summary>
        ''' An Integer, so the value holds no fraction. OtherFee and TFFee below are Integers too,
        ''' and all three are 0 when not set.
        ''' </summary>
        Private amountField As Integer
        
        Public Property Amount() As Integer
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        Private aTMCodeField As String
        
        Public Property ATMCode() As String
            Get
                Return Me.aTMCodeField
            End Get
            Set
                Me.aTMCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Date, which XmlSerializer writes as an xs:dateTime value; when never set it holds
        ''' Date.MinValue, not Nothing.
        ''' </summary>
        Private aTMDatePostedField As Date
        
        Public Property ATMDatePosted() As Date
            Get
                Return Me.aTMDatePostedField
            End Get
            Set
                Me.aTMDatePostedField = value
            End Set
        End Property
        
        Private customerCodeField As String
        
        Public Property CustomerCode() As String
            Get
                Return Me.customerCodeField
            End Get
            Set
                Me.customerCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the two Date members, this is a String sent unchanged, so its format is whatever
        ''' the caller writes into it.
        ''' </summary>
        Private dateUploadedField As String
        
        Public Property DateUploaded() As String
            Get
                Return Me.dateUploadedField
            End Get
            Set
                Me.dateUploadedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A System.Guid, carried in XML as its hyphenated text form; like the other Guid members,
        ''' it cannot be Nothing.
        ''' </summary>
        Private depositorGUIDField As System.Guid
        
        Public Property DepositorGUID() As System.Guid
            Get
                Return Me.depositorGUIDField
            End Get
            Set
                Me.depositorGUIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DepositorIP and UserAgent are free text; no format or length is checked here.
        ''' </summary>
        Private depositorIPField As String
        
        Public Property DepositorIP() As String
            Get
                Return Me.depositorIPField
            End Get
            Set
                Me.depositorIPField = value
            End Set
        End Property
        
        Private gCNumberField As Integer
        
        Public Property GCNumber() As Integer
            Get
                Return Me.gCNumberField
            End Get
            Set
                Me.gCNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a String, so leading zeros survive, unlike in the Integer members; no length or
        ''' digit check is made here.
        ''' </summary>
        Private last4CCField As String
        
        Public Property Last4CC() As String
            Get
                Return Me.last4CCField
            End Get
            Set
                Me.last4CCField = value
            End Set
        End Property
        
        Private otherFeeField As Integer
        
        Public Property OtherFee() As Integer
            Get
                Return Me.otherFeeField
            End Get
            Set
                Me.otherFeeField = value
            End Set
        End Property
        
        Private phoneAccountField As String
        
        Public Property PhoneAccount() As String
            Get
                Return Me.phoneAccountField
            End Get
            Set
                Me.phoneAccountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Identifies the provider only by number; any Integer can be set and is sent unchanged.
        ''' </summary>
        Private phoneProviderIDField As Integer
        
        Public Property PhoneProviderID() As Integer
            Get
                Return Me.phoneProviderIDField
            End Get
            Set
                Me.phoneProviderIDField = value
            End Set
        End Property
        
        Private recipientGUIDField As System.Guid
        
        Public Property RecipientGUID() As System.Guid
            Get
                Return Me.recipientGUIDField
            End Get
            Set
                Me.recipientGUIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The second Date member, serialized the same way as ATMDatePosted and defaulting to
        ''' Date.MinValue when unset.
        ''' </summary>
        Private serverDatePostedField As Date
        
        Public Property ServerDatePosted() As Date
            Get
                Return Me.serverDatePostedField
            End Get
            Set
                Me.serverDatePostedField = value
            End Set
        End Property
        
        Private tFFeeField As Integer
        
        Public Property TFFee() As Integer
            Get
                Return Me.tFFeeField
            End Get
            Set
                Me.tFFeeField = value
            End Set
        End Property
        
        Private transactionGUIDField As System.Guid
        
        Public Property TransactionGUID() As System.Guid
            Get
                Return Me.transactionGUIDField
            End Get
            Set
                Me.transactionGUIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain Integer rather than an enum, so any value can be set and sent; this class does
        ''' not limit it to a known set.
        ''' </summary>
        Private typeField As Integer
        
        Public Property Type() As Integer
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        Private userAgentField As String
        
        Public Property UserAgent() As String
            Get
                Return Me.userAgentField
            End Get
            Set
                Me.userAgentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared last, so XmlSerializer writes it after UserAgent; moving members changes the
        ''' element order in the request.
        ''' </summary>
        Private reversedTransactionGUIDField As System.Guid
        
        Public Property ReversedTransactionGUID() As System.Guid
            Get
                Return Me.reversedTransactionGUIDField
            End Get
            Set
                Me.reversedTransactionGUIDField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/alvozakioskservice/")>  _
    Partial Public Class wsSaveRemoteTransactionV2Response
        
        ''' <summary>
        ''' ResultCodes is a different enum from the ResponseCodes and Responses types of the other
        ''' replies, so their values cannot be compared directly.
        ''' </summary>
        Private resultCodeField As ResultCodes
        
        Public Property ResultCode() As ResultCodes
            Get
                Return Me.resultCodeField
            End Get
            Set
                Me.resultCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/alvozakioskservice/")>  _
    Partial Public Class WebDepositImportedResponse
        
        ''' <summary>
        ''' Success and Response are independent; nothing here ties the text in Response to the
        ''' value of Success.
        ''' </summary>
        Private successField As Boolean
        
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Response is a String here, while SendDepositToPhoneProviderResult uses the same name for
        ''' an enum, so code handling both replies must not treat them alike.
        ''' </summary>
        Private responseField As String
        
        Public Property Response() As String
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/alvozakioskservice/")>  _
    Partial Public Class WSTemporaryAccount
        
        ''' <summary>
        ''' Each member of this type is a String, including the name, birthday, address and contact
        ''' fields, so no format, date or range is checked before sending.
        ''' </summary>
        Private firstNameField As String
        
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        Private middleNameField As String
        
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        Private lastNameField As String
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        Private suffixField As String
        
        Public Property Suffix() As String
            Get
                Return Me.suffixField
            End Get
            Set
                Me.suffixField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Birthday is text, not a Date, so its format is set by whoever fills it, and the value is
        ''' sent as it is.
        ''' </summary>
        Private birthdayField As String
        
        Public Property Birthday() As String
            Get
                Return Me.birthdayField
            End Get
            Set
                Me.birthdayField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain String; dashes, spaces or other characters are sent exactly as given.
        ''' </summary>
        Private sSNField As String
        
        Public Property SSN() As String
            Get
                Return Me.sSNField
            End Get
            Set
                Me.sSNField = value
            End Set
        End Property
        
        Private streetField As String
        
        Public Property Street() As String
            Get
                Return Me.streetField
            End Get
            Set
                Me.streetField = value
            End Set
        End Property
        
        Private cityField As String
        
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Private stateField As String
        
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        Private zIPField As String
        
        Public Property ZIP() As String
            Get
                Return Me.zIPField
            End Get
            Set
                Me.zIPField = value
            End Set
        End Property
        
        ''' <summary>
        ''' PhoneNumber and Email go out unchanged, with no format check.
        ''' </summary>
        Private phoneNumberField As String
        
        Public Property PhoneNumber() As String
            Get
                Return Me.phoneNumberField
            End Get
            Set
                Me.phoneNumberField = value
            End Set
        End Property
        
        Private emailField As String
        
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/alvozakioskservice/")>  _
    Partial Public Class CreateTemporaryAccountResponse
        
        ''' <summary>
        ''' The reply sets Success, AccountGuid and ErrorMessage independently. Nothing here links
        ''' AccountGuid or ErrorMessage to Success, so a caller decides which to read by testing
        ''' Success first.
        ''' </summary>
        Private successField As Boolean
        
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        Private accountGuidField As System.Guid
        
        Public Property AccountGuid() As System.Guid
            Get
                Return Me.accountGuidField
            End Get
            Set
                Me.accountGuidField = value
            End Set
        End Property
        
        Private errorMessageField As String
        
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/alvozakioskservice/")>  _
    Partial Public Class OfacCheckAccountResponse
        
        ''' <summary>
        ''' Uses ResponseCodes, a different enum from the ResponseCodes1 of ResponseBase, so the two
        ''' kinds of code cannot be exchanged without a conversion.
        ''' </summary>
        Private responseCodeField As ResponseCodes
        
        Public Property ResponseCode() As ResponseCodes
            Get
                Return Me.responseCodeField
            End Get
            Set
                Me.responseCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Boolean, so it reads False both when the reply says False and when it omits the
        ''' element.
        ''' </summary>
        Private hitField As Boolean
        
        Public Property Hit() As Boolean
            Get
                Return Me.hitField
            End Get
            Set
                Me.hitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Message text from the reply; Nothing when the element is absent.
        ''' </summary>
        Private messageField As String
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="WSResponseObjects")>  _
    Partial Public Class ResponseBase
        
        ''' <summary>
        ''' The code that GenericResponse inherits; its type is declared in the WSResponseObjects
        ''' XML namespace, unlike the reply types above.
        ''' </summary>
        Private responseCodeField As ResponseCodes1
        
        Public Property ResponseCode() As ResponseCodes1
            Get
                Return Me.responseCodeField
            End Get
            Set
                ' GenericResponse declares no members, so the value stored here is the only thing
                ' its replies carry.
                Me.responseCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="WSResponseObjects")>  _
    Partial Public Class GenericResponse
        Inherits ResponseBase
    End Class
End Namespace
