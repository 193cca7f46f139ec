Imports libLockdown.Globals

''' <summary>
''' Infinity debit phone time through IInfinityPhoneService (ServiceWrappers.GetInfinityDebitService,
''' endpoint InfinityDebitTimeEndpoint), signed in with InfinityDebitTimeUserName and
''' InfinityDebitTimePassword. Amounts are cents.
''' </summary>
Public Class InfinityDebit
    Public Event BalanceReceived(ByVal ResidentID As String, ByVal Balance As Integer)
    Public Property GetBalanceResidentID As String

    ''' <summary>
    ''' Outcome of a purchase or refund.
    ''' </summary>
    Public Class ResponseObject
        Public Success As Boolean
        Public DuplicateTrans As Boolean
        Public ErrorMsg As String
        Public Amount As Integer
    End Class

    Friend Shared Function Auth() As InfinityDebitTime.Authentication
        Dim a As New InfinityDebitTime.Authentication
        a.Username = GlobalSettings.UserOptions.InfinityDebitTimeUserName("")
        a.Password = GlobalSettings.UserOptions.InfinityDebitTimePassword("")
        Return a
    End Function

    Friend Shared Function Info(ByVal Resident As FinancialEntity) As InfinityDebitTime.ResidentInfo
        Dim i As New InfinityDebitTime.ResidentInfo
        i.ResidentId = Resident.PhoneInterfaceResidentID
        Return i
    End Function

    Private Shared Function ToResponse(ByVal Account As InfinityDebitTime.DebitAccount, ByVal Amount As Integer) As ResponseObject
        Dim r As New ResponseObject
        r.Amount = Amount
        If Account Is Nothing Then
            r.ErrorMsg = "No response from Infinity"
        ElseIf String.IsNullOrEmpty(Account.ErrorMessage) Then
            r.Success = True
        Else
            r.ErrorMsg = Account.ErrorMessage
            r.DuplicateTrans = Account.ErrorMessage.ToLower.Contains("duplicate")
        End If
        Return r
    End Function

    Public Shared Function PostBalance(ByVal Resident As FinancialEntity, ByVal AmountInCents As Integer, ByVal TransactionID As Long) As ResponseObject
        Return ToResponse(ServiceWrappers.GetInfinityDebitService.PurchaseDebitTime(Auth, Info(Resident), AmountInCents, CInt(TransactionID)), AmountInCents)
    End Function

    ''' <summary>
    ''' Returns the balance in cents, or -1 when the account cannot be read, and raises BalanceReceived.
    ''' </summary>
    Public Function DebitInquiry(ByVal Resident As FinancialEntity) As Integer
        Dim a As InfinityDebitTime.DebitAccount = ServiceWrappers.GetInfinityDebitService.GetAccount(Auth, Info(Resident))
        Dim Balance As Integer = If(a IsNot Nothing AndAlso String.IsNullOrEmpty(a.ErrorMessage), a.CurrentBalanceInCents, -1)
        RaiseEvent BalanceReceived(Resident.ResidentIDString, Balance)
        Return Balance
    End Function

    ''' <summary>
    ''' Refunds the whole Infinity balance: it is taken off at the vendor, billed from the phone card
    ''' fund to the resident and an InfinityDebitTimeRefund record is queued. True when nothing was
    ''' owed or the refund posted.
    ''' </summary>
    Public Shared Function GetRefund(ByVal Resident As FinancialEntity) As Boolean
        Dim Balance As Integer = (New InfinityDebit).DebitInquiry(Resident)
        If Balance < 0 Then Return False
        If Balance = 0 Then Return True
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim PhoneFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund)
            Dim TransactionID As Long = PhoneFund.BillInternal(Nothing, Resident, Balance, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            Dim r As ResponseObject = ToResponse(ServiceWrappers.GetInfinityDebitService.RefundDebitTime(Auth, Info(Resident), Balance, CInt(TransactionID)), Balance)
            If Not r.Success Then Throw New Exception(r.ErrorMsg)
            Dim InterfaceTran As New FinancialInterface
            InterfaceTran.TransactionID = TransactionID
            InterfaceTran.Type = FinancialInterface.FinancialInterfaceTypes.InfinityDebitTimeRefund
            InterfaceTran.DBNew(Nothing)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            EventLogEntry(GetType(InfinityDebit), "Refund of phone time failed for: " & Resident.DisplayNameID & " because: " & ex.Message, EventLogType.Error)
            Return False
        End Try
        Return True
    End Function
End Class
