' Runs a phone-time account service for residents through ServiceWrappers.GetQuaviLiaService,
' passing a proxy token, an endpoint and a sign-in that are read from the user options on every
' call. PurchaseDebitTime and RefundDebitTime first reset the shared TurnkeyResponse fields to
' Failure and Nothing and then write the outcome there, so a caller must read those fields before
' the next purchase or refund, on any thread, overwrites them. DebitInquiry returns a balance in
' cents or -1. GetBalance runs the same inquiry off the thread pool for the resident ID set on
' GetBalanceResidentID beforehand and reports the result through BalanceReceived. GetRefund chains
' an inquiry to a FinancialInterface refund record processed inside a database transaction.
Imports libLockdown.Globals

''' <summary>
''' QuaviLia (Turnkey) phone-time accounts through IQuaviLiaService (ServiceWrappers.GetQuaviLiaService,
''' proxy endpoint QuaviLiaWSProxyEndpoint, proxy token QuaviLiaWSProxySecurityToken). The vendor
''' endpoint is TurnkeyServiceEndpoint, PhoneInterfaceServiceEndpoint when left empty, and the vendor
''' sign-in the phone web service user ID and key. The outcome of a purchase or refund is left in the
''' shared TurnkeyResponse fields.
''' </summary>
Public Class TurnkeyInterface
    Public TurnkeyServiceEndpoint As String = ""
    ''' <summary>
    ''' Backing field for GetBalanceResidentID. GetBalance reads it once when it starts, so it must
    ''' be set before the work item is queued.
    ''' </summary>
    Private _GetBalanceResidentID As String

    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)

    Public Property GetBalanceResidentID As String
        Get
            Return _GetBalanceResidentID
        End Get
        Set(value As String)
            _GetBalanceResidentID = value
        End Set
    End Property

    Private Function Endpoint() As String
        ' An empty instance endpoint falls back to the phone interface endpoint option, so a new
        ' instance with no endpoint set still works.
        Return If(TurnkeyServiceEndpoint = "", GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint(""), TurnkeyServiceEndpoint)
    End Function

    Private Shared Function Token() As String
        Return GlobalSettings.UserOptions.QuaviLiaWSProxySecurityToken("")
    End Function

    ''' <summary>
    ''' The Auth object is built fresh on each call, so changed options take effect on the next
    ''' request.
    ''' </summary>
    Private Shared Function Auth() As QuaviLiaProxy.Auth
        Dim a As New QuaviLiaProxy.Auth
        a.Username = GlobalSettings.UserOptions.CysariaWSUserID("")
        a.Password = GlobalSettings.UserOptions.CysariaWSUserKey("")
        Return a
    End Function

    Private Shared Function MakeAccount(ByVal Entity As FinancialEntity) As QuaviLiaProxy.Account
        Dim a As New QuaviLiaProxy.Account
        a.ResidentID = Entity.PhoneInterfaceResidentID
        a.FirstName = Entity.FirstName
        a.MiddleName = Entity.MiddleName
        a.LastName = Entity.LastName
        a.Location1 = Entity.Location1
        a.Location2 = Entity.Location2
        a.Location3 = Entity.Location3
        a.Location4 = Entity.Location4
        a.PhonePIN = Entity.PhonePassword
        a.IsActive = Entity.IsActive
        Return a
    End Function

    ''' <summary>
    ''' Amount is in cents.
    ''' </summary>
    Public Function PurchaseDebitTime(ByVal Entity As FinancialEntity, ByVal Amount As Integer, ByVal TransID As Long) As TurnkeyResponse
        TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Failure
        TurnkeyResponse.ErrorMessage = Nothing
        ' CInt throws OverflowException for a TransID outside the Integer range, and it does so
        ' before the service is called.
        Dim Response As QuaviLiaProxy.AccountResponse = ServiceWrappers.GetQuaviLiaService.DebitPurchase(Token, Endpoint, Auth, Entity.PhoneInterfaceResidentID, Amount, CInt(TransID))
        If Response.Success Then
            TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Success
        Else
            ' On failure, a duplicate transaction is reported as Duplicate instead of Failure, and
            ' the service's error text is kept either way.
            If Response.IsDuplicateTransaction Then TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Duplicate
            TurnkeyResponse.ErrorMessage = Response.ErrorMessage
        End If
        ' The returned instance carries no outcome of its own, so callers read the shared
        ' TurnkeyResponse fields instead.
        Return New TurnkeyResponse
    End Function

    ''' <summary>
    ''' Refunds the resident's whole balance under the interface entry's ID into a bill from the
    ''' phone card fund. TransactionID receives the bill's ID, or 0 when nothing was posted.
    ''' </summary>
    Public Function RefundDebitTime(ByVal Entity As FinancialEntity, ByVal InterfaceTransID As Long, ByRef TransactionID As Integer) As TurnkeyResponse
        TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Failure
        TurnkeyResponse.ErrorMessage = Nothing
        ' TransactionID is cleared first, so every early return or failure leaves it at 0.
        TransactionID = 0
        Dim CashAccount As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund(""))
        ' Without a phone card fund the method returns before any database transaction or service
        ' call.
        If CashAccount Is Nothing Then
            TurnkeyResponse.ErrorMessage = "QuaviLia Debit Refund Error: Phone Card Fund not set."
            EventLogEntry(Me.GetType, TurnkeyResponse.ErrorMessage, EventLogType.Error)
            Return New TurnkeyResponse
        End If
        Try
            ' Joining the transaction lets the rollback below undo a bill that was posted here if
            ' a later step throws.
            GlobalSettings.Database.JoinTransaction()
            Dim Response As QuaviLiaProxy.AccountResponse = ServiceWrappers.GetQuaviLiaService.RefundDebit(Token, Endpoint, Auth, Entity.PhoneInterfaceResidentID, CInt(InterfaceTransID))
            If Response.Success AndAlso Response.RefundAmount > 0 Then
                ' The refund amount becomes a bill from the fund to the resident. For example, a
                ' RefundAmount of 250 posts a bill of 250, and its ID becomes TransactionID.
                TransactionID = CInt(CashAccount.BillInternal(Nothing, Entity, CLng(Response.RefundAmount), "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0L, DateNow(), DateNow(), "", 0L, 0L, 0L, True, 0L, True, True, Nothing, 0))
                ' A bill ID of 0 leaves CustomerResponse at Failure even though the service
                ' reported success.
                If TransactionID > 0 Then TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Success
            ElseIf Response.Success Then
                ' A successful call with nothing to refund counts as Success with no bill posted,
                ' and TransactionID stays 0.
                TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Success
                TurnkeyResponse.ErrorMessage = "Interface completed because refund amount was $0."
            Else
                If Response.IsDuplicateTransaction Then TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Duplicate
                TurnkeyResponse.ErrorMessage = Response.ErrorMessage
            End If
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            ' Any exception, from the service or from posting, undoes the local work and reports
            ' Failure with the exception text.
            GlobalSettings.Database.RollbackTransaction()
            TurnkeyResponse.CustomerResponse = TurnkeyResponse.CustomerUpdateResponses.Failure
            TurnkeyResponse.ErrorMessage = ex.Message
            TransactionID = 0
            EventLogEntry(Me.GetType, "QuaviLia Debit Refund Error: " & ex.Message, EventLogType.Error)
        End Try
        Return New TurnkeyResponse
    End Function

    ''' <summary>
    ''' Returns the balance in cents, or -1 when the inquiry fails.
    ''' </summary>
    Public Function DebitInquiry(ByVal ResidentID As String) As Integer
        Dim Response As QuaviLiaProxy.AccountResponse = ServiceWrappers.GetQuaviLiaService.DebitInquiry(Token, Endpoint, Auth, ResidentID)
        ' A missing or failed response becomes -1, which callers such as GetRefund treat as
        ' failure.
        If Response Is Nothing OrElse Not Response.Success Then Return -1
        Return Response.CurrentBalance
    End Function

    ''' <summary>
    ''' Thread-pool entry: reads the balance of GetBalanceResidentID and raises BalanceReceived.
    ''' </summary>
    Public Sub GetBalance(ByVal State As Object)
        ' The ID is copied once, so the event reports the resident that was queried even if the
        ' property changes during the call.
        Dim ResidentID As String = _GetBalanceResidentID
        Dim Balance As Integer = -1
        ' Exceptions are logged and leave Balance at -1, so BalanceReceived is always raised.
        Try
            Balance = DebitInquiry(ResidentID)
        Catch ex As Exception
            EventLogEntry(Me.GetType, "QuaviLia balance inquiry failed: " & ex.Message, EventLogType.Error)
        End Try
        RaiseEvent BalanceReceived(ResidentID, Balance)
    End Sub

    Public Sub UpdateAccount(ByVal Entity As FinancialEntity)
        Dim Response As QuaviLiaProxy.AccountResponse = ServiceWrappers.GetQuaviLiaService.UpdateAccount(Token, Endpoint, Auth, MakeAccount(Entity))
        ' The message includes the service's error text only when a response came back.
        If Response Is Nothing OrElse Not Response.Success Then Throw New Exception("QuaviLia account update failed for " & Entity.DisplayNameID & If(Response Is Nothing, "", ": " & Response.ErrorMessage))
    End Sub

    ''' <summary>
    ''' Sends every active resident in one request. ErrorMessage receives the newline-separated
    ''' errors; it stays empty when all succeeded.
    ''' </summary>
    Public Sub SynchronizeAccounts(ByRef ErrorMessage As String)
        ErrorMessage = String.Empty
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        ' With zero residents the upper bound is -1, which makes an empty array, and an empty
        ' request is still sent.
        Dim Accounts(Residents.Count - 1) As QuaviLiaProxy.Account
        Dim j As Integer = 0
        For Each Resident As FinancialEntity In Residents
            Accounts(j) = MakeAccount(Resident)
            j += 1
        Next
        Dim Responses() As QuaviLiaProxy.AccountResponse = ServiceWrappers.GetQuaviLiaService.SynchronizeAccounts(Token, Endpoint, Auth, Accounts)
        ' When no response array comes back, ErrorMessage stays empty.
        If Responses Is Nothing Then Exit Sub
        For Each r As QuaviLiaProxy.AccountResponse In Responses
            ' Only failed responses that carry text are collected. For example, two failures, one
            ' of them without a message, add one line.
            If r IsNot Nothing AndAlso Not r.Success AndAlso Not String.IsNullOrEmpty(r.ErrorMessage) Then ErrorMessage &= r.ErrorMessage & vbNewLine
        Next
    End Sub

    ''' <summary>
    ''' Queues a QuaviLiaRefund interface record for a resident with a positive balance and
    ''' processes it at once. True when there was nothing to refund or the refund completed.
    ''' </summary>
    Public Shared Function GetRefund(ByVal Resident As FinancialEntity) As Boolean
        ' Exceptions from the inquiry are not caught here and reach the caller before any
        ' transaction is joined.
        Dim Balance As Integer = (New TurnkeyInterface).DebitInquiry(Resident.PhoneInterfaceResidentID)
        If Balance = 0 Then Return True
        ' -1 from a failed inquiry, or any other negative balance, returns False without creating
        ' a record.
        If Balance < 0 Then Return False
        Dim FinancialInt As New FinancialInterface
        Try
            GlobalSettings.Database.JoinTransaction()
            FinancialInt.DoImmediateTFUpload = False
            FinancialInt.Type = FinancialInterface.FinancialInterfaceTypes.QuaviLiaRefund
            FinancialInt.EntityID = CInt(Resident.EntityID)
            FinancialInt.DBNew(Nothing)
            FinancialInt.ProcessTransaction(True, True)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            ' The interface record and any work done by its processing are undone, and the
            ' exception is rethrown to the caller.
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
        ' The result reflects whether processing marked the record complete, not the balance.
        Return FinancialInt.IsComplete
    End Function
End Class
