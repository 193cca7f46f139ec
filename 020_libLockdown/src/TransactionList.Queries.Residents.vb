Imports clDatabase.SearchParameter

Partial Public Class TransactionList
    Inherits TableCollectionBase(Of Transaction)

    ''' <summary>
    ''' Further searches of DBFindV2 (after DBFindSingle). Returns False for a type it does not know.
    ''' The searches of a resident's release, holds and income, the settlements, worker pay, auto
    ''' transactions, the resident balance reports, pre-bookings and fund tagging. Value1 is the ID
    ''' the name gives (an ID list is a comma-separated list, with or without its parentheses);
    ''' searches over a period take the dates the longer DBFind overloads stage.
    ''' </summary>
    Private Function DBFindResidents(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal Value4 As Object, ByVal Adapter As IDbDataAdapter) As Boolean
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim IDList As String = ""
        If TypeOf Value1 Is String Then
            IDList = CStr(Value1).Trim
            If Not IDList.StartsWith("(") Then IDList = "(" & IDList & ")"
        End If
        Select Case Type
            Case DBFindEnum.DepositTransactionsByParentEntityToBeRanned
                ' The resident's live bonds not yet run through a sweep (no disbursing check in
                ' their detail); release checks the paid ones for missing payments.
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bond)
                db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter("TransactionDetails.DisburseTransactionID", 0)

            Case DBFindEnum.ActiveAddsByEntity
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Add)
                db.AddSelectParameter("IsVoided", 0)
            Case DBFindEnum.AllACHDepositsByEntity
                ' Every ACH deposit of the entity but the voided ones, which its income leaves out.
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.ACHDeposit)
                db.AddSelectParameter("IsVoided", 0)
            Case DBFindEnum.ActiveBillsByPayToEntity
                ' Live bills payable to the entity (it is their secondary entity).
                db.AddSelectParameter("SecEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("IsVoided", 0)
            Case DBFindEnum.eLoadCollectingTransactionsForEntity
                ' The unpaid debts the fund still collects.
                db.AddSelectParameter("SecEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)
            Case DBFindEnum.UnclearedTaggedBillsByEntityID
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("Tag", 0, ParamTestEnum.GreaterThan)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)
            Case DBFindEnum.HoldForAddTransaction
                ' The live hold an add made (posted under it).
                db.AddSelectParameter("ParentTransactionID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.HeldFundsXFER)
                db.AddSelectParameter("IsVoided", 0)
            Case DBFindEnum.HoldReleasesForEntity
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.HeldFundsRelease)
                db.AddSelectParameter("IsVoided", 0)
            Case DBFindEnum.OpenLatestEntityByID
                ' The entity's latest live opening.
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.OpenEntity)
                db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, Adapter, 1, False)
                Return True
            Case DBFindEnum.TransactionIDInListNoVoids
                db.AddSelectParameter("TransactionID", IDList, ParamTestEnum.InList)
                db.AddSelectParameter("IsVoided", 0)
            Case DBFindEnum.TransactionByParentTransactionID
                db.AddSelectParameter("ParentTransactionID", Value1, ParamTestEnum.Equal, OrderCriteriaEnum.Ascending)
            Case DBFindEnum.TransactionsByOrigTransactionIDList
                db.AddSelectParameter("OrigTransactionID", IDList, ParamTestEnum.InList)

            Case DBFindEnum.FindBySettlementID
                ' The settlement (whose check is printed), then its entries.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("TransactionID", Value1, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("ParentTransactionID", Value1, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionID", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
            Case DBFindEnum.SettlementCheckBySettlement
                ' A check settlement carries its check number itself.
                db.AddSelectParameter("TransactionID", Value1)
                db.AddSelectParameter("CheckNumber", 0, ParamTestEnum.GreaterThan)
            Case DBFindEnum.ByCashDrawerID
                ' The settlements (the history's list) made at the drawer Value1, 0 for every drawer.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Settlement)
                If CLng(Value1) <> 0 Then db.AddSelectParameter("CashDrawerID", Value1)
            Case DBFindEnum.ByPaymentType
                ' The settlement receipts taken in as the payment type Value1 (SettlementTypeEnum in AddType).
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.SettlementReceipt)
                db.AddSelectParameter("AddType", Value1)
            Case DBFindEnum.dbfCashDrawerSettlementReceipt
                ' The live settlements sent from the cash drawer's (Value1) or the savings drawer's
                ' (Value2) bank account that no live receipt has taken in yet.
                db.AddSelectParameter("BankAccountID", "(" & CLng(Value1) & "," & CLng(Value2) & ")", ParamTestEnum.InList)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Settlement)
                db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter(" TransactionID NOT IN (SELECT ParentTransactionID FROM Transactions Receipts WHERE Receipts.TransactionType = " & CInt(Transaction.TransactionType.SettlementReceipt) & " AND Receipts.IsVoided = 0)", 0, ParamTestEnum.Passthrough)
            Case DBFindEnum.PettyCashCounts
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.PettyCashCount)
                If CLng(Value1) <> 0 Then db.AddSelectParameter("CashDrawerID", Value1)

            Case DBFindEnum.PayrollsNoVoidsByJobAssignmentList
                ' The live payroll bills of the assignments.
                db.AddSelectParameter("JobAssignmentID", IDList, ParamTestEnum.InList)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("IsVoided", 0)
            Case DBFindEnum.FindAgainstCombo, DBFindEnum.FindBySourceBatchingNumber, DBFindEnum.DBFind_BulkReceiptPrint_Detail
                ' A payroll's receipts: the live bills it paid the residents (the payroll's ID is
                ' its batch number).
                db.AddSelectParameter("ParentTransactionID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("IsVoided", 0)
            Case DBFindEnum.FindWorkReleasePaymentDeductions, DBFindEnum.FindWorkReleasePaymentDeductionVoids
                ' The fee bills (or their voids) made under the work release payments of the list.
                db.AddSelectParameter("ParentTransactionID", IDList, ParamTestEnum.InList)
                db.AddSelectParameter("TransactionType", If(Type = DBFindEnum.FindWorkReleasePaymentDeductions, Transaction.TransactionType.Bill, Transaction.TransactionType.BillVoid))

            Case DBFindEnum.dbTransactionID
                ' The entity's transactions that auto transactions made.
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("AutoTransactionID", 0, ParamTestEnum.GreaterThan)
            Case DBFindEnum.BillsByAutoTransactionID
                db.AddSelectParameter("AutoTransactionID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
            Case DBFindEnum.BillsByAutoTransactionIDList
                db.AddSelectParameter("AutoTransactionID", IDList, ParamTestEnum.InList)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
            Case DBFindEnum.ActiveWaiversByAutoTransId, DBFindEnum.UnclearedWaiversByAutoTransID
                ' Waivers still waiting to be processed (processing clears them).
                db.AddSelectParameter("AutoTransactionID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.AutoTransactionWaiver)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)

            Case DBFindEnum.ATMAddsSinceDate
                ' Money receipts posted since the date that carry an ATM banking fee.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Add)
                db.AddSelectParameter("DatePosted", Value1, ParamTestEnum.GreaterThanOrEqual)
                db.AddSelectParameter(" TransactionID IN (SELECT ParentTransactionID FROM Transactions Fees WHERE Fees.TransactionType = " & CInt(Transaction.TransactionType.Bill) & " AND Fees.AddType = " & CInt(Transaction.BillTypeEnum.ATMBankingFee) & " AND Fees.IsVoided = 0)", 0, ParamTestEnum.Passthrough)
            Case DBFindEnum.ResBalanceTransactionsInvolvingEntitiesInList
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("PrimaryEntityID", IDList, ParamTestEnum.InList, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("SecEntityID", IDList, ParamTestEnum.InList, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
            Case DBFindEnum.ActiveBillPaymentsByEntityIDList
                db.AddSelectParameter("PrimaryEntityID", IDList, ParamTestEnum.InList)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.BillPayment)
                db.AddSelectParameter("IsVoided", 0)

            Case DBFindEnum.ReceiptsByPreBookingID, DBFindEnum.DisbursementsByPreBookingID
                ' The transactions linked to the pre-booking: its money receipts, or the rest.
                db.AddJoinParameter("Transactions.TransactionID", "PreBookingDetails.TransactionID")
                db.AddSelectParameter("PreBookingDetails.PreBookingID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Add, If(Type = DBFindEnum.ReceiptsByPreBookingID, ParamTestEnum.Equal, ParamTestEnum.NotEqual))

            Case DBFindEnum.dbfDepositsInPeriod
                ' The money received into the fund.
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Add)
            Case DBFindEnum.GetAllFromAccountsPayableTransfers
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.AccountsPayableTransfer)
                db.AddSelectParameter("IsVoided", 0)
            Case DBFindEnum.GetAllCreditsByReceiptFundID
                ' The fund's credits: live bills it wrote to others.
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("IsVoided", 0)
            Case DBFindEnum.GetByEntityGridQuery
                ' The fund's unremitted tagged payments cleared from Value2 to Value3.
                DBFindV2(ClearRecords, DBFindEnum.UnRemittedPreQuery, Value1, Value2, Value3)
                Return True

            Case Else
                Return False
        End Select
        db.DBSelectQuery(ClearRecords, _ds, Adapter)
        Return True
    End Function

End Class
