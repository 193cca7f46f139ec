' Declares the contracts through which the library reaches commissary, phone debit-time, kiosk
' payment and inmate-account services, plus two mock event contracts, a deduction rule and a
' resident model. Only ILockdownProxyService carries System.ServiceModel contract attributes. The
' other interfaces are plain .NET interfaces whose signatures wrap generated proxy types such as
' CollectCommissaryWS, AlvoZaKioskService or LatticeDebitTimeProxy, so implementations can be
' swapped or mocked without callers binding to a proxy class. Most vendor contracts take
' credentials, tokens and endpoints as arguments on every call instead of holding them. No call
' order between members is declared here.
Imports System.ServiceModel
Imports System.Net.Http
Imports System.Web.Services
Imports libLockdown.CollectCommissaryWS

''' <summary>
''' Interface to account for dependency injection use.
''' </summary>
<ServiceContract>
Public Interface ILockdownProxyService
    ''' <summary>
    ''' DownloadUpdate and UpdateAvailable take the same LockdownProxyUpdate type, so a client can
    ''' build one value and pass it to both. RemoteFileInfo and AvailableUpdate are the shapes this
    ''' contract sends back, so changing their members changes what existing clients receive.
    ''' </summary>
    <OperationContract>
    Function DownloadUpdate(ByVal update As LockdownProxyUpdate) As RemoteFileInfo

    ''' <summary>
    ''' Only members marked OperationContract are exposed by a ServiceContract interface. A member
    ''' added here without the attribute would compile but could not be called by clients.
    ''' </summary>
    <OperationContract>
    Function UpdateAvailable(ByVal update As LockdownProxyUpdate) As AvailableUpdate

    ''' <summary>
    ''' Test takes no argument, so a client can reach the contract without building a
    ''' LockdownProxyUpdate. It returns nothing but a String.
    ''' </summary>
    <OperationContract>
    Function Test() As String
End Interface

''' <summary>
''' Every member takes ApiKey first. Most of them identify their work by FacilityCode plus an
''' InvoiceRef Guid. SettleHolds and the three invoice-reference members use other keys. There are
''' no ServiceContract attributes here, so this is a plain interface over the CollectCommissaryWS
''' proxy types.
''' </summary>
Public Interface ICollectCommissaryService
    ''' <summary>
    ''' GetHoldBalances, TriggerHolds, GetBatchStatus, the two upload members and
    ''' GetSettleHoldFailures all start with ApiKey, FacilityCode and InvoiceRef, so the same three
    ''' values can be passed to each.
    ''' </summary>
    Function GetHoldBalances(ApiKey As String, FacilityCode As String, InvoiceRef As Guid) As GetHoldBalancesResponse
    ''' <summary>
    ''' ResidentsToPost() As Guid and As Guid() are two spellings of the same Guid array type. Both
    ''' resident lists and the product array are passed positionally, so their order must match this
    ''' declaration.
    ''' </summary>
    Function TriggerHolds(ApiKey As String, FacilityCode As String, InvoiceRef As Guid, ResidentsToPost() As Guid, AllEligibleResidentsForWebCommissary As Guid(), FacilityProductList As CollectCommissaryProduct()) As TriggerHoldsResponse
    ''' <summary>
    ''' SettleHolds takes no FacilityCode or InvoiceRef arguments. Any facility or invoice key
    ''' travels inside the SettleHoldsRequest object.
    ''' </summary>
    Function SettleHolds(ApiKey As String, Request As SettleHoldsRequest) As SettleHoldsResponse
    ''' <summary>
    ''' CollectCommissaryWS.GetBatchStatusResponse and the unqualified response types above resolve
    ''' to the same namespace through the Imports of libLockdown.CollectCommissaryWS. The
    ''' qualification changes nothing about the type.
    ''' </summary>
    Function GetBatchStatus(ApiKey As String, FacilityCode As String, InvoiceRef As Guid) As CollectCommissaryWS.GetBatchStatusResponse
    ''' <summary>
    ''' UploadReceiptData carries the current product list as plain Strings, unlike TriggerHolds,
    ''' which takes CollectCommissaryProduct objects.
    ''' </summary>
    Function UploadReceiptData(ApiKey As String, FacilityCode As String, InvoiceRef As Guid, ReceiptData() As CollectCommissaryWS.ReceiptData, CurrentProducts() As String) As CollectCommissaryWS.UploadReceiptDataResponse
    ''' <summary>
    ''' UploadCreditData reuses the ReceiptData array type but takes no product list.
    ''' </summary>
    Function UploadCreditData(ApiKey As String, FacilityCode As String, InvoiceRef As Guid, ReceiptData() As CollectCommissaryWS.ReceiptData) As CollectCommissaryWS.UploadCreditDataResponse
    Function GetSettleHoldFailures(ApiKey As String, FacilityCode As String, InvoiceRef As Guid) As CollectCommissaryWS.GetSettleHoldFailuresResponse
    ''' <summary>
    ''' The onsite, offsite and clear members are keyed only by LockdownReference, with no
    ''' FacilityCode. All three return UploadInvoiceReferenceResponse, so one handler can process
    ''' their results.
    ''' </summary>
    Function UploadOnsiteInvoiceReference(ApiKey As String, LockdownReference As Guid, OnsiteReference As String) As CollectCommissaryWS.UploadInvoiceReferenceResponse
    Function UploadOffsiteInvoiceReference(ApiKey As String, LockdownReference As Guid, OffsiteReference As String) As CollectCommissaryWS.UploadInvoiceReferenceResponse
    ''' <summary>
    ''' ClearInvoiceReference takes no reference string, only the Guid whose reference is cleared.
    ''' </summary>
    Function ClearInvoiceReference(ApiKey As String, LockdownReference As Guid) As CollectCommissaryWS.UploadInvoiceReferenceResponse
End Interface

