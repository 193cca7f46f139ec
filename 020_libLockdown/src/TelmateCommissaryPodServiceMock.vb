''' <summary>
''' Test double for the commissary pod service whose answers come from two settable properties.
''' GetPendingCommissaryTotals returns whatever array PendingCommissaryTotals holds.
''' GetCommissaryOrder searches CommissaryOrders for a matching Telmate order ID.
''' ConfirmPendingCommissaryTotals returns Nothing for any input.
''' </summary>
Public Class TelmateCommissaryPodServiceMock
    Implements ITelmateCommissaryPodService


    Public Function GetPendingCommissaryTotals() As TelmateCommissaryPodService.CommissaryTotal() Implements ITelmateCommissaryPodService.GetPendingCommissaryTotals
        Return PendingCommissaryTotals
    End Function

    Public Property PendingCommissaryTotals As TelmateCommissaryPodService.CommissaryTotal() Implements ITelmateCommissaryPodService.PendingCommissaryTotals
    Public Property CommissaryOrders As TelmateCommissaryPodService.CwsOrder() Implements ITelmateCommissaryPodService.CommissaryOrders
    Public Function ConfirmPendingCommissaryTotals(Passthrough() As TelmateCommissaryPodService.CommissaryTotal) As TelmateCommissaryPodService.CommissaryTotal() Implements ITelmateCommissaryPodService.ConfirmPendingCommissaryTotals
        Return Nothing
    End Function

    ''' <summary>
    ''' CommissaryOrders must be set first, because a Nothing array makes the For Each throw a
    ''' NullReferenceException.
    ''' </summary>
    Public Function GetCommissaryOrder(TelmateOrderID As String) As TelmateCommissaryPodService.CwsOrder Implements ITelmateCommissaryPodService.GetCommissaryOrder
        Dim Result As TelmateCommissaryPodService.CwsOrder = Nothing
        For Each record In CommissaryOrders
            ' Linear scan that stops at the first match, so duplicate IDs return the earliest
            ' entry; no match returns Nothing.
            If record.telmate_order_id = TelmateOrderID Then
                Result = record
                Exit For
            End If
        Next
        Return Result
    End Function
End Class
