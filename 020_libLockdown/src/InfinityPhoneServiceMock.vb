' Stands in for the Infinity phone service by returning an active account with transaction id 1
' and an empty error message from every call. Only GetAccount consults data, reading the balance
' from the shared UnitTest.DebitTimeUnitTest store. Purchases and refunds change no balance and
' raise no event.
Imports libLockdown
Imports libLockdown.InfinityDebitTime

Namespace Global.libLockdown
Public Class InfinityPhoneServiceMock
    Implements IInfinityPhoneService, IDebitTimeMock

#Region " IDebitTimeMock "
    ''' <summary>
    ''' Neither mock setting is read in this class, so they cannot make any call fail here.
    ''' </summary>
    Public Property FailPurchaseAndRefunds As Boolean = False Implements IDebitTimeMock.FailPurchaseAndRefunds
    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult
#End Region

    Public Function GetAccount(Authentication As Authentication, ResidentInfo As ResidentInfo) As DebitAccount Implements IInfinityPhoneService.GetAccount
        Dim Account As New DebitAccount

        ' The balance comes from the same shared store that the other mocks' purchase calls add
        ' to, so a test can see those deposits here.
        Account.CurrentBalanceInCents = UnitTest.DebitTimeUnitTest.GetInmateBalance(ResidentInfo.ResidentId)
        Account.IsActive = True
        Account.TransactionId = 1
        Account.ErrorMessage = ""

        Return Account
    End Function

    ''' <summary>
    ''' Returns a fresh account with no balance set, leaving the shared store unchanged.
    ''' </summary>
    Public Function PurchaseDebitTime(Authentication As Authentication, ResidentInfo As ResidentInfo, AmountInCents As Integer, TransactionID As Integer) As DebitAccount Implements IInfinityPhoneService.PurchaseDebitTime
        Dim Account As New DebitAccount

        Account.IsActive = True
        Account.TransactionId = 1
        Account.ErrorMessage = ""

        Return Account
    End Function

    Public Function RefundDebitTime(Authentication As Authentication, ResidentInfo As ResidentInfo, AmountInCents As Integer, TransactionID As Integer) As DebitAccount Implements IInfinityPhoneService.RefundDebitTime
        Dim Account As New DebitAccount

        Account.IsActive = True
        Account.TransactionId = 1
        Account.ErrorMessage = ""

        Return Account
    End Function

    Public Function UpdateAccount(Authentication As Authentication, ResidentInfo As ResidentInfo) As DebitAccount Implements IInfinityPhoneService.UpdateAccount
        Dim Account As New DebitAccount

        Account.IsActive = True
        Account.TransactionId = 1
        Account.ErrorMessage = ""

        Return Account
    End Function

    Public Event DebitTimePurchased As IDebitTimeMock.DebitTimePurchasedEventHandler Implements IDebitTimeMock.DebitTimePurchased
End Class
End Namespace
