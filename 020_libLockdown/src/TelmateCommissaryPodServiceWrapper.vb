' Forwards Telmate commissary requests to a CommissaryWsService behind
' ITelmateCommissaryPodService.
Imports libLockdown.TelmateCommissaryPodService

Public Class TelmateCommissaryPodServiceWrapper
    Implements ITelmateCommissaryPodService

    Private _WsClient As CommissaryWsService
    Public Sub New(ByVal Client As CommissaryWsService)
        _WsClient = Client
    End Sub

    Public Function GetPendingCommissaryTotals() As CommissaryTotal() Implements ITelmateCommissaryPodService.GetPendingCommissaryTotals
        Return _WsClient.GetPendingCommissaryTotals()
    End Function

    ''' <summary>
    ''' Sends the given totals and returns whatever array the service sends back.
    ''' </summary>
    Public Function ConfirmPendingCommissaryTotals(ByVal Passthrough() As CommissaryTotal) As CommissaryTotal() Implements ITelmateCommissaryPodService.ConfirmPendingCommissaryTotals
        Return _WsClient.ConfirmPendingCommissaryTotals(Passthrough)
    End Function

    Public Function GetCommissaryOrder(ByVal TelmateOrderID As String) As CwsOrder Implements ITelmateCommissaryPodService.GetCommissaryOrder

        Return _WsClient.GetCommissaryOrder(TelmateOrderID)
    End Function

    ''' <summary>
    ''' Private auto-properties that satisfy the interface; they can be reached only through an
    ''' ITelmateCommissaryPodService reference and hold only what is assigned through it.
    ''' </summary>
    Private Property PendingCommissaryTotals As CommissaryTotal() Implements ITelmateCommissaryPodService.PendingCommissaryTotals
    Private Property CommissaryOrders As CwsOrder() Implements ITelmateCommissaryPodService.CommissaryOrders
End Class
