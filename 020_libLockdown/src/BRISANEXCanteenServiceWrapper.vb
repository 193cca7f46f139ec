' Adapts the generated BRISANEX canteen proxy to the program's canteen interface, passing each
' interface call straight to the proxy given at construction. The calls that start a request are
' the three synchronous ones and the three Begin ones. Each of them also builds a new
' answer-components header from the credentials held by the WSTokenManager base class. The End
' methods only hand the IAsyncResult back to the proxy and add no header, so a Begin call has to
' be finished by the matching End call on the same wrapper.
Imports libLockdown.BRISANEXCanteenProxy
''' <summary>
''' Forwards the BRISANEX canteen calls to the proxy and appends answer components built from the
''' inherited Creds.
''' </summary>
Public Class BRISANEXCanteenServiceWrapper
    Inherits WSTokenManager
    Implements IWICSCanteenService
    ''' <summary>
    ''' Set once by the constructor; the wrapper neither creates nor disposes this proxy, and a
    ''' Nothing client fails only when the first call reaches it.
    ''' </summary>
    Private _WS As BRISANEXCanteenProxy.BRISANEXCanteenProxy
    Public Sub New(Client As BRISANEXCanteenProxy.BRISANEXCanteenProxy, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        ' This class never reads the token or the site code itself; it reaches credentials only
        ' through the inherited Creds.
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = Client
    End Sub
    Public Function GetWeeklySpendingLimit(request As WeeklySpendingRequest) As WeeklySpendingResponse Implements IWICSCanteenService.GetWeeklySpendingLimit
        ' The header is rebuilt from Creds on every call rather than cached, so the next request
        ' picks up whatever Creds holds at that moment.
        Return _WS.GetWeeklySpendingLimit(request, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function BeginGetWeeklySpendingLimit(request As WeeklySpendingRequest, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements IWICSCanteenService.BeginGetWeeklySpendingLimit
        ' The header is built when the request starts; callback and asyncState reach the proxy
        ' unchanged, so the caller's callback receives its own state back.
        Return _WS.BeginGetWeeklySpendingLimit(request, GetServiceAnswerComponents(Of AnswerComponents)(Creds), callback, asyncState)
    End Function
    Public Function EndGetWeeklySpendingLimit(asyncResult As IAsyncResult) As WeeklySpendingResponse Implements IWICSCanteenService.EndGetWeeklySpendingLimit
        ' Takes no credentials, because the header already went out with the Begin call that
        ' produced this asyncResult.
        Return _WS.EndGetWeeklySpendingLimit(asyncResult)
    End Function
    Public Function PostCanteenSale(request As PostCanteenRequest) As PostCanteenResponse Implements IWICSCanteenService.PostCanteenSale
        Return _WS.PostCanteenSale(request, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function BeginPostCanteenSale(request As PostCanteenRequest, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements IWICSCanteenService.BeginPostCanteenSale
        Return _WS.BeginPostCanteenSale(request, GetServiceAnswerComponents(Of AnswerComponents)(Creds), callback, asyncState)
    End Function
    Public Function EndPostCanteenSale(asyncResult As IAsyncResult) As PostCanteenResponse Implements IWICSCanteenService.EndPostCanteenSale
        Return _WS.EndPostCanteenSale(asyncResult)
    End Function
    ''' <summary>
    ''' Refunds reuse the sale request and response types, so only the proxy method chosen here
    ''' tells a refund from a sale.
    ''' </summary>
    Public Function PostCanteenRefund(request As PostCanteenRequest) As PostCanteenResponse Implements IWICSCanteenService.PostCanteenRefund
        Return _WS.PostCanteenRefund(request, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
    Public Function BeginPostCanteenRefund(request As PostCanteenRequest, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements IWICSCanteenService.BeginPostCanteenRefund
        Return _WS.BeginPostCanteenRefund(request, GetServiceAnswerComponents(Of AnswerComponents)(Creds), callback, asyncState)
    End Function
    Public Function EndPostCanteenRefund(asyncResult As IAsyncResult) As PostCanteenResponse Implements IWICSCanteenService.EndPostCanteenRefund
        Return _WS.EndPostCanteenRefund(asyncResult)
    End Function
End Class
