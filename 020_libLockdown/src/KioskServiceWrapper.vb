''' <summary>
''' Forwards each call unchanged to the kiosk client and appends answer components built from the
''' inherited Creds. The type argument must be AlvoZaKioskService.AnswerComponents, since every
''' proxy defines its own AnswerComponents type.
''' </summary>
Public Class KioskServiceWrapper
    Inherits WSTokenManager

    Implements IAlvoZaKioskService
    ''' <summary>
    ''' Set once by the constructor and never reassigned, so every method talks to the same proxy.
    ''' It is not checked, so a Nothing client only shows up as a NullReferenceException on the
    ''' first forwarded call.
    ''' </summary>
    Dim _WsClient As AlvoZaKioskService.AlvoZaKioskService1

    ''' <summary>
    ''' MyBase.New must be the first statement of a VB constructor, so the base class holds the
    ''' token and site code before the client is stored and before any method reads Creds. No
    ''' request is sent here.
    ''' </summary>
    Public Sub New(Client As AlvoZaKioskService.AlvoZaKioskService1, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WsClient = Client

    End Sub
    ''' <summary>
    ''' Arguments pass through in the same order with the answer components appended last.
    ''' DepositAmount (Integer) and DatePosted (string) are not converted, so units and date format
    ''' are the caller's. GetServiceAnswerComponents runs again on every request, here and in each
    ''' method below, so each call reads Creds as it stands at that moment.
    ''' </summary>
    Public Function SendDepositToPhoneProvider(SecurityToken As String, ProviderCode As Integer, ProviderType As String, PhoneAccount As String, DatePosted As String, DepositorFirstName As String, DepositorLastName As String, PIN As String, DepositAmount As Integer, ReceiptNumber As String, CCCheckNum As String, GUID As String, Address1 As String, Address2 As String, City As String, State As String, ZIP As String, EmailAddress As String, FacilityCode As String) As AlvoZaKioskService.SendDepositToPhoneProviderResult Implements IAlvoZaKioskService.SendDepositToPhoneProvider
        Return _WsClient.SendDepositToPhoneProvider(SecurityToken, ProviderCode, ProviderType, PhoneAccount, DatePosted, DepositorFirstName, DepositorLastName, PIN, DepositAmount, ReceiptNumber, CCCheckNum, GUID, Address1, Address2, City, State, ZIP, EmailAddress, FacilityCode, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' Amount is a Double and is forwarded as is, with no rounding to cents.
    ''' </summary>
    Public Function CysariaCustomerUpdate(SecurityToken As String, ResidentID As String, DebitAcctNumber As String, ResidentFirstName As String, ResidentMiddleName As String, ResidentLastName As String, FacilityCode As String, Amount As Double) As String Implements IAlvoZaKioskService.CysariaCustomerUpdate
        Return _WsClient.CysariaCustomerUpdate(SecurityToken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' Matches CysariaCustomerUpdate with TransID added after Amount; TransID is a string beside
    ''' other strings, so a swapped argument compiles silently.
    ''' </summary>
    Public Function CysariaCustomerUpdateTrans(SecurityTOken As String, ResidentID As String, DebitAcctNumber As String, ResidentFirstName As String, ResidentMiddleName As String, ResidentLastName As String, FacilityCode As String, Amount As Double, TransID As String) As String Implements IAlvoZaKioskService.CysariaCustomerUpdateTrans
        Return _WsClient.CysariaCustomerUpdateTrans(SecurityTOken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, TransID, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' Adds IsKioskDeposit after TransID. The three Cysaria update methods call three separate
    ''' proxy operations, and none falls back to another.
    ''' </summary>
    Public Function CysariaCustomerUpdateTransV2(SecurityTOken As String, ResidentID As String, DebitAcctNumber As String, ResidentFirstName As String, ResidentMiddleName As String, ResidentLastName As String, FacilityCode As String, Amount As Double, TransID As String, IsKioskDeposit As Boolean) As String Implements IAlvoZaKioskService.CysariaCustomerUpdateTransV2
        Return _WsClient.CysariaCustomerUpdateTransV2(SecurityTOken, ResidentID, DebitAcctNumber, ResidentFirstName, ResidentMiddleName, ResidentLastName, FacilityCode, Amount, TransID, IsKioskDeposit, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' Argument order is ResidentID, DebitAcctNumber, FacilityCode, the same as
    ''' CysariaRefundAccount. The result is the proxy's DebitCustFinancials object rather than a
    ''' string.
    ''' </summary>
    Public Function CysariaGetCustomerBalance(SecurityToken As String, ResidentID As String, DebitAcctNumber As String, FacilityCode As String) As AlvoZaKioskService.DebitCustFinancials Implements IAlvoZaKioskService.CysariaGetCustomerBalance
        Return _WsClient.CysariaGetCustomerBalance(SecurityToken, ResidentID, DebitAcctNumber, FacilityCode, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' The order here is ResidentID, FacilityCode, DebitAcctnumber, unlike CysariaGetCustomerBalance
    ''' and CysariaRefundAccount. All are strings, so mixing the two orders compiles and sends the
    ''' facility code in the account number's place.
    ''' </summary>
    Public Function CysariaGetDebitAcctHold(SecurityToken As String, ResidentID As String, FacilityCode As String, DebitAcctnumber As String) As String Implements IAlvoZaKioskService.CysariaGetDebitAcctHold
        Return _WsClient.CysariaGetDebitAcctHold(SecurityToken, ResidentID, FacilityCode, DebitAcctnumber, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function
    Public Function CysariaRefundAccount(SecurityToken As String, ResidentID As String, DebitAcctNumber As String, FacilityCode As String) As String Implements IAlvoZaKioskService.CysariaRefundAccount
        Return _WsClient.CysariaRefundAccount(SecurityToken, ResidentID, DebitAcctNumber, FacilityCode, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' Follows the CysariaGetDebitAcctHold order, with FacilityCode before DebitAcctNumber.
    ''' HoldClearFlag is a Short passed without range checks, so the service alone interprets its
    ''' value.
    ''' </summary>
    Public Function CysariaSetDebitAcctHold(SecurityToken As String, ResidentID As String, FacilityCode As String, DebitAcctNumber As String, HoldClearFlag As Short) As String Implements IAlvoZaKioskService.CysariaSetDebitAcctHold
        Return _WsClient.CysariaSetDebitAcctHold(SecurityToken, ResidentID, FacilityCode, DebitAcctNumber, HoldClearFlag, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' The Transactions array is handed on as the same reference; an empty or Nothing array is not
    ''' filtered here.
    ''' </summary>
    Public Function SaveRemoteTransactionsV2(SecurityToken As String, Transactions() As AlvoZaKioskService.RemoteTransV2) As AlvoZaKioskService.wsSaveRemoteTransactionV2Response Implements IAlvoZaKioskService.SaveRemoteTransactionsV2
        Return _WsClient.SaveRemoteTransactionsV2(SecurityToken, Transactions, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function
    Public Function OfacCheckAccount(SecurityToken As String, AccountGUID As Guid) As AlvoZaKioskService.OfacCheckAccountResponse Implements IAlvoZaKioskService.OfacCheckAccount
        Return _WsClient.OfacCheckAccount(SecurityToken, AccountGUID, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' Amount is an Integer here, while CreatePaymentTransaction takes Long amounts; no conversion
    ''' happens between them.
    ''' </summary>
    Public Function WebDepositImported(SecurityToken As String, GCNumber As Integer, ResidentGUID As Guid, Amount As Integer) As AlvoZaKioskService.WebDepositImportedResponse Implements IAlvoZaKioskService.WebDepositImported
        Return _WsClient.WebDepositImported(SecurityToken, GCNumber, ResidentGUID, Amount, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' The proxy's Boolean is returned directly. No method here catches exceptions, so a failed
    ''' request surfaces as whatever the proxy throws.
    ''' </summary>
    Public Function TFNotification(SecurityToken As String, EmailTo As String, Subject As String, Body As String) As Boolean Implements IAlvoZaKioskService.TFNotification
        Return _WsClient.TFNotification(SecurityToken, EmailTo, Subject, Body, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function
    Public Function CreateTemporaryAccount(SecurityToken As String, AccountDetails As AlvoZaKioskService.WSTemporaryAccount) As AlvoZaKioskService.CreateTemporaryAccountResponse Implements IAlvoZaKioskService.CreateTemporaryAccount
        Return _WsClient.CreateTemporaryAccount(SecurityToken, AccountDetails, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' Amount and Fee stay separate Long values and are neither summed nor checked. TransactionGUID
    ''' comes from the caller and is not generated here.
    ''' </summary>
    Public Function CreatePaymentTransaction(SecurityToken As String, ResidentGUID As Guid, Amount As Long, Fee As Long, TransactionGUID As Guid) As AlvoZaKioskService.GenericResponse Implements IAlvoZaKioskService.CreatePaymentTransaction
        Return _WsClient.CreatePaymentTransaction(SecurityToken, ResidentGUID, Amount, Fee, TransactionGUID, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' The first parameter is named Token but fills the same position as SecurityToken elsewhere.
    ''' CCResponse must be a value of the proxy's own EnumsCCResponseCodes type.
    ''' </summary>
    Public Function UpdateLockdownPaymentTransaction(Token As String, TransactionGUID As Guid, CCResponse As AlvoZaKioskService.EnumsCCResponseCodes, CCauthorization As String, GCNumber As Integer) As AlvoZaKioskService.GenericResponse Implements IAlvoZaKioskService.UpdateLockdownPaymentTransaction
        Return _WsClient.UpdateLockdownPaymentTransaction(Token, TransactionGUID, CCResponse, CCauthorization, GCNumber, WSTokenManager.GetServiceAnswerComponents(Of AlvoZaKioskService.AnswerComponents)(Creds))
    End Function


End Class
