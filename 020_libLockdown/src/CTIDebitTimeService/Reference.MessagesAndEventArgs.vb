' Defines the XML-serializable request and response messages for a SOAP account and debit service,
' plus the completion arguments for its event-based asynchronous calls. Each request message
' (UpdateAccount, SynchronizeAccounts, DebitRefund, DebitPurchase) carries an AuthObject with
' credentials next to its payload, either an EntityObject, an array of them, or plain identifiers
' and amounts. Each response message wraps a ResponseObject, or an array of them for
' synchronization. Optional booleans pair a Nullable value with an ignored Specified flag that
' decides whether the element is written at all. Every completed-event class holds the raw result
' array and only exposes its first element after rethrowing any error or cancellation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CTIDebitTimeService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
    Partial Public Class AuthObject
        
        ''' <summary>
        ''' Backing store for Username; because the element is declared nullable, a Nothing value is
        ''' written as an empty element marked xsi:nil instead of being left out of the message.
        ''' </summary>
        Private usernameField As String
        
        ''' <summary>
        ''' Held exactly as assigned and written as the element text of Password; the class does no
        ''' encoding or checking of its own.
        ''' </summary>
        Private passwordField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
    Partial Public Class UpdateAccountResponse
        
        ''' <summary>
        ''' The single payload of the update reply; readers should check it for Nothing before
        ''' looking at Success or ErrorMessage.
        ''' </summary>
        Private updateAccountResultField As ResponseObject
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UpdateAccountResult() As ResponseObject
            Get
                Return Me.updateAccountResultField
            End Get
            Set
                Me.updateAccountResultField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
    Partial Public Class ResponseObject
        
        ''' <summary>
        ''' Text of any error the service reports, independent of Success; both may be present in
        ''' one reply.
        ''' </summary>
        Private errorMessageField As String
        
        ''' <summary>
        ''' Typed as String because xsd:integer has no size limit, so the serializer keeps the
        ''' digits as text, for example "250"; callers must parse it themselves before doing
        ''' arithmetic.
        ''' </summary>
        Private refundAmountField As String
        
        ''' <summary>
        ''' Nullable so that a reply without a Success element can be told apart from one that says
        ''' False.
        ''' </summary>
        Private successField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Follows the serializer's Specified convention: when False the Success element is omitted
        ''' on write, and on read it becomes True only if the element was present. Setting Success
        ''' alone does not set it, so Success = True with SuccessSpecified = False sends no element.
        ''' </summary>
        Private successFieldSpecified As Boolean
        
        Private isDuplicateTransactionField As System.Nullable(Of Boolean)
        
        Private isDuplicateTransactionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Another xsd:integer value kept as text, like RefundAmount; a value such as "1200" must
        ''' be parsed before use.
        ''' </summary>
        Private currentBalanceField As String
        
        ''' <summary>
        ''' Unlike the integer-typed amount fields, no DataType is set here, so any text passes
        ''' through unchanged.
        ''' </summary>
        Private transactionIDField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer", IsNullable:=true)>  _
        Public Property RefundAmount() As String
            Get
                Return Me.refundAmountField
            End Get
            Set
                Me.refundAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Success() As System.Nullable(Of Boolean)
            Get
                ' Returns Nothing when the reply had no Success element or a nil one; check
                ' SuccessSpecified to tell these cases apart on read.
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                ' Marked XmlIgnore, so it is never sent as an element of its own; it only steers
                ' whether Success is written.
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IsDuplicateTransaction() As System.Nullable(Of Boolean)
            Get
                ' Same three-way meaning as Success: True, False, or Nothing when absent or nil.
                Return Me.isDuplicateTransactionField
            End Get
            Set
                Me.isDuplicateTransactionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsDuplicateTransactionSpecified() As Boolean
            Get
                ' Must be set to True together with IsDuplicateTransaction if that value is meant
                ' to appear in the serialized message.
                Return Me.isDuplicateTransactionFieldSpecified
            End Get
            Set
                Me.isDuplicateTransactionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer", IsNullable:=true)>  _
        Public Property CurrentBalance() As String
            Get
                Return Me.currentBalanceField
            End Get
            Set
                Me.currentBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
    Partial Public Class UpdateAccount
        
        ''' <summary>
        ''' Credentials for this call; each request message in the file carries its own AuthObject
        ''' rather than sharing one.
        ''' </summary>
        Private auth_objField As AuthObject
        
        ''' <summary>
        ''' The account record the update applies to; when Nothing it is sent as a nil element.
        ''' </summary>
        Private ent_objField As EntityObject
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property auth_obj() As AuthObject
            Get
                Return Me.auth_objField
            End Get
            Set
                Me.auth_objField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ent_obj() As EntityObject
            Get
                Return Me.ent_objField
            End Get
            Set
                Me.ent_objField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
    Partial Public Class EntityObject
        
        ''' <summary>
        ''' Declared as xsd:integer but stored as text, so the serializer writes the assigned digits
        ''' as they stand and no numeric conversion happens in this class.
        ''' </summary>
        Private phonePINField As String
        
        Private suffixField As String
        
        Private firstNameField As String
        
        Private middleNameField As String
        
        Private lastNameField As String
        
        ''' <summary>
        ''' The four location fields are declared out of numeric order, and element order in the XML
        ''' follows the property order of the class, so moving these properties can change the
        ''' sequence of elements on the wire.
        ''' </summary>
        Private location4Field As String
        
        Private location2Field As String
        
        Private location3Field As String
        
        Private location1Field As String
        
        ''' <summary>
        ''' Plain string with no integer DataType, so any identifier text is accepted here.
        ''' </summary>
        Private residentIDField As String
        
        ''' <summary>
        ''' Nullable to allow three states: active, inactive, or not stated at all.
        ''' </summary>
        Private isActiveField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Must be True for IsActive to be serialized; an EntityObject built with only IsActive =
        ''' False sends no IsActive element, which differs from sending False.
        ''' </summary>
        Private isActiveFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer", IsNullable:=true)>  _
        Public Property PhonePIN() As String
            Get
                ' Read back as the same text assigned; no validation of the digits happens in this
                ' getter.
                Return Me.phonePINField
            End Get
            Set
                Me.phonePINField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Suffix() As String
            Get
                Return Me.suffixField
            End Get
            Set
                Me.suffixField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Location4() As String
            Get
                Return Me.location4Field
            End Get
            Set
                Me.location4Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Location2() As String
            Get
                Return Me.location2Field
            End Get
            Set
                Me.location2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Location3() As String
            Get
                Return Me.location3Field
            End Get
            Set
                Me.location3Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Location1() As String
            Get
                Return Me.location1Field
            End Get
            Set
                Me.location1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ResidentID() As String
            Get
                Return Me.residentIDField
            End Get
            Set
                Me.residentIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IsActive() As System.Nullable(Of Boolean)
            Get
                ' Returns Nothing both when the element was absent and when it was nil;
                ' IsActiveSpecified separates the two after a read.
                Return Me.isActiveField
            End Get
            Set
                Me.isActiveField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsActiveSpecified() As Boolean
            Get
                ' Ignored by the serializer as an element; it only decides whether IsActive is
                ' emitted.
                Return Me.isActiveFieldSpecified
            End Get
            Set
                Me.isActiveFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
    Partial Public Class SynchronizeAccountsResponse
        
        ''' <summary>
        ''' Array of results for a synchronization; XmlArray wraps the items in one container
        ''' element, and a Nothing array is written as a nil container instead of an empty one.
        ''' </summary>
        Private synchronizeAccountsResultField() As ResponseObject
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property SynchronizeAccountsResult() As ResponseObject()
            Get
                ' Returns the stored array itself, so changes a caller makes to its elements are
                ' visible through this property.
                Return Me.synchronizeAccountsResultField
            End Get
            Set
                Me.synchronizeAccountsResultField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
    Partial Public Class SynchronizeAccounts
        
        ''' <summary>
        ''' Credentials travel once per synchronization call, not once per entity in the array.
        ''' </summary>
        Private auth_objField As AuthObject
        
        ''' <summary>
        ''' Sent as a wrapper element holding one child per EntityObject; an empty array yields an
        ''' empty wrapper, while Nothing yields a nil wrapper, and the two may be read differently
        ''' by the service.
        ''' </summary>
        Private ent_arrayField() As EntityObject
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property auth_obj() As AuthObject
            Get
                Return Me.auth_objField
            End Get
            Set
                Me.auth_objField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property ent_array() As EntityObject()
            Get
                ' Hands out the stored array reference, so filling it after assignment still
                ' changes what gets sent.
                Return Me.ent_arrayField
            End Get
            Set
                Me.ent_arrayField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
    Partial Public Class DebitRefundResponse
        
        ''' <summary>
        ''' Result of a refund request; RefundAmount and CurrentBalance inside it are text holding
        ''' integers.
        ''' </summary>
        Private debitRefundResultField As ResponseObject
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DebitRefundResult() As ResponseObject
            Get
                Return Me.debitRefundResultField
            End Get
            Set
                Me.debitRefundResultField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
    Partial Public Class DebitRefund
        
        ''' <summary>
        ''' Required credentials sent with the refund request.
        ''' </summary>
        Private auth_objField As AuthObject
        
        ''' <summary>
        ''' Free text, not typed as an integer, unlike the amount on DebitPurchase.
        ''' </summary>
        Private inmate_idField As String
        
        ''' <summary>
        ''' Plain string here, while DebitPurchase types its trans_id as xsd:integer; values built
        ''' for one message are not constrained the same way in the other.
        ''' </summary>
        Private trans_idField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property auth_obj() As AuthObject
            Get
                Return Me.auth_objField
            End Get
            Set
                Me.auth_objField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property inmate_id() As String
            Get
                Return Me.inmate_idField
            End Get
            Set
                Me.inmate_idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property trans_id() As String
            Get
                Return Me.trans_idField
            End Get
            Set
                Me.trans_idField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
    Partial Public Class DebitPurchaseResponse
        
        ''' <summary>
        ''' Result of a purchase; IsDuplicateTransaction inside it is only meaningful when its
        ''' Specified flag is True.
        ''' </summary>
        Private debitPurchaseResultField As ResponseObject
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DebitPurchaseResult() As ResponseObject
            Get
                Return Me.debitPurchaseResultField
            End Get
            Set
                Me.debitPurchaseResultField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
    Partial Public Class DebitPurchase
        
        ''' <summary>
        ''' Credentials sent with the purchase request.
        ''' </summary>
        Private auth_objField As AuthObject
        
        Private inmate_idField As String
        
        ''' <summary>
        ''' Amount as xsd:integer text, for example "500"; the class keeps it as a string, so
        ''' formatting such as decimal points is not stopped here.
        ''' </summary>
        Private amountField As String
        
        ''' <summary>
        ''' Typed as xsd:integer text, unlike the trans_id of DebitRefund, so the two messages
        ''' describe transaction identifiers differently.
        ''' </summary>
        Private trans_idField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property auth_obj() As AuthObject
            Get
                Return Me.auth_objField
            End Get
            Set
                Me.auth_objField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property inmate_id() As String
            Get
                Return Me.inmate_idField
            End Get
            Set
                Me.inmate_idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer", IsNullable:=true)>  _
        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer", IsNullable:=true)>  _
        Public Property trans_id() As String
            Get
                Return Me.trans_idField
            End Get
            Set
                Me.trans_idField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://rpc.customteleconnect.com/soap/")>  _
    Partial Public Class DebitInquiryResponse
        
        ''' <summary>
        ''' Result of a balance inquiry; the balance itself is the CurrentBalance text inside the
        ''' ResponseObject.
        ''' </summary>
        Private debitInquiryResultField As ResponseObject
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DebitInquiryResult() As ResponseObject
            Get
                Return Me.debitInquiryResultField
            End Get
            Set
                Me.debitInquiryResultField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DebitInquiryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw values returned by the asynchronous invocation, in response order; only the first
        ''' element is read here.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can build it; the error, cancel flag and user
        ''' state go to the base class, which controls access to Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DebitInquiryResponse
            Get
                ' Throws a TargetInvocationException wrapping Error if the call failed, or an
                ' InvalidOperationException if it was cancelled, so a bad outcome never yields a
                ' result silently.
                Me.RaiseExceptionIfNecessary
                ' CType casts the first result; Nothing comes back as Nothing, a different type
                ' throws InvalidCastException, and an empty array throws IndexOutOfRangeException.
                Return CType(Me.results(0),DebitInquiryResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DebitPurchaseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the invocation results; the purchase reply is expected at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores results before any read, so Result always sees the array given at construction.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DebitPurchaseResponse
            Get
                ' Checked on every read, so reading Result from a failed or cancelled purchase
                ' throws each time.
                Me.RaiseExceptionIfNecessary
                ' Expects results(0) to be a DebitPurchaseResponse; any other object stored there
                ' fails the cast.
                Return CType(Me.results(0),DebitPurchaseResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DebitRefundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the invocation results; the refund reply is expected at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor taking the raw results from the completed refund call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DebitRefundResponse
            Get
                ' Stops the read when the refund call ended in an error or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Casts the first result to the refund reply type; Nothing passes through as
                ' Nothing.
                Return CType(Me.results(0),DebitRefundResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SynchronizeAccountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the invocation results; index 0 is expected to be the synchronization reply
        ''' wrapping its own array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor taking the raw results from the completed synchronization call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As SynchronizeAccountsResponse
            Get
                ' Rethrows before any cast, so callers should check Error or Cancelled first to
                ' avoid exceptions.
                Me.RaiseExceptionIfNecessary
                ' Returns the wrapper; callers then read SynchronizeAccountsResult, which may
                ' itself be Nothing.
                Return CType(Me.results(0),SynchronizeAccountsResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the invocation results; index 0 is expected to be the update reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor taking the raw results from the completed update call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UpdateAccountResponse
            Get
                ' Same guard as the other completion classes: error or cancellation turns the read
                ' into an exception.
                Me.RaiseExceptionIfNecessary
                ' Casts the first result to the update reply type; an empty results array throws
                ' instead of returning Nothing.
                Return CType(Me.results(0),UpdateAccountResponse)
            End Get
        End Property
    End Class
    
End Namespace
