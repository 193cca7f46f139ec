' Adapts the InfinityDebitTime.Processor client to IInfinityPhoneService. Each method forwards the
' caller's Authentication and ResidentInfo objects, plus the amount and transaction ID where
' present, and returns the client's DebitAccount. There is no WSTokenManager base, so credentials
' travel only inside the Authentication object the caller builds.
Imports libLockdown.InfinityDebitTime


Public Class InfinityPhoneServiceWrapper
    Implements libLockdown.IInfinityPhoneService

    Private _WS As InfinityDebitTime.Processor

    Public Sub New(Client As InfinityDebitTime.Processor)
        _WS = Client
    End Sub

    Public Function GetAccount(Authentication As Authentication, ResidentInfo As ResidentInfo) As DebitAccount Implements IInfinityPhoneService.GetAccount
        Return _WS.GetAccount(Authentication, ResidentInfo)
    End Function

    Public Function PurchaseDebitTime(Authentication As Authentication, ResidentInfo As ResidentInfo, AmountInCents As Integer, TransactionID As Integer) As DebitAccount Implements IInfinityPhoneService.PurchaseDebitTime
        Return _WS.PurchaseDebitTime(Authentication, ResidentInfo, AmountInCents, TransactionID)
    End Function

    ''' <summary>
    ''' Unlike the HomeWAV refund, this refund takes an explicit AmountInCents as well as the
    ''' TransactionID.
    ''' </summary>
    Public Function RefundDebitTime(Authentication As Authentication, ResidentInfo As ResidentInfo, AmountInCents As Integer, TransactionID As Integer) As DebitAccount Implements IInfinityPhoneService.RefundDebitTime
        Return _WS.RefundDebitTime(Authentication, ResidentInfo, AmountInCents, TransactionID)
    End Function

    Public Function UpdateAccount(Authentication As Authentication, ResidentInfo As ResidentInfo) As DebitAccount Implements IInfinityPhoneService.UpdateAccount
        Return _WS.UpdateAccount(Authentication, ResidentInfo)
    End Function

End Class
