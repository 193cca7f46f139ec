' Wraps the remote debit-time service used for resident sync, balance queries, purchases and
' refunds. The constructor obtains the service client from ServiceWrappers. Every call sends the
' inherited Creds values together with the endpoint and site code read from UserOptions when the
' object is created. Depending on the method, a failed reply becomes an error string, a thrown
' exception or a missing BalanceReceived event, and callers depend on which one they get.
Imports System.Net.Http
Imports Newtonsoft.Json

Imports Newtonsoft.Json.Linq
Imports libLockdown.CSGDebitTimeProxy
Imports CallWebService.ServiceReference1

Namespace ImportExport
Public Class CSGRestService
    Inherits WSTokenManager

    ''' <summary>
    ''' Read once per instance, so option changes apply only to instances created afterwards.
    ''' </summary>
    Dim ReadOnly EnvironmentUrl As String = GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
    Dim ReadOnly AuthToken As String = GlobalSettings.UserOptions.CysariaWSUserKey
    Dim ReadOnly ExportSiteCode As String = GlobalSettings.UserOptions.ExportSiteCode
    Dim ReadOnly _WS As ICSGDebitService

    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)
    Public Property GetBalanceResidentID As String
    Private Shared ReadOnly RestClient As New HttpClient()

    Public Sub New()
        _WS = ServiceWrappers.GetCSGDebitService
    End Sub

    ''' <summary>
    ''' Returns an empty string on success. A missing reply, missing status or any non-success
    ''' status yields a message naming the resident's EntityID and, when there is a reply, its
    ''' message.
    ''' </summary>
    Public Function SyncResident(resident As FinancialEntity) As String
        Dim Result As String = String.Empty
        Dim response As CSGDebitTimeProxy.CSGInmateSyncApiResponse = _WS.CSGInmateSync(Creds.EncryptedAnswer, Creds.EmailCode, EnvironmentUrl, ExportSiteCode, TransformFinancialEntity(resident))

        If response Is Nothing OrElse response.status Is Nothing OrElse response.status.ToLower() <> "success" Then
            Result = $"Error syncing resident with ID {resident.EntityID}{If(response IsNot Nothing, " : " & response.message, "")}"
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Every resident is tried even after failures, and error lines are joined with CRLF.
    ''' </summary>
    Public Function SyncResidents(residents As List(Of FinancialEntity)) As String
        Dim Result As String = String.Empty

        For Each Resident As FinancialEntity In residents
            Dim ResultString As String = SyncResident(Resident)
            If ResultString.Length > 0 Then
                If Result.Length > 0 Then
                    Result &= vbCrLf & ResultString
                Else
                    Result &= ResultString
                End If
            End If
        Next

        Return Result
    End Function

    Public Function ResidentBalance(residentId As String) As CSGDebitTimeProxy.CSGInmateBalanceApiResponse
        Dim response As CSGInmateBalanceApiResponse = _WS.CSGInmateBalance(Creds.EncryptedAnswer, Creds.EmailCode, EnvironmentUrl, ExportSiteCode, residentId)

        ' Throws for any non-success reply, so callers only ever receive successful balances.
        If response Is Nothing OrElse response.status Is Nothing OrElse response.status.ToLower() <> "success" Then
            Throw New Exception("Error retrieving CSG balance.")
        End If

        Return response
    End Function

    Public Function PurchaseDebittime(residentId As String, OrderNumber As Integer, Amount As Decimal, TransactionDate As Date) As CSGDebitTimeProxy.CSGPurchaseDebittimeAPIResponse
        Dim response As CSGPurchaseDebittimeAPIResponse = _WS.CSGPurchaseDebitime(Creds.EncryptedAnswer, Creds.EmailCode, EnvironmentUrl, ExportSiteCode, residentId, OrderNumber, Amount, TransactionDate)

        ' Unlike the refund call, only a missing reply or status throws here. Error statuses are
        ' returned for the caller to classify.
        If response Is Nothing OrElse response.status Is Nothing Then
            Throw New Exception($"Error purchasing CSG debittime{If(response IsNot Nothing, " : " & response.message, "")}")
        End If

        Return response
    End Function

    Public Function RefundDebittime(residentId As String, OrderNumber As Integer, TransactionDate As Date) As CSGDebitTimeProxy.CSGRefundDebittimeAPIResponse
        Dim response As CSGRefundDebitTimeAPIResponse = _WS.CSGRefundDebitime(Creds.EncryptedAnswer, Creds.EmailCode, EnvironmentUrl, ExportSiteCode, residentId, OrderNumber, TransactionDate)

        If response Is Nothing OrElse response.status Is Nothing OrElse response.status.ToLower() <> "success" Then
            Throw New Exception($"Error refunding CSG debittime{If(response IsNot Nothing, " : " & response.message, "")}")
        End If

        Return response
    End Function

    ''' <summary>
    ''' Reports the balance in cents through BalanceReceived, keyed by ResidentIDString. Any failure
    ''' is swallowed, and then no event is raised.
    ''' </summary>
    Public Sub GetPhoneBalance(ByVal ResidentIDString As String, ByVal PhoneInterfaceResidentID As String)
        Try
            Dim ResidentId As String = PhoneInterfaceResidentID
            Dim response = ResidentBalance(ResidentId)
            RaiseEvent BalanceReceived(ResidentIDString, CInt(Math.Round(Decimal.Parse(response.balance) * 100D)))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Maps a resident to the service's inmate record, sending "N/A" when the trimmed display
    ''' location is empty.
    ''' </summary>
    Private Function TransformFinancialEntity(resident As FinancialEntity) As CSGDebitTimeProxy.CSGInmate
        Return New CSGDebitTimeProxy.CSGInmate() With {
            .FirstName = resident.FirstName,
            .LastName = resident.LastName,
            .Birthday = resident.Birthday,
            .ID = resident.PhoneInterfaceResidentID,
            .Location = If(resident.DisplayLocation.Trim().Length = 0, "N/A", resident.DisplayLocation.Trim()),
            .PhonePassword = resident.PhonePassword,
            .IsActive = resident.IsActive
        }
    End Function

End Class

End Namespace
