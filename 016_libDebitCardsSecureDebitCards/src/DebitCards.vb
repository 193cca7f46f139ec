' Client-side proxy for a SOAP web service binding over HTTP, built on SoapHttpClientProtocol,
' which does the message serialization and transport. The constructor fixes a default endpoint
' URL. The shadowed Url and UseDefaultCredentials properties work together through the
' useDefaultCredentialsSetExplicitly flag. Default credentials switched on automatically for a
' local file-system endpoint are switched off again when the URL moves elsewhere, unless the
' caller has set them directly. The class also declares private SendOrPostCallback fields and
' public completion events named after the remote operations.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="DebitCardsSoap", [Namespace]:="https://secure.deposits.example/SecureService/DebitCards")>  _
Partial Public Class DebitCards
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Each of these private SendOrPostCallback fields is named after a single service operation,
    ''' and the constructor shown here leaves every one of them as Nothing.
    ''' </summary>
    Private ChangeDebitCardInformationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ChangeDebitCardInformation2OperationCompleted As System.Threading.SendOrPostCallback
    
    Private ChangeDebitCardInformation3OperationCompleted As System.Threading.SendOrPostCallback
    
    Private ChangeDebitCardInformation4OperationCompleted As System.Threading.SendOrPostCallback
    
    Private LoadDebitCardOperationCompleted As System.Threading.SendOrPostCallback
    
    Private LoadDebitCard2OperationCompleted As System.Threading.SendOrPostCallback
    
    Private LoadDebitCard3OperationCompleted As System.Threading.SendOrPostCallback
    
    Private LoadDebitCard4OperationCompleted As System.Threading.SendOrPostCallback
    
    Private LoadDebitCard5OperationCompleted As System.Threading.SendOrPostCallback
    
    Private LoadVirtualDebitCardlessOperationCompleted As System.Threading.SendOrPostCallback
    
    Private LoadVirtualDebitCardless2OperationCompleted As System.Threading.SendOrPostCallback
    
    Private UnloadDebitCardOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UnloadDebitCard2OperationCompleted As System.Threading.SendOrPostCallback
    
    Private UnloadDebitCard3OperationCompleted As System.Threading.SendOrPostCallback
    
    Private CardlessDebitLoadOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CardlessDebitLoad2OperationCompleted As System.Threading.SendOrPostCallback
    
    Private VirtualCardlessDebitLoadOperationCompleted As System.Threading.SendOrPostCallback
    
    Private VirtualCardlessDebitLoad2OperationCompleted As System.Threading.SendOrPostCallback
    
    Private VirtualCardlessDebitLoad3OperationCompleted As System.Threading.SendOrPostCallback
    
    Private VirtualCardDebitLoadOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CardlessDebitInquiryOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CardlessDebitInquiry2OperationCompleted As System.Threading.SendOrPostCallback
    
    Private CardlessDebitInquiry3OperationCompleted As System.Threading.SendOrPostCallback
    
    Private CardlessDebitInquiry4OperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetLast4DigitsEncryptOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetLast4DigitsEncryptedOperationCompleted As System.Threading.SendOrPostCallback
    
    Private StoreCardEncryptedOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DebitCreditTrustVirtualOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CardToCardOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SaveSwipedCardEncryptedOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DebitCardInquiryOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DebitCardInquiry2OperationCompleted As System.Threading.SendOrPostCallback
    
    Private DebitCardInquiry3OperationCompleted As System.Threading.SendOrPostCallback
    
    Private DebitCardInquiry4OperationCompleted As System.Threading.SendOrPostCallback
    
    Private LookupTransysaACHOperationCompleted As System.Threading.SendOrPostCallback
    
    Private LoadOldDebitReleasesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetLast4DigitCardNumbersOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetLast4DigitCardNumbersWithinRangeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetPhysicalVirtualPairsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetVirtualCardBalanceOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SaveVirtualCardOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only while default credentials were turned on automatically for a local endpoint; a
    ''' direct set of UseDefaultCredentials, or a non-local URL at construction, makes it True and
    ''' blocks the automatic reset in the Url setter.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    '''<remarks/>
    Public Sub New()
        MyBase.New
        ' Assigning through Me.Url runs the shadowed setter below, so its credential check is
        ' evaluated here too.
        Me.Url = "https://test.deposits.example/secureservice_dev/DebitCards.asmx"
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' A local file-system endpoint gets the process's default credentials; this goes
            ' through the shadowed setter, which marks the flag True.
            Me.UseDefaultCredentials = true
            ' Must follow the previous line: it overwrites the True written by the
            ' UseDefaultCredentials setter, recording the credentials as automatic so a later move
            ' to a remote URL can undo them.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' Any other endpoint leaves credentials untouched but marks them as caller-controlled,
            ' so the Url setter never clears them for this instance.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows, not Overrides: the credential handling runs only when the property is reached
    ''' through this class's type; a SoapHttpClientProtocol-typed reference sets the base Url
    ''' directly.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Example: built with a local path, UseDefaultCredentials is True and the flag False;
            ' setting Url to a remote https address passes all three tests and clears the
            ' credentials, whereas a caller who set UseDefaultCredentials themselves keeps their
            ' value.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Written through MyBase so the reset does not mark the credentials as explicitly
                ' set.
                MyBase.UseDefaultCredentials = false
            End If
            ' Stored only after the check, because the test compares the old MyBase.Url with the
            ' incoming value.
            MyBase.Url = value
        End Set
    End Property
    
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Recording the set here is what stops the Url setter from overriding a caller's own
            ' choice of credentials.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    '''<remarks/>
    Public Event ChangeDebitCardInformationCompleted As ChangeDebitCardInformationCompletedEventHandler
    
    '''<remarks/>
    Public Event ChangeDebitCardInformation2Completed As ChangeDebitCardInformation2CompletedEventHandler
    
    '''<remarks/>
    Public Event ChangeDebitCardInformation3Completed As ChangeDebitCardInformation3CompletedEventHandler
    
    '''<remarks/>
    Public Event ChangeDebitCardInformation4Completed As ChangeDebitCardInformation4CompletedEventHandler
    
    '''<remarks/>
    Public Event LoadDebitCardCompleted As LoadDebitCardCompletedEventHandler
    
    '''<remarks/>
    Public Event LoadDebitCard2Completed As LoadDebitCard2CompletedEventHandler
    
    '''<remarks/>
    Public Event LoadDebitCard3Completed As LoadDebitCard3CompletedEventHandler
    
    '''<remarks/>
    Public Event LoadDebitCard4Completed As LoadDebitCard4CompletedEventHandler
    
    '''<remarks/>
    Public Event LoadDebitCard5Completed As LoadDebitCard5CompletedEventHandler
    
End Class
