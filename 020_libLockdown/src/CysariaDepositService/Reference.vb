Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Diagnostics

Namespace CysariaDepositService
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.cysaria.com/services")>  _
    Partial Public Class KioskReturn
        
        ''' <summary>
        ''' KioskReturn is the type that KioskPaymentCompletedEventArgs.Result casts to.
        ''' XmlSerializer matches it by type name within the namespace in the XmlType attribute. If
        ''' the service sends a different namespace, its elements go unmatched and both fields keep
        ''' their defaults.
        ''' </summary>
        Private intReturnCodeField As Integer
        
        Private strReturnMessageField As String
        
        '''<remarks/>
        Public Property intReturnCode() As Integer
            Get
                ' When the response omits this element, the field keeps Integer's default of 0. A
                ' 0 here cannot tell a missing code from a code of zero that was sent.
                Return Me.intReturnCodeField
            End Get
            Set
                Me.intReturnCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strReturnMessage() As String
            Get
                ' This is Nothing when the element is absent, so test it before calling string
                ' methods on it.
                Return Me.strReturnMessageField
            End Get
            Set
                Me.strReturnMessageField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.cysaria.com/services")>  _
    Partial Public Class WebFraudDeclineData
        
        '''<remarks/>
        Private dtDatetimeField As Date
        
        '''<remarks/>
        Private strBTNField As String
        
        '''<remarks/>
        Private strPINField As String
        
        '''<remarks/>
        Private strEmailField As String
        
        '''<remarks/>
        Private strIPField As String
        
        '''<remarks/>
        Private strCCLast4Field As String
        
        '''<remarks/>
        Private dblPaymentAmtField As Double
        
        '''<remarks/>
        Private strLastNameField As String
        
        '''<remarks/>
        Private strFirstNameField As String
        
        '''<remarks/>
        Private strStreetAddressField As String
        
        '''<remarks/>
        Private strCityField As String
        
        '''<remarks/>
        Private strStateField As String
        
        '''<remarks/>
        Private strZipField As String
        
        '''<remarks/>
        Private strStatusField As String
        
        '''<remarks/>
        Private strDecCodeField As String
        
        '''<remarks/>
        Private strDecReasonField As String
        
        '''<remarks/>
        Private strMessageField As String
        
        '''<remarks/>
        Private strBlockCodeField As String
        
        '''<remarks/>
        Public Property dtDatetime() As Date
            Get
                ' XmlSerializer uses each public property name as the XML element name. Renaming a
                ' property stops it matching the service's element, and the value then silently
                ' stays at its default. An absent date reads as Date.MinValue (#1/1/0001#), not
                ' Nothing.
                Return Me.dtDatetimeField
            End Get
            Set
                Me.dtDatetimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strBTN() As String
            Get
                Return Me.strBTNField
            End Get
            Set
                Me.strBTNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strPIN() As String
            Get
                ' The PIN is held as a string so that leading zeros survive the round trip.
                Return Me.strPINField
            End Get
            Set
                Me.strPINField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strEmail() As String
            Get
                Return Me.strEmailField
            End Get
            Set
                Me.strEmailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strIP() As String
            Get
                Return Me.strIPField
            End Get
            Set
                Me.strIPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strCCLast4() As String
            Get
                ' A string keeps the card's last four digits exactly as sent. For example, "0042"
                ' would become 42 if it were stored as an Integer.
                Return Me.strCCLast4Field
            End Get
            Set
                Me.strCCLast4Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dblPaymentAmt() As Double
            Get
                ' An absent amount deserializes as 0.0, the same as an amount of zero that was
                ' sent.
                Return Me.dblPaymentAmtField
            End Get
            Set
                Me.dblPaymentAmtField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strLastName() As String
            Get
                Return Me.strLastNameField
            End Get
            Set
                Me.strLastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strFirstName() As String
            Get
                Return Me.strFirstNameField
            End Get
            Set
                Me.strFirstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strStreetAddress() As String
            Get
                Return Me.strStreetAddressField
            End Get
            Set
                Me.strStreetAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strCity() As String
            Get
                Return Me.strCityField
            End Get
            Set
                Me.strCityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strState() As String
            Get
                Return Me.strStateField
            End Get
            Set
                Me.strStateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strZip() As String
            Get
                ' A string keeps ZIP codes that begin with 0, which a numeric type would shorten.
                Return Me.strZipField
            End Get
            Set
                Me.strZipField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strStatus() As String
            Get
                Return Me.strStatusField
            End Get
            Set
                Me.strStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strDecCode() As String
            Get
                Return Me.strDecCodeField
            End Get
            Set
                Me.strDecCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strDecReason() As String
            Get
                Return Me.strDecReasonField
            End Get
            Set
                Me.strDecReasonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strMessage() As String
            Get
                Return Me.strMessageField
            End Get
            Set
                Me.strMessageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strBlockCode() As String
            Get
                Return Me.strBlockCodeField
            End Get
            Set
                Me.strBlockCodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.cysaria.com/services")>  _
    Partial Public Class IVRFraudDeclineData
        
        '''<remarks/>
        Private dtTimestampField As Date
        
        '''<remarks/>
        Private strFromANIField As String
        
        '''<remarks/>
        Private strBTNField As String
        
        '''<remarks/>
        Private strPINField As String
        
        '''<remarks/>
        Private strCCLast4Field As String
        
        '''<remarks/>
        Private dblPaymentAmtField As Double
        
        '''<remarks/>
        Private strZipField As String
        
        '''<remarks/>
        Private strStatusField As String
        
        '''<remarks/>
        Private strDecCodeField As String
        
        '''<remarks/>
        Private strConfNumField As String
        
        '''<remarks/>
        Private strReason1Field As String
        
        '''<remarks/>
        Private strReason2Field As String
        
        '''<remarks/>
        Private strBlockCodeField As String
        
        '''<remarks/>
        Private dtTransTimeField As Date
        
        '''<remarks/>
        Public Property dtTimestamp() As Date
            Get
                ' IVRFraudDeclineData is the phone-channel record. Unlike WebFraudDeclineData, it
                ' carries the calling number (strFromANI), a confirmation number, two reason
                ' fields and a second date (dtTransTime). Each date reads as Date.MinValue when
                ' its element is absent.
                Return Me.dtTimestampField
            End Get
            Set
                Me.dtTimestampField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strFromANI() As String
            Get
                Return Me.strFromANIField
            End Get
            Set
                Me.strFromANIField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strBTN() As String
            Get
                Return Me.strBTNField
            End Get
            Set
                Me.strBTNField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strPIN() As String
            Get
                Return Me.strPINField
            End Get
            Set
                Me.strPINField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strCCLast4() As String
            Get
                Return Me.strCCLast4Field
            End Get
            Set
                Me.strCCLast4Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dblPaymentAmt() As Double
            Get
                Return Me.dblPaymentAmtField
            End Get
            Set
                Me.dblPaymentAmtField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strZip() As String
            Get
                Return Me.strZipField
            End Get
            Set
                Me.strZipField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strStatus() As String
            Get
                Return Me.strStatusField
            End Get
            Set
                Me.strStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strDecCode() As String
            Get
                Return Me.strDecCodeField
            End Get
            Set
                Me.strDecCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strConfNum() As String
            Get
                Return Me.strConfNumField
            End Get
            Set
                Me.strConfNumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strReason1() As String
            Get
                ' strReason1 and strReason2 are separate elements. Either one may be Nothing while
                ' the other is set.
                Return Me.strReason1Field
            End Get
            Set
                Me.strReason1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strReason2() As String
            Get
                Return Me.strReason2Field
            End Get
            Set
                Me.strReason2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property strBlockCode() As String
            Get
                Return Me.strBlockCodeField
            End Get
            Set
                Me.strBlockCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dtTransTime() As Date
            Get
                ' This field is independent of dtTimestamp. A missing element leaves it at
                ' Date.MinValue, so compare it against that before using it as a real time.
                Return Me.dtTransTimeField
            End Get
            Set
                Me.dtTransTimeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateCustomerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' results holds the values returned by the service call. Index 0 is the method's return
        ''' value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend keeps construction inside this assembly. The proxy builds the object and hands it
        ''' to the completion event.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' This stores a reference to the caller's array, not a copy, so later writes to that
            ' array show through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' When the call set an Error, RaiseExceptionIfNecessary throws a
                ' TargetInvocationException with that error as the inner exception. When the call
                ' was cancelled, it throws an InvalidOperationException. It must stay ahead of the
                ' index, so a failed call never reaches results(0).
                Me.RaiseExceptionIfNecessary
                ' CType of Nothing to String gives Nothing, so an empty reply reaches the handler
                ' as Nothing rather than "".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CustomerAcceptanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The throw-first order matches the other completion classes. Reading Result on a
                ' failed or cancelled call raises instead of returning Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class PaymentIncomingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The service's answer arrives as a single String, so callers parse any structure
                ' it carries themselves.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class KioskPaymentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As KioskReturn
            Get
                ' When the call failed, this throws before the cast. Check e.Error or e.Cancelled
                ' first if the handler should not throw.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element passes through as Nothing. A non-null value of any other type
                ' throws InvalidCastException here.
                Return CType(Me.results(0),KioskReturn)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IVRCustFraudDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' The array cast does not convert elements. A value that is not a String array
                ' throws InvalidCastException. An empty result may come through as Nothing or as a
                ' zero-length array, so handlers test both.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IVRCustDeclineDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' The same rules apply as for the fraud data: throw first, then an exact String()
                ' cast. Handlers check for Nothing and for Length = 0 before indexing.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class WebCustFraudDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' The web fraud results come back as a String array, not as WebFraudDeclineData
                ' objects. Any per-record fields have to be parsed from the strings.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class WebCustDeclineDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' The web decline results are also a plain String array with the same Nothing and
                ' empty cases as the other array results.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DeclinedChecksDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Unlike the other decline calls, declined checks return one String rather than a
                ' String array. Indexing it gives a Char, not a record.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

End Namespace