''' <summary>
''' Exposes only an event. An implementing class declares a matching event with Implements, and
''' listeners attach through AddHandler or WithEvents.
''' </summary>
Public Interface ICollectPhoneTimeMock
    ''' <summary>
    ''' A handler must accept a Double amount followed by the phone number String, in that order.
    ''' </summary>
    Event CollectTimePurchased(Amount As Double, PhoneNumber As String)
End Interface

''' <summary>
''' Every member takes ProxySecurityToken and Endpoint first, so the target address is chosen per
''' call rather than fixed by the implementation.
''' </summary>
Public Interface IComAppDebitService
    Function UpdateAccount(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal acct As ComAppDebitTimeProxy.EntityObject) As ComAppDebitTimeProxy.ResponseObject
    ''' <summary>
    ''' SynchronizeAccounts takes an array of EntityObject and returns an array of ResponseObject,
    ''' while UpdateAccount handles a single account.
    ''' </summary>
    Function SynchronizeAccounts(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal accts As ComAppDebitTimeProxy.EntityObject()) As ComAppDebitTimeProxy.ResponseObject()
    Function DebitInquiry(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String) As ComAppDebitTimeProxy.ResponseObject       'Return balance
    ''' <summary>
    ''' This parameter is named Amount, not AmountInCents as in CollectPurchase, and the signature
    ''' does not state its unit. TransactionId is a String here, while ISyvedexDebitTime uses an
    ''' Integer.
    ''' </summary>
    Function DebitPurchase(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal Amount As Integer, ByVal TransactionId As String) As ComAppDebitTimeProxy.ResponseObject
    ''' <summary>
    ''' DebitRefund carries no amount. The refund is named only through ResidentID and
    ''' TransactionId.
    ''' </summary>
    Function DebitRefund(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal TransactionId As String) As ComAppDebitTimeProxy.ResponseObject
    ''' <summary>
    ''' PhoneNumber comes before FacilityCode here, while the other members take FacilityCode third.
    ''' Both are Strings, so swapping them positionally still compiles. The amount is explicit
    ''' cents, for example 1250 for twelve dollars fifty.
    ''' </summary>
    Function CollectPurchase(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal PhoneNumber As String, ByVal FacilityCode As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal FirstName As String, ByVal LastName As String, AmountInCents As Integer, ByVal TransactionID As String) As ComAppDebitTimeProxy.ResponseObject
End Interface

''' <summary>
''' Every member takes the same four-part lead: EncryptedAnswer, an Integer EmailCode, Endpoint and
''' an authentication model. Only the trailing resident and transaction arguments differ.
''' </summary>
Public Interface ISyvedexDebitTime
    ''' <summary>
    ''' The resident list uses the proxy's ArrayOfLanlaLinResidentModel wrapper type rather than a
    ''' .NET array. A VB array has to be placed into that wrapper before the call.
    ''' </summary>
    Function SynchronizeAccounts(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal AuthObject As SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ByVal Residents As SyvedexDebitTimeProxy.ArrayOfLanlaLinResidentModel) As SyvedexDebitTimeProxy.ArrayOfLanlaLinResponseModel
    Function UpdateAccount(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal AuthObject As SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ByVal Resident As SyvedexDebitTimeProxy.LanlaLinResidentModel) As SyvedexDebitTimeProxy.LanlaLinResponseModel
    Function DebitInquiry(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal AuthObject As SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ResidentID As String) As SyvedexDebitTimeProxy.LanlaLinResponseModel
    ''' <summary>
    ''' AmountInCents is an Integer count of cents, so 12.50 is passed as 1250. TransactionID is an
    ''' Integer here, not a String as in IComAppDebitService.
    ''' </summary>
    Function DebitPurchase(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal AuthObject As SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ResidentID As String, AmountInCents As Integer, TransactionID As Integer) As SyvedexDebitTimeProxy.LanlaLinResponseModel
    ''' <summary>
    ''' The refund names its purchase by ResidentID and the Integer TransactionID only. No amount is
    ''' passed.
    ''' </summary>
    Function DebitRefund(ByVal EncryptedAnswer As String, ByVal EmailCode As Integer, ByVal Endpoint As String, ByVal AuthObject As SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ResidentID As String, TransactionID As Integer) As SyvedexDebitTimeProxy.LanlaLinResponseModel
End Interface

''' <summary>
''' Each member starts with ProxySecurityToken, then a RemoteSecurityToken Guid, then a
''' TransactionID Guid. The two Guids are adjacent, so swapping them still compiles.
''' </summary>
Public Interface IGTLICMPinService


    ''' <summary>
    ''' Refund takes no amount argument. TranSource is the proxy's TransactionSource enum.
    ''' </summary>
    Function ICMServiceInmateRefund(ByVal ProxySecurityToken As String, ByVal RemoteSecurityToken As Guid, ByVal TransactionID As Guid, ByVal ResidentID As String, ByVal SubID As String, ByVal TranSource As GTLICMPinService.TransactionSource, ByVal UserID As String, ByVal Reference As String, ByVal Comment As String) As GTLICMPinService.InmateRefundReply
    ''' <summary>
    ''' Deposit takes an Integer Amount whose unit the signature does not state. ResidentID precedes
    ''' SubID, as in Refund.
    ''' </summary>
    Function ICMServiceInmateDeposit(ByVal ProxySecurityToken As String, ByVal RemoteSecurityToken As Guid, ByVal TransactionID As Guid, ByVal ResidentID As String, ByVal SubID As String, ByVal Amount As Integer, ByVal TranSource As GTLICMPinService.TransactionSource, ByVal UserID As String, ByVal Reference As String, ByVal Comment As String) As GTLICMPinService.InmateDepositReply
    ''' <summary>
    ''' The AccountAdd variants put SubID before ResidentID, while Refund, Deposit, Modify and
    ''' GetInfo put ResidentID first. All are Strings, so a positional mix-up compiles silently.
    ''' </summary>
    Function ICMServiceInmateAccountAdd(ByVal ProxySecurityToken As String, ByVal RemoteSecurityToken As Guid, ByVal TransactionID As Guid, ByVal SubID As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePIN As String, ByVal Comment As String) As GTLICMPinService.InmateAccountAddReply
    ''' <summary>
    ''' AccountAdd and AccountAddV2 have identical parameter lists, so moving a call between them
    ''' changes only the member name.
    ''' </summary>
    Function ICMServiceInmateAccountAddV2(ByVal ProxySecurityToken As String, ByVal RemoteSecurityToken As Guid, ByVal TransactionID As Guid, ByVal SubID As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePIN As String, ByVal Comment As String) As GTLICMPinService.InmateAccountAddReply
    ''' <summary>
    ''' V3 appends four location Strings after Comment and keeps every earlier parameter in place.
    ''' </summary>
    Function ICMServiceInmateAccountAddV3(ByVal ProxySecurityToken As String, ByVal RemoteSecurityToken As Guid, ByVal TransactionID As Guid, ByVal SubID As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePIN As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Locatin3 As String, ByVal Location4 As String) As GTLICMPinService.InmateAccountAddReply
    ''' <summary>
    ''' Modify takes IsActive as a String, not a Boolean. A Boolean from IDebitTimeResident has to
    ''' be converted to whatever text the service expects.
    ''' </summary>
    Function ICMServiceInmateAccountModify(ByVal ProxySecurityToken As String, ByVal RemoteSecurityToken As Guid, ByVal TransactionID As Guid, ByVal ResidentID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePIN As String, ByVal IsActive As String, ByVal Comment As String) As GTLICMPinService.InmateAccountModifyReply
    Function ICMServiceInmateAccountModifyV2(ByVal ProxySecurityToken As String, ByVal RemoteSecurityToken As Guid, ByVal TransactionID As Guid, ByVal ResidentID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePIN As String, ByVal IsActive As String, ByVal Comment As String) As GTLICMPinService.InmateAccountModifyReply
    ''' <summary>
    ''' As with AccountAddV3, the location Strings are appended after Comment, so V2 callers extend
    ''' the call at the end.
    ''' </summary>
    Function ICMServiceInmateAccountModifyV3(ByVal ProxySecurityToken As String, ByVal RemoteSecurityToken As Guid, ByVal TransactionID As Guid, ByVal ResidentID As String, ByVal SubID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal InmatePIN As String, ByVal IsActive As String, ByVal Comment As String, ByVal Location1 As String, ByVal Location2 As String, ByVal Locatin3 As String, ByVal Location4 As String) As GTLICMPinService.InmateAccountModifyReply

    ''' <summary>
    ''' GetInfo needs only the identifying fields and a Comment. It returns the proxy's
    ''' InmateGetInfoReply.
    ''' </summary>
    Function ICMServiceInmateGetInfo(ByVal ProxySecurityToken As String, ByVal RemoteSecurityToken As Guid, ByVal TransactionID As Guid, ByVal ResidentID As String, ByVal SubID As String, ByVal Comment As String) As GTLICMPinService.InmateGetInfoReply


End Interface

''' <summary>
''' TransID comes before RemoteSecToken here, which is the reverse of IGTLICMPinService. Both are
''' Guids, so copying a call between the two contracts without reordering still compiles.
''' </summary>
Public Interface IGTLPinService
    ''' <summary>
    ''' PinServiceGetRefund and PinServiceGetInfo share the same parameter list and differ only in
    ''' name and return type.
    ''' </summary>
    Function PinServiceGetRefund(ByVal SecToken As String, ByVal TransID As Guid, ByVal RemoteSecToken As Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Comment As String) As DRABEVOServiceProxy.RefundReturn
    Function PinServiceGetInfo(ByVal SecToken As String, ByVal TransID As Guid, ByVal RemoteSecToken As Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Comment As String) As DRABEVOServiceProxy.GetInfoReturn
    ''' <summary>
    ''' Amount is a Single, a binary float of about seven significant digits. For example, 123456.78
    ''' is stored as 123456.78125, so currency values can drift when converted.
    ''' </summary>
    Function PinServicePostTransaction(ByVal SecToken As String, ByVal TransID As Guid, ByVal RemoteSecToken As Guid, ByVal ResidentID As String, ByVal FacilityCode As String, ByVal Amount As Single, ByVal Comment As String) As DRABEVOServiceProxy.DepositReturn
    ''' <summary>
    ''' Parameters without ByVal are still passed by value, which is the VB default. Flags such as
    ''' GenerateIDNum, SelfLearn, Record and Monitor are Strings, and Amount is again a Single.
    ''' </summary>
    Function PinServiceCreateInmate(ByVal SecToken As String, ByVal TransID As Guid, ByVal RemoteSecToken As Guid, ByVal FacilityCode As String, ResidentID As String, FirstName As String, LastName As String, _
                           IDNum As String, GenerateIDNum As String, IDNumLength As String, InmateAlias As String, Location As String, MaxCallLength As String, _
                           CallListType As String, SelfLearn As String, SelfLearnStartDate As Date, SelfLearnRange As String, Record As String, Monitor As String, ScheduleName As String, AlertGroup As String, _
                           Comment As String, Amount As Single) As DRABEVOServiceProxy.AddAccountReturn
    ''' <summary>
    ''' SelfLearnStartDate, ReEnableDate and ReEnterDate are non-nullable Dates. Passing Nothing
    ''' yields Date.MinValue, 1/1/0001, rather than an absent value.
    ''' </summary>
    Function PinServiceUpdateInmate(ByVal SecToken As String, ByVal TransID As Guid, ByVal RemoteSecToken As Guid, ByVal FacilityCode As String, ResidentID As String, _
                      ChangeSubID As String, NewSubID As String, FirstName As String, LastName As String, IDNum As String, _
             InmateAlias As String, Location As String, MaxCallLength As String, CallListType As String, SelfLearn As String, _
             SelfLearnStartDate As Date, SelfLearnRange As String, Record As String, Monitor As String, Active As String, ReEnableDate As Date, ScheduleName As String, AlertGroup As String, ReEnterDate As Date, Comment As String) As DRABEVOServiceProxy.ModifyReturn

End Interface


'If you look at libDRABEVO, you won't see the service interface
'  Because that lib was generated by DRABEVO and we had to use svcUtil to generate the WSDL, ServiceReference from that.
'We want a common interface to the ICM v2 web service
Public Interface ILanvaVio

    ''' <summary>
    ''' Each member takes one LANVAVIO request object and returns the matching result type. No token
    ''' or endpoint appears, so such data travels in the request or is held by the implementation.
    ''' </summary>
    Function DepositAccount(DepositAccountRequest As LANVAVIO.DepositAccount) As LANVAVIO.DepositAccountResult

    Function OpenAccount(OpenAccountRequest As LANVAVIO.OpenAccount) As LANVAVIO.OpenAccountResult

    Function GetAccount(GetAccountRequest As LANVAVIO.GetAccount) As LANVAVIO.GetAccountResult
    Function PinChange(PinChangeRequest As LANVAVIO.PinChange) As LANVAVIO.PinChangeResult
    ''' <summary>
    ''' RefundAccount follows the same single-request pattern. Any refund amount or transaction key
    ''' is set on the RefundAccount object.
    ''' </summary>
    Function RefundAccount(RefundAccountRequest As LANVAVIO.RefundAccount) As LANVAVIO.RefundAccountResult
End Interface

''' <summary>
''' Every member takes Endpoint, Username and Password first. The credentials travel with each call
''' instead of being held by the implementation.
''' </summary>
Public Interface IHomeWAVPhoneService

    ''' <summary>
    ''' The batch call takes an array of InString and returns an array of HomeWAVResponseObject,
    ''' while UpdateAccount takes a single InString.
    ''' </summary>
    Function SynchronizeAccounts(ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal EntityObject() As HomeWAVDebitTimeProxy.InString) As HomeWAVDebitTimeProxy.HomeWAVResponseObject()
    Function UpdateAccount(ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal EntityObject As HomeWAVDebitTimeProxy.InString) As HomeWAVDebitTimeProxy.HomeWAVResponseObject
    Function DebitInquiry(ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ResidentID As String) As HomeWAVDebitTimeProxy.HomeWAVResponseObject
    ''' <summary>
    ''' AmountInCents is whole cents, so 5.00 is passed as 500. TransactionID is a String.
    ''' </summary>
    Function DebitPurchase(ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ResidentID As String, AmountInCents As Integer, TransactionID As String) As HomeWAVDebitTimeProxy.HomeWAVResponseObject
    ''' <summary>
    ''' The refund key is named InterfaceTransactionID rather than TransactionID, and no amount is
    ''' passed.
    ''' </summary>
    Function DebitRefund(ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ResidentID As String, InterfaceTransactionID As String) As HomeWAVDebitTimeProxy.HomeWAVResponseObject

