Imports System.ServiceModel
Imports libLockdown.CSGDebitTimeProxy

''' <summary>
''' The calls of the CSG debit service that its wrapper and its mock both answer; ServiceWrappers hands out one or the other.
''' </summary>
Public Interface ICSGDebitService

    Function CSGInmateSync(encryptedAnswer As String, emailCode As Integer, Endpoint As String, CSGSiteID As String, inmate As CSGInmate) As CSGInmateSyncApiResponse
    Function CSGInmateBalance(encryptedAnswer As String, emailCode As Integer, Endpoint As String, CSGSiteID As String, ResidentID As String) As CSGInmateBalanceApiResponse
    Function CSGPurchaseDebitime(encryptedAnswer As String, emailCode As Integer, Endpoint As String, CSGSiteID As String, ResidentID As String, OrderNumber As Integer, Amount As Decimal, TransactionDate As Date) As CSGPurchaseDebittimeAPIResponse
    Function CSGRefundDebitime(encryptedAnswer As String, emailCode As Integer, Endpoint As String, CSGSiteID As String, ResidentID As String, OrderNumber As Integer, TransactionDate As Date) As CSGRefundDebittimeAPIResponse

End Interface
