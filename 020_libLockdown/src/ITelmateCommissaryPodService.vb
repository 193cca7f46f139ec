' Declares commissary calls that fetch and confirm pending totals and fetch one order by ID, plus
' properties holding totals and orders.
Imports libLockdown.TelmateCommissaryPodService
Public Interface ITelmateCommissaryPodService

    Function GetPendingCommissaryTotals() As CommissaryTotal()
    Function ConfirmPendingCommissaryTotals(Passthrough As CommissaryTotal()) As CommissaryTotal()
    Function GetCommissaryOrder(TelmateOrderID As String) As CwsOrder

    Property PendingCommissaryTotals() As CommissaryTotal()

    Property CommissaryOrders() As CwsOrder()
End Interface
