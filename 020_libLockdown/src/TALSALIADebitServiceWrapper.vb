' Implements ICPCDebitService by forwarding calls to a TALSALIADebitTimeProxy1 SOAP client given
' at construction. Unlike the WSTokenManager-based wrappers it holds no credentials: each call
' takes the encrypted answer, email code, TALSALIA auth token, endpoint and site ID from the
' caller and passes them first. Methods taking a List(Of TALSALIAResident) turn it into an array
' for the client, and the WithOptions variants add a RequestOptions object at the end. Both roster
' sync calls also write a debug log entry before calling out.
Imports System.ServiceModel
Imports libLockdown.TALSALIADebitTimeProxy
Public Class TALSALIADebitServiceWrapper
    Implements ICPCDebitService
    ''' <summary>
    ''' Set once by the constructor and used by every method.
    ''' </summary>
    Private _WS As TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1SoapClient

    Public Sub New(Client As TALSALIADebitTimeProxy.TALSALIADebitTimeProxy1SoapClient)
        _WS = Client
    End Sub

    Public Function PurchasePINDebit(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, productId As TALSALIAProducts, customerTransactionId As Guid, purchaseDate As Date, residentId As String, amount As Integer, paymentType As Integer) As TALSALIAPurchasePINDebitResponse Implements ICPCDebitService.PurchasePINDebit
        ' productId is a TALSALIAProducts value, customerTransactionId a caller-chosen Guid, and
        ' amount and paymentType plain Integers passed without checks.
        Return _WS.PurchasePINDebit(encryptedAnswer, emailCode, TALSALIAAuthToken, Endpoint, siteId, productId, customerTransactionId, purchaseDate, residentId, amount, paymentType)
    End Function

    Public Function BookInmates(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident)) As TALSALIABookInmatesResponse Implements ICPCDebitService.BookInmates
        ' ToArray takes a shallow snapshot of the list. Later changes to the list don't reach
        ' the request, but changes to the TALSALIAResident objects themselves would. A Nothing list
        ' throws NullReferenceException before any call is made.
        Return _WS.BookInmates(encryptedAnswer, emailCode, TALSALIAAuthToken, Endpoint, siteId, inmates.ToArray)
    End Function

    Function BookInmatesWithOptions(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident), requestOptions As TALSALIADebitTimeProxy.RequestOptions) As TALSALIADebitTimeProxy.TALSALIABookInmatesResponse Implements ICPCDebitService.BookInmatesWithOptions
        ' No access modifier is written, and VB makes class methods Public by default, so this is
        ' as reachable as the others.
        Return _WS.BookInmatesWithOptions(encryptedAnswer, emailCode, TALSALIAAuthToken, Endpoint, siteId, inmates.ToArray(), requestOptions)
    End Function

    Public Function ReleaseInmates(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident)) As TALSALIAReleaseInmatesResponse Implements ICPCDebitService.ReleaseInmates
        Return _WS.ReleaseInmates(encryptedAnswer, emailCode, TALSALIAAuthToken, Endpoint, siteId, inmates.ToArray)
    End Function

    Public Function UpdateInmates(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident)) As TALSALIAUpdateInmatesResponse Implements ICPCDebitService.UpdateInmates
        Return _WS.UpdateInmates(encryptedAnswer, emailCode, TALSALIAAuthToken, Endpoint, siteId, inmates.ToArray)
    End Function

    Function UpdateInmatesWithOptions(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident), requestOptions As TALSALIADebitTimeProxy.RequestOptions) As TALSALIADebitTimeProxy.TALSALIAUpdateInmatesResponse Implements ICPCDebitService.UpdateInmatesWithOptions
        Return _WS.UpdateInmatesWithOptions(encryptedAnswer, emailCode, TALSALIAAuthToken, Endpoint, siteId, inmates.ToArray, requestOptions)
    End Function

    Public Function RosterSync(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident)) As TALSALIARosterSyncResponse Implements ICPCDebitService.RosterSync
        ' Creates a new LogWrapper for this type and logs before the request, so this line runs
        ' even if the service call then throws.
        LogToLog4Net("TALSALIA RosterSync", EventLogType.Debug, New LogWrapper(Me.GetType()))
        Return _WS.RosterSync(encryptedAnswer, emailCode, TALSALIAAuthToken, Endpoint, siteId, inmates.ToArray)
    End Function

    Function RosterSyncWithOptions(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident), requestOptions As TALSALIADebitTimeProxy.RequestOptions) As TALSALIADebitTimeProxy.TALSALIARosterSyncResponse Implements ICPCDebitService.RosterSyncWithOptions
        ' Logs the same text as RosterSync, so the message alone doesn't tell the two variants
        ' apart.
        LogToLog4Net("TALSALIA RosterSync", EventLogType.Debug, New LogWrapper(Me.GetType()))
        Return _WS.RosterSyncWithOptions(encryptedAnswer, emailCode, TALSALIAAuthToken, Endpoint, siteId, inmates.ToArray, requestOptions)
    End Function

    Public Function InmateBalances(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident)) As TALSALIAInmateBalanceResponse Implements ICPCDebitService.InmateBalances
        ' One request carries the whole resident list.
        Return _WS.InmateBalances(encryptedAnswer, emailCode, TALSALIAAuthToken, Endpoint, siteId, inmates.ToArray)
    End Function

    Public Function RefundInmate(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, productId As TALSALIAProducts, customerTransactionId As Guid, residentId As String) As TALSALIARefundResponse Implements ICPCDebitService.RefundInmate
        ' Works on a single residentId and productId rather than a list; the refund is identified
        ' by customerTransactionId.
        Return _WS.RefundInmate(encryptedAnswer, emailCode, TALSALIAAuthToken, Endpoint, siteId, productId, customerTransactionId, residentId)
    End Function

    Public Function EnableInmate(encryptedAnswer As String, emailCode As Integer, TALSALIAAuthToken As String, Endpoint As String, siteId As String, inmates As List(Of TALSALIAResident)) As TALSALIAEnableInmatesResponse Implements ICPCDebitService.EnableInmate
        ' The interface method is EnableInmate, singular, but it calls the client's EnableInmates
        ' with the full list.
        Return _WS.EnableInmates(encryptedAnswer, emailCode, TALSALIAAuthToken, Endpoint, siteId, inmates.ToArray)
    End Function
End Class
