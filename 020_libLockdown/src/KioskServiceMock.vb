''' <summary>
''' Test double for the kiosk web service that keeps resident balances in the shared unit-test store
''' instead of calling a remote service. A purchase through either CysariaCustomerUpdateTrans
''' variant raises DebitTimePurchased with the amount. It then credits the resident through
''' DebitTimeUnitTest.AddInmateBalance, so a later CysariaGetCustomerBalance for the same ResidentID
''' reads back the updated figure. Setting FailPurchaseAndRefunds makes both purchase methods throw
''' before any event or balance change, so a failing call leaves the store untouched.
''' SaveRemoteTransactionsV2 reports Success for any input. Methods with empty bodies return their
''' result type's default value.
''' </summary>
Public Class KioskServiceMock
    Implements IAlvoZaKioskService
    Implements IDebitTimeMock

    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds
    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

    Public Function SendDepositToPhoneProvider(SecurityToken As String, ProviderCode As Integer, ProviderType As String, PhoneAccount As String, DatePosted As String, DepositorFirstName As String, DepositorLastName As String, PIN As String, DepositAmount As Integer, ReceiptNumber As String, CCCheckNum As String, GUID As String, Address1 As String, Address2 As String, City As String, State As String, ZIP As String, EmailAddress As String, FacilityCode As String) As AlvoZaKioskService.SendDepositToPhoneProviderResult Implements IAlvoZaKioskService.SendDepositToPhoneProvider

    End Function

    Public Function CysariaCustomerUpdate(SecurityToken As String, ResidentID As String, DebitAcctNumber As String, ResidentFirstName As String, ResidentMiddleName As String, ResidentLastName As String, FacilityCode As String, Amount As Double) As String Implements IAlvoZaKioskService.CysariaCustomerUpdate

    End Function

    Public Function CysariaCustomerUpdateTrans(SecurityTOken As String, ResidentID As String, DebitAcctNumber As String, ResidentFirstName As String, ResidentMiddleName As String, ResidentLastName As String, FacilityCode As String, Amount As Double, TransID As String) As String Implements IAlvoZaKioskService.CysariaCustomerUpdateTrans
        ' Checked first so a simulated failure raises no event and leaves the stored balance
        ' unchanged.
        If FailPurchaseAndRefunds Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If
        ' Listeners see the raw Double amount before it is rounded for storage.
        RaiseEvent DebitTimePurchased(Amount)
        ' CLng rounds half to even, so an Amount of 2.5 stores 2 and 3.5 stores 4; fractional
        ' amounts therefore do not add up exactly in the store.
        UnitTest.DebitTimeUnitTest.AddInmateBalance(ResidentID, CLng(Amount))
        Return "SUCCESS"
    End Function

    ''' <summary>
    ''' Behaves the same as CysariaCustomerUpdateTrans. IsKioskDeposit, TransID and the name fields
    ''' are ignored.
    ''' </summary>
    Public Function CysariaCustomerUpdateTransV2(SecurityTOken As String, ResidentID As String, DebitAcctNumber As String, ResidentFirstName As String, ResidentMiddleName As String,
                                                ResidentLastName As String, FacilityCode As String, Amount As Double, TransID As String, IsKioskDeposit As Boolean) As String Implements IAlvoZaKioskService.CysariaCustomerUpdateTransV2
        ' Same failure switch as the non-V2 purchase, so tests can fail either entry point with
        ' one setting.
        If FailPurchaseAndRefunds Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If

        RaiseEvent DebitTimePurchased(Amount)
        ' Credits the shared store that CysariaGetCustomerBalance reads, keyed only by ResidentID;
        ' DebitAcctNumber and FacilityCode play no part.
        UnitTest.DebitTimeUnitTest.AddInmateBalance(ResidentID, CLng(Amount))
        Return "SUCCESS"
    End Function

    Public Function CysariaGetCustomerBalance(SecurityToken As String, ResidentID As String, DebitAcctNumber As String, FacilityCode As String) As AlvoZaKioskService.DebitCustFinancials Implements IAlvoZaKioskService.CysariaGetCustomerBalance
        Dim Result As New AlvoZaKioskService.DebitCustFinancials
        ' Only AvailableFunds is filled; every other field of the result keeps its default, and
        ' the balance comes from the same store the purchase methods credit.
        Result.AvailableFunds = UnitTest.DebitTimeUnitTest.GetInmateBalance(ResidentID)
        Return Result
    End Function

    Public Function CysariaGetDebitAcctHold(SecurityToken As String, ResidentID As String, FacilityCode As String, DebitAcctnumber As String) As String Implements IAlvoZaKioskService.CysariaGetDebitAcctHold

    End Function

    Public Function CysariaRefundAccount(SecurityToken As String, ResidentID As String, DebitAcctNumber As String, FacilityCode As String) As String Implements IAlvoZaKioskService.CysariaRefundAccount

    End Function

    Public Function CysariaSetDebitAcctHold(SecurityToken As String, ResidentID As String, FacilityCode As String, DebitAcctNumber As String, HoldClearFlag As Short) As String Implements IAlvoZaKioskService.CysariaSetDebitAcctHold

    End Function

    Public Function SaveRemoteTransactionsV2(SecurityToken As String, Transactions() As AlvoZaKioskService.RemoteTransV2) As AlvoZaKioskService.wsSaveRemoteTransactionV2Response Implements IAlvoZaKioskService.SaveRemoteTransactionsV2
        Dim Response As New AlvoZaKioskService.wsSaveRemoteTransactionV2Response
        ' The Transactions array is never inspected, so any batch, including an empty one, reports
        ' Success.
        Response.ResultCode = AlvoZaKioskService.ResultCodes.Success
        Return Response
    End Function

    Public Function WebDepositImported(SecurityToken As String, GCNumber As Integer, ResidentGUID As Guid, Amount As Integer) As AlvoZaKioskService.WebDepositImportedResponse Implements IAlvoZaKioskService.WebDepositImported

    End Function

    Public Function TFNotification(SecurityToken As String, EmailTo As String, Subject As String, Body As String) As Boolean Implements IAlvoZaKioskService.TFNotification

    End Function

    Public Function CreateTemporaryAccount(SecurityToken As String, AccountDetails As AlvoZaKioskService.WSTemporaryAccount) As AlvoZaKioskService.CreateTemporaryAccountResponse Implements IAlvoZaKioskService.CreateTemporaryAccount

    End Function

    Public Function OfacCheckAccount(SecurityToken As String, AccountGUID As Guid) As AlvoZaKioskService.OfacCheckAccountResponse Implements IAlvoZaKioskService.OfacCheckAccount

    End Function

    Public Function CreatePaymentTransaction(SecurityToken As String, ResidentGUID As Guid, Amount As Long, Fee As Long, TransactionGUID As Guid) As AlvoZaKioskService.GenericResponse Implements IAlvoZaKioskService.CreatePaymentTransaction

    End Function

    Public Function UpdateLockdownPaymentTransaction(Token As String, TransactionGUID As Guid, CCResponse As AlvoZaKioskService.EnumsCCResponseCodes, CCauthorization As String, GCNumber As Integer) As AlvoZaKioskService.GenericResponse Implements IAlvoZaKioskService.UpdateLockdownPaymentTransaction

    End Function

    Public Event DebitTimePurchased As IDebitTimeMock.DebitTimePurchasedEventHandler Implements IDebitTimeMock.DebitTimePurchased
End Class
