' Gives calling code a typed, synchronous proxy for the remote kiosk service contract, and defines
' three data-contract response structures. Every client method passes its arguments, in the same
' order, to ClientBase.Channel and returns whatever the channel returns. The client keeps no state
' of its own beyond that channel and the endpoint chosen once by whichever constructor ran. Many
' operations come in two forms, one authenticated by a SecurityToken string and a WithCreds form
' taking an AccessTokenAnswerComponents object, and several take both. The structures carry a
' Success flag and a Message, and two add a MemoryStream; their setters raise PropertyChanged only
' when the stored value changes, while ExtensionData keeps unknown elements across a round trip.
Option Strict On
Option Explicit On


Namespace AlvoZaKioskSVC
    
    ''' <summary>
    ''' Client for IAlvoZaKioskService. Each member forwards its arguments unchanged to the channel
    ''' and blocks until the reply arrives or the binding's send timeout expires. Errors arrive as
    ''' exceptions (FaultException, CommunicationException or TimeoutException), not as return
    ''' values. After a communication failure the client is Faulted and cannot be reused. Call Abort
    ''' rather than Close on it, then create a new client.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class AlvoZaKioskServiceClient
        Inherits System.ServiceModel.ClientBase(Of libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService)
        Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService
        
        ''' <summary>
        ''' Reads the endpoint for the contract from the application configuration. ClientBase
        ''' throws InvalidOperationException if no endpoint matches the contract, or if more than
        ''' one does, because it cannot pick one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from configuration, which is the way to choose between
        ''' several endpoints declared for the same contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and behaviors from the named endpoint but replaces its address. The
        ''' string is turned into an EndpointAddress here, so a malformed URI fails in the
        ''' constructor rather than on the first call.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the caller supplies a ready EndpointAddress, which can
        ''' also carry an identity or headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code, so no configuration file is read. The caller is
        ''' responsible for a binding whose security and message quotas match the service.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Takes the kiosk identifier as a String, while most kiosk operations below take a
        ''' System.Guid. The client does no conversion or validation, so a caller holding a Guid
        ''' must format it before calling.
        ''' </summary>
        Public Function AuthenticatedRequestTest(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As String) As libLockdown.AlvoZaKioskSVC.IAlvoZaKioskServicewsAlvoZaKioskResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.AuthenticatedRequestTest
            Return MyBase.Channel.AuthenticatedRequestTest(Credentials, ATMGuid)
        End Function
        
        ''' <summary>
        ''' Only the credentials object is sent. Any reply or fault comes back unchanged from the
        ''' channel, so the client adds nothing to distinguish a rejected credential from a
        ''' transport failure.
        ''' </summary>
        Public Function RequestTest(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.IAlvoZaKioskServicewsAlvoZaKioskResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.RequestTest
            Return MyBase.Channel.RequestTest(Credentials)
        End Function
        
        ''' <summary>
        ''' The whole list travels in one message, so a large batch is bounded by the receiving
        ''' side's message size quota. An empty list or Nothing is forwarded as is.
        ''' </summary>
        Public Function SaveRemoteTransactionsV1(ByVal Transactions As System.Collections.Generic.List(Of RemoteTransV1)) As libLockdown.AlvoZaKioskSVC.wsSaveRemoteTransactionV1Response Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SaveRemoteTransactionsV1
            Return MyBase.Channel.SaveRemoteTransactionsV1(Transactions)
        End Function
        
        ''' <summary>
        ''' Token-authenticated form of the V2 upload; its reply type is shared with
        ''' SaveRemoteTransactionsV2WithCreds.
        ''' </summary>
        Public Function SaveRemoteTransactionsV2(ByVal SecurityToken As String, ByVal Transactions As System.Collections.Generic.List(Of RemoteTransV2)) As libLockdown.AlvoZaKioskSVC.wsSaveRemoteTransactionV2Response Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SaveRemoteTransactionsV2
            Return MyBase.Channel.SaveRemoteTransactionsV2(SecurityToken, Transactions)
        End Function
        
        ''' <summary>
        ''' Credential-authenticated twin of SaveRemoteTransactionsV2. The transaction list is
        ''' identical, and only the way the caller proves identity differs.
        ''' </summary>
        Public Function SaveRemoteTransactionsV2WithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal Transactions As System.Collections.Generic.List(Of RemoteTransV2)) As libLockdown.AlvoZaKioskSVC.wsSaveRemoteTransactionV2Response Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SaveRemoteTransactionsV2WithCreds
            Return MyBase.Channel.SaveRemoteTransactionsV2WithCreds(Credentials, Transactions)
        End Function
        
        ''' <summary>
        ''' Sends detail records separately from the V2 transaction records. The client does not
        ''' enforce any order between the two uploads.
        ''' </summary>
        Public Function SaveRemoteTransactionsDetails(ByVal SecurityToken As String, ByVal Transactions As System.Collections.Generic.List(Of RemoteTransDetails)) As libLockdown.AlvoZaKioskSVC.wsSaveRemoteTransactionDetailsResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SaveRemoteTransactionsDetails
            Return MyBase.Channel.SaveRemoteTransactionsDetails(SecurityToken, Transactions)
        End Function
        
        ''' <summary>
        ''' Credential form of SaveRemoteTransactionsDetails, with the same list semantics as the
        ''' token form.
        ''' </summary>
        Public Function SaveRemoteTransactionsDetailsWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal Transactions As System.Collections.Generic.List(Of RemoteTransDetails)) As libLockdown.AlvoZaKioskSVC.wsSaveRemoteTransactionDetailsResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SaveRemoteTransactionsDetailsWithCreds
            Return MyBase.Channel.SaveRemoteTransactionsDetailsWithCreds(Credentials, Transactions)
        End Function
        
        ''' <summary>
        ''' Username and password are ordinary message parameters, so their protection on the wire
        ''' is whatever the configured binding provides; the client adds none.
        ''' </summary>
        Public Function LoginUser(ByVal Username As String, ByVal Password As String) As libLockdown.AlvoZaKioskSVC.WSLoginResult Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.LoginUser
            Return MyBase.Channel.LoginUser(Username, Password)
        End Function
        
        ''' <summary>
        ''' Same login as LoginUser, with the credentials object sent first and the user's name and
        ''' password after it.
        ''' </summary>
        Public Function LoginUserWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal Username As String, ByVal Password As String) As libLockdown.AlvoZaKioskSVC.WSLoginResult Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.LoginUserWithCreds
            Return MyBase.Channel.LoginUserWithCreds(Credentials, Username, Password)
        End Function
        
        ''' <summary>
        ''' The login ticket comes before the credentials here, unlike the WithCreds operations,
        ''' where credentials come first. Callers must follow this signature's order.
        ''' </summary>
        Public Function GetUserDetails(ByVal LoginTicket As System.Guid, ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.wsGetUserDetailsResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetUserDetails
            Return MyBase.Channel.GetUserDetails(LoginTicket, Credentials)
        End Function
        
        ''' <summary>
        ''' Token-authenticated provider lookup; its reply type is shared with
        ''' GetPhoneProvidersWithCreds.
        ''' </summary>
        Public Function GetPhoneProviders(ByVal SecurityToken As String) As libLockdown.AlvoZaKioskSVC.GetPhoneProvidersResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetPhoneProviders
            Return MyBase.Channel.GetPhoneProviders(SecurityToken)
        End Function
        
        ''' <summary>
        ''' Credential form of GetPhoneProviders, with an identical reply type.
        ''' </summary>
        Public Function GetPhoneProvidersWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.GetPhoneProvidersResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetPhoneProvidersWithCreds
            Return MyBase.Channel.GetPhoneProvidersWithCreds(Credentials)
        End Function
        
        ''' <summary>
        ''' Nineteen positional arguments, most of them String. Under Option Strict, swapping two
        ''' string arguments still compiles and sends wrong data. DatePosted is passed as text in
        ''' whatever format the caller built, and DepositAmount is an Integer; the client does not
        ''' check either one.
        ''' </summary>
        Public Function SendDepositToPhoneProvider(ByVal SecurityToken As String, ByVal ProviderID As Integer, ByVal ProviderType As String, ByVal PhoneAccount As String, ByVal DatePosted As String, ByVal DepositorFirstName As String, ByVal DepositorLastName As String, ByVal PIN As String, ByVal DepositAmount As Integer, ByVal ReceiptNumber As String, ByVal CCCheckNum As String, ByVal GUID As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZIP As String, ByVal EmailAddress As String, ByVal FacilityCode As String) As libLockdown.AlvoZaKioskSVC.SendDepositToPhoneProviderResult Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SendDepositToPhoneProvider
            Return MyBase.Channel.SendDepositToPhoneProvider(SecurityToken, ProviderID, ProviderType, PhoneAccount, DatePosted, DepositorFirstName, DepositorLastName, PIN, DepositAmount, ReceiptNumber, CCCheckNum, GUID, Address1, Address2, City, State, ZIP, EmailAddress, FacilityCode)
        End Function
        
        ''' <summary>
        ''' Token form of the resident check. ProviderID is expected to be one of the values from
        ''' GetPhoneProviders, though the client does not check that.
        ''' </summary>
        Public Function ConfirmResidentWithPhoneProvider(ByVal SecurityToken As String, ByVal ProviderID As Integer, ByVal FacilityCode As String, ByVal InmateID As String, ByVal FirstName As String, ByVal LastName As String) As libLockdown.AlvoZaKioskSVC.ConfirmResidentWithPhoneProviderResult Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.ConfirmResidentWithPhoneProvider
            Return MyBase.Channel.ConfirmResidentWithPhoneProvider(SecurityToken, ProviderID, FacilityCode, InmateID, FirstName, LastName)
        End Function
        
        ''' <summary>
        ''' Credential form of ConfirmResidentWithPhoneProvider; the remaining five arguments are in
        ''' the same order.
        ''' </summary>
        Public Function ConfirmResidentWithPhoneProviderWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ProviderID As Integer, ByVal FacilityCode As String, ByVal InmateID As String, ByVal FirstName As String, ByVal LastName As String) As libLockdown.AlvoZaKioskSVC.ConfirmResidentWithPhoneProviderResult Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.ConfirmResidentWithPhoneProviderWithCreds
            Return MyBase.Channel.ConfirmResidentWithPhoneProviderWithCreds(Credentials, ProviderID, FacilityCode, InmateID, FirstName, LastName)
        End Function
        
        ''' <summary>
        ''' Eight positional arguments. PhoneNumber and EmailAddress are both String, so their order
        ''' matters and no type check catches a swap.
        ''' </summary>
        Public Function ConfirmFamilyWithPhoneProvider(ByVal SecurityToken As String, ByVal ProviderID As Integer, ByVal FacilityCode As String, ByVal PhoneNumber As String, ByVal FirstName As String, ByVal LastName As String, ByVal EmailAddress As String, ByVal InmateName As String) As libLockdown.AlvoZaKioskSVC.ConfirmFamilyWithPhoneProviderResult Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.ConfirmFamilyWithPhoneProvider
            Return MyBase.Channel.ConfirmFamilyWithPhoneProvider(SecurityToken, ProviderID, FacilityCode, PhoneNumber, FirstName, LastName, EmailAddress, InmateName)
        End Function
        
        ''' <summary>
        ''' The client's parameter is named EmailAccount where the token form says EmailAddress.
        ''' Arguments are forwarded by position, so only the interface declaration decides the names
        ''' on the wire.
        ''' </summary>
        Public Function ConfirmFamilyWithPhoneProviderWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ProviderID As Integer, ByVal FacilityCode As String, ByVal PhoneNumber As String, ByVal FirstName As String, ByVal LastName As String, ByVal EmailAccount As String, ByVal InmateName As String) As libLockdown.AlvoZaKioskSVC.ConfirmFamilyWithPhoneProviderResult Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.ConfirmFamilyWithPhoneProviderWithCreds
            Return MyBase.Channel.ConfirmFamilyWithPhoneProviderWithCreds(Credentials, ProviderID, FacilityCode, PhoneNumber, FirstName, LastName, EmailAccount, InmateName)
        End Function
        
        ''' <summary>
        ''' Creates an account from a bare username and password under a token; GetWebAccountExists
        ''' can be called first to test the name.
        ''' </summary>
        Public Function CreateWebAccount(ByVal SecurityToken As String, ByVal Username As String, ByVal Password As String) As libLockdown.AlvoZaKioskSVC.CreateWebAccountResult Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.CreateWebAccount
            Return MyBase.Channel.CreateWebAccount(SecurityToken, Username, Password)
        End Function
        
        ''' <summary>
        ''' Token form of the existence check for a username.
        ''' </summary>
        Public Function GetWebAccountExists(ByVal SecurityToken As String, ByVal Username As String) As libLockdown.AlvoZaKioskSVC.GetWebAccountExistsResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetWebAccountExists
            Return MyBase.Channel.GetWebAccountExists(SecurityToken, Username)
        End Function
        
        ''' <summary>
        ''' Credential form of GetWebAccountExists, with the same reply type.
        ''' </summary>
        Public Function GetWebAccountExistsWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal Username As String) As libLockdown.AlvoZaKioskSVC.GetWebAccountExistsResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetWebAccountExistsWithCreds
            Return MyBase.Channel.GetWebAccountExistsWithCreds(Credentials, Username)
        End Function
        
        ''' <summary>
        ''' Takes both a token and credentials and identifies the account by UserGuid. The WithCreds
        ''' form identifies it by a login ticket instead, so the two are not interchangeable by
        ''' argument.
        ''' </summary>
        Public Function UpdateWebAccount(ByVal SecurityToken As String, ByVal UserGuid As System.Guid, ByVal UpdatedAccountDetails As libLockdown.AlvoZaKioskSVC.UserDetails, ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.UpdateWebAccountResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.UpdateWebAccount
            Return MyBase.Channel.UpdateWebAccount(SecurityToken, UserGuid, UpdatedAccountDetails, Credentials)
        End Function
        
        ''' <summary>
        ''' Identifies the account by a login ticket Guid, presumably the one returned by a login,
        ''' rather than by the user's own Guid.
        ''' </summary>
        Public Function UpdateWebAccountWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal LoginTicketGuid As System.Guid, ByVal UpdatedAccountDetails As libLockdown.AlvoZaKioskSVC.UserDetails) As libLockdown.AlvoZaKioskSVC.UpdateWebAccountResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.UpdateWebAccountWithCreds
            Return MyBase.Channel.UpdateWebAccountWithCreds(Credentials, LoginTicketGuid, UpdatedAccountDetails)
        End Function
        
        ''' <summary>
        ''' Declared as a Sub, so success produces no value. A failure can only surface as an
        ''' exception from the channel.
        ''' </summary>
        Public Sub DeleteWebAccount(ByVal SecurityToken As String, ByVal Username As String) Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.DeleteWebAccount
            MyBase.Channel.DeleteWebAccount(SecurityToken, Username)
        End Sub
        
        ''' <summary>
        ''' Amount is an Integer here, while CreatePaymentTransaction uses Long for money. Values
        ''' beyond Integer range cannot be passed through this operation.
        ''' </summary>
        Public Function WebDepositImported(ByVal SecurityToken As String, ByVal GCNumber As Integer, ByVal ResidentGUID As System.Guid, ByVal Amount As Integer) As libLockdown.AlvoZaKioskSVC.WebDepositImportedResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.WebDepositImported
            Return MyBase.Channel.WebDepositImported(SecurityToken, GCNumber, ResidentGUID, Amount)
        End Function
        
        ''' <summary>
        ''' Sends the new password alone, with no old-password argument. Any check of the caller's
        ''' right to change it is done outside this client.
        ''' </summary>
        Public Function ChangeWebAccountPassword(ByVal SecurityToken As String, ByVal UserName As String, ByVal NewPassword As String) As libLockdown.AlvoZaKioskSVC.ChangeWebAccountPasswordResult Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.ChangeWebAccountPassword
            Return MyBase.Channel.ChangeWebAccountPassword(SecurityToken, UserName, NewPassword)
        End Function
        
        ''' <summary>
        ''' The Boolean result is the service's own answer, and a transport failure throws instead
        ''' of returning False. IsBodyHTML tells the receiver how to treat Body, but the client
        ''' neither encodes nor escapes the text.
        ''' </summary>
        Public Function TFNotification(ByVal SecurityToken As String, ByVal EmailTo As String, ByVal Subject As String, ByVal Body As String, ByVal IsBodyHTML As Boolean, ByVal EmailFrom As String) As Boolean Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.TFNotification
            Return MyBase.Channel.TFNotification(SecurityToken, EmailTo, Subject, Body, IsBodyHTML, EmailFrom)
        End Function
        
        ''' <summary>
        ''' Takes no token or credentials at all; the only input is the date.
        ''' </summary>
        Public Sub SetACHUploadOverrideDate(ByVal OverrideDate As Date) Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SetACHUploadOverrideDate
            MyBase.Channel.SetACHUploadOverrideDate(OverrideDate)
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns nothing, so the call proves only that the service
        ''' accepted the message.
        ''' </summary>
        Public Sub CancelACHUploadDateOverride() Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.CancelACHUploadDateOverride
            MyBase.Channel.CancelACHUploadDateOverride
        End Sub
        
        ''' <summary>
        ''' Token-authenticated override; ClearWebOverrideDate takes the same token to remove it.
        ''' </summary>
        Public Sub SetWebOverrideDate(ByVal SecurityToken As String, ByVal OverrideDate As Date) Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SetWebOverrideDate
            MyBase.Channel.SetWebOverrideDate(SecurityToken, OverrideDate)
        End Sub
        
        ''' <summary>
        ''' Counterpart of SetWebOverrideDate; only the token is sent.
        ''' </summary>
        Public Sub ClearWebOverrideDate(ByVal SecurityToken As String) Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.ClearWebOverrideDate
            MyBase.Channel.ClearWebOverrideDate(SecurityToken)
        End Sub
        
        ''' <summary>
        ''' Carries both a token and credentials alongside the account details. The WOToken form
        ''' drops the token and puts the credentials first.
        ''' </summary>
        Public Function CreateTemporaryAccount(ByVal SecurityToken As String, ByVal AccountDetails As libLockdown.AlvoZaKioskSVC.WSTemporaryAccount, ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.CreateTemporaryAccountResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.CreateTemporaryAccount
            Return MyBase.Channel.CreateTemporaryAccount(SecurityToken, AccountDetails, Credentials)
        End Function
        
        ''' <summary>
        ''' Same operation as CreateTemporaryAccount without the token; the argument order is
        ''' credentials, then details.
        ''' </summary>
        Public Function CreateTemporaryAccountWOToken(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal AccountDetails As libLockdown.AlvoZaKioskSVC.WSTemporaryAccount) As libLockdown.AlvoZaKioskSVC.CreateTemporaryAccountResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.CreateTemporaryAccountWOToken
            Return MyBase.Channel.CreateTemporaryAccountWOToken(Credentials, AccountDetails)
        End Function
        
        ''' <summary>
        ''' The account is named by Guid; token and credentials are both sent.
        ''' </summary>
        Public Function OfacCheckAccount(ByVal SecurityToken As String, ByVal AccountGUID As System.Guid, ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.OfacCheckAccountResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.OfacCheckAccount
            Return MyBase.Channel.OfacCheckAccount(SecurityToken, AccountGUID, Credentials)
        End Function
        
        ''' <summary>
        ''' Credential-only form of OfacCheckAccount, with credentials first.
        ''' </summary>
        Public Function OfacCheckAccountWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal AccountGUID As System.Guid) As libLockdown.AlvoZaKioskSVC.OfacCheckAccountResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.OfacCheckAccountWithCreds
            Return MyBase.Channel.OfacCheckAccountWithCreds(Credentials, AccountGUID)
        End Function
        
        ''' <summary>
        ''' Amount and Fee are separate Long values, so the client neither adds them together nor
        ''' rounds them. The caller creates TransactionGUID, and that same value must be passed to
        ''' UpdateLockdownPaymentTransaction for the result to refer to this transaction.
        ''' </summary>
        Public Function CreatePaymentTransaction(ByVal SecurityToken As String, ByVal ResidentGUID As System.Guid, ByVal Amount As Long, ByVal Fee As Long, ByVal TransactionGUID As System.Guid) As libLockdown.AlvoZaKioskSVC.GenericResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.CreatePaymentTransaction
            Return MyBase.Channel.CreatePaymentTransaction(SecurityToken, ResidentGUID, Amount, Fee, TransactionGUID)
        End Function
        
        ''' <summary>
        ''' Records a card result against a transaction created earlier, matched only by
        ''' TransactionGUID. CCResponse is an enum member sent as is.
        ''' </summary>
        Public Function UpdateLockdownPaymentTransaction(ByVal Token As String, ByVal TransactionGUID As System.Guid, ByVal CCResponse As libLockdown.AlvoZaKioskSVC.EnumsCCResponseCodes, ByVal CCauthorization As String, ByVal GCNumber As Integer) As libLockdown.AlvoZaKioskSVC.GenericResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.UpdateLockdownPaymentTransaction
            Return MyBase.Channel.UpdateLockdownPaymentTransaction(Token, TransactionGUID, CCResponse, CCauthorization, GCNumber)
        End Function
        
        ''' <summary>
        ''' Looks up the fee tier by facility code, with token and credentials both sent.
        ''' </summary>
        Public Function GetFacilityCCFeeTier(ByVal SecurityToken As String, ByVal FacilityCode As String, ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.GetCCFeeTierResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetFacilityCCFeeTier
            Return MyBase.Channel.GetFacilityCCFeeTier(SecurityToken, FacilityCode, Credentials)
        End Function
        
        ''' <summary>
        ''' The second argument is named CreditCardCode here, where the token form passes a
        ''' FacilityCode. The client forwards it unchanged in either case.
        ''' </summary>
        Public Function GetFacilityCCFeeTierWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal CreditCardCode As String) As libLockdown.AlvoZaKioskSVC.GetCCFeeTierResponse Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetFacilityCCFeeTierWithCreds
            Return MyBase.Channel.GetFacilityCCFeeTierWithCreds(Credentials, CreditCardCode)
        End Function
        
        ''' <summary>
        ''' Returns a command string chosen by the service; the client does not parse or check it.
        ''' </summary>
        Public Function GetLockdownCommand(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As String Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetLockdownCommand
            Return MyBase.Channel.GetLockdownCommand(Credentials, ATMGuid)
        End Function
        
        ''' <summary>
        ''' Stores a command for one kiosk by Guid. The Boolean comes from the service, and
        ''' communication errors throw.
        ''' </summary>
        Public Function SetLockdownCommand(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal Command As String) As Boolean Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SetLockdownCommand
            Return MyBase.Channel.SetLockdownCommand(Credentials, ATMGuid, Command)
        End Function
        
        ''' <summary>
        ''' Status is free-form text, forwarded as is.
        ''' </summary>
        Public Function UploadATMStatus(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal Status As String) As Boolean Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.UploadATMStatus
            Return MyBase.Channel.UploadATMStatus(Credentials, ATMGuid, Status)
        End Function
        
        ''' <summary>
        ''' Addresses the kiosk by a String code, not a Guid, so it reaches a kiosk whose Guid the
        ''' caller does not hold.
        ''' </summary>
        Public Function UploadATMCommandByATMCode(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMCode As String, ByVal Command As String) As Boolean Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.UploadATMCommandByATMCode
            Return MyBase.Channel.UploadATMCommandByATMCode(Credentials, ATMCode, Command)
        End Function
        
        ''' <summary>
        ''' Reads status by kiosk code and pairs with UploadATMCommandByATMCode.
        ''' </summary>
        Public Function GetATMStatusByATMCode(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMCode As String) As String Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetATMStatusByATMCode
            Return MyBase.Channel.GetATMStatusByATMCode(Credentials, ATMCode)
        End Function
        
        ''' <summary>
        ''' This and the next three queries share one argument shape: credentials, kiosk Guid,
        ''' ResidentEntityID, and UseWebEntityID, which picks how the ID is to be read. Each returns
        ''' a Long total.
        ''' </summary>
        Public Function GetNoFeeDepositAmount(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal ResidentEntityID As Integer, ByVal UseWebEntityID As Boolean) As Long Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetNoFeeDepositAmount
            Return MyBase.Channel.GetNoFeeDepositAmount(Credentials, ATMGuid, ResidentEntityID, UseWebEntityID)
        End Function
        
        ''' <summary>
        ''' Same argument shape as GetNoFeeDepositAmount, with a Long total returned.
        ''' </summary>
        Public Function GetUnpaidBondTotal(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal ResidentEntityID As Integer, ByVal UseWebEntityID As Boolean) As Long Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetUnpaidBondTotal
            Return MyBase.Channel.GetUnpaidBondTotal(Credentials, ATMGuid, ResidentEntityID, UseWebEntityID)
        End Function
        
        ''' <summary>
        ''' Same argument shape as GetNoFeeDepositAmount, with a Long total returned.
        ''' </summary>
        Public Function GetDebtTotal(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal ResidentEntityID As Integer, ByVal UseWebEntityID As Boolean) As Long Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetDebtTotal
            Return MyBase.Channel.GetDebtTotal(Credentials, ATMGuid, ResidentEntityID, UseWebEntityID)
        End Function
        
        ''' <summary>
        ''' Same argument shape as GetNoFeeDepositAmount, with a Long total returned.
        ''' </summary>
        Public Function GetHousingFeeTotal(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal ResidentEntityID As Integer, ByVal UseWebEntityID As Boolean) As Long Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetHousingFeeTotal
            Return MyBase.Channel.GetHousingFeeTotal(Credentials, ATMGuid, ResidentEntityID, UseWebEntityID)
        End Function
        
        ''' <summary>
        ''' Same four arguments as the total queries above, but the service answers with a Boolean
        ''' instead of a sum.
        ''' </summary>
        Public Function GetATMTransactionProcessing(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal ResidentEntityID As Integer, ByVal UseWebEntityID As Boolean) As Boolean Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetATMTransactionProcessing
            Return MyBase.Channel.GetATMTransactionProcessing(Credentials, ATMGuid, ResidentEntityID, UseWebEntityID)
        End Function
        
        ''' <summary>
        ''' Returns the kiosk's settings as a String-to-String dictionary, the same type that
        ''' SaveATMSettings accepts.
        ''' </summary>
        Public Function LoadATMRegistryCache(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As System.Collections.Generic.Dictionary(Of String, String) Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.LoadATMRegistryCache
            Return MyBase.Channel.LoadATMRegistryCache(Credentials, ATMGuid)
        End Function
        
        ''' <summary>
        ''' Sends the whole dictionary in one message, keyed by setting name. The client neither
        ''' merges it with nor compares it to what is stored.
        ''' </summary>
        Public Function SaveATMSettings(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal Reg As System.Collections.Generic.Dictionary(Of String, String)) As Boolean Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SaveATMSettings
            Return MyBase.Channel.SaveATMSettings(Credentials, ATMGuid, Reg)
        End Function
        
        ''' <summary>
        ''' Carries no kiosk Guid, so only the credentials and the dictionary contents reach the
        ''' service.
        ''' </summary>
        Public Function SaveATMSettingsFromLockdown(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal Settings As System.Collections.Generic.Dictionary(Of String, String)) As Boolean Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SaveATMSettingsFromLockdown
            Return MyBase.Channel.SaveATMSettingsFromLockdown(Credentials, Settings)
        End Function
        
        ''' <summary>
        ''' Saves one name/value pair instead of a dictionary. Repeated calls each cost a full round
        ''' trip.
        ''' </summary>
        Public Function SaveATMSetting(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal RegName As String, ByVal RegValue As String) As Boolean Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SaveATMSetting
            Return MyBase.Channel.SaveATMSetting(Credentials, ATMGuid, RegName, RegValue)
        End Function
        
        ''' <summary>
        ''' LastName, ID and Soundex are sent exactly as given, and the client computes no phonetic
        ''' code itself. The result is a list of ATMResident.
        ''' </summary>
        Public Function GetMatchingResidents(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal LastName As String, ByVal ID As String, ByVal Soundex As String) As System.Collections.Generic.List(Of libLockdown.AlvoZaKioskSVC.ATMResident) Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetMatchingResidents
            Return MyBase.Channel.GetMatchingResidents(Credentials, ATMGuid, LastName, ID, Soundex)
        End Function
        
        ''' <summary>
        ''' Sends one WSATMTransaction object. Its fields are serialized by the contract on that
        ''' type, not by this client.
        ''' </summary>
        Public Function SendTransactionToLockdown(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal Transaction As libLockdown.AlvoZaKioskSVC.WSATMTransaction) As Boolean Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SendTransactionToLockdown
            Return MyBase.Channel.SendTransactionToLockdown(Credentials, Transaction)
        End Function
        
        ''' <summary>
        ''' Returns an Integer count for one kiosk.
        ''' </summary>
        Public Function CountPendingCashTransactionsForATM(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As Integer Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.CountPendingCashTransactionsForATM
            Return MyBase.Channel.CountPendingCashTransactionsForATM(Credentials, ATMGuid)
        End Function
        
        ''' <summary>
        ''' Returns a Date. The client does not say how the service marks that no request is
        ''' pending.
        ''' </summary>
        Public Function GetCashDrawerCountRequest(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As Date Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetCashDrawerCountRequest
            Return MyBase.Channel.GetCashDrawerCountRequest(Credentials, ATMGuid)
        End Function
        
        ''' <summary>
        ''' Records a request date together with the UserID that made it, and is paired with
        ''' GetCashDrawerCountRequest.
        ''' </summary>
        Public Function SetCashDrawerCountRequest(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal Value As Date, ByVal UserID As String) As Boolean Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SetCashDrawerCountRequest
            Return MyBase.Channel.SetCashDrawerCountRequest(Credentials, ATMGuid, Value, UserID)
        End Function
        
        ''' <summary>
        ''' Returns the Integer count stored for the kiosk; SetCashDrawerCountResponse writes it.
        ''' </summary>
        Public Function GetCashDrawerCountResponse(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As Integer Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetCashDrawerCountResponse
            Return MyBase.Channel.GetCashDrawerCountResponse(Credentials, ATMGuid)
        End Function
        
        ''' <summary>
        ''' Stores an Integer count with the UserID that entered it.
        ''' </summary>
        Public Function SetCashDrawerCountResponse(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal Value As Integer, ByVal UserID As String) As Boolean Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SetCashDrawerCountResponse
            Return MyBase.Channel.SetCashDrawerCountResponse(Credentials, ATMGuid, Value, UserID)
        End Function
        
        ''' <summary>
        ''' Returns a String whose format is defined by the service; the client does not parse it.
        ''' </summary>
        Public Function UncountedCashTransactions(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As String Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.UncountedCashTransactions
            Return MyBase.Channel.UncountedCashTransactions(Credentials, ATMGuid)
        End Function
        
        ''' <summary>
        ''' CountType and CountResponse are plain Integers with no enum, so valid values are defined
        ''' only by the service.
        ''' </summary>
        Public Function LoadCashDrawerCountTransactions(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal CountType As Integer, ByVal CountResponse As Integer) As String Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.LoadCashDrawerCountTransactions
            Return MyBase.Channel.LoadCashDrawerCountTransactions(Credentials, ATMGuid, CountType, CountResponse)
        End Function
        
        ''' <summary>
        ''' Sends a user name and password along with the credentials and returns the service's
        ''' String answer unparsed.
        ''' </summary>
        Public Function GetLockdownUser(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal UserName As String, ByVal Password As String) As String Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetLockdownUser
            Return MyBase.Channel.GetLockdownUser(Credentials, UserName, Password)
        End Function
        
        ''' <summary>
        ''' The Boolean comes from the service. An unreachable endpoint throws rather than returning
        ''' False.
        ''' </summary>
        Public Function CheckLockdownConnection(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As Boolean Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.CheckLockdownConnection
            Return MyBase.Channel.CheckLockdownConnection(Credentials)
        End Function
        
        ''' <summary>
        ''' Only the kiosk Guid is sent; recipients and message text are chosen by the service.
        ''' </summary>
        Public Function SendLowPaperAlertEmails(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As Boolean Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.SendLowPaperAlertEmails
            Return MyBase.Channel.SendLowPaperAlertEmails(Credentials, ATMGuid)
        End Function
        
        ''' <summary>
        ''' Returns a String-to-String dictionary; the client does not interpret keys or values.
        ''' </summary>
        Public Function GetUserGroupsForATM(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As System.Collections.Generic.Dictionary(Of String, String) Implements libLockdown.AlvoZaKioskSVC.IAlvoZaKioskService.GetUserGroupsForATM
            Return MyBase.Channel.GetUserGroupsForATM(Credentials)
        End Function
    End Class
End Namespace

Namespace LockdownTransfer
    
    ''' <summary>
    ''' Serializable reply carrying a Success flag and a Message. The DataContract Name and
    ''' Namespace, not the structure's name, are what the serializer matches on the wire, so the
    ''' structure can be renamed but changing either attribute value breaks matching; the
    ''' concatenated literal is just one namespace string split across lines. With no Order on the
    ''' members, DataContractSerializer writes them alphabetically, Message before Success. Because
    ''' it is a Structure, assigning it copies every field, so setting a property on a copy leaves
    ''' the original unchanged.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.wsAuthenticatedResponse", [Namespace]:="http://schemas.datacontra"& _ 
        "ct.org/2004/07/Services"),  _
     Global.System.Serializable()>  _
    Public Structure ILockdownTransferwsAuthenticatedResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of binary serialization under the
        ''' Serializable attribute. Only the data-contract path uses it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that lacks this field, leaving
        ''' it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        ''' <summary>
        ''' Defaults to False when the field is absent, so a missing value reads as failure.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
        ''' <summary>
        ''' The data-contract serializer fills this with elements it did not recognise and writes
        ''' them back out when the value is serialized again. Browsable(false) hides it from
        ''' property grids.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds the service's text. It is Nothing in a default instance, so callers must allow for
        ''' that.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                ' String equality here is by reference: setting an equal string built at runtime
                ' counts as a change and raises the event again, while assigning the same instance
                ' does not.
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Success is False in a default instance, so a reply without this element looks like a
        ''' failure.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                ' Compares by value, so setting True twice raises PropertyChanged only once.
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Public, so outside code can raise PropertyChanged for any name, including one that
        ''' matches no property.
        ''' </summary>
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copies the backing delegate of the PropertyChanged event into a local, so a handler
            ' removed between the null check and the call cannot cause a null reference.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Structure
    
    ''' <summary>
    ''' Same shape as the authenticated reply plus a Content stream. The serializer writes its
    ''' members alphabetically: Content, Message, Success.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.wsGiftCardResponse", [Namespace]:="http://schemas.datacontract.org/"& _ 
        "2004/07/Services"),  _
     Global.System.Serializable()>  _
    Public Structure ILockdownTransferwsGiftCardResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The reply holds a reference to this stream, so anyone holding another copy of the
        ''' structure sees the same stream object.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContentField As System.IO.MemoryStream
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Content is Nothing by default, so check for it before reading. Its position after
        ''' deserialization is whatever the serializer left.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Content() As System.IO.MemoryStream
            Get
                Return Me.ContentField
            End Get
            Set
                ' Stream identity is compared, not content, so writing new bytes into the same
                ' MemoryStream raises no event.
                If (Object.ReferenceEquals(Me.ContentField, value) <> true) Then
                    Me.ContentField = value
                    Me.RaisePropertyChanged("Content")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Structure
    
    ''' <summary>
    ''' Like the gift-card reply but adds FileName. The serializer writes Content, FileName, Message
    ''' and Success in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ILockdownTransfer.wsFileResponse", [Namespace]:="http://schemas.datacontract.org/2004"& _ 
        "/07/Services"),  _
     Global.System.Serializable()>  _
    Public Structure ILockdownTransferwsFileResponse
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContentField As System.IO.MemoryStream
        
        ''' <summary>
        ''' The file name is whatever the service sent; the client does not check it before it is
        ''' used as a path.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuccessField As Boolean
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds the file's bytes as a MemoryStream, which is Nothing if the element was absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Content() As System.IO.MemoryStream
            Get
                Return Me.ContentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ContentField, value) <> true) Then
                    Me.ContentField = value
                    Me.RaisePropertyChanged("Content")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' It is Nothing by default, as are the other reference members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileName() As String
            Get
                Return Me.FileNameField
            End Get
            Set
                ' Reference comparison, as with Message, so an equal but distinct string still
                ' raises FileName.
                If (Object.ReferenceEquals(Me.FileNameField, value) <> true) Then
                    Me.FileNameField = value
                    Me.RaisePropertyChanged("FileName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Defaults to False, so a reply missing this element reads as unsuccessful even when
        ''' Content is present.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.SuccessField
            End Get
            Set
                If (Me.SuccessField.Equals(value) <> true) Then
                    Me.SuccessField = value
                    Me.RaisePropertyChanged("Success")
                End If
            End Set
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Invokes the copied delegate so that handlers run in subscription order, each on the
        ''' calling thread.
        ''' </summary>
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Structure
End Namespace