End Interface


''' <summary>
''' Obsolete makes every use produce a compiler warning. Callers keep building, but new members
''' belong on IAlvoZaKioskSVC.
''' </summary>
<Obsolete("Any new development should be done in IAlvoZaKioskSVC which points to AlvoZaKioskService.svc")>
Public Interface IAlvoZaKioskService

    ''' <summary>
    ''' GUID and DatePosted are Strings here, not Guid and Date, so callers format them before the
    ''' call. DepositAmount is an Integer whose unit the signature does not state.
    ''' </summary>
    Function SendDepositToPhoneProvider(ByVal SecurityToken As String, _
                                    ByVal ProviderCode As Integer, _
                                    ByVal ProviderType As String, _
                                    ByVal PhoneAccount As String, _
                                    ByVal DatePosted As String, _
                                    ByVal DepositorFirstName As String, _
                                    ByVal DepositorLastName As String, _
                                    ByVal PIN As String, _
                                    ByVal DepositAmount As Integer, _
                                    ByVal ReceiptNumber As String, _
                                    ByVal CCCheckNum As String, _
                                    ByVal GUID As String, _
                                    ByVal Address1 As String, _
                                    ByVal Address2 As String, _
                                    ByVal City As String, _
                                    ByVal State As String, _
                                    ByVal ZIP As String, _
                                    ByVal EmailAddress As String, _
                                    ByVal FacilityCode As String) As AlvoZaKioskService.SendDepositToPhoneProviderResult

    ''' <summary>
    ''' The three customer-update members form a chain. Trans appends TransID and V2 then appends
    ''' IsKioskDeposit, so each keeps the earlier parameters in the same positions. Amount is a
    ''' Double.
    ''' </summary>
    Function CysariaCustomerUpdate(ByVal SecurityToken As String, _
                                    ByVal ResidentID As String, _
                                    ByVal DebitAcctNumber As String, _
                                     ByVal ResidentFirstName As String, _
                                    ByVal ResidentMiddleName As String, _
                                    ByVal ResidentLastName As String, _
                                    ByVal FacilityCode As String, _
                                    ByVal Amount As Double) As String

    ''' <summary>
    ''' This member adds only the trailing TransID String to the first form.
    ''' </summary>
    Function CysariaCustomerUpdateTrans(ByVal SecurityTOken As String, _
                                    ByVal ResidentID As String, _
                                    ByVal DebitAcctNumber As String, _
                                      ByVal ResidentFirstName As String, _
                                    ByVal ResidentMiddleName As String, _
                                    ByVal ResidentLastName As String, _
                                    ByVal FacilityCode As String, _
                                    ByVal Amount As Double, _
                                    ByVal TransID As String) As String

    ''' <summary>
    ''' IsKioskDeposit is the last argument, so a call to the Trans form becomes a V2 call by adding
    ''' one Boolean.
    ''' </summary>
    Function CysariaCustomerUpdateTransV2(ByVal SecurityTOken As String, _
                            ByVal ResidentID As String, _
                            ByVal DebitAcctNumber As String, _
                              ByVal ResidentFirstName As String, _
                            ByVal ResidentMiddleName As String, _
                            ByVal ResidentLastName As String, _
                            ByVal FacilityCode As String, _
                            ByVal Amount As Double, _
                            ByVal TransID As String, _
                            ByVal IsKioskDeposit As Boolean) As String


    ''' <summary>
    ''' The balance comes back as a DebitCustFinancials object, while the other customer members
    ''' return plain Strings.
    ''' </summary>
    Function CysariaGetCustomerBalance(ByVal SecurityToken As String, _
                                        ByVal ResidentID As String, _
                                        ByVal DebitAcctNumber As String, _
                                        ByVal FacilityCode As String) As AlvoZaKioskService.DebitCustFinancials

    ''' <summary>
    ''' FacilityCode comes before DebitAcctNumber here, while CysariaGetCustomerBalance and
    ''' CysariaRefundAccount take DebitAcctNumber first. All are Strings, so a positional mix-up
    ''' still compiles.
    ''' </summary>
    Function CysariaGetDebitAcctHold(ByVal SecurityToken As String, _
                                    ByVal ResidentID As String, _
                                    ByVal FacilityCode As String, _
                                    ByVal DebitAcctnumber As String) As String


    ''' <summary>
    ''' The refund takes no amount and uses the DebitAcctNumber-then-FacilityCode order.
    ''' </summary>
    Function CysariaRefundAccount(ByVal SecurityToken As String, _
                                ByVal ResidentID As String, _
                                ByVal DebitAcctNumber As String, _
                                ByVal FacilityCode As String) As String


    ''' <summary>
    ''' Like the Get hold member, this takes FacilityCode before DebitAcctNumber. HoldClearFlag is
    ''' an Int16, so under Option Strict On a non-constant Integer needs CShort, while a constant
    ''' such as 1 converts implicitly.
    ''' </summary>
    Function CysariaSetDebitAcctHold(ByVal SecurityToken As String, _
                                    ByVal ResidentID As String, _
                                    ByVal FacilityCode As String, _
                                    ByVal DebitAcctNumber As String, _
                                    ByVal HoldClearFlag As Int16) As String


    ''' <summary>
    ''' Visual Basic is case-insensitive, so AlvoZaKioskService and AlvoZaKioskService name
    ''' the same proxy namespace. Types from AlvoZaKioskSVC, such as WSTemporaryAccount and
    ''' RemoteTransV2, are distinct types even when they share a name, and cannot be passed
    ''' across the two contracts.
    ''' </summary>
    Function SaveRemoteTransactionsV2(ByVal SecurityToken As String, _
                         ByVal Transactions() As AlvoZaKioskService.RemoteTransV2) As AlvoZaKioskService.wsSaveRemoteTransactionV2Response

    ''' <summary>
    ''' GCNumber and Amount are Integers and the resident is identified by a Guid, not by the String
    ''' ResidentID used elsewhere in this interface.
    ''' </summary>
    Function WebDepositImported(ByVal SecurityToken As String, _
     ByVal GCNumber As Integer, _
     ByVal ResidentGUID As Guid, _
     ByVal Amount As Integer) As AlvoZaKioskService.WebDepositImportedResponse

    ''' <summary>
    ''' This form takes four Strings. The IAlvoZaKioskSVC form adds IsBodyHTML and EmailFrom.
    ''' </summary>
    Function TFNotification(ByVal SecurityToken As String, ByVal EmailTo As String, ByVal Subject As String, ByVal Body As String) As Boolean

    ''' <summary>
    ''' WSTemporaryAccount here comes from the AlvoZaKioskService namespace and cannot be passed to
    ''' IAlvoZaKioskSVC.CreateTemporaryAccount.
    ''' </summary>
    Function CreateTemporaryAccount(ByVal SecurityToken As String, ByVal AccountDetails As AlvoZaKioskService.WSTemporaryAccount) As AlvoZaKioskService.CreateTemporaryAccountResponse

    Function OfacCheckAccount(ByVal SecurityToken As String, ByVal AccountGUID As System.Guid) As AlvoZaKioskService.OfacCheckAccountResponse

    ''' <summary>
    ''' Amount and Fee are separate Long values, and the caller supplies the TransactionGUID rather
    ''' than receiving one back.
    ''' </summary>
    Function CreatePaymentTransaction(SecurityToken As String, ResidentGUID As System.Guid, Amount As Long, Fee As Long, TransactionGUID As System.Guid) As AlvoZaKioskService.GenericResponse

    ''' <summary>
    ''' The token parameter is named Token here. libLockdown.AlvoZaKioskService is the same
    ''' namespace as the unqualified AlvoZaKioskService used by the other members.
    ''' </summary>
    Function UpdateLockdownPaymentTransaction(Token As String, TransactionGUID As System.Guid, CCResponse As libLockdown.AlvoZaKioskService.EnumsCCResponseCodes, CCauthorization As String, GCNumber As Integer) As AlvoZaKioskService.GenericResponse
