' Lists the debit-time operations available to callers. Each starts with the same credentials (an
' encrypted answer, an email code and an auth token), then the endpoint and site ID, then
' operation-specific data. Roster-style calls take a list of residents, while purchase and refund
' name one resident, a product and a GUID transaction ID. The WithOptions variants add a
' RequestOptions argument to the booking, update and roster-sync calls.
Imports System.ServiceModel
Imports libLockdown.TALSALIADebitTimeProxy

''' <summary>
''' The calls of the TALSALIA (CPC) debit-time service that the wrapper and its mock both answer; ServiceWrappers hands out one or the other.
''' </summary>
Public Interface ICPCDebitService

    ''' <summary>
    ''' The caller supplies customerTransactionId, so the same GUID can tie this purchase to a later
    ''' RefundInmate for the resident.
    ''' </summary>
    Function PurchasePINDebit(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, productId As TALSALIAProducts, customerTransactionId As Guid, purchaseDate As Date, residentId As String, amount As Integer, paymentType As Integer) As TALSALIAPurchasePINDebitResponse
    Function BookInmates(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident)) As TALSALIABookInmatesResponse
    ''' <summary>
    ''' The qualified type names here refer to the same proxy namespace as the unqualified names
    ''' elsewhere, via the Imports at the top.
    ''' </summary>
    Function BookInmatesWithOptions(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident), requestOptions As TALSALIADebitTimeProxy.RequestOptions) As TALSALIADebitTimeProxy.TALSALIABookInmatesResponse
    Function ReleaseInmates(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident)) As TALSALIAReleaseInmatesResponse
    Function UpdateInmates(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident)) As TALSALIAUpdateInmatesResponse
    Function UpdateInmatesWithOptions(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident), requestOptions As TALSALIADebitTimeProxy.RequestOptions) As TALSALIADebitTimeProxy.TALSALIAUpdateInmatesResponse
    Function RosterSync(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident)) As TALSALIARosterSyncResponse
    Function RosterSyncWithOptions(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident), requestOptions As TALSALIADebitTimeProxy.RequestOptions) As TALSALIADebitTimeProxy.TALSALIARosterSyncResponse
    Function InmateBalances(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident)) As TALSALIAInmateBalanceResponse
    ''' <summary>
    ''' Takes no amount, unlike PurchasePINDebit; the refund is identified only by resident, product
    ''' and customerTransactionId.
    ''' </summary>
    Function RefundInmate(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, productId As TALSALIAProducts, customerTransactionId As Guid, residentId As String) As TALSALIARefundResponse
    Function EnableInmate(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident)) As TALSALIAEnableInmatesResponse

End Interface
