Imports Newtonsoft.Json
Imports libLockdown.EdovoDebitTimeProxy

''' <summary>
''' The Edovo tablet debit interface seen from the site: the phone-time purchases and refunds made
''' for Edovo that have not yet been handed to it. A transaction is handed over once the phone
''' connector's Edovo confirmation has marked it with an EdovoDebitInterface interface detail.
''' </summary>
Public Class EdovoDebitInterface

    ''' <summary>
    ''' The unconfirmed Edovo transactions as a JSON array of EdovoResidentTransaction (TransID,
    ''' InmateID, FullName, Amount in dollars, negative for a refund, TransDate).
    ''' </summary>
    Public Function GetAllUnexportedTransactions() As String
        Dim Interfaces As New FinancialInterfaceList
        Interfaces.DBFind(True, FinancialInterfaceList.DBFindEnum.ByType, FinancialInterface.FinancialInterfaceTypes.EdovoDebitTimePurchase)
        Interfaces.DBFind(False, FinancialInterfaceList.DBFindEnum.ByType, FinancialInterface.FinancialInterfaceTypes.EdovoDebitTimeRefund)

        Dim Confirmed As New HashSet(Of Long)
        Dim Details As New InterfaceTransactionDetailList
        Details.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceCode, InterfaceTransactionDetail.InterfaceCodes.EdovoDebitInterface)
        For Each Detail As InterfaceTransactionDetail In Details
            Confirmed.Add(Detail.TransactionID)
        Next

        Dim Pending As New List(Of EdovoResidentTransaction)
        For Each Item As FinancialInterface In Interfaces
            If Item.TransactionID = 0 OrElse Confirmed.Contains(Item.TransactionID) Then Continue For
            Confirmed.Add(Item.TransactionID)
            Dim Transactions As New TransactionList
            Transactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Item.TransactionID)
            If Transactions.Count = 0 Then Continue For
            Dim Trans As Transaction = Transactions(0)
            Dim Residents As New FinancialEntityList
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Item.EntityID)
            If Residents.Count = 0 Then Continue For
            Dim Sign As Decimal = If(Item.Type = FinancialInterface.FinancialInterfaceTypes.EdovoDebitTimeRefund, -1D, 1D)
            Pending.Add(New EdovoResidentTransaction With {
                .TransID = CStr(Trans.TransactionID),
                .InmateID = Residents(0).PhoneInterfaceResidentID,
                .FullName = Residents(0).DisplayName,
                .Amount = Sign * Trans.WriteAmount / 100D,
                .TransDate = Trans.DateWritten})
        Next
        Return JsonConvert.SerializeObject(Pending)
    End Function

    ''' <summary>
    ''' Cashes out the resident's Edovo phone time on release: Edovo releases the balance through the
    ''' Edovo proxy, the released amount is paid from the phone card fund to the resident, and an
    ''' EdovoDebitTimeRefund interface record for that payment is processed at once. True when
    ''' nothing was left to refund or the refund completed.
    ''' </summary>
    Public Function RefundInmate(ByVal Resident As FinancialEntity) As Boolean
        Dim CashAccount As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.PhoneCardFund(""))
        If CashAccount Is Nothing Then
            EventLogEntry(Me.GetType, "Edovo Refund Error: Phone Card Fund not set.", EventLogType.Error)
            Return False
        End If

        Dim Response As EdovoRefundResidentResponse = ServiceWrappers.GetEdovoDebitTimeService.ResidentRelease(GlobalSettings.UserOptions.LockdownTransferAccessToken(""),
                        GlobalSettings.UserOptions.CysariaWSUserKey(""), Resident.PhoneInterfaceResidentID, GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint(""))
        If Response Is Nothing OrElse Response.ResponseCode <> EdovoRefundResidentResponse.ResponseCodeEnum.Success Then
            EventLogEntry(Me.GetType, "Edovo Refund Error: " & If(Response Is Nothing, "no response", Response.Message), EventLogType.Error)
            Return False
        End If

        ' Edovo answers in dollars.
        Dim Amount As Long = CLng(Response.ReleasedAmount * 100D)
        If Amount <= 0 Then Return True

        Dim FinancialInt As New FinancialInterface
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim TransactionID As Long = CashAccount.BillInternal(Nothing, Resident, Amount, "Phone Time Refund", Transaction.BillTypeEnum.PhoneTimeRefund, 0, 0L, DateNow(), DateNow(), "",
                                                                 0L, 0L, 0L, True, 0L, True, True, Nothing, 0)
            FinancialInt.DoImmediateTFUpload = False
            FinancialInt.Type = FinancialInterface.FinancialInterfaceTypes.EdovoDebitTimeRefund
            FinancialInt.EntityID = CInt(Resident.EntityID)
            FinancialInt.TransactionID = CInt(TransactionID)
            FinancialInt.DBNew(Nothing)
            FinancialInt.ProcessTransaction(True, True)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
        Return FinancialInt.IsComplete
    End Function
End Class