End Interface


''' <summary>
''' Unlike IAlvoZaKioskService, several members here take no SecurityToken. Callers moving a
''' call across must drop that argument instead of shifting the rest, and must convert to the
''' AlvoZaKioskSVC types.
''' </summary>
Public Interface IAlvoZaKioskSVC

    ''' <summary>
    ''' The signature matches the obsolete contract except for the AlvoZaKioskSVC account and
    ''' response types.
    ''' </summary>
    Function CreateTemporaryAccount(ByVal SecurityToken As String, ByVal AccountDetails As AlvoZaKioskSVC.WSTemporaryAccount) As AlvoZaKioskSVC.CreateTemporaryAccountResponse

    ''' <summary>
    ''' GetUserDetails takes only the login ticket Guid and no SecurityToken.
    ''' </summary>
    Function GetUserDetails(ByVal LoginTicket As Guid) As AlvoZaKioskSVC.wsGetUserDetailsResponse

    ''' <summary>
    ''' UpdateWebAccount needs both a SecurityToken and the LoginTicketGUID alongside the updated
    ''' UserDetails.
    ''' </summary>
    Function UpdateWebAccount(ByVal SecurityToken As String, ByVal LoginTicketGUID As System.Guid, ByVal UpdatedAccountDetails As AlvoZaKioskSVC.UserDetails) As AlvoZaKioskSVC.UpdateWebAccountResponse
    Function OFACCheckAccount(ByVal SecurityToken As String, ByVal AccountGUID As System.Guid) As AlvoZaKioskSVC.OfacCheckAccountResponse
    ''' <summary>
    ''' Settings arrive as a Dictionary(Of String, String), so each key appears once. Values must be
    ''' text, and any numeric setting has to be formatted first.
    ''' </summary>
    Function SaveATMSettings(ByVal Settings As Dictionary(Of String, String)) As Boolean
    ''' <summary>
    ''' GetATMStatus and UploadATMCommand both target a CashDrawer instance. The command is a plain
    ''' String, and the result is a Boolean.
    ''' </summary>
    Function GetATMStatus(ByVal Drawer As CashDrawer) As String
    Function UploadATMCommand(ByVal Drawer As CashDrawer, ByVal Command As String) As Boolean
    Function SaveRemoteTransactionsV2(ByVal Transactions() As AlvoZaKioskSVC.RemoteTransV2) As AlvoZaKioskSVC.wsSaveRemoteTransactionV2Response

    ''' <summary>
    ''' This overload-like form adds IsBodyHTML and EmailFrom after the four arguments of the
    ''' obsolete TFNotification.
    ''' </summary>
    Function TFNotification(ByVal SecurityToken As String, ByVal EmailTo As String, ByVal Subject As String, ByVal Body As String, ByVal IsBodyHTML As Boolean, ByVal EmailFrom As String) As Boolean

