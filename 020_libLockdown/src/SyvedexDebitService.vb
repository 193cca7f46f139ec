' Each call builds its request from the Creds values, the endpoint option and a new authentication
' model, and sends it through ServiceWrappers.GetSyvedexDebitService; apart from GetBalanceEntity,
' nothing is kept on the instance between calls. DebitInquiry records the resident and raises
' BalanceReceived with the balance or -1. GetRefund ties the pieces together. It asks for the
' balance on a fresh instance and, only for a positive balance, creates and processes a
' SyvedexDebitTimeRefund interface record inside a database transaction. DebitRefund calls the
' vendor first and then bills the returned amount from the phone card fund in its own transaction.
' UpdateAccount and SynchronizeAccounts send resident details and log unsuccessful responses
' instead of returning them.
Imports libLockdown.Globals

''' <summary>
''' Syvedex phone-time accounts through ISyvedexDebitTime (ServiceWrappers.GetSyvedexDebitService,
''' proxy endpoint SyvedexDebitWSProxyEndpoint). The vendor endpoint is
''' PhoneInterfaceServiceEndpoint and the vendor sign-in the phone web service user ID and key.
''' Amounts are cents.
''' </summary>
Public Class SyvedexDebitService
    Inherits WSTokenManager

    ''' <summary>
    ''' Holds the resident of the most recent DebitInquiry on this instance and is never cleared.
    ''' </summary>
    Public GetBalanceEntity As FinancialEntity
    ''' <summary>
    ''' Raised by every DebitInquiry that returns, with -1 when the inquiry failed; GetRefund uses a
    ''' fresh instance with no handlers, so there the event reaches no one.
    ''' </summary>
    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)

    Private Shared Function Endpoint() As String
        Return GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint("")
    End Function

    Private Shared Function Auth() As SyvedexDebitTimeProxy.LanlaLinAuthenticationModel
        Dim a As New SyvedexDebitTimeProxy.LanlaLinAuthenticationModel
        a.Username = GlobalSettings.UserOptions.CysariaWSUserID("")
        a.Password = GlobalSettings.UserOptions.CysariaWSUserKey("")
        Return a
    End Function

    ''' <summary>
    ''' ResidentID takes PhoneInterfaceResidentID, the same ID the other calls send, while
    ''' BalanceReceived reports ResidentIDString instead.
    ''' </summary>
    Private Shared Function MakeResident(ByVal Resident As FinancialEntity) As SyvedexDebitTimeProxy.LanlaLinResidentModel
        Dim r As New SyvedexDebitTimeProxy.LanlaLinResidentModel
        r.ResidentID = Resident.PhoneInterfaceResidentID
        r.FirstName = Resident.FirstName
        r.MiddleName = Resident.MiddleName
        r.LastName = Resident.LastName
        Return r
    End Function

    Public Function DebitPurchase(ByVal Resident As FinancialEntity, ByVal AmountInCents As Integer, ByVal TransactionID As Long) As SyvedexDebitTimeProxy.LanlaLinResponseModel
        ' CInt narrows the Long ID and throws OverflowException above Integer.MaxValue before any
        ' request is made; the response is returned unchecked and nothing is posted locally.
        Return ServiceWrappers.GetSyvedexDebitService.DebitPurchase(Creds.EncryptedAnswer, Creds.EmailCode, Endpoint, Auth, Resident.PhoneInterfaceResidentID, AmountInCents, CInt(TransactionID))
    End Function

    ''' <summary>
    ''' Refunds the resident's whole balance under the interface entry's ID and bills it from the
    ''' phone card fund. NewTransactionID receives the bill's ID, or 0 when nothing was posted.
    ''' </summary>
    Public Function DebitRefund(ByVal Resident As FinancialEntity, ByVal InterfaceID As Long, ByRef NewTransactionID As Integer) As SyvedexDebitTimeProxy.LanlaLinResponseModel
        ' Reset first so the caller sees 0 on every early exit and exception.
        NewTransactionID = 0
        ' The fund is checked before the vendor call, so a missing setting throws before anything
        ' is refunded.
        Dim PhoneFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
        If PhoneFund Is Nothing Then Throw New Exception("Syvedex Debit Refund Error: Phone Card Fund not set.")
        Dim res As SyvedexDebitTimeProxy.LanlaLinResponseModel = ServiceWrappers.GetSyvedexDebitService.DebitRefund(Creds.EncryptedAnswer, Creds.EmailCode, Endpoint, Auth, Resident.PhoneInterfaceResidentID, CInt(InterfaceID))
        ' A successful reply with RefundAmount 0 posts nothing; a RefundAmount of 1250 is billed
        ' as 1250 through CLng, unchanged.
        If res IsNot Nothing AndAlso res.Success AndAlso res.RefundAmount > 0 Then
            Try
                ' Only the local bill is inside this transaction; the vendor call above has
                ' already run by the time a rollback happens.
                GlobalSettings.Database.JoinTransaction()
                NewTransactionID = CInt(PhoneFund.BillInternal(Nothing, Resident, CLng(res.RefundAmount), "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0))
                GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                GlobalSettings.Database.RollbackTransaction()
                NewTransactionID = 0
                Throw
            End Try
        End If
        Return res
    End Function

    ''' <summary>
    ''' Returns the balance in cents, or -1 when the inquiry fails, and raises BalanceReceived.
    ''' </summary>
    Public Function DebitInquiry(ByVal Resident As FinancialEntity) As Integer
        ' Set before the call, so it names this resident even when the call throws, and in that
        ' case no event is raised.
        GetBalanceEntity = Resident
        Dim Balance As Integer = -1
        Dim res As SyvedexDebitTimeProxy.LanlaLinResponseModel = ServiceWrappers.GetSyvedexDebitService.DebitInquiry(Creds.EncryptedAnswer, Creds.EmailCode, Endpoint, Auth, Resident.PhoneInterfaceResidentID)
        If res IsNot Nothing AndAlso res.Success Then Balance = res.CurrentBalance
        RaiseEvent BalanceReceived(Resident.ResidentIDString, Balance)
        Return Balance
    End Function

    Public Sub UpdateAccount(ByVal Resident As FinancialEntity)
        Try
            Dim res As SyvedexDebitTimeProxy.LanlaLinResponseModel = ServiceWrappers.GetSyvedexDebitService.UpdateAccount(Creds.EncryptedAnswer, Creds.EmailCode, Endpoint, Auth, MakeResident(Resident))
            If res IsNot Nothing AndAlso Not res.Success Then EventLogEntry(Me.GetType, "Syvedex account update failed for " & Resident.DisplayNameID & ": " & res.ErrorMessage, EventLogType.Error)
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Syvedex account update failed for " & Resident.DisplayNameID & ": " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the active residents in batches of SyvedexResidentBatchQty; failures are logged.
    ''' </summary>
    Public Sub SynchronizeAccounts()
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        ' Val reads the leading number: "25" gives 25, while text or a blank gives 0, and 0 or any
        ' negative value falls back to 50.
        Dim BatchQty As Integer = CInt(Val(GlobalSettings.UserOptions.SyvedexResidentBatchQty("")))
        If BatchQty <= 0 Then BatchQty = 50
        Dim Batch As New SyvedexDebitTimeProxy.ArrayOfLanlaLinResidentModel
        For Each Resident As FinancialEntity In Residents
            Batch.Add(MakeResident(Resident))
            ' With 120 residents and 50 per batch, two full batches are sent here and the last 20
            ' after the loop.
            If Batch.Count >= BatchQty Then
                SendBatch(Batch)
                Batch = New SyvedexDebitTimeProxy.ArrayOfLanlaLinResidentModel
            End If
        Next
        ' Skipped when the list is empty or an exact multiple of the batch size, so no empty batch
        ' is ever sent.
        If Batch.Count > 0 Then SendBatch(Batch)
    End Sub

    Private Sub SendBatch(ByVal Batch As SyvedexDebitTimeProxy.ArrayOfLanlaLinResidentModel)
        ' Exceptions are not caught here or in SynchronizeAccounts, so a failing batch stops the
        ' rest while earlier batches stay sent.
        Dim Responses As SyvedexDebitTimeProxy.ArrayOfLanlaLinResponseModel = ServiceWrappers.GetSyvedexDebitService.SynchronizeAccounts(Creds.EncryptedAnswer, Creds.EmailCode, Endpoint, Auth, Batch)
        If Responses Is Nothing Then Exit Sub
        For Each r As SyvedexDebitTimeProxy.LanlaLinResponseModel In Responses
            If r IsNot Nothing AndAlso Not r.Success Then EventLogEntry(Me.GetType, "Syvedex account sync error: " & r.ErrorMessage, EventLogType.Error)
        Next
    End Sub

    ''' <summary>
    ''' Queues a SyvedexDebitTimeRefund interface record for a resident with a positive balance and
    ''' processes it at once. True when there was nothing to refund or the refund completed.
    ''' </summary>
    Public Shared Function GetRefund(ByVal Resident As FinancialEntity) As Boolean
        Dim Balance As Integer = (New SyvedexDebitService).DebitInquiry(Resident)
        ' Zero needs no refund. A -1 from a failed inquiry, or any other negative balance, returns
        ' False without creating a record.
        If Balance = 0 Then Return True
        If Balance < 0 Then Return False
        Dim FinancialInt As New FinancialInterface
        Try
            GlobalSettings.Database.JoinTransaction()
            FinancialInt.DoImmediateTFUpload = False
            FinancialInt.Type = FinancialInterface.FinancialInterfaceTypes.SyvedexDebitTimeRefund
            FinancialInt.EntityID = CInt(Resident.EntityID)
            ' The record is saved before it is processed, and both happen in one database
            ' transaction that a failure rolls back before rethrowing.
            FinancialInt.DBNew(Nothing)
            FinancialInt.ProcessTransaction(True, True)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
        ' Reports the record's IsComplete state as read after the commit.
        Return FinancialInt.IsComplete
    End Function
End Class
