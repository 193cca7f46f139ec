' Declares the client-side shapes used to call the kiosk service: one WCF service contract plus
' event-handler delegates and XML-serializable enums for two SOAP web services. Each interface
' method is a request-reply operation. The operation is found by its Action URI, and the reply is
' matched by a ReplyAction that is the Action with "Response" appended. All but four operations
' take a SecurityToken string, an AccessTokenAnswerComponents object, or both. Many come as pairs
' that differ only in which of these they send. The other namespaces hold only types: async
' completion delegates and enums, whose member names are what the XML serializer writes on the
' wire.
Imports System.ServiceModel

Namespace AlvoZaKioskSVC
    
    ''' <summary>
    ''' ConfigurationName, not the interface's .NET name, is the key a client endpoint's contract
    ''' setting in configuration must match. Renaming the interface leaves configuration working.
    ''' Changing this string breaks every endpoint that names the old value. Calls go through a
    ''' channel or proxy built over this interface, and each method call becomes one SOAP message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="AlvoZaKioskSVC.IAlvoZaKioskService")>  _
    Public Interface IAlvoZaKioskService
        
        ''' <summary>
        ''' Unlike most later operations, ATMGuid here is a String rather than a System.Guid. The
        ''' value is sent as plain text and is not checked as a Guid on the client side.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/AuthenticatedRequestTest", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/AuthenticatedRequestTestResponse")>  _
        Function AuthenticatedRequestTest(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As String) As libLockdown.AlvoZaKioskSVC.IAlvoZaKioskServicewsAlvoZaKioskResponse
        
        ''' <summary>
        ''' Same response type as AuthenticatedRequestTest but with only the credentials object.
        ''' This makes it the smallest round trip in the contract for checking that an endpoint
        ''' answers.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/RequestTest", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/RequestTestResponse")>  _
        Function RequestTest(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.IAlvoZaKioskServicewsAlvoZaKioskResponse
        
        ''' <summary>
        ''' The only transaction upload that carries neither a token nor credentials. The list is
        ''' serialized as a sequence of RemoteTransV1 elements in list order. An empty list still
        ''' sends a full request and waits for a wV1Response reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SaveRemoteTransactionsV1", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SaveRemoteTransactionsV1Response")>  _
        Function SaveRemoteTransactionsV1(ByVal Transactions As System.Collections.Generic.List(Of libLockdown.AlvoZaKioskSVC.RemoteTransV1)) As libLockdown.AlvoZaKioskSVC.wsSaveRemoteTransactionV1Response
        
        ''' <summary>
        ''' Token-based form of the V2 upload. It shares the RemoteTransV2 list and the
        ''' wsSaveRemoteTransactionV2Response reply with the WithCreds variant below, so only the
        ''' authentication argument differs between the two.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SaveRemoteTransactionsV2", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SaveRemoteTransactionsV2Response")>  _
        Function SaveRemoteTransactionsV2(ByVal SecurityToken As String, ByVal Transactions As System.Collections.Generic.List(Of libLockdown.AlvoZaKioskSVC.RemoteTransV2)) As libLockdown.AlvoZaKioskSVC.wsSaveRemoteTransactionV2Response
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SaveRemoteTransactionsV2WithCreds", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SaveRemoteTransactionsV2WithCredsResponse")>  _
        Function SaveRemoteTransactionsV2WithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal Transactions As System.Collections.Generic.List(Of libLockdown.AlvoZaKioskSVC.RemoteTransV2)) As libLockdown.AlvoZaKioskSVC.wsSaveRemoteTransactionV2Response
        
        ''' <summary>
        ''' Details uploads mirror the V2 pair: a token form here and a credentials form next. Both
        ''' send a list of RemoteTransDetails and get back the same response type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SaveRemoteTransactionsDetails", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SaveRemoteTransactionsDetailsResponse")>  _
        Function SaveRemoteTransactionsDetails(ByVal SecurityToken As String, ByVal Transactions As System.Collections.Generic.List(Of libLockdown.AlvoZaKioskSVC.RemoteTransDetails)) As libLockdown.AlvoZaKioskSVC.wsSaveRemoteTransactionDetailsResponse
        
        ''' <summary>
        ''' The ReplyAction is split across lines with &amp;, which VB joins into one constant at
        ''' compile time, as attribute arguments require. The joined text must match the service's
        ''' reply action exactly. A space or character added at the break would make replies fail to
        ''' match.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SaveRemoteTransactionsDetailsWithCreds", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SaveRemoteTransactionsDetailsWithCredsRes"& _ 
            "ponse")>  _
        Function SaveRemoteTransactionsDetailsWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal Transactions As System.Collections.Generic.List(Of libLockdown.AlvoZaKioskSVC.RemoteTransDetails)) As libLockdown.AlvoZaKioskSVC.wsSaveRemoteTransactionDetailsResponse
        
        ''' <summary>
        ''' The only login form with no token or credentials; the username and password are the
        ''' whole request. LoginUserWithCreds sends the same two strings with a credentials object
        ''' placed first.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/LoginUser", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/LoginUserResponse")>  _
        Function LoginUser(ByVal Username As String, ByVal Password As String) As libLockdown.AlvoZaKioskSVC.WSLoginResult
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/LoginUserWithCreds", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/LoginUserWithCredsResponse")>  _
        Function LoginUserWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal Username As String, ByVal Password As String) As libLockdown.AlvoZaKioskSVC.WSLoginResult
        
        ''' <summary>
        ''' Parameter names become the XML element names in the request body. This one sends
        ''' LoginTicket before Credentials, while most WithCreds operations put Credentials first.
        ''' Keep both the names and the order as the service defines them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetUserDetails", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetUserDetailsResponse")>  _
        Function GetUserDetails(ByVal LoginTicket As System.Guid, ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.wsGetUserDetailsResponse
        
        ''' <summary>
        ''' GetPhoneProviders and its WithCreds twin return the same GetPhoneProvidersResponse, so
        ''' code reading the result does not depend on which variant was called.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetPhoneProviders", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetPhoneProvidersResponse")>  _
        Function GetPhoneProviders(ByVal SecurityToken As String) As libLockdown.AlvoZaKioskSVC.GetPhoneProvidersResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetPhoneProvidersWithCreds", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetPhoneProvidersWithCredsResponse")>  _
        Function GetPhoneProvidersWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.GetPhoneProvidersResponse
        
        ''' <summary>
        ''' Nineteen positional parameters, most of them Strings side by side, so swapping two
        ''' adjacent ones still compiles and silently sends wrong data. Calling with named arguments
        ''' guards against that. DatePosted and GUID travel as text, and DepositAmount is an
        ''' Integer, so an amount above 2,147,483,647 cannot be passed.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SendDepositToPhoneProvider", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SendDepositToPhoneProviderResponse")>  _
        Function SendDepositToPhoneProvider(ByVal SecurityToken As String, ByVal ProviderID As Integer, ByVal ProviderType As String, ByVal PhoneAccount As String, ByVal DatePosted As String, ByVal DepositorFirstName As String, ByVal DepositorLastName As String, ByVal PIN As String, ByVal DepositAmount As Integer, ByVal ReceiptNumber As String, ByVal CCCheckNum As String, ByVal GUID As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZIP As String, ByVal EmailAddress As String, ByVal FacilityCode As String) As libLockdown.AlvoZaKioskSVC.SendDepositToPhoneProviderResult
        
        ''' <summary>
        ''' Token form of the resident confirmation. Its WithCreds twin sends the same five lookup
        ''' values (ProviderID, FacilityCode, InmateID, FirstName, LastName) with a credentials
        ''' object instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/ConfirmResidentWithPhoneProvider", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/ConfirmResidentWithPhoneProviderResponse")>  _
        Function ConfirmResidentWithPhoneProvider(ByVal SecurityToken As String, ByVal ProviderID As Integer, ByVal FacilityCode As String, ByVal InmateID As String, ByVal FirstName As String, ByVal LastName As String) As libLockdown.AlvoZaKioskSVC.ConfirmResidentWithPhoneProviderResult
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/ConfirmResidentWithPhoneProviderWithCreds", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/ConfirmResidentWithPhoneProviderWithCre"& _ 
            "dsResponse")>  _
        Function ConfirmResidentWithPhoneProviderWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ProviderID As Integer, ByVal FacilityCode As String, ByVal InmateID As String, ByVal FirstName As String, ByVal LastName As String) As libLockdown.AlvoZaKioskSVC.ConfirmResidentWithPhoneProviderResult
        
        ''' <summary>
        ''' The token form names its email parameter EmailAddress. The WithCreds form below names it
        ''' EmailAccount. Because parameter names are the wire element names, the two variants send
        ''' differently named elements for this value, and each must stay as the service expects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/ConfirmFamilyWithPhoneProvider", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/ConfirmFamilyWithPhoneProviderResponse")>  _
        Function ConfirmFamilyWithPhoneProvider(ByVal SecurityToken As String, ByVal ProviderID As Integer, ByVal FacilityCode As String, ByVal PhoneNumber As String, ByVal FirstName As String, ByVal LastName As String, ByVal EmailAddress As String, ByVal InmateName As String) As libLockdown.AlvoZaKioskSVC.ConfirmFamilyWithPhoneProviderResult
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/ConfirmFamilyWithPhoneProviderWithCreds", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/ConfirmFamilyWithPhoneProviderWithCred"& _ 
            "sResponse")>  _
        Function ConfirmFamilyWithPhoneProviderWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ProviderID As Integer, ByVal FacilityCode As String, ByVal PhoneNumber As String, ByVal FirstName As String, ByVal LastName As String, ByVal EmailAccount As String, ByVal InmateName As String) As libLockdown.AlvoZaKioskSVC.ConfirmFamilyWithPhoneProviderResult
        
        ''' <summary>
        ''' Creates, checks and changes web accounts by username, and deletes them the same way,
        ''' through the next several operations. Only GetWebAccountExists has a credentials variant.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/CreateWebAccount", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/CreateWebAccountResponse")>  _
        Function CreateWebAccount(ByVal SecurityToken As String, ByVal Username As String, ByVal Password As String) As libLockdown.AlvoZaKioskSVC.CreateWebAccountResult
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetWebAccountExists", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetWebAccountExistsResponse")>  _
        Function GetWebAccountExists(ByVal SecurityToken As String, ByVal Username As String) As libLockdown.AlvoZaKioskSVC.GetWebAccountExistsResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetWebAccountExistsWithCreds", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetWebAccountExistsWithCredsResponse")>  _
        Function GetWebAccountExistsWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal Username As String) As libLockdown.AlvoZaKioskSVC.GetWebAccountExistsResponse
        
        ''' <summary>
        ''' Sends both a SecurityToken and Credentials, and identifies the account by UserGuid. The
        ''' WithCreds variant drops the token and names its Guid LoginTicketGuid instead. Both
        ''' variants carry the changes as a UserDetails object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/UpdateWebAccount", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/UpdateWebAccountResponse")>  _
        Function UpdateWebAccount(ByVal SecurityToken As String, ByVal UserGuid As System.Guid, ByVal UpdatedAccountDetails As libLockdown.AlvoZaKioskSVC.UserDetails, ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.UpdateWebAccountResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/UpdateWebAccountWithCreds", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/UpdateWebAccountWithCredsResponse")>  _
        Function UpdateWebAccountWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal LoginTicketGuid As System.Guid, ByVal UpdatedAccountDetails As libLockdown.AlvoZaKioskSVC.UserDetails) As libLockdown.AlvoZaKioskSVC.UpdateWebAccountResponse
        
        ''' <summary>
        ''' Although declared as a Sub, the operation is not marked IsOneWay and has a ReplyAction.
        ''' The call therefore waits for the reply message, and a service fault comes back to the
        ''' caller as an exception.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/DeleteWebAccount", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/DeleteWebAccountResponse")>  _
        Sub DeleteWebAccount(ByVal SecurityToken As String, ByVal Username As String)
        
        ''' <summary>
        ''' Amount is an Integer here, while CreatePaymentTransaction takes Long amounts. Passing a
        ''' Long through CInt works up to 2,147,483,647; a value such as 3,000,000,000 throws
        ''' OverflowException before any message is sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/WebDepositImported", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/WebDepositImportedResponse")>  _
        Function WebDepositImported(ByVal SecurityToken As String, ByVal GCNumber As Integer, ByVal ResidentGUID As System.Guid, ByVal Amount As Integer) As libLockdown.AlvoZaKioskSVC.WebDepositImportedResponse
        
        ''' <summary>
        ''' Takes the user name and the new password only; no current password is part of this
        ''' request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/ChangeWebAccountPassword", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/ChangeWebAccountPasswordResponse")>  _
        Function ChangeWebAccountPassword(ByVal SecurityToken As String, ByVal UserName As String, ByVal NewPassword As String) As libLockdown.AlvoZaKioskSVC.ChangeWebAccountPasswordResult
        
        ''' <summary>
        ''' Sends the mail fields as separate strings, with IsBodyHTML telling the service how to
        ''' treat Body. The Boolean result is the only outcome the caller receives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/TFNotification", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/TFNotificationResponse")>  _
        Function TFNotification(ByVal SecurityToken As String, ByVal EmailTo As String, ByVal Subject As String, ByVal Body As String, ByVal IsBodyHTML As Boolean, ByVal EmailFrom As String) As Boolean
        
        ''' <summary>
        ''' Pairs with CancelACHUploadDateOverride. Neither of the two takes a token or credentials,
        ''' so the date is the entire request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SetACHUploadOverrideDate", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SetACHUploadOverrideDateResponse")>  _
        Sub SetACHUploadOverrideDate(ByVal OverrideDate As Date)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/CancelACHUploadDateOverride", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/CancelACHUploadDateOverrideResponse")>  _
        Sub CancelACHUploadDateOverride()
        
        ''' <summary>
        ''' Token-protected counterpart of the ACH override pair, cleared by ClearWebOverrideDate
        ''' with the same token. OverrideDate is a Date value type and cannot be sent as Nothing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SetWebOverrideDate", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SetWebOverrideDateResponse")>  _
        Sub SetWebOverrideDate(ByVal SecurityToken As String, ByVal OverrideDate As Date)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/ClearWebOverrideDate", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/ClearWebOverrideDateResponse")>  _
        Sub ClearWebOverrideDate(ByVal SecurityToken As String)
        
        ''' <summary>
        ''' Sends both a token and credentials with the WSTemporaryAccount.
        ''' CreateTemporaryAccountWOToken sends the same account details without the token and puts
        ''' Credentials first. Both return CreateTemporaryAccountResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/CreateTemporaryAccount", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/CreateTemporaryAccountResponse")>  _
        Function CreateTemporaryAccount(ByVal SecurityToken As String, ByVal AccountDetails As libLockdown.AlvoZaKioskSVC.WSTemporaryAccount, ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.CreateTemporaryAccountResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/CreateTemporaryAccountWOToken", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/CreateTemporaryAccountWOTokenResponse")>  _
        Function CreateTemporaryAccountWOToken(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal AccountDetails As libLockdown.AlvoZaKioskSVC.WSTemporaryAccount) As libLockdown.AlvoZaKioskSVC.CreateTemporaryAccountResponse
        
        ''' <summary>
        ''' Checks one account by its Guid. As with CreateTemporaryAccount, this form takes both a
        ''' token and credentials, and the WithCreds form below drops the token.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/OfacCheckAccount", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/OfacCheckAccountResponse")>  _
        Function OfacCheckAccount(ByVal SecurityToken As String, ByVal AccountGUID As System.Guid, ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.OfacCheckAccountResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/OfacCheckAccountWithCreds", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/OfacCheckAccountWithCredsResponse")>  _
        Function OfacCheckAccountWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal AccountGUID As System.Guid) As libLockdown.AlvoZaKioskSVC.OfacCheckAccountResponse
        
        ''' <summary>
        ''' The caller supplies TransactionGUID rather than receiving one.
        ''' UpdateLockdownPaymentTransaction also takes a TransactionGUID, so keeping the value
        ''' passed here lets a later update name the same transaction. Amount and Fee are Long.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/CreatePaymentTransaction", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/CreatePaymentTransactionResponse")>  _
        Function CreatePaymentTransaction(ByVal SecurityToken As String, ByVal ResidentGUID As System.Guid, ByVal Amount As Long, ByVal Fee As Long, ByVal TransactionGUID As System.Guid) As libLockdown.AlvoZaKioskSVC.GenericResponse
        
        ''' <summary>
        ''' The token parameter here is named Token, not SecurityToken, and that name is what
        ''' appears in the request body. CCResponse uses the WCF contract's EnumsCCResponseCodes
        ''' type, so a value held in the web-service enum of the same name must be converted before
        ''' the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/UpdateLockdownPaymentTransaction", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/UpdateLockdownPaymentTransactionResponse")>  _
        Function UpdateLockdownPaymentTransaction(ByVal Token As String, ByVal TransactionGUID As System.Guid, ByVal CCResponse As libLockdown.AlvoZaKioskSVC.EnumsCCResponseCodes, ByVal CCauthorization As String, ByVal GCNumber As Integer) As libLockdown.AlvoZaKioskSVC.GenericResponse
        
        ''' <summary>
        ''' Token form keyed by FacilityCode. The WithCreds form sends its string as CreditCardCode.
        ''' Both return GetCCFeeTierResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetFacilityCCFeeTier", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetFacilityCCFeeTierResponse")>  _
        Function GetFacilityCCFeeTier(ByVal SecurityToken As String, ByVal FacilityCode As String, ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As libLockdown.AlvoZaKioskSVC.GetCCFeeTierResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetFacilityCCFeeTierWithCreds", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetFacilityCCFeeTierWithCredsResponse")>  _
        Function GetFacilityCCFeeTierWithCreds(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal CreditCardCode As String) As libLockdown.AlvoZaKioskSVC.GetCCFeeTierResponse
        
        ''' <summary>
        ''' Reads the pending command for one kiosk as a string. SetLockdownCommand writes that
        ''' string for the same ATMGuid and reports success as a Boolean.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetLockdownCommand", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetLockdownCommandResponse")>  _
        Function GetLockdownCommand(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SetLockdownCommand", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SetLockdownCommandResponse")>  _
        Function SetLockdownCommand(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal Command As String) As Boolean
        
        ''' <summary>
        ''' Kiosks are addressed two ways in this group: by System.Guid (UploadATMStatus) or by an
        ''' ATMCode string (UploadATMCommandByATMCode, GetATMStatusByATMCode). Callers must hold
        ''' whichever identifier the operation takes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/UploadATMStatus", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/UploadATMStatusResponse")>  _
        Function UploadATMStatus(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal Status As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/UploadATMCommandByATMCode", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/UploadATMCommandByATMCodeResponse")>  _
        Function UploadATMCommandByATMCode(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMCode As String, ByVal Command As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetATMStatusByATMCode", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetATMStatusByATMCodeResponse")>  _
        Function GetATMStatusByATMCode(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMCode As String) As String
        
        ''' <summary>
        ''' This and the next four operations share one parameter list: Credentials, ATMGuid,
        ''' ResidentEntityID and UseWebEntityID. The same four arguments can therefore feed each
        ''' call in turn. The totals come back as Long, while GetATMTransactionProcessing returns a
        ''' Boolean.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetNoFeeDepositAmount", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetNoFeeDepositAmountResponse")>  _
        Function GetNoFeeDepositAmount(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal ResidentEntityID As Integer, ByVal UseWebEntityID As Boolean) As Long
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetUnpaidBondTotal", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetUnpaidBondTotalResponse")>  _
        Function GetUnpaidBondTotal(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal ResidentEntityID As Integer, ByVal UseWebEntityID As Boolean) As Long
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetDebtTotal", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetDebtTotalResponse")>  _
        Function GetDebtTotal(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal ResidentEntityID As Integer, ByVal UseWebEntityID As Boolean) As Long
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetHousingFeeTotal", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetHousingFeeTotalResponse")>  _
        Function GetHousingFeeTotal(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal ResidentEntityID As Integer, ByVal UseWebEntityID As Boolean) As Long
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetATMTransactionProcessing", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetATMTransactionProcessingResponse")>  _
        Function GetATMTransactionProcessing(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal ResidentEntityID As Integer, ByVal UseWebEntityID As Boolean) As Boolean
        
        ''' <summary>
        ''' Returns the kiosk's settings as a String-to-String Dictionary. The serializer sends it
        ''' as a list of key/value entries and builds a new Dictionary on arrival, so edits to the
        ''' returned object stay local until saved.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/LoadATMRegistryCache", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/LoadATMRegistryCacheResponse")>  _
        Function LoadATMRegistryCache(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As System.Collections.Generic.Dictionary(Of String, String)
        
        ''' <summary>
        ''' Saves a whole settings dictionary for one ATMGuid. SaveATMSettingsFromLockdown sends a
        ''' dictionary with no ATMGuid, and SaveATMSetting sends a single RegName/RegValue pair.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SaveATMSettings", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SaveATMSettingsResponse")>  _
        Function SaveATMSettings(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal Reg As System.Collections.Generic.Dictionary(Of String, String)) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SaveATMSettingsFromLockdown", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SaveATMSettingsFromLockdownResponse")>  _
        Function SaveATMSettingsFromLockdown(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal Settings As System.Collections.Generic.Dictionary(Of String, String)) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SaveATMSetting", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SaveATMSettingResponse")>  _
        Function SaveATMSetting(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal RegName As String, ByVal RegValue As String) As Boolean
        
        ''' <summary>
        ''' All three filters (LastName, ID, Soundex) are strings and all are sent on every call.
        ''' Matches come back as a list of ATMResident, and the list may be empty.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetMatchingResidents", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetMatchingResidentsResponse")>  _
        Function GetMatchingResidents(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal LastName As String, ByVal ID As String, ByVal Soundex As String) As System.Collections.Generic.List(Of libLockdown.AlvoZaKioskSVC.ATMResident)
        
        ''' <summary>
        ''' Sends a single WSATMTransaction per call, so a batch needs one call per transaction. A
        ''' False result is the only failure signal short of a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SendTransactionToLockdown", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SendTransactionToLockdownResponse")>  _
        Function SendTransactionToLockdown(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal Transaction As libLockdown.AlvoZaKioskSVC.WSATMTransaction) As Boolean
        
        ''' <summary>
        ''' Begins the cash drawer group. The count request is stored as a Date and the count
        ''' response as an Integer. Both setters also carry a UserID string alongside the value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/CountPendingCashTransactionsForATM", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/CountPendingCashTransactionsForATMResponse")>  _
        Function CountPendingCashTransactionsForATM(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As Integer
        
        ''' <summary>
        ''' Returns a Date, which is a value type in VB, so the reply always holds some date and
        ''' never Nothing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetCashDrawerCountRequest", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetCashDrawerCountRequestResponse")>  _
        Function GetCashDrawerCountRequest(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As Date
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SetCashDrawerCountRequest", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SetCashDrawerCountRequestResponse")>  _
        Function SetCashDrawerCountRequest(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal Value As Date, ByVal UserID As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetCashDrawerCountResponse", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetCashDrawerCountResponseResponse")>  _
        Function GetCashDrawerCountResponse(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SetCashDrawerCountResponse", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SetCashDrawerCountResponseResponse")>  _
        Function SetCashDrawerCountResponse(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal Value As Integer, ByVal UserID As String) As Boolean
        
        ''' <summary>
        ''' Both this and LoadCashDrawerCountTransactions return their transactions as a single
        ''' String rather than a typed list. Any structure inside that string is left to the caller
        ''' to read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/UncountedCashTransactions", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/UncountedCashTransactionsResponse")>  _
        Function UncountedCashTransactions(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/LoadCashDrawerCountTransactions", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/LoadCashDrawerCountTransactionsResponse")>  _
        Function LoadCashDrawerCountTransactions(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid, ByVal CountType As Integer, ByVal CountResponse As Integer) As String
        
        ''' <summary>
        ''' Sends the user name and password with the kiosk credentials and returns a String, not a
        ''' typed result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetLockdownUser", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetLockdownUserResponse")>  _
        Function GetLockdownUser(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal UserName As String, ByVal Password As String) As String
        
        ''' <summary>
        ''' Takes only the credentials object, which makes it the lightest call for checking that
        ''' the service is reachable before a heavier request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/CheckLockdownConnection", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/CheckLockdownConnectionResponse")>  _
        Function CheckLockdownConnection(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/SendLowPaperAlertEmails", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/SendLowPaperAlertEmailsResponse")>  _
        Function SendLowPaperAlertEmails(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents, ByVal ATMGuid As System.Guid) As Boolean
        
        ''' <summary>
        ''' Despite the name, no ATMGuid is sent; the credentials object is the whole request. The
        ''' groups come back as a String-to-String Dictionary.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IAlvoZaKioskService/GetUserGroupsForATM", ReplyAction:="http://tempuri.org/IAlvoZaKioskService/GetUserGroupsForATMResponse")>  _
        Function GetUserGroupsForATM(ByVal Credentials As libLockdown.AlvoZaKioskSVC.AccessTokenAnswerComponents) As System.Collections.Generic.Dictionary(Of String, String)
        
    End Interface
    