End Interface

''' <summary>
''' Every member takes Authentication and ResidentInfo objects and returns the proxy's DebitAccount,
''' so purchase, refund and update all yield the same result type.
''' </summary>
Public Interface IInfinityPhoneService

    Function GetAccount(ByVal Authentication As InfinityDebitTime.Authentication,
                    ByVal ResidentInfo As InfinityDebitTime.ResidentInfo) As InfinityDebitTime.DebitAccount

    ''' <summary>
    ''' AmountInCents counts cents, so 20.00 is passed as 2000. TransactionID is an Integer.
    ''' </summary>
    Function PurchaseDebitTime(ByVal Authentication As InfinityDebitTime.Authentication,
                    ByVal ResidentInfo As InfinityDebitTime.ResidentInfo,
                    ByVal AmountInCents As Integer,
                    ByVal TransactionID As Integer) As InfinityDebitTime.DebitAccount

    ''' <summary>
    ''' Unlike most refund members in this document, this one takes an amount as well as the
    ''' TransactionID.
    ''' </summary>
    Function RefundDebitTime(ByVal Authentication As InfinityDebitTime.Authentication,
                     ByVal ResidentInfo As InfinityDebitTime.ResidentInfo,
                     ByVal AmountInCents As Integer,
                     ByVal TransactionID As Integer) As InfinityDebitTime.DebitAccount

    ''' <summary>
    ''' UpdateAccount takes no amount or transaction, only the two shared objects.
    ''' </summary>
    Function UpdateAccount(ByVal Authentication As InfinityDebitTime.Authentication,
                   ByVal ResidentInfo As InfinityDebitTime.ResidentInfo) As InfinityDebitTime.DebitAccount

