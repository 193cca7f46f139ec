' Defines the data classes that XmlSerializer maps to and from SOAP message elements in one XML
' namespace, plus two event-argument classes that carry the results of asynchronous service calls.
' Auth carries a username and password, Account carries a person's name, location and status
' fields, AccountResponse reports the outcome of an account operation, and AnswerComponents pairs
' a string answer with an integer code. The data-class properties only read and write a backing
' field, with no validation, so each object holds whatever the caller or the deserializer put
' there. The two completed-event classes keep the raw results array and expose its first element
' as a typed Result, but only after any stored error or cancellation has been rethrown.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace QuaviLiaProxy
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Auth
        
        ''' <summary>
        ''' ExtensionDataObject declares no members, so an instance carries no data of its own; this
        ''' field holds either such an empty object or Nothing.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        
        ''' <summary>
        ''' The password is kept as a plain String and is written into the serialized element
        ''' exactly as set, because this class does no transformation.
        ''' </summary>
        Private passwordField As String
        
        Private usernameField As String
        
        '''<remarks/>
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ExtensionDataObject
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AccountResponse
        
        ''' <summary>
        ''' Holds the same memberless ExtensionDataObject type as Auth, so it contributes no account
        ''' data.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        
        ''' <summary>
        ''' This is an Integer, so it defaults to 0 when the response omits the element. A zero
        ''' balance therefore cannot be told apart from a missing one.
        ''' </summary>
        Private currentBalanceField As Integer
        
        Private errorMessageField As String
        
        ''' <summary>
        ''' A Boolean field defaults to False, so a response that leaves out this element reads as
        ''' not a duplicate.
        ''' </summary>
        Private isDuplicateTransactionField As Boolean
        
        ''' <summary>
        ''' This is an Integer like CurrentBalance and likewise reads as 0 when the element is
        ''' absent.
        ''' </summary>
        Private refundAmountField As Integer
        
        ''' <summary>
        ''' Because Booleans default to False, a response without a Success element deserializes as
        ''' a failure rather than a success.
        ''' </summary>
        Private successField As Boolean
        
        ''' <summary>
        ''' This field is a String reference, so it stays Nothing when the element is absent.
        ''' Callers must check for Nothing before using it.
        ''' </summary>
        Private transactionIDField As String
        
        '''<remarks/>
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CurrentBalance() As Integer
            Get
                Return Me.currentBalanceField
            End Get
            Set
                Me.currentBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsDuplicateTransaction() As Boolean
            Get
                Return Me.isDuplicateTransactionField
            End Get
            Set
                Me.isDuplicateTransactionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefundAmount() As Integer
            Get
                Return Me.refundAmountField
            End Get
            Set
                Me.refundAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TransactionID() As String
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AnswerComponents
        
        ''' <summary>
        ''' Unlike the other data classes, this one has no ExtensionData member. It serializes only
        ''' these two values.
        ''' </summary>
        Private encryptedAnswerField As String
        
        ''' <summary>
        ''' The code is stored as an Integer, so leading zeros are not kept. For example, a code
        ''' entered as 0042 is held and serialized as 42.
        ''' </summary>
        Private emailCodeField As Integer
        
        '''<remarks/>
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                Me.encryptedAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmailCode() As Integer
            Get
                Return Me.emailCodeField
            End Get
            Set
                Me.emailCodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Account
        
        ''' <summary>
        ''' This field uses the same memberless extension holder as the other classes.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        
        Private firstNameField As String
        
        ''' <summary>
        ''' This Boolean defaults to False, so a newly constructed Account, or one deserialized
        ''' without this element, counts as inactive.
        ''' </summary>
        Private isActiveField As Boolean
        
        Private lastNameField As String
        
        ''' <summary>
        ''' Location1 through Location4 are four independent String slots. Nothing here requires
        ''' them to be filled in order or forbids gaps between them.
        ''' </summary>
        Private location1Field As String
        
        Private location2Field As String
        
        Private location3Field As String
        
        Private location4Field As String
        
        Private middleNameField As String
        
        ''' <summary>
        ''' The PIN is an Integer, so leading zeros are lost. For example, 0123 is held as 123, and
        ''' an unset PIN reads as 0.
        ''' </summary>
        Private phonePINField As Integer
        
        Private residentIDField As String
        
        Private suffixField As String
        
        '''<remarks/>
        Public Property ExtensionData() As ExtensionDataObject
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsActive() As Boolean
            Get
                Return Me.isActiveField
            End Get
            Set
                Me.isActiveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Location1() As String
            Get
                Return Me.location1Field
            End Get
            Set
                Me.location1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Location2() As String
            Get
                Return Me.location2Field
            End Get
            Set
                Me.location2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Location3() As String
            Get
                Return Me.location3Field
            End Get
            Set
                Me.location3Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Location4() As String
            Get
                Return Me.location4Field
            End Get
            Set
                Me.location4Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PhonePIN() As Integer
            Get
                Return Me.phonePINField
            End Get
            Set
                Me.phonePINField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResidentID() As String
            Get
                Return Me.residentIDField
            End Get
            Set
                Me.residentIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Suffix() As String
            Get
                Return Me.suffixField
            End Get
            Set
                Me.suffixField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The service call's return values arrive in this array, with the method's return value at
        ''' index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly creates these arguments. The
        ''' exception, cancelled flag and user state go to AsyncCompletedEventArgs, which exposes
        ''' them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AccountResponse
            Get
                ' This call throws before the results are touched. A stored error is rethrown
                ' wrapped in a TargetInvocationException, and a cancelled call raises
                ' InvalidOperationException. This matters because the results array may be empty
                ' or Nothing in those cases.
                Me.RaiseExceptionIfNecessary
                ' If element 0 is Nothing, Nothing is returned. Any other type raises
                ' InvalidCastException.
                Return CType(Me.results(0),AccountResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SyncronizeAccountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This field has the same layout as in UpdateAccountCompletedEventArgs, except that
        ''' element 0 is expected to hold an array of responses.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Like the other completed-event class, this constructor hands error and cancellation
        ''' state to the base class and keeps the raw results for Result to read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AccountResponse()
            Get
                ' This check runs first so that a failed or cancelled call surfaces as an
                ' exception instead of a cast on missing data.
                Me.RaiseExceptionIfNecessary
                ' The whole array is returned as received, so it may be Nothing, empty, or contain
                ' Nothing entries. Callers should check each element before reading its fields.
                Return CType(Me.results(0),AccountResponse())
            End Get
        End Property
    End Class
End Namespace
