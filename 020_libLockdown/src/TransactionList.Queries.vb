Imports clDatabase.SearchParameter

Partial Public Class TransactionList
    Inherits TableCollectionBase(Of Transaction)

    ''' <summary>
    ''' The one-value searches the posting, void and bill code of Transaction run (by ID, by
    ''' parent, by original, the bills, payments, credits, holds and inventory items hanging off a
    ''' transaction), and the one-value searches of the screens, reports and services (by entity,
    ''' by ID list, open items, positive-pay checks; searches over a period get their dates staged
    ''' by the longer DBFind overloads). DBFindV2 hands every type it has no branch for to this function; it returns
    ''' False for a type it does not know either. Value is the ID named by the type (for
    ''' ReissuesForTransaction, the transaction itself; for BackOrdersActiveBeforeDateAsc, a date).
    ''' </summary>
    Private Function DBFindSingle(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Adapter As IDbDataAdapter) As Boolean
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim ItemType As Transaction.TransactionType = Transaction.TransactionType.None
        Dim ByField As String = "OrigTransactionID"
        Dim BillType As Integer = -1
        Dim LiveOnly As Boolean = False

        Select Case Type
            Case DBFindEnum.TransactionByID : ByField = "TransactionID"
            Case DBFindEnum.ChildTransactions : ByField = "ParentTransactionID"
            Case DBFindEnum.TransactionsByOrigTransactionID
            Case DBFindEnum.ByMoneyCountID : ByField = "MoneyCountID"
            Case DBFindEnum.ChildBills : ByField = "ParentTransactionID" : ItemType = Transaction.TransactionType.Bill
            Case DBFindEnum.ChildLoanBills : ByField = "ParentTransactionID" : ItemType = Transaction.TransactionType.Bill : BillType = Transaction.BillTypeEnum.Loan
            Case DBFindEnum.CreditsForWaiver : ByField = "ParentTransactionID" : ItemType = Transaction.TransactionType.Bill : LiveOnly = True
            Case DBFindEnum.POItemsForPOID : ByField = "ParentTransactionID" : ItemType = Transaction.TransactionType.PurchaseOrderItem
            Case DBFindEnum.BillPaymentsForBillID : ItemType = Transaction.TransactionType.BillPayment
            Case DBFindEnum.BillCreditsForBillID : ByField = "CreditOrigTransID" : ItemType = Transaction.TransactionType.Bill : LiveOnly = True
            Case DBFindEnum.BillsForBondID : ItemType = Transaction.TransactionType.Bill : BillType = Transaction.BillTypeEnum.Bond
            Case DBFindEnum.BondPaymentsForBondIDNoVoids : ItemType = Transaction.TransactionType.Bill : BillType = Transaction.BillTypeEnum.Bond : LiveOnly = True
            Case DBFindEnum.BondFeesForBondID : ItemType = Transaction.TransactionType.Bill : BillType = Transaction.BillTypeEnum.BondFee
            Case DBFindEnum.SecondBondFeesForBondID : ItemType = Transaction.TransactionType.Bill : BillType = Transaction.BillTypeEnum.SecondBondFee
            Case DBFindEnum.BondsmanPaysForBondID, DBFindEnum.bycTransID : ItemType = Transaction.TransactionType.BondsmanBondPay
            Case DBFindEnum.BondCancelForBondID : ItemType = Transaction.TransactionType.BondCancel
            Case DBFindEnum.POReceiptsForPOID : ItemType = Transaction.TransactionType.POReceipt
            Case DBFindEnum.POCancelsForPOID : ItemType = Transaction.TransactionType.PurchaseOrderCancel
            Case DBFindEnum.DebtTransfersForBillID : ItemType = Transaction.TransactionType.ResidentDebtTransfer
            Case DBFindEnum.BillWriteOffsForBillID : ItemType = Transaction.TransactionType.ResidentDebtWriteoff
            Case DBFindEnum.BackOrderFillsForBackorderID : ItemType = Transaction.TransactionType.InventoryBackorderFillItem
            Case DBFindEnum.BackorderFillKitBuildsForBackorderID : ItemType = Transaction.TransactionType.InventoryBackorderFillBuildKitItem
            Case DBFindEnum.HoldReleaseForHoldTransaction : ItemType = Transaction.TransactionType.HeldFundsRelease
            Case DBFindEnum.MoneyCountsForDepositID : ByField = "DepositID" : ItemType = Transaction.TransactionType.MoneyCount
            Case DBFindEnum.CheckByNumber : ByField = "CheckNumber" : ItemType = Transaction.TransactionType.Check

            Case DBFindEnum.UnreleasedHolds
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.HeldFundsXFER)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.UnreleasedHoldsByParentTransactionID
                db.AddSelectParameter("ParentTransactionID", Value)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.HeldFundsXFER)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.ActiveBillsByAutoTransactionID
                db.AddSelectParameter("AutoTransactionID", Value)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.VoidsForTransaction, DBFindEnum.ReissuesForTransaction
                ' Voids carry type codes ending in 1 and reissues codes ending in 2, each with the
                ' transaction they void or reissue as OrigTransactionID.
                Dim OrigID As Long
                If TypeOf Value Is Transaction Then OrigID = DirectCast(Value, Transaction).TransactionID Else OrigID = CLng(Value)
                db.AddSelectParameter("OrigTransactionID", OrigID)
                db.AddSelectParameter(If(Type = DBFindEnum.VoidsForTransaction, " (TransactionType % 10) = 1", " (TransactionType % 10) = 2"), "", ParamTestEnum.Passthrough)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.BackOrdersActiveBeforeDateAsc
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.InventoryBackorderItem)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter("DatePosted", Value, ParamTestEnum.LessThanOrEqual)
                db.AddSelectParameter("TransactionID", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.BondsSweptByCheckID, DBFindEnum.AccountForfeitureByCheckID, DBFindEnum.AllTransactionsByRemittedID, DBFindEnum.TransBankDisburseAll
                ' The check is linked from the details of what it paid out.
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                If Type = DBFindEnum.AllTransactionsByRemittedID Then
                    db.AddSelectParameter("TransactionDetails.RemittanceTransID", Value)
                Else
                    db.AddSelectParameter("TransactionDetails.DisburseTransactionID", Value)
                End If
                If Type = DBFindEnum.BondsSweptByCheckID Then db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bond)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.TransactionByGUIDReference : ByField = "GUIDReference"
            Case DBFindEnum.InvoiceTransByInvoiceID : ByField = "InvoiceID"
            Case DBFindEnum.CashDrawerTransactionsByDrawer, DBFindEnum.AllCashDrawerTransactions
                ' The drawer's cash not yet taken into a count (MoneyCountID 0), of the types a
                ' drawer count totals; for AllCashDrawerTransactions, those of every drawer over the
                ' period the longer overloads stage.
                db.AddSelectParameter("TransactionType", "(" & CInt(Transaction.TransactionType.Add) & "," & CInt(Transaction.TransactionType.AddReissue) & "," & CInt(Transaction.TransactionType.AddVoid) & "," & CInt(Transaction.TransactionType.CashDisbursement) & "," & CInt(Transaction.TransactionType.CashDisbursementReissue) & "," & CInt(Transaction.TransactionType.CashDisbursementVoid) & ")", ParamTestEnum.InList)
                If Type = DBFindEnum.AllCashDrawerTransactions Then
                    db.AddSelectParameter("CashDrawerID", 0, ParamTestEnum.GreaterThan)
                Else
                    db.AddSelectParameter("CashDrawerID", Value)
                    db.AddSelectParameter("MoneyCountID", 0)
                End If
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.TransactionsByJobAssignmentID : ByField = "JobAssignmentID"
            Case DBFindEnum.ByProductID_ALL : ByField = "ProductID"
            Case DBFindEnum.ByEntityID_Primary : ByField = "PrimaryEntityID"
            Case DBFindEnum.ByEntityID_Secondary : ByField = "SecEntityID"
            Case DBFindEnum.TransBankDeposit : ByField = "DepositID"
            Case DBFindEnum.BondsByEntityID : ByField = "PrimaryEntityID" : ItemType = Transaction.TransactionType.Bond
            Case DBFindEnum.AllChecksByBankAccountID : ByField = "BankAccountID" : ItemType = Transaction.TransactionType.Check
            Case DBFindEnum.MoneyCountsByBankAccountID : ByField = "BankAccountID" : ItemType = Transaction.TransactionType.MoneyCount
            Case DBFindEnum.ByBillTypeDate, DBFindEnum.BillsByBillType : ByField = "AddType" : ItemType = Transaction.TransactionType.Bill
            ' A fund's billing and collections: the fund is the secondary entity of the bills it is
            ' owed and of the payments made on them. The period, bank accounts and tag come from the
            ' longer DBFind overload.
            Case DBFindEnum.dbfBillingInPeriod : ByField = "SecEntityID" : ItemType = Transaction.TransactionType.Bill
            Case DBFindEnum.dbfCollectionsInPeriod : ByField = "SecEntityID" : ItemType = Transaction.TransactionType.BillPayment

            Case DBFindEnum.TransactionIDInList, DBFindEnum.TransactionsByParentTransactionIDList, DBFindEnum.InvoiceTransByInvoiceIDList
                ' Value is a comma-separated ID list, with or without its parentheses.
                Dim IDList As String = CStr(Value).Trim
                If Not IDList.StartsWith("(") Then IDList = "(" & IDList & ")"
                Select Case Type
                    Case DBFindEnum.TransactionIDInList : db.AddSelectParameter("TransactionID", IDList, ParamTestEnum.InList)
                    Case DBFindEnum.TransactionsByParentTransactionIDList : db.AddSelectParameter("ParentTransactionID", IDList, ParamTestEnum.InList)
                    Case DBFindEnum.InvoiceTransByInvoiceIDList : db.AddSelectParameter("InvoiceID", IDList, ParamTestEnum.InList)
                End Select
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.TransactionIDInListOrderBySecEntityLoc2Loc4
                ' The transactions of the ID list, in the order of their secondary account's
                ' housing (its Location2, then Location4), e.g. pay stubs by housing.
                Dim IDList As String = CStr(Value).Trim
                If Not IDList.StartsWith("(") Then IDList = "(" & IDList & ")"
                db.AddJoinParameter("Transactions.SecEntityID", "Entities.EntityID")
                db.AddSelectParameter("Transactions.TransactionID", IDList, ParamTestEnum.InList)
                db.AddSelectParameter("Entities.Location2", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("Entities.Location4", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.ByEntityID_ALL
                ' The entity may stand on either side of the transaction.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("PrimaryEntityID", Value, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("SecEntityID", Value, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.CurrentAndChildTransactions
                ' The transaction of the ID first (a receipt's or release's own), then those under it.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("TransactionID", Value, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("ParentTransactionID", Value, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionID", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.UncountedImportsByDrawer
                ' The balances a resident import put in the drawer (receipts of add type Import),
                ' not yet taken into a drawer count; the imports close the drawer with them.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Add)
                db.AddSelectParameter("AddType", Transaction.AddTypeEnum.Import)
                db.AddSelectParameter("CashDrawerID", Value)
                db.AddSelectParameter("MoneyCountID", 0)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.UnclearedChecksNoVoids, DBFindEnum.dbfUnclearedLongIDAndTransactionType, DBFindEnum.UnclearedBillsByEntityID, DBFindEnum.ActiveBillsByEntity, DBFindEnum.UnreleasedHoldsByEntityID, DBFindEnum.BondsActiveByEntityID
                ' Open items: neither cleared nor voided. The check searches take the dates the
                ' longer DBFind overloads stage; the others are one entity's open items.
                Select Case Type
                    Case DBFindEnum.UnclearedChecksNoVoids
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                    Case DBFindEnum.dbfUnclearedLongIDAndTransactionType
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                        db.AddSelectParameter("BankAccountID", Value)
                    Case DBFindEnum.UnreleasedHoldsByEntityID
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.HeldFundsXFER)
                        db.AddSelectParameter("PrimaryEntityID", Value)
                    Case DBFindEnum.BondsActiveByEntityID
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bond)
                        db.AddSelectParameter("PrimaryEntityID", Value)
                    Case Else
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                        db.AddSelectParameter("PrimaryEntityID", Value)
                End Select
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.RegisterChecks_RecUC
                ' The check register's outstanding checks (uncleared, unvoided), of the bank account
                ' Value when it is not 0, which its reconcile view lists.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)
                If CLng(Value) <> 0 Then db.AddSelectParameter("BankAccountID", Value)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.AllChecks, DBFindEnum.MoneyCounts, DBFindEnum.CustomerInvoicesAllPosted, DBFindEnum.AllTransactions, DBFindEnum.TransactionsByTypeEntityDate, DBFindEnum.ByBondPaymentDate, DBFindEnum.FindByBothDatesAndSecEntityID, DBFindEnum.InvoiceNumber_or_DateRange_or_MinAge,
                 DBFindEnum.AllCashDisbursements, DBFindEnum.AllDeposits, DBFindEnum.AllMoneyReceipts, DBFindEnum.BillPaymentsALL,
                 DBFindEnum.AddsAll, DBFindEnum.AllDepositsAndACHDeposits, DBFindEnum.AllChecksAndDeposits, DBFindEnum.AllACHs, DBFindEnum.VoidedChecks,
                 DBFindEnum.BillWriteOffsActive, DBFindEnum.BillWriteOffsActiveByFundID, DBFindEnum.InvoiceTransactionsAll, DBFindEnum.AllTransactionsNoSkippedIDs, DBFindEnum.FundChecks
                ' Searches over a period: the date bounds (and user, if any) are staged by the
                ' DBFind overload the caller used, and Value is 0 or a transaction type.
                ' (InvoiceNumber_or_DateRange_or_MinAge, as the general ledger passes it with 0: the
                ' period's transactions.)
                Select Case Type
                    Case DBFindEnum.AllChecks : db.AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                    Case DBFindEnum.AllCashDisbursements : db.AddSelectParameter("TransactionType", Transaction.TransactionType.CashDisbursement)
                    Case DBFindEnum.AllMoneyReceipts, DBFindEnum.AddsAll : db.AddSelectParameter("TransactionType", Transaction.TransactionType.Add)
                    Case DBFindEnum.AllACHs : db.AddSelectParameter("TransactionType", Transaction.TransactionType.ACH)
                    Case DBFindEnum.AllDepositsAndACHDeposits : db.AddSelectParameter("TransactionType", "(" & CInt(Transaction.TransactionType.Deposit) & "," & CInt(Transaction.TransactionType.ACHDeposit) & ")", ParamTestEnum.InList)
                    Case DBFindEnum.AllChecksAndDeposits : db.AddSelectParameter("TransactionType", "(" & CInt(Transaction.TransactionType.Check) & "," & CInt(Transaction.TransactionType.Deposit) & ")", ParamTestEnum.InList)
                    Case DBFindEnum.VoidedChecks
                        ' The checks voided (VoidedChecksByVoidDate stages their DateVoided bounds).
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                        db.AddSelectParameter("IsVoided", 1)
                    Case DBFindEnum.BillWriteOffsActive, DBFindEnum.BillWriteOffsActiveByFundID
                        ' The live debt write-offs, of every fund or of the fund Value.
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.ResidentDebtWriteoff)
                        db.AddSelectParameter("IsVoided", 0)
                        If Type = DBFindEnum.BillWriteOffsActiveByFundID Then db.AddSelectParameter("SecEntityID", Value)
                    Case DBFindEnum.InvoiceTransactionsAll : db.AddSelectParameter("InvoiceID", 0, ParamTestEnum.GreaterThan)
                    Case DBFindEnum.FundChecks
                        ' The checks written from a site fund (the fund is the check's primary entity).
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                        db.AddSelectParameter(" PrimaryEntityID IN (SELECT EntityID FROM Entities WHERE EntityGroup = " & CInt(FinancialEntity.EntityGroupEnum.SiteFund) & ")", 0, ParamTestEnum.Passthrough)
                    Case DBFindEnum.BillPaymentsALL : db.AddSelectParameter("TransactionType", Transaction.TransactionType.BillPayment)
                    Case DBFindEnum.AllDeposits : db.AddSelectParameter("TransactionType", Transaction.TransactionType.Deposit)
                    Case DBFindEnum.MoneyCounts : db.AddSelectParameter("TransactionType", Transaction.TransactionType.MoneyCount)
                    Case DBFindEnum.CustomerInvoicesAllPosted
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.CustomerInvoice)
                        db.AddSelectParameter("IsPosted", 1)
                    Case DBFindEnum.ByBondPaymentDate, DBFindEnum.FindByBothDatesAndSecEntityID
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                        db.AddSelectParameter("AddType", Transaction.BillTypeEnum.Bond)
                        db.AddSelectParameter("IsVoided", 0)
                        ' The bond payments made to the agency Value (0 for every agency).
                        If Type = DBFindEnum.FindByBothDatesAndSecEntityID AndAlso CLng(Value) <> 0 Then db.AddSelectParameter("SecEntityID", Value)
                    Case DBFindEnum.TransactionsByTypeEntityDate
                        ' A type of 0 selects every type.
                        If Value IsNot Nothing AndAlso CLng(Value) <> 0 Then db.AddSelectParameter("TransactionType", Value)
                End Select
                db.AddSelectParameter("TransactionID", 0, ParamTestEnum.GreaterThan)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.FundSweeps, DBFindEnum.AchDebitsAndDepositsByFundID, DBFindEnum.ActiveUnpaidBillsByPayToEntity, DBFindEnum.WithdrawlsToDrawer, DBFindEnum.TagRemittanceChecks
                ' A fund's (Value) transactions over the period the longer overloads stage: its sweeps
                ' and ACH debits and deposits (the fund on either side), the live unpaid bills it is
                ' owed, the cash paid out of it into a drawer and the checks written from it.
                Select Case Type
                    Case DBFindEnum.FundSweeps, DBFindEnum.AchDebitsAndDepositsByFundID
                        If Type = DBFindEnum.FundSweeps Then
                            db.AddSelectParameter("TransactionType", Transaction.TransactionType.FundSweep)
                        Else
                            db.AddSelectParameter("TransactionType", "(" & CInt(Transaction.TransactionType.ACH) & "," & CInt(Transaction.TransactionType.ACHDeposit) & ")", ParamTestEnum.InList)
                        End If
                        db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                        db.AddSelectParameter("PrimaryEntityID", Value, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                        db.AddSelectParameter("SecEntityID", Value, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                    Case DBFindEnum.ActiveUnpaidBillsByPayToEntity
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                        db.AddSelectParameter("SecEntityID", Value)
                        db.AddSelectParameter("IsCleared", 0)
                        db.AddSelectParameter("IsVoided", 0)
                    Case DBFindEnum.WithdrawlsToDrawer
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.CashDisbursement)
                        db.AddSelectParameter("PrimaryEntityID", Value)
                    Case DBFindEnum.TagRemittanceChecks
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                        db.AddSelectParameter("PrimaryEntityID", Value)
                End Select
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.AllTRIPDebtTransfers
                ' The resident debts transferred to TRIP (their details carry a debt number) over
                ' the period the longer overloads stage.
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.ResidentDebtTransfer)
                db.AddSelectParameter("TransactionDetails.DebtNumber", "", ParamTestEnum.NotEqual)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.AllTransactionsByUser, DBFindEnum.MoneyReceiptsByUser, DBFindEnum.ChecksVoidsByUser, DBFindEnum.CashDisbursementsByUser, DBFindEnum.ActiveBillsByUser
                ' The transactions of the staged period written by the user Value (0: any user, or
                ' the user the user reports stage; the Fix Mistakes list passes the user here):
                ' every one, or only the money receipts, checks and their voids, cash disbursements,
                ' or the bills still open.
                If Value IsNot Nothing AndAlso CLng(Value) > 0 Then db.AddSelectParameter("UserID", Value)
                Select Case Type
                    Case DBFindEnum.AllTransactionsByUser : db.AddSelectParameter("TransactionID", 0, ParamTestEnum.GreaterThan)
                    Case DBFindEnum.MoneyReceiptsByUser : db.AddSelectParameter("TransactionType", Transaction.TransactionType.Add)
                    Case DBFindEnum.ChecksVoidsByUser : db.AddSelectParameter("TransactionType", "(" & CInt(Transaction.TransactionType.Check) & "," & CInt(Transaction.TransactionType.CheckVoid) & ")", ParamTestEnum.InList)
                    Case DBFindEnum.CashDisbursementsByUser : db.AddSelectParameter("TransactionType", Transaction.TransactionType.CashDisbursement)
                    Case DBFindEnum.ActiveBillsByUser
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                        db.AddSelectParameter("IsCleared", 0)
                        db.AddSelectParameter("IsVoided", 0)
                End Select
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.PhoneTransactionList
                ' The transactions of the account Value on either side, but its opening, closing
                ' and release, newest first; DBFindTop runs the same search for a number of rows.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("PrimaryEntityID", Value, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("SecEntityID", Value, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", "(" & CInt(Transaction.TransactionType.OpenEntity) & "," & CInt(Transaction.TransactionType.OpenChildAccount) & "," & CInt(Transaction.TransactionType.CloseEntity) & "," & CInt(Transaction.TransactionType.ResidentRelease) & ")", ParamTestEnum.NotInList)
                db.AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.dbfResidentDebtBillingInPeriod
                ' The bills a resident's debt transfer made to the fund Value (each bill's parent is
                ' the ResidentDebtTransfer); the period and bank accounts come from the longer
                ' DBFind overload.
                db.AddSelectParameter("SecEntityID", Value)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter(" ParentTransactionID IN (SELECT Transfers.TransactionID FROM Transactions Transfers WHERE Transfers.TransactionType = " & CInt(Transaction.TransactionType.ResidentDebtTransfer) & ")", 0, ParamTestEnum.Passthrough)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.EntityInvoices
                ' The live invoices the account Value made (its sales).
                db.AddSelectParameter("PrimaryEntityID", Value)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Invoice)
                db.AddSelectParameter("IsVoided", 0)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            ' The live transfers (bill payments) made under the transaction Value, e.g. those of a
            ' credit bill.
            Case DBFindEnum.dbfFindTransfersBy : ByField = "ParentTransactionID" : ItemType = Transaction.TransactionType.BillPayment : LiveOnly = True

            Case DBFindEnum.CustomerInvoicesByEntityIDActivePosted
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.CustomerInvoice)
                db.AddSelectParameter("PrimaryEntityID", Value)
                db.AddSelectParameter("IsPosted", 1)
                db.AddSelectParameter("IsVoided", 0)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.PPLockdownCashDrawer, DBFindEnum.PPUnsent, DBFindEnum.PPNoNegative
                ' Checks, check voids and reissues that no positive-pay file has carried yet; each
                ' exporter sets TransactionDetails.IsExported as it writes a check. The cash drawer
                ' search takes the drawer's bank account; the others take the staged dates.
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                db.AddSelectParameter("TransactionType", "(" & CInt(Transaction.TransactionType.Check) & "," & CInt(Transaction.TransactionType.CheckVoid) & "," & CInt(Transaction.TransactionType.CheckReissue) & ")", ParamTestEnum.InList)
                db.AddSelectParameter("TransactionDetails.IsExported", 0)
                If Type = DBFindEnum.PPLockdownCashDrawer Then db.AddSelectParameter("BankAccountID", Value)
                If Type = DBFindEnum.PPNoNegative Then db.AddSelectParameter("WriteAmount", 0, ParamTestEnum.GreaterThanOrEqual)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.LinkedTransactionID, DBFindEnum.BillPaymentsByPaymentPlanID
                ' Found through their details: the refunds of a bond, the payments of a plan.
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                If Type = DBFindEnum.LinkedTransactionID Then
                    db.AddSelectParameter("TransactionDetails.RefundedBondID", Value)
                Else
                    db.AddSelectParameter("TransactionDetails.PaymentPlanID", Value)
                End If
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.TransactionIDPlus
                ' The first transaction after the given one.
                db.AddSelectParameter("TransactionID", Value, ParamTestEnum.GreaterThan, OrderCriteriaEnum.Ascending)
                db.DBSelectQuery(ClearRecords, _ds, Adapter, 1, False)
                Return True

            Case DBFindEnum.ByCreditOrigTransID : ByField = "CreditOrigTransID"
            Case DBFindEnum.ACHByBankAccountID : ByField = "BankAccountID" : ItemType = Transaction.TransactionType.ACH
            Case DBFindEnum.AllDepositsByBankAccountID : ByField = "BankAccountID" : ItemType = Transaction.TransactionType.Deposit
            Case DBFindEnum.ComboTransactionsByComboType : ByField = "AddType" : ItemType = Transaction.TransactionType.ComboTransaction
            Case DBFindEnum.BondsByGuid : ByField = "GUIDReference" : ItemType = Transaction.TransactionType.Bond
            Case DBFindEnum.BankInterestDistributionForBankAccountID : ByField = "BankAccountID" : ItemType = Transaction.TransactionType.BankInterest
            Case DBFindEnum.CustomerInvoicesPostedByEntityID
                db.AddSelectParameter("PrimaryEntityID", Value)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.CustomerInvoice)
                db.AddSelectParameter("IsPosted", 1)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.CustomerInvoicesPostedByEntityIDNoCollect, DBFindEnum.CustomerInvoicesPostedByEntityIDOnlyCollect
                ' The customer's posted invoices, without or only its collect orders (whose detail
                ' carries IsCollect), over the period the longer overloads stage.
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                db.AddSelectParameter("PrimaryEntityID", Value)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.CustomerInvoice)
                db.AddSelectParameter("IsPosted", 1)
                db.AddSelectParameter("TransactionDetails.IsCollect", If(Type = DBFindEnum.CustomerInvoicesPostedByEntityIDOnlyCollect, 1, 0))
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.PurchaseOrdersActive, DBFindEnum.InventoryAdjustmentsAll, DBFindEnum.Payrolls, DBFindEnum.CustInvoiceTransactionsActivePosted
                ' All items of one kind; Value is unused (callers pass 0), and dates come from the
                ' longer overloads when given.
                Select Case Type
                    Case DBFindEnum.PurchaseOrdersActive
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.PurchaseOrder)
                        db.AddSelectParameter("IsCleared", 0)
                        db.AddSelectParameter("IsVoided", 0)
                    Case DBFindEnum.InventoryAdjustmentsAll
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.InventoryAdjust)
                    Case DBFindEnum.Payrolls
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.Payroll)
                    Case DBFindEnum.CustInvoiceTransactionsActivePosted
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.CustomerInvoice)
                        db.AddSelectParameter("IsPosted", 1)
                        db.AddSelectParameter("IsVoided", 0)
                End Select
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.BondsRecentlyCancelledByEntityID
                ' The entity's live bond cancellations, newest first.
                db.AddSelectParameter("PrimaryEntityID", Value)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.BondCancel)
                db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.BondRefundChecksByBondEntityID
                ' Refund checks carry the refunded bond in their detail.
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                db.AddSelectParameter("PrimaryEntityID", Value)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                db.AddSelectParameter("TransactionDetails.RefundedBondID", 0, ParamTestEnum.GreaterThan)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.BondsPaidUnswept
                ' Paid (cleared) bonds whose detail names no disbursing check yet.
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bond)
                db.AddSelectParameter("IsCleared", 1)
                db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter("TransactionDetails.DisburseTransactionID", 0)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.BondsActiveAll, DBFindEnum.BondsPaidUnsweptByAgencyID
                ' Live bonds not yet swept (no disbursing check in their detail); the by-agency
                ' search takes only the paid (cleared) bonds of the agency Value.
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bond)
                db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter("TransactionDetails.DisburseTransactionID", 0)
                If Type = DBFindEnum.BondsPaidUnsweptByAgencyID Then
                    db.AddSelectParameter("IsCleared", 1)
                    db.AddSelectParameter("SecEntityID", Value)
                End If
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.BondsPaid, DBFindEnum.BondsUnpaid, DBFindEnum.AllBondsNoVoids, DBFindEnum.BondsPaidByAgencyID
                ' Live bonds over the period the longer overloads stage: paid (cleared), unpaid, all,
                ' or the paid bonds of the agency Value.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bond)
                db.AddSelectParameter("IsVoided", 0)
                If Type = DBFindEnum.BondsPaid OrElse Type = DBFindEnum.BondsPaidByAgencyID Then db.AddSelectParameter("IsCleared", 1)
                If Type = DBFindEnum.BondsUnpaid Then db.AddSelectParameter("IsCleared", 0)
                If Type = DBFindEnum.BondsPaidByAgencyID Then db.AddSelectParameter("SecEntityID", Value)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.AllAgenciesAllCollections
                ' The bills and bill payments the fund Value stands on either side of.
                db.AddSelectParameter("TransactionType", "(" & CInt(Transaction.TransactionType.Bill) & "," & CInt(Transaction.TransactionType.BillPayment) & ")", ParamTestEnum.InList)
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("PrimaryEntityID", Value, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("SecEntityID", Value, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.DisbursementsByFund, DBFindEnum.DisbursementsByFundPostDate, DBFindEnum.ReceivedByFund
                ' The checks written from the fund Value; what a bond agency received are the checks
                ' of its bond sweeps (those named as disbursing check in a bond's detail).
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                db.AddSelectParameter("PrimaryEntityID", Value)
                If Type = DBFindEnum.ReceivedByFund Then db.AddSelectParameter(" TransactionID IN (SELECT TransactionDetails.DisburseTransactionID FROM Transactions Bonds, TransactionDetails WHERE Bonds.TransactionID = TransactionDetails.TransactionID AND Bonds.TransactionType = " & CInt(Transaction.TransactionType.Bond) & ")", 0, ParamTestEnum.Passthrough)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.FindBondAddsByParentTransactionID
                ' The receipts that paid the bond Value: the parents of its live bond payments.
                Dim Payments As New TransactionList
                Payments.DBFind(True, DBFindEnum.BondPaymentsForBondIDNoVoids, Value)
                db.AddSelectParameter("TransactionID", Payments.BuildParentTransIDList, ParamTestEnum.InList)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.LedgerAndChecknum
                ' The bonds swept by the checks of number Value; 0 gives the bonds not swept yet.
                Dim Checks As New TransactionList
                If CLng(Value) <> 0 Then Checks.DBFind(True, DBFindEnum.CheckByNumber, Value)
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bond)
                db.AddSelectParameter("IsVoided", 0)
                If CLng(Value) = 0 Then
                    db.AddSelectParameter("TransactionDetails.DisburseTransactionID", 0)
                Else
                    db.AddSelectParameter("TransactionDetails.DisburseTransactionID", Checks.BuildTransactionIDList, ParamTestEnum.InList)
                End If
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case DBFindEnum.BondSweepChecks
                ' Checks named as the disbursing transaction in some bond's detail.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                db.AddSelectParameter(" TransactionID IN (SELECT TransactionDetails.DisburseTransactionID FROM Transactions Bonds, TransactionDetails WHERE Bonds.TransactionID = TransactionDetails.TransactionID AND Bonds.TransactionType = " & CInt(Transaction.TransactionType.Bond) & ")", 0, ParamTestEnum.Passthrough)
                db.DBSelectQuery(ClearRecords, _ds, Adapter)
                Return True

            Case Else
                Return False
        End Select

        db.AddSelectParameter(ByField, Value)
        If ItemType <> Transaction.TransactionType.None Then db.AddSelectParameter("TransactionType", ItemType)
        ' A bill's type is stored in the AddType column.
        If BillType >= 0 Then db.AddSelectParameter("AddType", BillType)
        If LiveOnly Then db.AddSelectParameter("IsVoided", 0)
        db.DBSelectQuery(ClearRecords, _ds, Adapter)
        Return True
    End Function

End Class