End Interface

''' <summary>
''' Each member takes Token, Endpoint, Username and Password, then InmateID. Every method has a "2"
''' form that appends ExternalSiteID as the last parameter, so the base form's positions stay
''' unchanged.
''' </summary>
Public Interface IZenriVio


#Region "Methods"


    ''' <summary>
    ''' Pin and Location are Strings, and MiddleName sits between FirstName and LastName.
    ''' </summary>
    Function CreateInmate(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String) As ZenriVio.dralaDexGenericResponse

    ''' <summary>
    ''' CreateInmate2 is CreateInmate with ExternalSiteID appended.
    ''' </summary>
    Function CreateInmate2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal ExternalSiteID As String) As ZenriVio.dralaDexGenericResponse

    ''' <summary>
    ''' IsActive is a Boolean placed right after InmateID, ahead of the name fields.
    ''' </summary>
    Function UpdateInmate(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal IsActive As Boolean, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String) As ZenriVio.dralaDexGenericResponse

    Function UpdateInmate2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal IsActive As Boolean, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal ExternalSiteID As String) As ZenriVio.dralaDexGenericResponse

    Function GetInmateInfo(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String) As ZenriVio.dralaDexInmateInfoResponse

    ''' <summary>
    ''' ExternalSiteID has no ByVal here, but by-value is the default, so it behaves like the other
    ''' parameters.
    ''' </summary>
    Function GetInmateInfo2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ExternalSiteID As String) As ZenriVio.dralaDexInmateInfoResponse

    Function GetInmateStatus(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String) As ZenriVio.dralaDexInmateStatusResponse

    Function GetInmateStatus2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String) As ZenriVio.dralaDexInmateStatusResponse

    ''' <summary>
    ''' The status is the proxy's StatusTypeEnum rather than the Boolean IsActive taken by
    ''' UpdateInmate.
    ''' </summary>
    Function SetInmateStatus(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal StatusType As ZenriVio.StatusTypeEnum) As ZenriVio.dralaDexGenericResponse

    Function SetInmateStatus2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal StatusType As ZenriVio.StatusTypeEnum, ByVal ExternalSiteID As String) As ZenriVio.dralaDexGenericResponse


    Function GetInmateBalance(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String) As ZenriVio.dralaDexInmateBalanceResponse

    Function GetInmateBalance2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String) As ZenriVio.dralaDexInmateBalanceResponse

    ''' <summary>
    ''' Amount is a String here, so the caller chooses the number formatting. TransactionID is an
    ''' Integer.
    ''' </summary>
    Function AddDebitTime(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal Amount As String, ByVal TransactionID As Integer) As ZenriVio.dralaDexDebitDepositResponse

    Function AddDebitTime2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal Amount As String, ByVal TransactionID As Integer, ByVal ExternalSiteID As String) As ZenriVio.dralaDexDebitDepositResponse

    ''' <summary>
    ''' RefundInmate takes no amount and names the refund by the Integer TransactionID.
    ''' </summary>
    Function RefundInmate(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal TransactionID As Integer) As ZenriVio.dralaDexCashoutResponse

    Function RefundInmate2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal TransactionID As Integer, ByVal ExternalSiteID As String) As ZenriVio.dralaDexCashoutResponse

#End Region

#Region "Properties"

    ''' <summary>
    ''' Timeout is the only property declared on a vendor contract in this document. Its unit is not
    ''' stated here.
    ''' </summary>
    Property Timeout() As Integer

#End Region


End Interface

''' <summary>
''' Every member starts with Token, Endpoint, Username, Password, a ClientID String and an Integer
''' SiteID. Money values are Doubles.
''' </summary>
Public Interface ILegacyInmateService

#Region "Methods"

    ''' <summary>
    ''' OrderNo is a String key. LegacyRefundInmateDebitAcct takes the same kind of OrderNo.
    ''' </summary>
    Function LegacyAddFundInmateDebitAcct(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal OrderNo As String, ByVal InmateID As String, ByVal FirstName As String, ByVal LastName As String, ByVal PurchaseAmount As Double) As LegacyInmateProxy.wsLegacyAddFundInmateDebitAcct

    ''' <summary>
    ''' Card number, expiry, ZIP and security code all travel as Strings. FeeAndTax is passed
    ''' separately from PurchaseAmount.
    ''' </summary>
    Function LegacyAddFundPrepaidAcct(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal CCAccountNumber As String, ByVal ExpDate As String, ByVal ZipCode As String, ByVal SecurityCode As String, ByVal PurchaseAmount As Double, ByVal FeeAndTax As Double, ByVal PaymentType As LegacyInmateProxy.PaymentTypeEnum) As LegacyInmateProxy.wsLegacyAddFundPrepaidAcct

    Function LegacyCreateNewPrepaidAcct(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PrepaidAcctFirstName As String, ByVal PrepaidAcctLastName As String, ByVal PrepaidAcctEmail As String, ByVal InmateName As String) As LegacyInmateProxy.wsLegacyCreateNewPrepaidAcct

    ''' <summary>
    ''' The two purchase-detail members share a parameter list and differ only in the account kind
    ''' they report on.
    ''' </summary>
    Function LegacyGetDebitAcctPurchaseDetail(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PaymentType As LegacyInmateProxy.PaymentTypeEnum, ByVal PurchaseAmount As Double) As LegacyInmateProxy.wsLegacyGetDebitAcctPurchaseDetail

    Function LegacyGetInmateDebitAcctBalance(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal InmateID As String) As LegacyInmateProxy.wsLegacyGetInmateDebitAcctBalance

    Function LegacyGetInmateInfo(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal FirstName As String, ByVal LastName As String, ByVal InmateID As String) As LegacyInmateProxy.wsLegacyGetInmateInfo

    Function LegacyGetPrepaidAcctInfo(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String) As LegacyInmateProxy.wsLegacyGetPrepaidAcctInfo

    Function LegacyGetPrepaidAcctPurchaseDetail(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal PrepaidAcctNumber As String, ByVal PaymentType As LegacyInmateProxy.PaymentTypeEnum, ByVal PurchaseAmount As Double) As LegacyInmateProxy.wsLegacyGetPrepaidAcctPurchaseDetail

    ''' <summary>
    ''' The refund carries its own RefundAmount as a Double, along with OrderNo and InmateID.
    ''' </summary>
    Function LegacyRefundInmateDebitAcct(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal ClientID As String, ByVal SiteID As Integer, ByVal OrderNo As String, ByVal InmateID As String, ByVal RefundAmount As Double) As LegacyInmateProxy.wsLegacyRefundInmateDebitAcct

#End Region

End Interface

''' <summary>
''' Every member returns an Integer and hands back other data through ByRef parameters. Passing a
''' literal or another expression to a ByRef parameter makes VB use a temporary, so anything the
''' implementation writes there is lost.
''' </summary>
Public Interface IGTLSymeriaService

