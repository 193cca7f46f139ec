Imports libLockdown.Globals

''' <summary>
''' Connects resident accounts to the ComApp phone-time service through IComAppDebitService
''' (ServiceWrappers.GetComAppDebitService). Callers set ComAppServiceEndpoint and ExportSiteCode
''' before any call; the outcome of a purchase or refund is left in the shared ComAppResponse fields.
''' </summary>
Public Class ComAppWebInterface
    Public ComAppServiceEndpoint As String = ""
    Public ExportSiteCode As String = ""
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

    Private Shared Function ProxySecurityToken() As String
        Return GlobalSettings.UserOptions.LockdownTransferAccessToken("")
    End Function

    Private Shared Function MakeEntityObject(ByVal Entity As FinancialEntity) As ComAppDebitTimeProxy.EntityObject
        Dim EntityObject As New ComAppDebitTimeProxy.EntityObject
        EntityObject.ResidentID = Entity.PhoneInterfaceResidentID
        EntityObject.FirstName = Entity.FirstName
        EntityObject.MiddleName = Entity.MiddleName
        EntityObject.LastName = Entity.LastName
        EntityObject.Location1 = Entity.Location1
        EntityObject.Location2 = Entity.Location2
        EntityObject.Location3 = Entity.Location3
        EntityObject.Location4 = Entity.Location4
        EntityObject.PhonePIN = Entity.PhonePassword
        EntityObject.PhonePINSpecified = True
        EntityObject.IsActive = Entity.IsActive
        Return EntityObject
    End Function

    ''' <summary>
    ''' Amount is in cents. TransactionRef identifies the purchase to the vendor.
    ''' </summary>
    Public Function PurchaseDebitTime(ByVal Entity As FinancialEntity, ByVal Amount As Integer, ByVal TransactionRef As String) As ComAppResponse
        ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Failure
        ComAppResponse.ErrorMessage = Nothing
        Dim Service As IComAppDebitService = ServiceWrappers.GetComAppDebitService
        Dim Response As ComAppDebitTimeProxy.ResponseObject = Service.DebitPurchase(ProxySecurityToken, ComAppServiceEndpoint, ExportSiteCode, Entity.PhoneInterfaceResidentID, Amount, TransactionRef)
        If Response.Success Then
            ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Success
        ElseIf Response.IsDuplicateTransaction Then
            ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Duplicate
            ComAppResponse.ErrorMessage = Response.ErrorMessage
        Else
            ComAppResponse.ErrorMessage = Response.ErrorMessage
        End If
        Return New ComAppResponse
    End Function

    ''' <summary>
    ''' Refunds the resident's whole phone balance into the phone card fund's bill. TransactionID
    ''' receives the new bill's ID, or 0 when nothing was posted.
    ''' </summary>
    Public Function RefundDebitTime(ByVal Entity As FinancialEntity, ByVal TransactionRef As String, ByRef TransactionID As Integer) As ComAppResponse
        ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Failure
        ComAppResponse.ErrorMessage = Nothing
        TransactionID = 0
        Dim CashAccount As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund(""))
        If CashAccount Is Nothing Then
            ComAppResponse.ErrorMessage = "ComApp Debit Refund Error: Phone Card Fund not set."
            EventLogEntry(Me.GetType, ComAppResponse.ErrorMessage, EventLogType.Error)
            Return New ComAppResponse
        End If
        Dim Service As IComAppDebitService = ServiceWrappers.GetComAppDebitService
        Dim Response As ComAppDebitTimeProxy.ResponseObject = Nothing
        Try
            GlobalSettings.Database.JoinTransaction()
            Response = Service.DebitRefund(ProxySecurityToken, ComAppServiceEndpoint, ExportSiteCode, Entity.PhoneInterfaceResidentID, TransactionRef)
            If Response.Success AndAlso Response.RefundAmount > 0 Then
                TransactionID = CInt(CashAccount.BillInternal(Nothing, Entity, CLng(Response.RefundAmount), "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0L, DateNow(), DateNow(), "", 0L, 0L, 0L, True, 0L, True, True, Nothing, 0))
                If TransactionID > 0 Then ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Success
            ElseIf Response.Success Then
                ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Success
                ComAppResponse.ErrorMessage = "Interface completed because refund amount was $0."
            ElseIf Response.IsDuplicateTransaction Then
                ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Duplicate
                ComAppResponse.ErrorMessage = Response.ErrorMessage
            Else
                ComAppResponse.ErrorMessage = Response.ErrorMessage
            End If
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            ComAppResponse.CustomerResponse = ComAppResponse.CustomerUpdateResponses.Failure
            ComAppResponse.ErrorMessage = ex.Message
            TransactionID = 0
            EventLogEntry(Me.GetType, "ComApp Debit Refund Error: " & ex.Message, EventLogType.Error)
        End Try
        Return New ComAppResponse
    End Function

    ''' <summary>
    ''' Returns the resident's phone balance in cents, or -1 when the inquiry fails.
    ''' </summary>
    Public Function DebitInquiry(ByVal ResidentID As String) As Integer
        Dim Service As IComAppDebitService = ServiceWrappers.GetComAppDebitService
        Dim Response As ComAppDebitTimeProxy.ResponseObject = Service.DebitInquiry(ProxySecurityToken, ComAppServiceEndpoint, ExportSiteCode, ResidentID)
        If Response Is Nothing OrElse Not Response.Success Then Return -1
        Return Response.CurrentBalance
    End Function

    ''' <summary>
    ''' Thread-pool entry: reads the balance of GetBalanceResidentID and raises BalanceReceived.
    ''' </summary>
    Public Sub GetBalance(ByVal State As Object)
        Dim ResidentID As String = _GetBalanceResidentID
        Dim Balance As Integer = -1
        Try
            Balance = DebitInquiry(ResidentID)
        Catch ex As Exception
            EventLogEntry(Me.GetType, "ComApp balance inquiry failed: " & ex.Message, EventLogType.Error)
        End Try
        RaiseEvent BalanceReceived(ResidentID, Balance)
    End Sub

    ''' <summary>
    ''' Queues a ComAppDebitRefund interface record for a resident with a positive balance and
    ''' processes it at once. True when there was nothing to refund or the refund completed.
    ''' </summary>
    Public Function GetRefund(ByVal Resident As FinancialEntity) As Boolean
        Dim RefundAmount As Integer = DebitInquiry(Resident.PhoneInterfaceResidentID)
        If RefundAmount = 0 Then Return True
        If RefundAmount < 0 Then Return False
        Dim FinancialInt As New FinancialInterface
        Try
            GlobalSettings.Database.JoinTransaction()
            FinancialInt.DoImmediateTFUpload = False
            FinancialInt.Type = FinancialInterface.FinancialInterfaceTypes.ComAppDebitRefund
            FinancialInt.EntityID = CInt(Resident.EntityID)
            FinancialInt.DBNew(Nothing)
            FinancialInt.ProcessTransaction(True, True)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
        Return FinancialInt.IsComplete
    End Function

    ''' <summary>
    ''' Sends the resident's account to ComApp; throws when ComApp refuses.
    ''' </summary>
    Public Sub UpdateAccount(ByVal Entity As FinancialEntity)
        Dim Response As ComAppDebitTimeProxy.ResponseObject = ServiceWrappers.GetComAppDebitService.UpdateAccount(ProxySecurityToken, ComAppServiceEndpoint, ExportSiteCode, MakeEntityObject(Entity))
        If Response Is Nothing OrElse Not Response.Success Then Throw New Exception("ComApp account update failed for " & Entity.DisplayNameID & If(Response Is Nothing, "", ": " & Response.ErrorMessage))
    End Sub

    ''' <summary>
    ''' Sends every active resident to the vendor in one request. ErrorMessage receives the
    ''' newline-separated errors; it stays empty when all succeeded.
    ''' </summary>
    Public Sub SynchronizeAccounts(ByRef ErrorMessage As String)
        ErrorMessage = String.Empty
        Dim ResidentList As New FinancialEntityList
        ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Dim Accounts(ResidentList.Count - 1) As ComAppDebitTimeProxy.EntityObject
        Dim j As Integer = 0
        For Each Resident As FinancialEntity In ResidentList
            Accounts(j) = MakeEntityObject(Resident)
            j += 1
        Next
        Dim Service As IComAppDebitService = ServiceWrappers.GetComAppDebitService
        Dim Responses() As ComAppDebitTimeProxy.ResponseObject = Service.SynchronizeAccounts(ProxySecurityToken, ComAppServiceEndpoint, ExportSiteCode, Accounts)
        If Responses Is Nothing Then Exit Sub
        For Each Response As ComAppDebitTimeProxy.ResponseObject In Responses
            If Response IsNot Nothing AndAlso Not Response.Success AndAlso Not String.IsNullOrEmpty(Response.ErrorMessage) Then
                ErrorMessage &= Response.ErrorMessage & vbNewLine
            End If
        Next
    End Sub
End Class

''' <summary>
''' Outcome of the last ComApp purchase or refund. The fields are shared, as in HomeWAVResponse,
''' so each call overwrites the last.
''' </summary>
Public Class ComAppResponse
    Public Enum CustomerUpdateResponses
        Success
        Failure
        Duplicate
    End Enum
    Public Shared CustomerResponse As CustomerUpdateResponses
    Public Shared ErrorMessage As String
End Class
