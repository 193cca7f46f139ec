''' <summary>
''' Answers every legacy inmate service call with auth code "000". Only funding and balance lookup
''' touch the shared DebitTimeUnitTest balances; the other calls return an otherwise empty result.
''' </summary>
Public Class LegacyInmateServiceMock
    Implements libLockdown.ILegacyInmateService, libLockdown.ICollectPhoneTimeMock, libLockdown.IDebitTimeMock
    ''' <summary>
    ''' When True, LegacyAddFundInmateDebitAcct and LegacyRefundInmateDebitAcct throw. The other
    ''' legacy calls ignore it.
    ''' </summary>
    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds

    ''' <summary>
    ''' Kept for IDebitTimeMock; nothing in this class reads it.
    ''' </summary>
    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

    Public Event DebitTimePurchased As IDebitTimeMock.DebitTimePurchasedEventHandler Implements IDebitTimeMock.DebitTimePurchased
    Public Event CollectTimePurchased As ICollectPhoneTimeMock.CollectTimePurchasedEventHandler Implements ICollectPhoneTimeMock.CollectTimePurchased

    Public Function LegacyAddFundInmateDebitAcct(SecurityToken As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, OrderNo As String, InmateID As String, FirstName As String, LastName As String, PurchaseAmount As Double) As LegacyInmateProxy.wsLegacyAddFundInmateDebitAcct Implements ILegacyInmateService.LegacyAddFundInmateDebitAcct
        Dim ws As New LegacyInmateProxy.wsLegacyAddFundInmateDebitAcct
        ws.AuthCode = "000"

        ' Checked before the event and the balance update, so a forced failure fires no
        ' DebitTimePurchased and leaves the stored balance unchanged.
        If _FailPurchaseAndRefunds Then Throw New Exception("Test Exception Thrown by Fail Refunds setting")

        ' Listeners get the unrounded amount, but the stored balance below is rounded by CLng. So
        ' 12.5 is raised as 12.5 and stored as 12, because CLng rounds halves to even.
        RaiseEvent DebitTimePurchased(PurchaseAmount)
        UnitTest.DebitTimeUnitTest.AddInmateBalance(InmateID, CLng(PurchaseAmount))

        Return ws
    End Function

    Public Function LegacyAddFundPrepaidAcct(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, PrepaidAcctNumber As String, CCAccountNumber As String, ExpDate As String, ZipCode As String, SecurityCode As String, PurchaseAmount As Double, FeeAndTax As Double, PaymentType As LegacyInmateProxy.PaymentTypeEnum) As LegacyInmateProxy.wsLegacyAddFundPrepaidAcct Implements ILegacyInmateService.LegacyAddFundPrepaidAcct
        Dim ws As New LegacyInmateProxy.wsLegacyAddFundPrepaidAcct
        ws.AuthCode = "000"

        ' The amount is multiplied by 100, so 12.34 is raised as 1234. This call never checks
        ' FailPurchaseAndRefunds and keeps no balance.
        RaiseEvent CollectTimePurchased(PurchaseAmount * 100, PrepaidAcctNumber)

        Return ws
    End Function

    Public Function LegacyCreateNewPrepaidAcct(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, PrepaidAcctNumber As String, PrepaidAcctFirstName As String, PrepaidAcctLastName As String, PrepaidAcctEmail As String, InmateName As String) As LegacyInmateProxy.wsLegacyCreateNewPrepaidAcct Implements ILegacyInmateService.LegacyCreateNewPrepaidAcct
        Dim ws As New LegacyInmateProxy.wsLegacyCreateNewPrepaidAcct
        ws.AuthCode = "000"

        Return ws
    End Function

    Public Function LegacyGetDebitAcctPurchaseDetail(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, PrepaidAcctNumber As String, PaymentType As LegacyInmateProxy.PaymentTypeEnum, PurchaseAmount As Double) As LegacyInmateProxy.wsLegacyGetDebitAcctPurchaseDetail Implements ILegacyInmateService.LegacyGetDebitAcctPurchaseDetail
        Dim ws As New LegacyInmateProxy.wsLegacyGetDebitAcctPurchaseDetail
        ws.AuthCode = "000"

        Return ws
    End Function

    Public Function LegacyGetInmateDebitAcctBalance(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, InmateID As String) As LegacyInmateProxy.wsLegacyGetInmateDebitAcctBalance Implements ILegacyInmateService.LegacyGetInmateDebitAcctBalance
        Dim ws As New LegacyInmateProxy.wsLegacyGetInmateDebitAcctBalance
        ws.AuthCode = "000"

        ' Reads the same per-InmateID store that LegacyAddFundInmateDebitAcct adds to.
        ws.Balance = UnitTest.DebitTimeUnitTest.GetInmateBalance(InmateID)

        Return ws
    End Function

    Public Function LegacyGetInmateInfo(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, FirstName As String, LastName As String, InmateID As String) As LegacyInmateProxy.wsLegacyGetInmateInfo Implements ILegacyInmateService.LegacyGetInmateInfo
        Dim ws As New LegacyInmateProxy.wsLegacyGetInmateInfo
        ws.AuthCode = "000"

        Return ws
    End Function

    Public Function LegacyGetPrepaidAcctInfo(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, PrepaidAcctNumber As String) As LegacyInmateProxy.wsLegacyGetPrepaidAcctInfo Implements ILegacyInmateService.LegacyGetPrepaidAcctInfo
        Dim ws As New LegacyInmateProxy.wsLegacyGetPrepaidAcctInfo
        ws.AuthCode = "000"

        Return ws
    End Function

    Public Function LegacyGetPrepaidAcctPurchaseDetail(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, PrepaidAcctNumber As String, PaymentType As LegacyInmateProxy.PaymentTypeEnum, PurchaseAmount As Double) As LegacyInmateProxy.wsLegacyGetPrepaidAcctPurchaseDetail Implements ILegacyInmateService.LegacyGetPrepaidAcctPurchaseDetail
        Dim ws As New LegacyInmateProxy.wsLegacyGetPrepaidAcctPurchaseDetail
        ws.AuthCode = "000"

        Return ws
    End Function

    Public Function LegacyRefundInmateDebitAcct(Token As String, Endpoint As String, Username As String, Password As String, ClientID As String, SiteID As Integer, OrderNo As String, InmateID As String, RefundAmount As Double) As LegacyInmateProxy.wsLegacyRefundInmateDebitAcct Implements ILegacyInmateService.LegacyRefundInmateDebitAcct
        Dim ws As New LegacyInmateProxy.wsLegacyRefundInmateDebitAcct
        ws.AuthCode = "000"

        ' Without the failure flag, a refund reports success but leaves the stored balance
        ' unchanged.
        If _FailPurchaseAndRefunds Then Throw New Exception("Test Exception Thrown by Fail Refunds setting")

        Return ws
    End Function
End Class