#Region "Methods"

    ''' <summary>
    ''' UserName, lSiteNum, sLog and iFunds are ByRef, while Password and InmateID are ByVal.
    ''' </summary>
    Function ReleaseInmateWithFunds(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByRef lSiteNum As Integer, ByRef sLog As String, ByRef iFunds As Integer) As Integer

    ''' <summary>
    ''' Balance values IBalance and AvlBal come back as Longs through ByRef, alongside the name,
    ''' PIN, status and uid outputs.
    ''' </summary>
    Function GetInmInfo(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef IStatus As Integer, ByRef IBalance As Long, ByRef AvlBal As Long, ByRef uid As Integer) As Integer

    ''' <summary>
    ''' DepAmnt is a ByVal Long. The transaction id xactid and the log come back through ByRef.
    ''' </summary>
    Function InmateDeposit(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal DepAmnt As Long, ByVal DepReason As Integer, ByRef lSiteNum As Integer, ByRef xactid As Long, ByRef uid As Integer, ByVal ProcUserN As String, ByRef sLog As String) As Integer
    Function AddInmate(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer
    ''' <summary>
    ''' AddInmate and ChangeInmate have identical parameter lists, so a call can be switched between
    ''' them by name alone.
    ''' </summary>
    Function ChangeInmate(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer

#End Region

End Interface

Public Interface ITelteDorService

    ''' <summary>
    ''' EndPoint is the last argument here, while most other contracts take the endpoint before
    ''' their credentials.
    ''' </summary>
    Function GetActiveResidents(ByVal Username As String, ByVal Password As String, ByVal SiteCode As String, ByVal EndPoint As String) As TelteDorProxy.TelteDorGetInmatesResponse

End Interface

''' <summary>
''' Each member starts with SecurityToken, Endpoint and SiteID. All values, including Balance, dates
''' and yes/no flags, are Strings.
''' </summary>
Public Interface ILatticeDebitTimeService

    Function LatticeAddPin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal Balance As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String) As LatticeDebitTimeProxy.PinInfoResult

    ''' <summary>
    ''' The "2" forms append Birthday and return PinInfoResultII instead of PinInfoResult.
    ''' </summary>
    Function LatticeAddPin2(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal Balance As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal Birthday As String) As LatticeDebitTimeProxy.PinInfoResultII

    ''' <summary>
    ''' NewPin comes before OldPin. Both are Strings, so swapping them compiles.
    ''' </summary>
    Function LatticeChangePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal NewPin As String, ByVal OldPin As String) As LatticeDebitTimeProxy.PinInfoResult

    Function LatticeGetPinDebitBalance(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String) As LatticeDebitTimeProxy.PinDebitInfoResult

    Function LatticeGetPinInfo(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String) As LatticeDebitTimeProxy.PinInfoResult

    Function LatticeGetPinInfo2(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal ApinID As String, ByVal DocID As String) As LatticeDebitTimeProxy.PinInfoResultII

    ''' <summary>
    ''' UpdatePin has no Balance parameter but adds SpeakerVerificationStatus. Balance changes go
    ''' through LatticeUpdatePinDebitBalance.
    ''' </summary>
    Function LatticeUpdatePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal SpeakerVerificationStatus As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String) As LatticeDebitTimeProxy.PinInfoResult

    Function LatticeUpdatePin2(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal KeyField As String, ByVal PinID As String, ByVal DocID As String, ByVal Pin2 As String, ByVal Name As String, ByVal ActivationDate As String, ByVal TMClass As String, ByVal RecLevel As String, ByVal Active As String, ByVal CallsPerInterval As String, ByVal SpeakerVerificationRequired As String, ByVal SpeakerVerificationStatus As String, ByVal RadioFrequencyID As String, ByVal PinClass As String, ByVal AllowedNumbersOnly As String, ByVal Birthday As String) As LatticeDebitTimeProxy.PinInfoResultII

    ''' <summary>
    ''' The date and time are separate Strings, and the balance change is a String ModifyBalance.
    ''' </summary>
    Function LatticeUpdatePinDebitBalance(ByVal SecurityTOken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Apin As String, ByVal DocID As String, ByVal TransactionID As String, ByVal SenderID As String, ByVal TransDate As String, ByVal TransTime As String, ByVal PayType As String, ByVal ModifyBalance As String, ByVal POA As String, ByVal Notes As String) As LatticeDebitTimeProxy.PinDebitInfoResult

End Interface

''' <summary>
''' Lets a test stand in for a debit-time provider. It raises DebitTimePurchased, and the properties
''' let a test force failures or choose the result.
''' </summary>
Public Interface IDebitTimeMock
    Event DebitTimePurchased(Amount As Double)
    ''' <summary>
    ''' FailPurchaseAndRefunds is a single switch covering both purchases and refunds.
    ''' </summary>
    Property FailPurchaseAndRefunds As Boolean
    Property ExpectedDebitTimeResult As DebitTimeResultEnum
