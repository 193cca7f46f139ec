' Passes ICSGDebitService calls straight through to a CSGDebitTimeProxy SOAP client given at
' construction. Nothing is held besides the client: the caller supplies the encrypted answer,
' email code, endpoint and site ID each time, and the client's response object is returned
' unchanged.
Imports System.ServiceModel
Imports libLockdown.CSGDebitTimeProxy

Public Class CSGDebitServiceWrapper
    Implements ICSGDebitService
    ''' <summary>
    ''' ReadOnly, so the client is fixed for the life of the wrapper; using a different client means
    ''' building a new wrapper.
    ''' </summary>
    Private ReadOnly _WS As CSGDebitTimeProxy.CSGDebitTimeProxySoapClient

    Public Sub New(Client As CSGDebitTimeProxy.CSGDebitTimeProxySoapClient)
        _WS = Client
    End Sub
    Public Function CSGInmateSync(encryptedAnswer As String, emailCode As Integer, Endpoint As String, CSGSiteID As String, inmate As CSGInmate) As CSGInmateSyncApiResponse Implements ICSGDebitService.CSGInmateSync
        Return _WS.CSGInmateSync(encryptedAnswer, emailCode, Endpoint, CSGSiteID, inmate)
    End Function

    Public Function CSGInmateBalance(encryptedAnswer As String, emailCode As Integer, Endpoint As String, CSGSiteID As String, ResidentID As String) As CSGInmateBalanceApiResponse Implements ICSGDebitService.CSGInmateBalance
        Return _WS.CSGInmateBalance(encryptedAnswer, emailCode, Endpoint, CSGSiteID, ResidentID)
    End Function

    Public Function CSGPurchaseDebitime(encryptedAnswer As String, emailCode As Integer, Endpoint As String, CSGSiteID As String, ResidentID As String, OrderNumber As Integer, Amount As Decimal, TransactionDate As Date) As CSGPurchaseDebittimeAPIResponse Implements ICSGDebitService.CSGPurchaseDebitime
        Return _WS.CSGPurchaseDebitime(encryptedAnswer, emailCode, Endpoint, CSGSiteID, ResidentID, OrderNumber, Amount, TransactionDate)
    End Function

    Public Function CSGRefundDebitime(encryptedAnswer As String, emailCode As Integer, Endpoint As String, CSGSiteID As String, ResidentID As String, OrderNumber As Integer, TransactionDate As Date) As CSGRefundDebittimeAPIResponse Implements ICSGDebitService.CSGRefundDebitime
        ' A refund sends OrderNumber and TransactionDate but no amount, unlike
        ' CSGPurchaseDebitime.
        Return _WS.CSGRefundDebitime(encryptedAnswer, emailCode, Endpoint, CSGSiteID, ResidentID, OrderNumber, TransactionDate)
    End Function
End Class
