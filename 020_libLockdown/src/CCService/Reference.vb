' A SOAP client proxy built on SoapHttpClientProtocol for a payment service: card authorization,
' saved payment methods, transaction and customer queries, batch data and BIN summaries. Each
' operation has a private SendOrPostCallback field and, for the ones shown, a public Completed
' event for event-based asynchronous calls. The constructor sets the starting endpoint URL and
' then decides whether to use default credentials, based on IsLocalFileSystemWebService. The
' shadowed Url and UseDefaultCredentials properties share the useDefaultCredentialsSetExplicitly
' flag. Through it, a URL change can turn off default credentials that the constructor turned on,
' but never ones the caller chose.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CCService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CCServiceLegacySoap", [Namespace]:="http://secure.alvoza.com/Legacy")>  _
    Partial Public Class CCServiceLegacy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has its own SendOrPostCallback field, so adding an operation needs a
        ''' matching field and a matching Completed event.
        ''' </summary>
        Private AuthorizeCreditCardOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Declared without an initializer, so like every callback field here it is Nothing when
        ''' the object is constructed.
        ''' </summary>
        Private AuthorizeCreditCard2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private AuthorizeCreditCardEncryptedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveSwipedCardEncryptedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPaymentMethodsV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPaymentMethodByUniqueIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeletePaymentMethodOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUpdatedTransactionInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCCResponseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCCResponseSecureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionByIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsNewerThanIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedAllCustomersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The name must match its operation exactly, because nothing but the name pairs a field
        ''' with its operation.
        ''' </summary>
        Private GetTransactionsApprovedAllCustomersBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedArgentACHCustomersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedArgentACHCustomersBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedACHCustomersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedACHCustomersBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedNonACHCustomersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedNonACHCustomersBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedArgentNonACHCustomersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedArgentNonACHCustomersBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedForCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsApprovedForCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsFailedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsFailedBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsFailedForCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsFailedForCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsVoidedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsVoidedBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsVoidedForCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsVoidedForCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsACHUnprocessedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsArgentCheckUnprocessedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsACHUnprocessedBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsArgentCheckUnprocessedBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsACHBatchDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsCheckBatchDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsACHUnprocessedByCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsArgentCheckUnprocessedByCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsACHUnprocessedByCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsArgentCheckUnprocessedByCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsACHBatchDateByCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsCheckBatchDateByCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsACHBatchDateByCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionsCheckBatchDateByCustomerIDBetweenDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustomersAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustomersAllACHOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustomersAllNonACHOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustomerByIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustomerByCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLatestAchBatchDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateATMCustomerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateATMTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPreviousAchBatchForCustomerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBatchTotalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AcculynkTransactionStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the last callback field. A new operation added after it also needs its own
        ''' Completed event declared below.
        ''' </summary>
        Private GetBinSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were turned on by the constructor for a URL that
        ''' IsLocalFileSystemWebService accepts. Any caller assignment to UseDefaultCredentials sets
        ''' it to True.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Construction runs in this order: base constructor, URL assignment, then the credential
        ''' decision. The decision must follow the URL assignment because it tests Me.Url.
        ''' </summary>
        Public Sub New()
            ' Runs the SoapHttpClientProtocol constructor first, so every base setting exists
            ' before the shadowed properties read or write it.
            MyBase.New
            ' Assigning through Me rather than MyBase sends the value through the shadowed setter.
            ' That setter compares the old base URL with this one before storing it.
            Me.Url = "https://devhost.example/secureservice/ccservicelegacy.asmx"
            ' Me.Url runs the shadowed setter. The flag is still False at that point, so the
            ' setter's check is applied to the starting URL as well.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed setter, which also sets the flag to
                ' True. That is why the next line has to set it back.
                Me.UseDefaultCredentials = true
                ' Putting the flag back to False keeps the constructor's choice provisional. A
                ' later Url change to an address that IsLocalFileSystemWebService rejects can then
                ' switch default credentials off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With the flag True, later Url changes never alter UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property only for references typed as CCServiceLegacy. Setting
        ''' Url through a SoapHttpClientProtocol reference skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Returns the base value directly. The shadow adds behaviour only on assignment.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. Example: the constructor accepted a local URL,
                ' so credentials are True and the flag is False. The caller then sets a URL the
                ' check rejects, so credentials become False. If the new URL is also accepted, or
                ' the caller had assigned UseDefaultCredentials, nothing changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase instead of Me.UseDefaultCredentials so the flag stays
                    ' False. Nothing here turns credentials back on if the URL later returns to an
                    ' accepted one.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the check, because the check must read the old URL
                ' from MyBase.Url. Swapping the order would compare the new value with itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this is bypassed when set through a base-class reference. The explicit flag
        ''' then stays as it was.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Can differ from what the constructor set, since the Url setter may have cleared
                ' it afterwards.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value is stored only on the base class. This property keeps no copy of its
                ' own, so the getter and base-class readers always agree.
                MyBase.UseDefaultCredentials = value
                ' Any assignment here, even False, marks the choice as the caller's. Url changes
                ' will not override it afterwards.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event has its own handler type. Subscribers attach per operation.
        ''' </summary>
        Public Event AuthorizeCreditCardCompleted As AuthorizeCreditCardCompletedEventHandler
        
        ''' <summary>
        ''' In Visual Basic, RaiseEvent does nothing when no handler is attached, so a caller can
        ''' start an asynchronous call without subscribing here.
        ''' </summary>
        Public Event AuthorizeCreditCard2Completed As AuthorizeCreditCard2CompletedEventHandler
        
        ''' <summary>
        ''' Handlers for this event receive only completions of the AuthorizeCreditCardEncrypted
        ''' operation, not those of the other authorization operations.
        ''' </summary>
        Public Event AuthorizeCreditCardEncryptedCompleted As AuthorizeCreditCardEncryptedCompletedEventHandler
        
        ''' <summary>
        ''' The event and its matching callback field must keep corresponding names, since the class
        ''' pairs them only by name.
        ''' </summary>
        Public Event SaveSwipedCardEncryptedCompleted As SaveSwipedCardEncryptedCompletedEventHandler
        
    End Class
    
End Namespace
