Imports clDatabase.SearchParameter

Partial Public Class TransactionList
    Inherits TableCollectionBase(Of Transaction)

    ''' <summary>
    ''' Further searches of DBFindV2 (after DBFindSingle). Returns False for a type it does not know.
    ''' The banking searches: reconcile entries, checks and positive pay, fund sweeps, bonds, resident
    ''' debt and its collection, forfeitures. Searches over a period take the dates (and bank accounts)
    ''' the longer DBFind overloads stage.
    ''' </summary>
    Private Function DBFindBanking(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal Value4 As Object, ByVal Adapter As IDbDataAdapter) As Boolean
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Select Case Type
            Case DBFindEnum.ReconcileInterest, DBFindEnum.ReconcileDeducts
                ' The bank interest or service charge entries of the reconcile Value1, voided ones too.
                db.AddSelectParameter("ReconcileID", Value1)
                db.AddSelectParameter("TransactionType", If(Type = DBFindEnum.ReconcileInterest, Transaction.TransactionType.BankInterest, Transaction.TransactionType.BankServiceCharge))

            Case DBFindEnum.EntityChecks, DBFindEnum.ActiveChecksByEntity
                ' The checks written from the account Value1, newest first (the active ones: not
                ' voided, so the first is the account's last live check).
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                If Type = DBFindEnum.ActiveChecksByEntity Then db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter("DateWritten", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Descending)

            Case DBFindEnum.CheckRemitTransID
                ' The void screen shows the comments of the voids of the transaction Value1.
                Return DBFindSingle(ClearRecords, DBFindEnum.VoidsForTransaction, Value1, Adapter)

            Case DBFindEnum.DetailReturningCheckTransID
                ' The transaction Value1 with its detail, whose RemittanceTransID names the check
                ' that remitted it.
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                db.AddSelectParameter("Transactions.TransactionID", Value1)

            Case DBFindEnum.UncountedCashByDrawer
                ' The cash the drawer Value1 took in or paid out that no count has taken yet: the
                ' types DBSum's UncountedCashByDrawer adds up.
                db.AddSelectParameter("TransactionType", "(" & String.Join(Of Integer)(",", {CInt(Transaction.TransactionType.Add), CInt(Transaction.TransactionType.AddVoid), CInt(Transaction.TransactionType.AddReissue), CInt(Transaction.TransactionType.CashDisbursement), CInt(Transaction.TransactionType.CashDisbursementVoid), CInt(Transaction.TransactionType.CashDisbursementReissue), CInt(Transaction.TransactionType.PettyCashReceipt)}) & ")", ParamTestEnum.InList)
                db.AddSelectParameter("CashDrawerID", Value1)
                db.AddSelectParameter("MoneyCountID", 0)

            Case DBFindEnum.ChecksVoidsReissues
                db.AddSelectParameter("TransactionType", "(" & CInt(Transaction.TransactionType.Check) & "," & CInt(Transaction.TransactionType.CheckVoid) & "," & CInt(Transaction.TransactionType.CheckReissue) & ")", ParamTestEnum.InList)

            Case DBFindEnum.AllChecksVoidsReissuesNotExported
                ' The checks, voids and reissues of the bank account Value1 no positive-pay file has carried.
                Return DBFindSingle(ClearRecords, DBFindEnum.PPLockdownCashDrawer, Value1, Adapter)

            Case DBFindEnum.FindByOutstandingNotSigned
                ' Outstanding checks whose detail carries no signature.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter(" TransactionID NOT IN (SELECT TransactionID FROM TransactionDetails WHERE SignatureGuid <> '')", 0, ParamTestEnum.Passthrough)

            Case DBFindEnum.SweepBillsByEntity
                ' The live sweep bills the fund Value1 paid to the sweep fund.
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("AddType", Transaction.BillTypeEnum.ProfitSweep)
                db.AddSelectParameter("IsVoided", 0)

            Case DBFindEnum.SrchGroupID
                ' The sweep Value1 first, then the bills under it.
                Return DBFindSingle(ClearRecords, DBFindEnum.CurrentAndChildTransactions, Value1, Adapter)

            Case DBFindEnum.AdvancedFilter
                ' The fund sweeps, voided ones too, newest first.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.FundSweep)
                db.AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Descending)

            Case DBFindEnum.TransactionsByGUIDList
                ' Value1 is a quoted, parenthesised list of GUID references.
                db.AddSelectParameter("GUIDReference", Value1, ParamTestEnum.InList)

            Case DBFindEnum.BondPaymentsForBondID
                ' The bond's payments, voided ones too.
                Return DBFindSingle(ClearRecords, DBFindEnum.BillsForBondID, Value1, Adapter)

            Case DBFindEnum.AllDebitsFromTransaction
                ' The live bills taken against the bond Value1: its payments and fees.
                db.AddSelectParameter("OrigTransactionID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("IsVoided", 0)

            Case DBFindEnum.Find_LinkedBondTransactions
                Return DBFindSingle(ClearRecords, DBFindEnum.FindBondAddsByParentTransactionID, Value1, Adapter)

            Case DBFindEnum.AllBonds, DBFindEnum.AllBondsForEntityList, DBFindEnum.BondsByEntityIDList, DBFindEnum.AllBondsForEntityListNotCancelled
                ' Bonds, voided ones too: every one, or those of the residents in the list Value1;
                ' NotCancelled leaves out the voided and cancelled ones.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bond)
                If Type <> DBFindEnum.AllBonds Then db.AddSelectParameter("PrimaryEntityID", Value1, ParamTestEnum.InList)
                If Type = DBFindEnum.AllBondsForEntityListNotCancelled Then
                    db.AddSelectParameter("IsVoided", 0)
                    db.AddSelectParameter(" TransactionID NOT IN (SELECT TransactionID FROM TransactionDetails WHERE BondStatus IN (" & CInt(TransactionDetail.BondStatuses.Cancelled) & "," & CInt(TransactionDetail.BondStatuses.CancelledOnRelease) & "))", 0, ParamTestEnum.Passthrough)
                End If

            Case DBFindEnum.AllBondsForCauseNumberList
                ' Value1 is a quoted, parenthesised list of cause numbers.
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bond)
                db.AddSelectParameter("TransactionDetails.CauseNumber", Value1, ParamTestEnum.InList)

            Case DBFindEnum.UnclearedNoVoidBondsNotFoundInIDList
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bond)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter("TransactionID", Value1, ParamTestEnum.NotInList)

            Case DBFindEnum.GetTransactionForFinEntityFromBondReleaseDate
                ' The live bonds held with the agency Value1 whose release is not to be ignored.
                db.AddSelectParameter("SecEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bond)
                db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter(" TransactionID NOT IN (SELECT TransactionID FROM TransactionDetails WHERE IgnoreBondRelease = 1)", 0, ParamTestEnum.Passthrough)

            Case DBFindEnum.UnpaidBillsOlderThanDate, DBFindEnum.DebtWriteoffReport
                ' The residents' open bills posted before the date Value1, but those a debt transfer
                ' made (already with the collection agency).
                db.AddJoinParameter("Transactions.PrimaryEntityID", "Entities.EntityID")
                db.AddSelectParameter("Entities.EntityGroup", FinancialEntity.EntityGroupEnum.Resident)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter("DatePosted", Value1, ParamTestEnum.LessThan, OrderCriteriaEnum.Ascending)
                db.AddSelectParameter(" ParentTransactionID NOT IN (SELECT Transfers.TransactionID FROM Transactions Transfers WHERE Transfers.TransactionType = " & CInt(Transaction.TransactionType.ResidentDebtTransfer) & ")", 0, ParamTestEnum.Passthrough)

            Case DBFindEnum.DebtTransfersAll, DBFindEnum.DebtTransfersByEntityID
                ' Every debt transfer, or the live ones of the resident Value1.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.ResidentDebtTransfer)
                If Type = DBFindEnum.DebtTransfersByEntityID Then
                    db.AddSelectParameter("PrimaryEntityID", Value1)
                    db.AddSelectParameter("IsVoided", 0)
                End If

            Case DBFindEnum.ExportedDebtFirst, DBFindEnum.DebtsNoTransfer
                ' Added to a debt export: the live debt transfers the agency has not accepted yet
                ' (no debt number in their detail), so each goes out again until it is accepted.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.ResidentDebtTransfer)
                db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter(" TransactionID NOT IN (SELECT TransactionID FROM TransactionDetails WHERE DebtNumber <> '')", 0, ParamTestEnum.Passthrough)

            Case DBFindEnum.PayableExport
                ' The live bills the account Value1 owes the debt collection fund Value2.
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("SecEntityID", Value2)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("IsVoided", 0)

            Case DBFindEnum.BillsAndBillVoidsInvolvingEntityID
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("PrimaryEntityID", Value1, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("SecEntityID", Value1, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", "(" & CInt(Transaction.TransactionType.Bill) & "," & CInt(Transaction.TransactionType.BillVoid) & ")", ParamTestEnum.InList)

            Case DBFindEnum.ActiveBills_Debt_PrimaryEntityIDInList
                ' The open bills (debt) of the residents in the list Value1.
                db.AddSelectParameter("PrimaryEntityID", Value1, ParamTestEnum.InList)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)

            Case DBFindEnum.BankAccountForfeitures, DBFindEnum.DBFind_ViewForfiedTransactions_AN
                ' What the residents' forfeitures paid to the forfeiture fund Value1: the live
                ' payments tagged with a forfeiture or made on a tagged bill; for the disbursement
                ' screen, those no check has disbursed yet.
                db.AddSelectParameter("SecEntityID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.BillPayment)
                db.AddSelectParameter("IsVoided", 0)
                db.AddSelectParameter(" TransactionID IN (SELECT TransactionID FROM TransactionDetails WHERE ForfeitureID > 0) OR OrigTransactionID IN (SELECT TransactionID FROM TransactionDetails WHERE ForfeitureID > 0)", 0, ParamTestEnum.Passthrough)
                If Type = DBFindEnum.DBFind_ViewForfiedTransactions_AN Then db.AddSelectParameter(" TransactionID NOT IN (SELECT TransactionID FROM TransactionDetails WHERE DisburseTransactionID > 0)", 0, ParamTestEnum.Passthrough)

            Case Else
                Return False
        End Select
        db.DBSelectQuery(ClearRecords, _ds, Adapter)
        Return True
    End Function

End Class
