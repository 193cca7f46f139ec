' Holds the data sent to and received from the CalbemexProxy service as plain objects that the XML
' serializer fills and reads. Every public property only returns or stores its private backing
' field, with no checks or conversions. No XmlElement attributes are given, so each property name
' is the XML element name and each class name, under the namespace in its XmlType attribute, is
' the XML type name; renaming either changes what is exchanged with the service. Status details
' are declared once in Response. Seven reply types add a transaction ID, one of them also a refund
' amount. Members left unset keep their type's default: Nothing for strings, arrays and objects,
' and zero or False for numbers and flags.
Option Strict Off
Option Explicit On

' Data types of the CalbemexProxy web reference that its client methods send and return, in
' the form the proxy generator gives them (each reply XResponse1 wraps the vendor's XResponse,
' which extends Response), with the members the program uses.

Namespace CalbemexProxy
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AnswerComponents
        
        ''' <summary>
        ''' The answer is stored and returned unchanged, and nothing in this class encrypts or
        ''' decrypts it, so callers receive it in whatever form the service sent.
        ''' </summary>
        Private encryptedAnswerField As String
        
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                Me.encryptedAnswerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because the type is Integer, an absent EmailCode element leaves this at 0, so a caller
        ''' cannot tell a missing code from a code of 0.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Response
        
        ''' <summary>
        ''' Every reply type that Inherits Response gets this field. If the StatusCode element is
        ''' absent, it reads as 0, the same as an explicit 0.
        ''' </summary>
        Private statusCodeField As Integer
        
        Public Property StatusCode() As Integer
            Get
                Return Me.statusCodeField
            End Get
            Set
                Me.statusCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is Nothing when the reply carries no message, so calls on it such as Trim or Length
        ''' need a Nothing check first.
        ''' </summary>
        Private statusMessageField As String
        
        Public Property StatusMessage() As String
            Get
                Return Me.statusMessageField
            End Get
            Set
                Me.statusMessageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ArrayOfGetAccountInformationResponseAccountDataAccountData
        
        ''' <summary>
        ''' Each instance is one record in GetAccountInformationResponse's array. Every field here,
        ''' including the balance, is kept as text, so any number has to be parsed by whoever reads
        ''' it.
        ''' </summary>
        Private accountNumberField As String
        
        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a String, which preserves leading zeros that an Integer would drop.
        ''' </summary>
        Private accountPINField As String
        
        Public Property AccountPIN() As String
            Get
                Return Me.accountPINField
            End Get
            Set
                Me.accountPINField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as text exactly as the service sends it, so comparisons with other site
        ''' identifiers are string comparisons.
        ''' </summary>
        Private siteIdField As String
        
        Public Property SiteId() As String
            Get
                Return Me.siteIdField
            End Get
            Set
                Me.siteIdField = value
            End Set
        End Property
        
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
        
        Private housingUnitField As String
        
        Public Property HousingUnit() As String
            Get
                Return Me.housingUnitField
            End Get
            Set
                Me.housingUnitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No numeric conversion happens here. Decimal.Parse throws on Nothing and CDec throws on
        ''' empty text, so check the value before converting it.
        ''' </summary>
        Private debitBalanceField As String
        
        Public Property DebitBalance() As String
            Get
                Return Me.debitBalanceField
            End Get
            Set
                Me.debitBalanceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text from the service; no enumeration limits its values in this class.
        ''' </summary>
        Private statusField As String
        
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetAccountInformationResponse
        Inherits Response
        
        ''' <summary>
        ''' The name SearchCallPartyResponse differs from the class name, but it is also the XML
        ''' element name, so it has to stay as written. The array is Nothing when the reply has no
        ''' such element, so test it before a For Each.
        ''' </summary>
        Private searchCallPartyResponseField As ArrayOfGetAccountInformationResponseAccountDataAccountData()
        
        ''' <summary>
        ''' Setting this replaces the whole array reference; the records are not copied, so changing
        ''' an element changes the one the reply holds.
        ''' </summary>
        Public Property SearchCallPartyResponse() As ArrayOfGetAccountInformationResponseAccountDataAccountData()
            Get
                Return Me.searchCallPartyResponseField
            End Get
            Set
                Me.searchCallPartyResponseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CreateAccountResponse
        Inherits Response
        
        ''' <summary>
        ''' Seven reply classes each declare their own identical TransactionId and share no base
        ''' beyond Response. Code that handles several replies therefore has to read each type's
        ''' property separately.
        ''' </summary>
        Private transactionIdField As String
        
        Public Property TransactionId() As String
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateAccountInformationResponse
        Inherits Response
        
        ''' <summary>
        ''' This has the same shape as CreateAccountResponse.TransactionId, but the serializer maps
        ''' it to a different XML type, so an object of one class cannot stand in for the other.
        ''' </summary>
        Private transactionIdField As String
        
        Public Property TransactionId() As String
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ActivateAccountResponse
        Inherits Response
        
        ''' <summary>
        ''' Kept as text; Nothing when the activation reply carries no transaction ID.
        ''' </summary>
        Private transactionIdField As String
        
        Public Property TransactionId() As String
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateAccountPINResponse
        Inherits Response
        
        ''' <summary>
        ''' Kept as text; Nothing when the PIN update reply carries no transaction ID.
        ''' </summary>
        Private transactionIdField As String
        
        Public Property TransactionId() As String
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ApplyPaymentResponse
        Inherits Response
        
        ''' <summary>
        ''' Kept as text, so no arithmetic or ordering should be assumed for these IDs.
        ''' </summary>
        Private transactionIdField As String
        
        Public Property TransactionId() As String
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CreditAccountResponse
        Inherits Response
        
        ''' <summary>
        ''' Kept as text; Nothing when the credit reply carries no transaction ID.
        ''' </summary>
        Private transactionIdField As String
        
        Public Property TransactionId() As String
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ReleaseAccountResponse
        Inherits Response
        
        ''' <summary>
        ''' This is the only reply type with a second value besides its transaction ID; see
        ''' RefundAmount below.
        ''' </summary>
        Private transactionIdField As String
        
        Public Property TransactionId() As String
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal holds amounts such as 12.35 exactly, where a Double could round. An absent
        ''' element leaves this at 0.
        ''' </summary>
        Private refundAmountField As Decimal
        
        Public Property RefundAmount() As Decimal
            Get
                Return Me.refundAmountField
            End Get
            Set
                Me.refundAmountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This follows the serializer's Specified pattern. When reading, the serializer sets this
        ''' flag to True only if a RefundAmount element was present. When writing, RefundAmount is
        ''' emitted only while the flag is True. So a RefundAmount of 0 with this flag False means
        ''' no amount came back, not a refund of zero.
        ''' </summary>
        Private refundAmountSpecifiedField As Boolean
        
        ''' <summary>
        ''' Code that builds a ReleaseAccountResponse itself has to set this to True, or
        ''' RefundAmount is left out of the XML.
        ''' </summary>
        Public Property RefundAmountSpecified() As Boolean
            Get
                Return Me.refundAmountSpecifiedField
            End Get
            Set
                Me.refundAmountSpecifiedField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetAccountInformationResponse1
        
        ''' <summary>
        ''' The reply object sits one level down, under an element named after this property. It is
        ''' Nothing when that element is missing, so callers reach StatusCode or the account array
        ''' only after a Nothing check.
        ''' </summary>
        Private getAccountInformationResponseField As GetAccountInformationResponse
        
        ''' <summary>
        ''' The property shares its name with its type, which VB allows; inside this class the name
        ''' refers to the property.
        ''' </summary>
        Public Property GetAccountInformationResponse() As GetAccountInformationResponse
            Get
                Return Me.getAccountInformationResponseField
            End Get
            Set
                Me.getAccountInformationResponseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CreateAccountResponse1
        
        ''' <summary>
        ''' Nothing when the wrapper holds no create reply, so check it before reading StatusCode or
        ''' TransactionId.
        ''' </summary>
        Private createAccountResponseField As CreateAccountResponse
        
        Public Property CreateAccountResponse() As CreateAccountResponse
            Get
                Return Me.createAccountResponseField
            End Get
            Set
                Me.createAccountResponseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateAccountInformationResponse1
        
        ''' <summary>
        ''' The wrapped update reply; callers check it for Nothing before reading its status.
        ''' </summary>
        Private updateAccountInformationResponseField As UpdateAccountInformationResponse
        
        Public Property UpdateAccountInformationResponse() As UpdateAccountInformationResponse
            Get
                Return Me.updateAccountInformationResponseField
            End Get
            Set
                Me.updateAccountInformationResponseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ActivateAccountResponse1
        
        ''' <summary>
        ''' The wrapped activation reply. Its status fields come from Response, so they are read
        ''' through this object.
        ''' </summary>
        Private activateAccountResponseField As ActivateAccountResponse
        
        Public Property ActivateAccountResponse() As ActivateAccountResponse
            Get
                Return Me.activateAccountResponseField
            End Get
            Set
                Me.activateAccountResponseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateAccountPINResponse1
        
        ''' <summary>
        ''' The wrapped PIN update reply; Nothing when the element is absent.
        ''' </summary>
        Private updateAccountPINResponseField As UpdateAccountPINResponse
        
        Public Property UpdateAccountPINResponse() As UpdateAccountPINResponse
            Get
                Return Me.updateAccountPINResponseField
            End Get
            Set
                Me.updateAccountPINResponseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ApplyPaymentResponse1
        
        ''' <summary>
        ''' The wrapped payment reply. The payment's transaction ID is read through this object,
        ''' never from the wrapper.
        ''' </summary>
        Private applyPaymentResponseField As ApplyPaymentResponse
        
        Public Property ApplyPaymentResponse() As ApplyPaymentResponse
            Get
                Return Me.applyPaymentResponseField
            End Get
            Set
                Me.applyPaymentResponseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CreditAccountResponse1
        
        ''' <summary>
        ''' The wrapped credit reply; Nothing when the service sends no body.
        ''' </summary>
        Private creditAccountResponseField As CreditAccountResponse
        
        Public Property CreditAccountResponse() As CreditAccountResponse
            Get
                Return Me.creditAccountResponseField
            End Get
            Set
                Me.creditAccountResponseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ReleaseAccountResponse1
        
        ''' <summary>
        ''' The wrapped release reply. Its RefundAmount has to be read together with
        ''' RefundAmountSpecified to tell a missing amount from zero.
        ''' </summary>
        Private releaseAccountResponseField As ReleaseAccountResponse
        
        ''' <summary>
        ''' Setting this stores the given reference directly, so later changes to that object are
        ''' visible through the wrapper.
        ''' </summary>
        Public Property ReleaseAccountResponse() As ReleaseAccountResponse
            Get
                Return Me.releaseAccountResponseField
            End Get
            Set
                Me.releaseAccountResponseField = value
            End Set
        End Property
    End Class
End Namespace
