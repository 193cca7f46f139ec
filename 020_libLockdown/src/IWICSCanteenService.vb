' Declares a canteen contract over request and response types of the imported BRISANEXCanteenProxy
' namespace, with three operations, each in blocking and Begin/End IAsyncResult form. A Begin call
' is completed by its matching End call, passed the returned IAsyncResult, which yields the
' response.
Imports libLockdown.BRISANEXCanteenProxy

Public Interface IWICSCanteenService

    Function GetWeeklySpendingLimit(ByVal request As WeeklySpendingRequest) As WeeklySpendingResponse

    Function BeginGetWeeklySpendingLimit(ByVal request As WeeklySpendingRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

    Function EndGetWeeklySpendingLimit(ByVal asyncResult As System.IAsyncResult) As WeeklySpendingResponse

    Function PostCanteenSale(ByVal request As PostCanteenRequest) As PostCanteenResponse

    Function BeginPostCanteenSale(ByVal request As PostCanteenRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

    Function EndPostCanteenSale(ByVal asyncResult As System.IAsyncResult) As PostCanteenResponse

    ''' <summary>
    ''' Refunds use the same PostCanteenRequest and PostCanteenResponse types as sales.
    ''' </summary>
    Function PostCanteenRefund(ByVal request As PostCanteenRequest) As PostCanteenResponse

    Function BeginPostCanteenRefund(ByVal request As PostCanteenRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

    Function EndPostCanteenRefund(ByVal asyncResult As System.IAsyncResult) As PostCanteenResponse

End Interface
