Imports libLockdown.Globals

''' <summary>
''' ICMV (LANVAVIO) debit phone-time accounts through ILanvaVio (ServiceWrappers.GetLanvaVioService,
''' endpoint LANVAVIOEndpoint). Requests carry the phone web service user ID and key, the system ID
''' LANVAVIODebitInterfaceSystemID and the export site code as source. Amounts are cents.
''' </summary>
Public Class ICMVPhoneTime

    Private Shared Function NewRequest(Of T As New)(ByVal Resident As FinancialEntity) As T
        Dim r As Object = New T
        r.user = GlobalSettings.UserOptions.CysariaWSUserID("")
        r.password = GlobalSettings.UserOptions.CysariaWSUserKey("")
        r.requestID = Guid.NewGuid.ToString
        r.systemId = GlobalSettings.UserOptions.LANVAVIODebitInterfaceSystemID("")
        r.sourceId = GlobalSettings.UserOptions.ExportSiteCode("")
        r.accountId = Resident.PhoneInterfaceResidentID
        r.inmateId = Resident.PhoneInterfaceResidentID
        r.accountType = LANVAVIO.AccountType.DEBIT
        r.timeStamp = DateNow().ToString("yyyy-MM-ddTHH:mm:ss")
        Return CType(r, T)
    End Function

    ''' <summary>
    ''' Opens the resident's account when ICMV does not have it; an existing account gets the
    ''' resident's PIN when PINUpdateRequired is set.
    ''' </summary>
    Public Shared Sub GetInmateAccount(ByVal Resident As FinancialEntity, ByVal PINUpdateRequired As Boolean)
        If Resident.EntityGroup <> FinancialEntity.EntityGroupEnum.Resident Then Exit Sub
        Try
            Dim Service As ILanvaVio = ServiceWrappers.GetLanvaVioService
            Dim Found As LANVAVIO.GetAccountResult = Service.GetAccount(NewRequest(Of LANVAVIO.GetAccount)(Resident))
            If Found Is Nothing OrElse Found.replyCode <> "0" Then
                Dim Open As LANVAVIO.OpenAccount = NewRequest(Of LANVAVIO.OpenAccount)(Resident)
                Open.firstName = Resident.FirstName
                Open.middleName = Resident.MiddleName
                Open.lastName = Resident.LastName
                Open.pin = CStr(Resident.PhonePassword)
                Open.comment = "Lockdown account open"
                Dim r As LANVAVIO.OpenAccountResult = Service.OpenAccount(Open)
                If r.replyCode <> "0" Then EventLogEntry(GetType(ICMVPhoneTime), "ICMV open account failed for " & Resident.DisplayNameID & ": " & r.replyText, EventLogType.Error)
            ElseIf PINUpdateRequired Then
                Dim Change As LANVAVIO.PinChange = NewRequest(Of LANVAVIO.PinChange)(Resident)
                Change.pin = CStr(Resident.PhonePassword)
                Change.comment = "Lockdown PIN change"
                Dim r As LANVAVIO.PinChangeResult = Service.PinChange(Change)
                If r.replyCode <> "0" Then EventLogEntry(GetType(ICMVPhoneTime), "ICMV PIN change failed for " & Resident.DisplayNameID & ": " & r.replyText, EventLogType.Error)
            End If
        Catch ex As Exception
            EventLogEntry(GetType(ICMVPhoneTime), "ICMV account update failed for " & Resident.DisplayNameID & ": " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deposits Amount (cents) of debit time; throws when ICMV refuses.
    ''' </summary>
    Public Sub PurchasePhoneTime(ByVal Resident As FinancialEntity, ByVal Amount As Integer)
        Dim Deposit As LANVAVIO.DepositAccount = NewRequest(Of LANVAVIO.DepositAccount)(Resident)
        Deposit.amount = Amount.ToString
        Deposit.comment = "Lockdown phone time purchase"
        Dim r As LANVAVIO.DepositAccountResult = ServiceWrappers.GetLanvaVioService.DepositAccount(Deposit)
        If r Is Nothing OrElse r.replyCode <> "0" Then Throw New Exception("ICMV deposit failed: " & If(r Is Nothing, "no reply", r.replyCode & " - " & r.replyText))
    End Sub

    ''' <summary>
    ''' Cashes out the ICMV balance into a phone time refund from the phone card fund and queues the
    ''' LANVAVIOPhoneInterfaceRefund record for upload. True when nothing was owed or the refund posted.
    ''' </summary>
    Public Shared Function RefundPhoneTime(ByVal Resident As FinancialEntity) As Boolean
        Dim Refund As LANVAVIO.RefundAccount = NewRequest(Of LANVAVIO.RefundAccount)(Resident)
        Refund.comment = "Lockdown phone time refund"
        Dim r As LANVAVIO.RefundAccountResult = ServiceWrappers.GetLanvaVioService.RefundAccount(Refund)
        If r Is Nothing OrElse r.replyCode <> "0" Then Return False
        Dim Amount As Long = CLng(Val(r.amount))
        If Amount <= 0 Then Return True
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim PhoneFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
            Dim TransactionID As Long = PhoneFund.BillInternal(Nothing, Resident, Amount, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            Dim InterfaceTran As New FinancialInterface
            InterfaceTran.TransactionID = TransactionID
            InterfaceTran.Type = FinancialInterface.FinancialInterfaceTypes.LANVAVIOPhoneInterfaceRefund
            InterfaceTran.DBNew(Nothing)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            EventLogEntry(GetType(ICMVPhoneTime), "Refund of phone time failed for: " & Resident.DisplayNameID & " because: " & ex.Message, EventLogType.Error)
            Return False
        End Try
        Return True
    End Function
End Class
