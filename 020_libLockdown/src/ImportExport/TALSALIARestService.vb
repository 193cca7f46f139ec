' Forwards phone-time purchases, refunds and resident roster changes to the TALSALIA debit proxy
' held in _WS. Every call passes the same four leading arguments: the two inherited Creds values,
' AuthToken and EnvironmentUrl. The site and the call's own data follow them. Calls that carry
' residents first turn the FinancialEntity list into TALSALIAResident records through
' TransformFinancialEntities. Proxy responses go back to the caller unchanged, and booking and
' release also write an error event when the response carries a FailureResponse.
Imports libLockdown.TALSALIADebitTimeProxy

Namespace ImportExport
''' <summary>
''' TALSALIA phone-time calls through ICPCDebitService (ServiceWrappers.GetTALSALIADebitService,
''' proxy endpoint TALSALIADebitWSProxyEndpoint), in the form of CSGRestService: the vendor
''' environment is PhoneInterfaceServiceEndpoint and the vendor token the phone web service key.
''' Connection settings are read when an instance is created.
''' </summary>
Public Class TALSALIARestService
    Inherits WSTokenManager

    ''' <summary>
    ''' Field initializers run once per instance, so options changed later reach only services
    ''' created afterwards.
    ''' </summary>
    Dim ReadOnly EnvironmentUrl As String = GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
    Dim ReadOnly AuthToken As String = GlobalSettings.UserOptions.CysariaWSUserKey
    ''' <summary>
    ''' ReadOnly, so the proxy the constructor picks serves the instance for its whole life.
    ''' </summary>
    Dim ReadOnly _WS As ICPCDebitService

    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)
    Public Property GetBalanceResidentID As String

    Public Sub New()
        _WS = ServiceWrappers.GetTALSALIADebitService
    End Sub

    ''' <summary>
    ''' PINs are sent only when TALSALIADebitInterfaceIncludePINs is on.
    ''' </summary>
    Private Shared Function TransformFinancialEntities(residents As List(Of FinancialEntity)) As List(Of TALSALIAResident)
        ' Read once per call, so a whole batch is sent either with PINs or without them, never
        ' mixed.
        Dim IncludePINs As Boolean = GlobalSettings.UserOptions.TALSALIADebitInterfaceIncludePINs("")
        Dim Result As New List(Of TALSALIAResident)
        ' An empty list yields an empty list, while a Nothing list throws as soon as it is
        ' enumerated.
        For Each Resident As FinancialEntity In residents
            Dim r As New TALSALIAResident
            r.FirstName = Resident.FirstName
            r.MiddleName = Resident.MiddleName
            r.LastName = Resident.LastName
            ' The vendor knows a resident by PhoneInterfaceResidentID, not by the internal
            ' resident ID.
            r.ResidentIDString = Resident.PhoneInterfaceResidentID
            r.Birthday = Resident.Birthday
            r.IsActive = Resident.IsActive
            ' With PINs off, PhonePassword keeps the default of the new TALSALIAResident.
            If IncludePINs Then r.PhonePassword = Resident.PhonePassword
            r.BookInDate = Resident.BookInDate
            r.Location = Resident.Location1
            Result.Add(r)
        Next
        Return Result
    End Function

    ''' <summary>
    ''' Amount is in cents.
    ''' </summary>
    Public Function PurchasePINDebit(siteId As String, productId As TALSALIAProducts, customerTransactionId As Guid, purchaseDate As Date, residentId As String, amount As Long, paymentType As PaymentMethod) As TALSALIAPurchasePINDebitResponse
        ' CInt narrows the cents and throws OverflowException above Integer.MaxValue, for example
        ' at 3000000000. The payment method enum is sent as its number.
        Return _WS.PurchasePINDebit(Creds.EncryptedAnswer, Creds.EmailCode, AuthToken, EnvironmentUrl, siteId, productId, customerTransactionId, purchaseDate, residentId, CInt(amount), CInt(paymentType))
    End Function

    Public Function RefundInmate(siteId As String, productId As TALSALIAProducts, customerTransactionId As Guid, residentId As String) As TALSALIARefundResponse
        Return _WS.RefundInmate(Creds.EncryptedAnswer, Creds.EmailCode, AuthToken, EnvironmentUrl, siteId, productId, customerTransactionId, residentId)
    End Function

    ''' <summary>
    ''' The booking request of the service carries no transaction: TransactionID only names the
    ''' booking in the log.
    ''' </summary>
    Public Function BookInmates(siteId As String, residents As List(Of FinancialEntity), TransactionID As Long) As TALSALIABookInmatesResponse
        ' The residents are converted before the call, so a bad list fails before anything is
        ' sent.
        Dim response As TALSALIABookInmatesResponse = _WS.BookInmates(Creds.EncryptedAnswer, Creds.EmailCode, AuthToken, EnvironmentUrl, siteId, TransformFinancialEntities(residents))
        ' A Nothing response is not logged and is handed back to the caller as Nothing.
        If response IsNot Nothing AndAlso response.FailureResponse IsNot Nothing Then
            EventLogEntry(Me.GetType, "TALSALIA booking failed for transaction " & TransactionID, EventLogType.Error)
        End If
        Return response
    End Function

    Public Function EnableInmate(siteId As String, residents As List(Of FinancialEntity)) As TALSALIAEnableInmatesResponse
        Return _WS.EnableInmate(Creds.EncryptedAnswer, Creds.EmailCode, AuthToken, EnvironmentUrl, siteId, TransformFinancialEntities(residents))
    End Function

    Public Function UpdateInmates(siteId As String, residents As List(Of FinancialEntity)) As TALSALIAUpdateInmatesResponse
        Return _WS.UpdateInmates(Creds.EncryptedAnswer, Creds.EmailCode, AuthToken, EnvironmentUrl, siteId, TransformFinancialEntities(residents))
    End Function

    ''' <summary>
    ''' Releases the residents; TransactionID only names the release in the log on failure.
    ''' </summary>
    Public Function ReleaseInmates(siteId As String, residents As List(Of FinancialEntity), TransactionID As Long) As TALSALIAReleaseInmatesResponse
        ' Same check as BookInmates: only a response that carries a FailureResponse is logged,
        ' with the caller's transaction number.
        Dim response As TALSALIAReleaseInmatesResponse = _WS.ReleaseInmates(Creds.EncryptedAnswer, Creds.EmailCode, AuthToken, EnvironmentUrl, siteId, TransformFinancialEntities(residents))
        If response IsNot Nothing AndAlso response.FailureResponse IsNot Nothing Then
            EventLogEntry(Me.GetType, "TALSALIA release failed for transaction " & TransactionID, EventLogType.Error)
        End If
        Return response
    End Function

    Public Function RosterSync(siteId As String, residents As List(Of FinancialEntity)) As TALSALIARosterSyncResponse
        Return _WS.RosterSync(Creds.EncryptedAnswer, Creds.EmailCode, AuthToken, EnvironmentUrl, siteId, TransformFinancialEntities(residents))
    End Function
End Class
End Namespace
