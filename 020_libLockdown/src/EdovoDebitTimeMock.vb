''' <summary>
''' Implements IEdovoDebitTime alongside IDebitTimeMock, exposing a failure flag, an expected result
''' and a purchase event as plain members, while ResidentRelease always throws.
''' </summary>
Public Class EdovoDebitTimeMock
    Implements IEdovoDebitTime, IDebitTimeMock

    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds

    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

    Public Event DebitTimePurchased As IDebitTimeMock.DebitTimePurchasedEventHandler Implements IDebitTimeMock.DebitTimePurchased

    Public Function ResidentRelease(SecurityToken As String, RemoteToken As String, ResidentID As String, Endpoint As String) As EdovoDebitTimeProxy.EdovoRefundResidentResponse Implements IEdovoDebitTime.ResidentRelease
        ' Every call ends here with NotImplementedException, whatever its arguments, so no refund
        ' response is ever returned.
        Throw New NotImplementedException()
    End Function
End Class
