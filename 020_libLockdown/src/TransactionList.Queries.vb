Imports clDatabase.SearchParameter

Partial Public Class TransactionList
    Inherits TableCollectionBase(Of Transaction)

    ''' <summary>
    ''' The one-value searches the posting, void and bill code of Transaction run (by ID, by
    ''' parent, by original, the bills, payments, credits, holds and inventory items hanging off a
    ''' transaction). DBFindV2 hands every type it has no branch for to this function; it returns
    ''' False for a type it does not know either. Value is the ID named by the type (for
    ''' ReissuesForTransaction, the transaction itself; for BackOrdersActiveBeforeDateAsc, a date).
    ''' </summary>
    Private Function DBFindSingle(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Adapter As IDbDataAdapter) As Boolean
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim ItemType As Transaction.TransactionType = 0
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
            Case DBFindEnum.BondsmanPaysForBondID : ItemType = Transaction.TransactionType.BondsmanBondPay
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

            Case DBFindEnum.BondsSweptByCheckID, DBFindEnum.AccountForfeitureByCheckID, DBFindEnum.AllTransactionsByRemittedID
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

            Case Else
                Return False
        End Select

        db.AddSelectParameter(ByField, Value)
        If ItemType <> 0 Then db.AddSelectParameter("TransactionType", ItemType)
        If BillType >= 0 Then db.AddSelectParameter("BillType", BillType)
        If LiveOnly Then db.AddSelectParameter("IsVoided", 0)
        db.DBSelectQuery(ClearRecords, _ds, Adapter)
        Return True
    End Function

End Class
