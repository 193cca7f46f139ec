Imports libLockdown.Globals

''' <summary>
''' Renmeren debit phone time in real time through IRenmerenDebitTimeService
''' (ServiceWrappers.GetRenmerenDebitTimeService, proxy endpoint RenmerenDebitTimeProxyEndPoint).
''' Callers set RenmerenServiceEndpoint (PhoneInterfaceServiceEndpoint) and SiteID. The account key
''' at Renmeren is the resident's phone PIN. Amounts are cents.
''' </summary>
Public Class RenmerenDebitTimeRealTimeIO
    Public RenmerenServiceEndpoint As String = ""
    Public SiteID As String = ""

    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)
    Public Property GetBalanceResidentID As String

    Private Shared Function Token() As String
        Return GlobalSettings.UserOptions.LockdownTransferAccessToken("")
    End Function

    Private Function Endpoint() As String
        Return If(RenmerenServiceEndpoint = "", GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint(""), RenmerenServiceEndpoint)
    End Function

    Private Function Site() As String
        Return If(SiteID = "", GlobalSettings.UserOptions.ExportSiteCode(""), SiteID)
    End Function

    Private Shared Function Sender() As String
        Return GlobalSettings.UserOptions.ExportSiteCode("")
    End Function

    ''' <summary>
    ''' Adds Amount to the resident's balance under the interface entry's ID or the transaction's, as
    ''' RenmerenUseFinancialInterfaceID says.
    ''' </summary>
    Public Function ExecuteTransaction(ByVal Resident As FinancialEntity, ByVal Amount As Integer, ByVal Trans As Transaction, ByVal FinancialInterfaceID As Integer) As RenmerenRealtimeDebitResponse
        Dim TransID As String = If(GlobalSettings.UserOptions.RenmerenUseFinancialInterfaceID(""), CStr(FinancialInterfaceID), CStr(Trans.TransactionID))
        Dim Posted As Date = Trans.DatePosted
        Dim r As RenmerenDebitTimeProxy.UpdatePinDebitBalanceResult = ServiceWrappers.GetRenmerenDebitTimeService.RenmerenUpdatePinDebitBalance(Token, Endpoint, Site, Resident.PhonePassword, TransID, Sender, Posted.ToString("yyyyMMdd"), Posted.ToString("HHmmss"), "Cash", Amount, "Lockdown", "")
        Return RenmerenRealtimeDebitResponse.FromResult(r.Status.GetValueOrDefault, r.Message)
    End Function

    ''' <summary>
    ''' Returns the balance in cents, or -1 when the PIN is not found, and raises BalanceReceived.
    ''' </summary>
    Public Function DebitInquiry(ByVal Resident As FinancialEntity) As Integer
        Dim r As RenmerenDebitTimeProxy.GetPinDebitBalanceResult = ServiceWrappers.GetRenmerenDebitTimeService.RenmerenGetPinDebitBalance(Token, Endpoint, Site, Resident.PhonePassword)
        Dim Balance As Integer = If(r IsNot Nothing AndAlso r.PinFound.GetValueOrDefault, r.Balance.GetValueOrDefault, -1)
        RaiseEvent BalanceReceived(Resident.ResidentIDString, Balance)
        Return Balance
    End Function

    ''' <summary>
    ''' Adds the resident's PIN, or updates it when Renmeren has it; throws when Renmeren refuses.
    ''' </summary>
    Public Sub UpdateAccount(ByVal Resident As FinancialEntity, ByVal Reopened As Boolean)
        Dim Service As IRenmerenDebitTimeService = ServiceWrappers.GetRenmerenDebitTimeService
        Dim Name As String = Resident.LastName & ", " & Resident.FirstName
        Dim Active As Boolean = Reopened OrElse Resident.IsActive
        Dim Found As RenmerenDebitTimeProxy.GetPinInfoResult = Service.RenmerenGetPinInfo(Token, Endpoint, Site, Resident.PhonePassword)
        Dim Ok As Boolean, Message As String
        If Found IsNot Nothing AndAlso Found.PinFound.GetValueOrDefault Then
            Dim r As RenmerenDebitTimeProxy.UpdatePinResult = Service.RenmerenUpdatePin(Token, Endpoint, Site, Resident.PhonePassword, Name, Active, "", Resident.Location1, Resident.ResidentIDString, DateNow().ToString("yyyyMMdd"))
            Ok = r.Status.GetValueOrDefault : Message = r.Message
        Else
            Dim r As RenmerenDebitTimeProxy.AddPinResult = Service.RenmerenAddPin(Token, Endpoint, Site, Resident.PhonePassword, Name, Active, 0, DateNow().ToString("yyyyMMdd"), "", Resident.Location1, Resident.ResidentIDString)
            Ok = r.Status.GetValueOrDefault : Message = r.Message
        End If
        If Not Ok Then Throw New Exception("Renmeren account update failed for " & Resident.DisplayNameID & ": " & Message)
    End Sub

    ''' <summary>
    ''' Sends every active resident; a failure is logged and the rest still go.
    ''' </summary>
    Public Sub SynchronizeAccounts()
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        For Each Resident As FinancialEntity In Residents
            Try
                UpdateAccount(Resident, False)
            Catch ex As Exception
                EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Releases the resident's PIN; the balance it held is billed from the phone card fund to the
    ''' resident and a RenmerenDebitRefund record is queued. True when nothing was owed or the refund posted.
    ''' </summary>
    Public Shared Function GetRefund(ByVal Resident As FinancialEntity) As Boolean
        Dim IO As New RenmerenDebitTimeRealTimeIO
        Dim RefundID As String = Guid.NewGuid.ToString("N").Substring(0, 16)
        Dim r As RenmerenDebitTimeProxy.ReleasePinResult = ServiceWrappers.GetRenmerenDebitTimeService.RenmerenReleasePin(Token, IO.Endpoint, IO.Site, Resident.PhonePassword, RefundID, Sender, DateNow().ToString("yyyyMMdd"), DateNow().ToString("HHmmss"), "Lockdown", "Phone time refund")
        If r Is Nothing OrElse Not r.Status.GetValueOrDefault Then Return False
        Dim Amount As Integer = r.OldBalance.GetValueOrDefault - r.UpdatedBalance.GetValueOrDefault
        If Amount <= 0 Then Return True
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim PhoneFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
            Dim TransactionID As Long = PhoneFund.BillInternal(Nothing, Resident, Amount, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            Dim InterfaceTran As New FinancialInterface
            InterfaceTran.TransactionID = TransactionID
            InterfaceTran.Type = FinancialInterface.FinancialInterfaceTypes.RenmerenDebitRefund
            InterfaceTran.DBNew(Nothing)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            EventLogEntry(GetType(RenmerenDebitTimeRealTimeIO), "Refund of phone time failed for: " & Resident.DisplayNameID & " because: " & ex.Message, EventLogType.Error)
            Return False
        End Try
        Return True
    End Function
End Class

''' <summary>
''' Outcome of a real-time Renmeren balance change.
''' </summary>
Public Class RenmerenRealtimeDebitResponse
    Public Enum Types
        SUCCESS
        DUPLICATE
        FAILURE
    End Enum
    Public Status As Types
    Public StatusReason As String

    ''' <summary>
    ''' A refused call whose message names a duplicate is DUPLICATE.
    ''' </summary>
    Friend Shared Function FromResult(ByVal Success As Boolean, ByVal Message As String) As RenmerenRealtimeDebitResponse
        Dim r As New RenmerenRealtimeDebitResponse
        r.StatusReason = Message
        If Success Then
            r.Status = Types.SUCCESS
        ElseIf Message IsNot Nothing AndAlso Message.ToLower.Contains("duplicate") Then
            r.Status = Types.DUPLICATE
        Else
            r.Status = Types.FAILURE
        End If
        Return r
    End Function
End Class
