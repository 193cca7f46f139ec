' Defines the data payloads and asynchronous completion arguments for a client of a remote booking
' kiosk web service. AnswerComponents and RemoteBookingServiceResponse are plain property bags
' that the XML serializer maps to and from service messages in one shared XML namespace. Each
' CompletedEventArgs class wraps the raw result array of one finished call together with its
' error, cancellation flag and caller state. Its Result property rethrows any stored failure
' before casting the first array element to the expected type, so a handler must check Error or
' Cancelled, or catch, before reading Result.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RemoteBookingKioskService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AnswerComponents
        
        ''' <summary>
        ''' Backing store for EncryptedAnswer. The XML serializer reads and writes the public
        ''' property rather than this private field, so the element name on the wire follows the
        ''' property name.
        ''' </summary>
        Private encryptedAnswerField As String
        
        ''' <summary>
        ''' Integer fields default to 0. An unset code is therefore serialized as 0 rather than left
        ''' out, and a receiver cannot tell "not set" from a real zero.
        ''' </summary>
        Private emailCodeField As Integer
        
        ''' <summary>
        ''' Carries the answer text exactly as assigned, with no transformation. A Nothing value is
        ''' left out of the serialized XML instead of being sent as an empty element.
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
        ''' Paired with EncryptedAnswer in the same message. Neither setter checks the other, so any
        ''' combination of values can be sent.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RemoteBookingServiceResponse
        
        ''' <summary>
        ''' Reference-typed, so it stays Nothing until set and is then omitted from the XML.
        ''' </summary>
        Private messageField As String
        
        ''' <summary>
        ''' Defaults to False, so a response that never sets it reads as a negative result.
        ''' </summary>
        Private resultField As Boolean
        
        ''' <summary>
        ''' Also defaults to False. Nothing here links it to resultField, so callers must read both
        ''' flags.
        ''' </summary>
        Private isErrorField As Boolean
        
        ''' <summary>
        ''' Free text returned with the outcome. Callers should allow for Nothing when no message
        ''' was set.
        ''' </summary>
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Result and IsError are independent. A response can, for example, carry Result False with
        ''' IsError False, meaning a plain negative answer rather than a failure.
        ''' </summary>
        Public Property Result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Checking this flag is the only way the type itself signals a service-side error, as
        ''' distinct from a transport exception raised through the event arguments.
        ''' </summary>
        Public Property IsError() As Boolean
            Get
                Return Me.isErrorField
            End Get
            Set
                Me.isErrorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RemoteBookingKioskDepositCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the call's return values, with the single return value at index 0. The array is
        ''' kept as passed in, not copied.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly. The exception, cancellation flag and user
        ''' state go to the base class so RaiseExceptionIfNecessary can act on them later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Each read repeats the check below, so reading Result on a failed call throws every time.
        ''' </summary>
        Public ReadOnly Property Result() As RemoteBookingServiceResponse
            Get
                ' Throws a TargetInvocationException wrapping Error if the call failed, or an
                ' InvalidOperationException if it was cancelled. Only a successful call reaches
                ' the cast.
                Me.RaiseExceptionIfNecessary
                ' Casts from Object. Nothing passes through as Nothing, and any other type at
                ' index 0 raises InvalidCastException.
                Return CType(Me.results(0),RemoteBookingServiceResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class EnableKioskCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the other argument classes: index 0 is the response object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array unchanged for Result to read later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemoteBookingServiceResponse
            Get
                ' Guards the cast, so a caller never sees a partial result from a failed or
                ' cancelled call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemoteBookingServiceResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DisableKioskCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is expected to be a RemoteBookingServiceResponse.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemoteBookingServiceResponse
            Get
                ' If Cancelled is True, this throws before index 0 is read, even when the array
                ' holds a value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemoteBookingServiceResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class KioskRunningCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept only for the Result getter below.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemoteBookingServiceResponse
            Get
                ' Check the Error property first to avoid a TargetInvocationException here.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemoteBookingServiceResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FoundBillAcceptorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 carries the response, which Result casts back to its type.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemoteBookingServiceResponse
            Get
                ' Failures surface as exceptions here, not through the response's IsError flag.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemoteBookingServiceResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FoundCoinAcceptorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Set once by the constructor and never replaced afterwards.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemoteBookingServiceResponse
            Get
                ' Same rethrow rule as the other argument classes: error first, then cancellation.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemoteBookingServiceResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IsNewCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for this call, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemoteBookingServiceResponse
            Get
                ' Success is needed before the response can be read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemoteBookingServiceResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class KioskServiceNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Unlike most classes here, index 0 holds a String.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns plain text rather than a response object, so there are no Result or IsError
        ''' flags to inspect.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' CType of Nothing to String yields Nothing, so handlers should allow for a
                ' missing name.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAcceptorSettingsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is a String, returned as is with no parsing in this class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The settings come back as one undivided string. Any structure inside it is left to the
        ''' caller.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A non-String value at index 0 raises InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class EmailConnectorCheckCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the response for this check at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemoteBookingServiceResponse
            Get
                ' A transport or service fault throws here, while the check's own outcome is read
                ' from Result and IsError on the returned response.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemoteBookingServiceResponse)
            End Get
        End Property
    End Class
    
End Namespace