End Namespace

Namespace AlvoZaKioskService
    
    ''' <summary>
    ''' Each delegate in this namespace is the handler signature for a Completed event raised when
    ''' the matching asynchronous web-service call finishes. A handler gets the sender and an
    ''' event-args object named after that operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CreatePaymentTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As CreatePaymentTransactionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CreateTemporaryAccountCompletedEventHandler(ByVal sender As Object, ByVal e As CreateTemporaryAccountCompletedEventArgs)
    
    ''' <summary>
    ''' Only used with the XML-serialized service. It is a distinct type from
    ''' AlvoZaKioskSVC.EnumsCCResponseCodes in the WCF contract, and a cast between the two maps
    ''' by number, not by name.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/alvozakioskservice/")>  _
    Public Enum EnumsCCResponseCodes
        
        ''' <summary>
        ''' Zero is the default for any enum field, so an EnumsCCResponseCodes that was never
        ''' assigned reads as NoResponse.
        ''' </summary>
        NoResponse = 0
        
        TransactionApproved = 1
        
        TransactionDeclined = 2
        
        ProcessingError = 3
        
        HeldForReview = 4
        
        HoldSuccessful = 5
        
        HoldReleaseRequested = 6
        
        HoldReleaseError = 7
    End Enum
    
    ''' <summary>
    ''' Completion handler for the asynchronous OFAC account check, with the same sender-plus-args
    ''' shape as the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub OfacCheckAccountCompletedEventHandler(ByVal sender As Object, ByVal e As OfacCheckAccountCompletedEventArgs)
    
    ''' <summary>
    ''' The seven delegates starting here share one name prefix and the same shape. Only the
    ''' event-args type differs between them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CysariaCustomerUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As CysariaCustomerUpdateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CysariaCustomerUpdateTransCompletedEventHandler(ByVal sender As Object, ByVal e As CysariaCustomerUpdateTransCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CysariaCustomerUpdateTransV2CompletedEventHandler(ByVal sender As Object, ByVal e As CysariaCustomerUpdateTransV2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CysariaGetCustomerBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As CysariaGetCustomerBalanceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CysariaGetDebitAcctHoldCompletedEventHandler(ByVal sender As Object, ByVal e As CysariaGetDebitAcctHoldCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CysariaRefundAccountCompletedEventHandler(ByVal sender As Object, ByVal e As CysariaRefundAccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub CysariaSetDebitAcctHoldCompletedEventHandler(ByVal sender As Object, ByVal e As CysariaSetDebitAcctHoldCompletedEventArgs)
    
    ''' <summary>
    ''' The XML serializer writes these members by name, not number. A reply carrying a name missing
    ''' here, such as a new code added on the service, makes deserialization throw
    ''' InvalidOperationException.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/alvozakioskservice/")>  _
    Public Enum ResponseCodes
        
        ''' <summary>
        ''' Success is zero, so an unassigned ResponseCodes field reads as Success.
        ''' </summary>
        Success = 0
        
        GeneralFailure = 1
        
        AccountNotFound = 2
    End Enum
    
    ''' <summary>
    ''' TypeName keeps the XML name "ResponseCodes" while the VB name gets a trailing 1. This lets
    ''' two enums with the same XML name, under different XML namespaces, coexist. Members have no
    ''' explicit values, so they number from 0 in order.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="ResponseCodes", [Namespace]:="WSResponseObjects")>  _
    Public Enum ResponseCodes1
        
        Success
        
        WS_Runtime_Failure
        
        InvalidLoginTicket
        
        AttachmentFailSave
        
        ServiceFailure
        
        GoogleCloudVisionFailure
        
        ''' <summary>
        ''' By implicit numbering, LockedForTabletCount is 6: Success 0, WS_Runtime_Failure 1,
        ''' InvalidLoginTicket 2, AttachmentFailSave 3, ServiceFailure 4, GoogleCloudVisionFailure
        ''' 5. Inserting a member above it shifts every later number but not the XML names.
        ''' </summary>
        LockedForTabletCount
        
        TIDAssigmentTabletNameDoesNotMatch
    End Enum
    
    ''' <summary>
    ''' Responses and ResultCodes have the same members and values but are separate types. Comparing
    ''' one with the other needs a cast, and in both an unassigned field reads as Success.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/alvozakioskservice/")>  _
    Public Enum Responses
        
        Success = 0
        
        Failure = 1
    End Enum
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://deposits.alvoza.com/alvozakioskservice/")>  _
    Public Enum ResultCodes
        
        Success = 0
        
        Failure = 1
    End Enum
    
    ''' <summary>
    ''' Completion handler for the asynchronous V2 transaction upload, following the same pattern as
    ''' the delegates above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SaveRemoteTransactionsV2CompletedEventHandler(ByVal sender As Object, ByVal e As SaveRemoteTransactionsV2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SendDepositToPhoneProviderCompletedEventHandler(ByVal sender As Object, ByVal e As SendDepositToPhoneProviderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub TFNotificationCompletedEventHandler(ByVal sender As Object, ByVal e As TFNotificationCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub UpdateLockdownPaymentTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateLockdownPaymentTransactionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub WebDepositImportedCompletedEventHandler(ByVal sender As Object, ByVal e As WebDepositImportedCompletedEventArgs)
    
End Namespace

Namespace TelteDorProxy
    
    ''' <summary>
    ''' Enums for the document service. They are serialized by name into their own XML namespace,
    ''' and each member is numbered from 0 in declaration order because no values are given.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum EnumDocumentTypeId
        
        ''' <summary>
        ''' none is 0, so an unassigned EnumDocumentTypeId reads as none; file is 1, folder 2,
        ''' cshtml 3 and ssrsreport 4.
        ''' </summary>
        none
        
        file
        
        folder
        
        cshtml
        
        ssrsreport
    End Enum
    
    ''' <summary>
    ''' Twenty-three members numbered 0 to 22 in order, with no explicit values. For example,
    ''' print_rthumb is 7, print_lthumb 12, scars 20 and document 22. Only the names cross the wire,
    ''' but code that stores or casts the numbers depends on this order.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum EnumInmateDocTypeId
        
        none
        
        photo
        
        photo_front
        
        photo_left
        
        photo_right
        
        photo_tatoo
        
        photo_property
        
        ''' <summary>
        ''' The right-hand single prints run from 7 to 11, and the left-hand ones below run from 12
        ''' to 16.
        ''' </summary>
        print_rthumb
        
        print_rindex
        
        print_rmiddle
        
        print_rring
        
        print_rlittle
        
        print_lthumb
        
        print_lindex
        
        print_lmiddle
        
        print_lring
        
        print_llittle
        
        ''' <summary>
        ''' The grouped captures print_leftfingers, print_rightfingers and print_thumbs follow the
        ''' single prints as 17, 18 and 19.
        ''' </summary>
        print_leftfingers
        
        print_rightfingers
        
        print_thumbs
        
        scars
        
        ''' <summary>
        ''' The brackets escape Property, a reserved word in VB. The member name, and the XML text
        ''' the serializer writes, is still "property". Its value is 21.
        ''' </summary>
        [property]
        
        document
    End Enum
    
End Namespace