End Interface


''' <summary>
''' A rule is configured through its properties, and CalculateDeduction applies it to an amount. The
''' enums are nested, so outside code names them as IDeductionRule.IncomeTypeEnum and so on.
''' </summary>
Public Interface IDeductionRule

#Region "Properties"

    Property IncomeType() As IDeductionRule.IncomeTypeEnum

    Property OverageHandlingType() As IDeductionRule.OverageHandlingTypeEnum

    ''' <summary>
    ''' RuleAmount and RuleMinimum are Integers whose unit the interface does not state.
    ''' </summary>
    Property RuleAmount() As Integer

    Property RuleMinimum() As Integer

    Property IntervalLength() As Integer

    Property IntervalType() As IDeductionRule.IntervalTypeEnum

#End Region

#Region "Methods"

    ''' <summary>
    ''' TotalDeductions is ByRef, so an implementation can update the caller's running total while
    ''' returning this rule's own Integer result.
    ''' </summary>
    Function CalculateDeduction(ByVal GrossAmount As Integer, ByVal NetAmount As Integer, ByRef TotalDeductions As Integer) As Integer
    ''' <summary>
    ''' This overload adds a non-generic Hashtable, whose keys and values are Object and need
    ''' casting when read.
    ''' </summary>
    Function CalculateDeduction(ByVal GrossAmount As Integer, ByVal NetAmount As Integer, ByRef TotalDeductions As Integer, ByVal IntervalHash As Hashtable) As Integer

#End Region

#Region "Enums"

    ''' <summary>
    ''' An enum field that is never set holds 0, so an unassigned IncomeType reads as Unspecified.
    ''' </summary>
    Enum IncomeTypeEnum
        Unspecified = 0
        Gross = 1
        Net = 2
    End Enum

    ''' <summary>
    ''' An OverageHandlingType that is never set holds 0, which here means Debt.
    ''' </summary>
    Enum OverageHandlingTypeEnum
        Debt = 0
        No_Debt = 1
        Ignore = 2
    End Enum

    ''' <summary>
    ''' An IntervalType that is never set holds 0, which means None. Each value is explicit, so
    ''' reordering the members would not renumber them.
    ''' </summary>
    Enum IntervalTypeEnum
        None = 0
        Hour = 1
        Day = 2
        Week = 3
        Month = 4
        PayPeriod = 5
    End Enum

#End Region

End Interface
''' <summary>
''' The vendor contracts here take the same resident fields as separate arguments. Location1 to
''' Location4 line up with the Location parameters of the V3 DRABEVO members.
''' </summary>
Public Interface IDebitTimeResident
    ''' <summary>
    ''' IsActive is a Boolean here, while IGTLICMPinService modify members take IsActive as a
    ''' String, so it must be converted when passed there.
    ''' </summary>
    Property IsActive As Boolean
    Property ResidentID As String
    ''' <summary>
    ''' FullName is a separate property alongside the name parts. Nothing here derives one from the
    ''' others.
    ''' </summary>
    Property FullName As String
    Property FirstName As String
    Property MiddleName As String
    Property LastName As String
    Property Location1 As String
    Property Location2 As String
    Property Location3 As String
    Property Location4 As String
    ''' <summary>
    ''' PIN is an Integer, so leading zeros are lost. For example, "0123" is stored as 123 and
    ''' formats back as "123" unless it is padded.
    ''' </summary>
    Property PIN As Integer
    ''' <summary>
    ''' Balance is Long?, so Nothing means no known balance, which is distinct from a balance of 0.
    ''' </summary>
    Property Balance As Long?
    ''' <summary>
    ''' Restrictions is a reference-typed List, so it may be Nothing rather than empty.
    ''' </summary>
    Property Restrictions As List(Of String)
End Interface
