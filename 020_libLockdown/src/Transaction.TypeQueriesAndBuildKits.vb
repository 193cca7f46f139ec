' Answers questions about a transaction's type (void, reissue, money count, deposit), maps a type
' to its void, reissue or base counterpart, and follows a transaction's chain of reissues through
' the database. Void status is decided two ways: the explicit list in IsVoidTransaction, and the
' odd-value test in IsVoidTransactionType, which GetBaseTypeOfVoid also relies on. BuildKits turns
' component parts into finished kits. It caps the requested quantity at what stock allows and
' posts an InventoryKitBuild transaction under the given parent. Under that transaction it writes
' one negative adjustment line per part, then one positive line for the kits, valued at the sum of
' the part values removed.
Partial Public Class Transaction
    Inherits TableBase

#Region "Properties"

    '''/// <summary>
    '''/// Return true if this transaction is one of the void transactions.
    '''/// </summary>
    '''/// <returns>True if the transaction type is a void type.</returns>
    Public Function IsVoidTransaction() As Boolean
        ' Starts False, so any type not named in the Case below, including every base and reissue
        ' type, reports not void.
        Dim value As Boolean = False

        Select Case Me.Type
        ' Matched by name, not by the odd-value rule used in IsVoidTransactionType, so a new void
        ' type is reported only once it is added to this list.
        Case TransactionType.AddVoid, TransactionType.CheckVoid, _
        TransactionType.DepositVoid, TransactionType.BillVoid, _
        TransactionType.BillPaymentVoid, TransactionType.PayGroupVoid, _
        TransactionType.PayrollVoid, _
        TransactionType.TransferVoid, TransactionType.BankInterestVoid, _
        TransactionType.BillGroupVoid, TransactionType.BankServiceChargeVoid, _
        TransactionType.BankMiscCreditVoid, TransactionType.BankMiscDebitVoid, _
        Transaction.TransactionType.MoneyCountVoid, Transaction.TransactionType.PettyCashCountVoid, _
        Transaction.TransactionType.MoneyCountErrorVoid, Transaction.TransactionType.PettyCashCountErrorVoid, _
        Transaction.TransactionType.OpenEntityVoid, Transaction.TransactionType.OpenChildAccountVoid, _
        Transaction.TransactionType.CloseEntityVoid, Transaction.TransactionType.ReleaseGroupVoid, _
        Transaction.TransactionType.CloseChildAccountVoid, Transaction.TransactionType.BalanceForwardVoid, _
        Transaction.TransactionType.AccountingAdjustmentVoid, Transaction.TransactionType.ResidentReleaseVoid, _
        Transaction.TransactionType.CashDisbursementVoid, Transaction.TransactionType.ComboTransactionVoid, _
        Transaction.TransactionType.PettyCashReceiptVoid, _
        Transaction.TransactionType.BondVoid, Transaction.TransactionType.BondCancelVoid, Transaction.TransactionType.BondsmanBondPayVoid, _
        Transaction.TransactionType.FundSweepVoid, Transaction.TransactionType.InvoiceVoid, _
        Transaction.TransactionType.PeriodCloseVoid, _
        Transaction.TransactionType.SavingsXFERVoid, Transaction.TransactionType.SavingsReleaseXFERVoid, _
        Transaction.TransactionType.HeldFundsXferVoid, Transaction.TransactionType.HeldFundsReleaseVoid, _
        Transaction.TransactionType.CustomerInvoiceVoid, _
        Transaction.TransactionType.InventorySaleItemVoid, _
        Transaction.TransactionType.InventoryAdjustVoid, Transaction.TransactionType.InventoryAdjustItemVoid, _
        Transaction.TransactionType.PurchaseOrderVoid, Transaction.TransactionType.PurchaseOrderItemVoid, _
        Transaction.TransactionType.POReceiptVoid, Transaction.TransactionType.POReceiptItemVoid, _
        Transaction.TransactionType.InventoryCreditVoid, Transaction.TransactionType.InventoryReceiptItemVoid, _
        Transaction.TransactionType.PurchaseOrderCancelVoid, Transaction.TransactionType.PurchaseOrderCancelItemVoid, _
        Transaction.TransactionType.InventoryBackorderVoid, Transaction.TransactionType.InventoryBackorderItemVoid, _
        Transaction.TransactionType.InventoryBackorderFillVoid, Transaction.TransactionType.InventoryBackorderFillItemVoid, _
        Transaction.TransactionType.ResidentDebtWriteoffVoid, Transaction.TransactionType.ResidentDebtTransferVoid, _
        Transaction.TransactionType.InventoryKitBuildVoid, Transaction.TransactionType.InventoryAdjustKitItemVoid, _
        Transaction.TransactionType.InventoryBackorderFillBuildKitItemVoid, _
        Transaction.TransactionType.SettlementVoid, _
        Transaction.TransactionType.SettlementSweepVoid, Transaction.TransactionType.SettlementReceiptVoid, _
        Transaction.TransactionType.DebitCreditVoid, Transaction.TransactionType.OpeningCollectedVoid, Transaction.TransactionType.ManualAdjustmentVoid, _
        Transaction.TransactionType.ResidentMergeVoid, _
        Transaction.TransactionType.ACHVoid, Transaction.TransactionType.ACHDepositVoid, _
        Transaction.TransactionType.AutoTransactionWaiverVoid, _
        Transaction.TransactionType.CollectAllowanceAddVoid, Transaction.TransactionType.CollectAllowanceDisburseVoid _
        : value = True

        End Select
        Return value
    End Function


    '''/// <summary>
    '''/// Return true if this transaction is one of the reissue transactions.
    '''/// </summary>
    '''/// <returns>True if the transaction type is a reissue type.</returns>
    Public Function IsReissueTransaction() As Boolean
        ' Starts False; only the 22 types named below report true, and they are exactly the types
        ' GetReissueTransactionType can return.
        Dim value As Boolean = False

        Select Case Me.Type
        Case TransactionType.AddReissue, TransactionType.CheckReissue, _
        TransactionType.DepositReissue, TransactionType.BillReissue, _
        TransactionType.BillPaymentReissue, TransactionType.TransferReissue, _
        TransactionType.BankInterestReissue, TransactionType.BankServiceChargeReissue, _
        TransactionType.BankMiscCreditReissue, TransactionType.BankMiscDebitReissue, _
        Transaction.TransactionType.MoneyCountReissue, Transaction.TransactionType.MoneyCountErrorReissue, _
        Transaction.TransactionType.OpenEntityReissue, Transaction.TransactionType.OpenChildAccountReissue, _
        Transaction.TransactionType.CloseEntityReissue, Transaction.TransactionType.CloseChildAccountReissue, _
        Transaction.TransactionType.BalanceForwardReissue, Transaction.TransactionType.AccountingAdjustmentReissue, _
        Transaction.TransactionType.ResidentReleaseReissue, Transaction.TransactionType.CashDisbursementReissue, _
        Transaction.TransactionType.InvoiceReissue, Transaction.TransactionType.FundSweepReissue _
        : value = True

        End Select
        Return value
    End Function


    '''/// <summary>
    '''/// Return true if this transaction is one of the void transactions.
    '''/// </summary>
    '''/// <returns>True if the transaction type is a void type.</returns>
    Public Function IsVoidTransactionType() As Boolean
        ' Applies the private overload to this transaction's own Type.
        Return IsVoidTransactionType(Me.Type)
    End Function

    ''' <summary>
    ''' Takes any type value rather than Me.Type, so GetBaseTypeOfVoid can test the value it is
    ''' given; a value of zero is even and so counts as not void.
    ''' </summary>
    Private Function IsVoidTransactionType(ByVal type As TransactionType) As Boolean
        ' All void transaction types are odd numbered. So if the result of mod 2 is not zero, it is a void type.
        Return (CInt(type) Mod 2) <> 0
    End Function

    ''' <summary>
    ''' Maps a void type to the type it voids and returns any other type unchanged. A reissue type
    ''' stays a reissue type, because only odd values are converted.
    ''' </summary>
    Public Function GetBaseTypeOfVoid(VoidType As TransactionType) As TransactionType
        If IsVoidTransactionType(VoidType) Then
            ' BillGroupVoid is mapped by name instead of by the subtract-one rule used for every
            ' other void type.
            If VoidType = TransactionType.BillGroupVoid Then
                Return TransactionType.BillGroup
            Else
                ' Arithmetic on the enum value: a void type whose value is 7 returns the type
                ' whose value is 6, so each base type must sit one below its void.
                Return CType(VoidType - 1, TransactionType)
            End If
        Else
            ' Even values come back as given, so a base type returns itself.
            Return VoidType
        End If
    End Function

    '''/// <summary>
    '''/// Get the void type corresponding to the type of this transaction.
    '''/// </summary>
    '''/// <returns>The corresponding void type.</returns>
    Public Function GetVoidTransactionType() As TransactionType
        ' Base and reissue types both map to the void type. For many void types the result is the
        ' matching reissue type, so calling this on a voided transaction yields the type for
        ' reissuing it. Each value appears in at most one Case.
        Select Case Me.Type
        Case TransactionType.AccountingAdjustment, TransactionType.AccountingAdjustmentReissue
            Return TransactionType.AccountingAdjustmentVoid
        Case TransactionType.Add, TransactionType.AddReissue
            Return TransactionType.AddVoid
        Case TransactionType.ACHDeposit
            Return TransactionType.ACHDepositVoid
        ' A void maps forward to its reissue, not back to its base, unlike GetBaseTypeOfVoid.
        Case TransactionType.AddVoid
            Return TransactionType.AddReissue
        Case TransactionType.BalanceForward, TransactionType.BalanceForwardReissue
            Return TransactionType.BalanceForwardVoid
        Case TransactionType.BalanceForwardVoid
            Return TransactionType.BalanceForwardReissue
        Case TransactionType.BankInterest, TransactionType.BankInterestReissue
            Return TransactionType.BankInterestVoid
        Case TransactionType.BankInterestVoid
            Return TransactionType.BankInterestReissue
        Case TransactionType.BankMiscCredit, TransactionType.BankMiscCreditReissue
            Return TransactionType.BankMiscCreditVoid
        Case TransactionType.BankMiscCreditVoid
            Return TransactionType.BankMiscCreditReissue
        Case TransactionType.BankMiscDebit, TransactionType.BankMiscDebitReissue
            Return TransactionType.BankMiscDebitVoid
        Case TransactionType.BankMiscDebitVoid
            Return TransactionType.BankMiscDebitReissue
        Case TransactionType.BankServiceCharge, TransactionType.BankServiceChargeReissue
            Return TransactionType.BankServiceChargeVoid
        Case TransactionType.BankServiceChargeVoid
            Return TransactionType.BankServiceChargeReissue
        Case TransactionType.Bill, TransactionType.BillReissue
            Return TransactionType.BillVoid
        ' Types such as this one have only their base form listed, so calling this on their void
        ' form falls through to the exception below.
        Case TransactionType.AutoTransactionWaiver
            Return TransactionType.AutoTransactionWaiverVoid
        Case TransactionType.BillVoid
            Return TransactionType.BillReissue
        Case TransactionType.CashDisbursement, TransactionType.CashDisbursementReissue
            Return TransactionType.CashDisbursementVoid
        Case TransactionType.CashDisbursementVoid
            Return TransactionType.CashDisbursementReissue
        Case TransactionType.Check, TransactionType.CheckReissue
            Return TransactionType.CheckVoid
        Case TransactionType.CheckVoid
            Return TransactionType.CheckReissue
        Case TransactionType.CloseChildAccount, TransactionType.CloseChildAccountReissue
            Return TransactionType.CloseChildAccountVoid
        Case TransactionType.CloseChildAccountVoid
            Return TransactionType.CloseChildAccountReissue
        Case TransactionType.CloseEntity, TransactionType.CloseEntityReissue
            Return TransactionType.CloseEntityVoid
        Case TransactionType.CloseEntityVoid
            Return TransactionType.CloseEntityReissue
        Case TransactionType.ComboTransaction
            Return TransactionType.ComboTransactionVoid
        Case TransactionType.Deposit, TransactionType.DepositReissue
            Return TransactionType.DepositVoid
        Case TransactionType.DepositVoid
            Return TransactionType.DepositReissue
        Case TransactionType.Invoice, TransactionType.InvoiceReissue
            Return TransactionType.InvoiceVoid
        Case TransactionType.InvoiceVoid
            Return TransactionType.InvoiceReissue
        Case TransactionType.MoneyCount, TransactionType.MoneyCountReissue
            Return TransactionType.MoneyCountVoid
        Case TransactionType.PettyCashCount
            Return TransactionType.PettyCashCountVoid
        Case TransactionType.MoneyCountVoid
            Return TransactionType.MoneyCountReissue
        Case TransactionType.MoneyCountError, TransactionType.MoneyCountErrorReissue
            Return TransactionType.MoneyCountErrorVoid
        Case TransactionType.PettyCashCountError
            Return TransactionType.PettyCashCountErrorVoid
        Case TransactionType.MoneyCountErrorVoid
            Return TransactionType.MoneyCountErrorReissue
        Case TransactionType.OpenChildAccount, TransactionType.OpenChildAccountReissue
            Return TransactionType.OpenChildAccountVoid
        Case TransactionType.OpenChildAccountVoid
            Return TransactionType.OpenChildAccountReissue
        Case TransactionType.OpenEntity, TransactionType.OpenEntityReissue
            Return TransactionType.OpenEntityVoid
        Case TransactionType.OpenEntityVoid
            Return TransactionType.OpenEntityReissue
        Case TransactionType.ResidentRelease, TransactionType.ResidentReleaseReissue
            Return TransactionType.ResidentReleaseVoid
        Case TransactionType.ResidentMerge
            Return TransactionType.ResidentMergeVoid
        Case TransactionType.ResidentReleaseVoid
            Return TransactionType.ResidentReleaseReissue
        Case TransactionType.Transfer, TransactionType.TransferReissue
            Return TransactionType.TransferVoid
        Case TransactionType.TransferVoid
            Return TransactionType.TransferReissue
        Case TransactionType.BillPayment, TransactionType.BillPaymentReissue
            Return TransactionType.BillPaymentVoid
        Case TransactionType.BillPaymentVoid
            Return TransactionType.BillPaymentReissue
        Case TransactionType.FundSweep, TransactionType.FundSweepReissue
            Return TransactionType.FundSweepVoid
        Case TransactionType.FundSweepVoid
            Return TransactionType.FundSweepReissue
        Case TransactionType.PeriodClose
            Return TransactionType.PeriodCloseVoid
        Case TransactionType.SavingsReleaseXFER
            Return TransactionType.SavingsReleaseXFERVoid
        Case TransactionType.SavingsXFER
            Return TransactionType.SavingsXFERVoid
        Case TransactionType.HeldFundsXFER
            Return TransactionType.HeldFundsXferVoid
        Case TransactionType.HeldFundsRelease
            Return TransactionType.HeldFundsReleaseVoid
        Case TransactionType.InventorySaleItem
            Return TransactionType.InventorySaleItemVoid
        Case TransactionType.CustomerInvoice
            Return TransactionType.CustomerInvoiceVoid
        Case TransactionType.InventoryAdjust
            Return TransactionType.InventoryAdjustVoid
        Case TransactionType.InventoryAdjustItem
            Return TransactionType.InventoryAdjustItemVoid
        Case TransactionType.InventoryAdjustKitItem
            Return TransactionType.InventoryAdjustKitItemVoid
        Case TransactionType.PurchaseOrder
            Return TransactionType.PurchaseOrderVoid
        Case TransactionType.PurchaseOrderItem
            Return TransactionType.PurchaseOrderItemVoid
        Case TransactionType.PurchaseOrderCancel
            Return TransactionType.PurchaseOrderCancelVoid
        Case TransactionType.PurchaseOrderCancelItem
            Return TransactionType.PurchaseOrderCancelItemVoid
        Case TransactionType.POReceipt
            Return TransactionType.POReceiptVoid
        Case TransactionType.POReceiptItem
            Return TransactionType.POReceiptItemVoid
        Case TransactionType.InventoryBackorder
            Return TransactionType.InventoryBackorderVoid
        Case TransactionType.InventoryBackorderItem
            Return TransactionType.InventoryBackorderItemVoid
        Case TransactionType.InventoryBackorderFill
            Return TransactionType.InventoryBackorderFillVoid
        Case TransactionType.InventoryBackorderFillItem
            Return TransactionType.InventoryBackorderFillItemVoid
        Case TransactionType.InventoryBackorderFillBuildKitItem
            Return TransactionType.InventoryBackorderFillBuildKitItemVoid
        Case TransactionType.InventoryCredit
            Return TransactionType.InventoryCreditVoid
        Case TransactionType.InventoryReceiptItem
            Return TransactionType.InventoryReceiptItemVoid
        Case TransactionType.ResidentDebtWriteoff
            Return TransactionType.ResidentDebtWriteoffVoid
        Case TransactionType.ReleaseGroup
            Return TransactionType.ReleaseGroupVoid
        Case TransactionType.PettyCashReceipt
            Return TransactionType.PettyCashReceiptVoid
        Case TransactionType.Bond
            Return TransactionType.BondVoid
        Case TransactionType.BondCancel
            Return TransactionType.BondCancelVoid
        Case TransactionType.BondsmanBondPay
            Return TransactionType.BondsmanBondPayVoid
        Case TransactionType.BillGroup
            Return TransactionType.BillGroupVoid
        Case TransactionType.PayGroup
            Return TransactionType.PayGroupVoid
        Case TransactionType.Payroll
            Return TransactionType.PayrollVoid
        Case TransactionType.ResidentDebtTransfer
            Return TransactionType.ResidentDebtTransferVoid
        ' Unlike the other void cases, this one returns the base type, because
        ' ResidentDebtTransfer has no reissue form here.
        Case TransactionType.ResidentDebtTransferVoid
            Return TransactionType.ResidentDebtTransfer
        Case TransactionType.InventoryKitBuild
            Return TransactionType.InventoryKitBuildVoid
        Case TransactionType.Settlement
            Return TransactionType.SettlementVoid
        Case TransactionType.SettlementSweep
            Return TransactionType.SettlementSweepVoid
        Case TransactionType.SettlementReceipt
            Return TransactionType.SettlementReceiptVoid
        ' The entries a settlement writes for its report (CreateSettlement) are voided with it.
        Case TransactionType.DebitCredit
            Return TransactionType.DebitCreditVoid
        Case TransactionType.OpeningCollected
            Return TransactionType.OpeningCollectedVoid
        Case TransactionType.ManualAdjustment
            Return TransactionType.ManualAdjustmentVoid
        Case TransactionType.ACH
            Return TransactionType.ACHVoid
        Case TransactionType.CollectAllowanceAdd
            Return TransactionType.CollectAllowanceAddVoid
        Case TransactionType.CollectAllowanceDisburse
            Return TransactionType.CollectAllowanceDisburseVoid
        ' Reached by every unlisted type, including void types with no case of their own, such as
        ' PettyCashCountVoid and SettlementVoid.
        Case Else
            Throw New Exception("GetVoidTransactionType : UNKNOWN Type") ' the type is not added to the message, as the message is output to the receipts
        End Select
    End Function

    ''' <summary>
    ''' Covers money counts and money count errors in their base, void and reissue forms, six types
    ''' in all; petty cash counts and their errors return False.
    ''' </summary>
    Public Function IsMoneyCountTransaction() As Boolean
        Select Case Me.Type
            Case TransactionType.MoneyCount, TransactionType.MoneyCountError, TransactionType.MoneyCountVoid, _
            TransactionType.MoneyCountErrorVoid, TransactionType.MoneyCountReissue, TransactionType.MoneyCountErrorReissue
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' True only for the base, void and reissue forms of a deposit.
    ''' </summary>
    Public Function IsDepositTransaction() As Boolean
        Select Case Me.Type
            Case TransactionType.Deposit, TransactionType.DepositVoid, TransactionType.DepositReissue
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' The newest transaction of this one's reissue chain: this one when it was never reissued,
    ''' else the latest reissue of it, followed on through the reissues of that reissue.
    ''' </summary>
    Public Function DBGetLatestReissueTransaction() As Transaction
        ' Starting at Me means a transaction with no reissues returns itself without any further
        ' steps.
        Dim Latest As Transaction = Me
        Do
            Dim Reissues As New TransactionList
            ' One database query per step along the chain: a transaction reissued twice in
            ' succession costs three queries, the last returning nothing.
            Reissues.DBFind(True, TransactionList.DBFindEnum.ReissuesForTransaction, Latest)
            ' An empty result marks the end of the chain, and it is the only way out of the loop.
            If Reissues.Count = 0 Then Return Latest
            ' When one transaction has several reissues, the one with the highest TransactionID
            ' wins. For example, if T1 has reissues T5 and T9 and T9 has reissue T12, the result
            ' is T12.
            Dim Newest As Transaction = Reissues.Item(0)
            For Each Reissue As Transaction In Reissues
                If Reissue.TransactionID > Newest.TransactionID Then Newest = Reissue
            Next
            ' The chosen reissue becomes the next transaction whose own reissues are looked up.
            Latest = Newest
        Loop
    End Function

    '''/// <summary>
    '''/// Get the reissue type corresponding to the type of this transaction.
    '''/// </summary>
    '''/// <returns>The corresponding reissue type.</returns>
    Public Function GetReissueTransactionType() As TransactionType

        ' Only base types are accepted; passing a void or reissue type, or a base type with no
        ' reissue form such as PeriodClose, reaches the exception.
        Select Case Me.Type
            Case TransactionType.AccountingAdjustment
                Return TransactionType.AccountingAdjustmentReissue
            Case TransactionType.Add
                Return TransactionType.AddReissue
            Case TransactionType.BalanceForward
                Return TransactionType.BalanceForwardReissue
            Case TransactionType.BankInterest
                Return TransactionType.BankInterestReissue
            Case TransactionType.BankMiscCredit
                Return TransactionType.BankMiscCreditReissue
            Case TransactionType.BankMiscDebit
                Return TransactionType.BankMiscDebitReissue
            Case TransactionType.BankServiceCharge
                Return TransactionType.BankServiceChargeReissue
            Case TransactionType.Bill
                Return TransactionType.BillReissue
            Case TransactionType.CashDisbursement
                Return TransactionType.CashDisbursementReissue
            Case TransactionType.Check
                Return TransactionType.CheckReissue
            Case TransactionType.CloseChildAccount
                Return TransactionType.CloseChildAccountReissue
            Case TransactionType.CloseEntity
                Return TransactionType.CloseEntityReissue
            Case TransactionType.Deposit
                Return TransactionType.DepositReissue
            Case TransactionType.Invoice
                Return TransactionType.InvoiceReissue
            Case TransactionType.MoneyCount
                Return TransactionType.MoneyCountReissue
            Case TransactionType.MoneyCountError
                Return TransactionType.MoneyCountErrorReissue
            Case TransactionType.OpenChildAccount
                Return TransactionType.OpenChildAccountReissue
            Case TransactionType.OpenEntity
                Return TransactionType.OpenEntityReissue
            Case TransactionType.ResidentRelease
                Return TransactionType.ResidentReleaseReissue
            Case TransactionType.Transfer
                Return TransactionType.TransferReissue
            Case TransactionType.BillPayment
                Return TransactionType.BillPaymentReissue
            Case TransactionType.FundSweep
                Return TransactionType.FundSweepReissue
            Case Else
                ' The message omits the type name, as in GetVoidTransactionType.
                Throw New Exception("GetReissueTransactionType : UNKNOWN Type")
        End Select

    End Function

    ''' <summary>
    ''' Builds up to Qty kits of ProductID in the given Inventory, dated from ParentTrans. DetailID
    ''' is stored on the kit-build transaction. Returns the number of kits actually built, which can
    ''' be less than Qty, and 0 when none can be built.
    ''' </summary>
    Public Function BuildKits(ParentTrans As Transaction, Inventory As FinancialEntity, ProductID As Integer, Qty As Integer, DetailID As Integer) As Integer
        Dim KitBuildTrans As Transaction
        ' A blank instance used only as the object on which InventoryAdjustItem is called; the
        ' real parent of every line is KitBuildTrans.
        Dim BuildKitTrans As New Transaction()

        Dim KitParts As New KitProductsList()
        Dim Products As New ProductList()
        ' One object reused for every part line. Each pass reassigns all the fields it sets, so no
        ' value carries over from the previous part.
        Dim InvDetail As New InventoryDetail()
        Dim PartQtyToAdd As Integer
        Dim PossibleQty As Double = 0
        Dim BuildValue As Integer = 0
        ' Starts at the Integer default of zero and sums the value taken from every part, becoming
        ' the value of the kit line.
        Dim ActualValue As Integer
        Dim PartInvValue As Integer
        Dim bIgnoreNegativeInventory As Boolean

        ' Raised before any lookup or write, so a missing parent leaves no records behind.
        If ParentTrans Is Nothing Then Throw New ArgumentException("Parent transaction not specified")

        Products.DBFind(True, ProductList.DBFindEnum.ByProductID, ProductID)
        ' The first product found for the ID is taken as the kit.
        Dim Kit As Product = Products.Item(0)

        ' The kit's component parts; each entry's Qty is the amount of that part used per kit.
        KitParts.DBFind(KitProductsList.DBFindEnum.ByKitID, Kit.ProductID)

        ' Computed once from the kit's order code and passed to every stock query below, so the
        ' kit and its parts are measured by the same rule.
        bIgnoreNegativeInventory = UseNewInventoryDescrepencyProcedure(Kit.OrderCode)

        ' The most kits the parts in stock can make as of the parent's posted date.
        BuildValue = Kit.GetMaxPossibleKits(Nothing, Inventory, ParentTrans.DatePosted, bIgnoreNegativeInventory)

        ' PossibleQty becomes the smaller of the request and the stock limit: asking for 10 when
        ' only 4 can be built gives 4.
        If BuildValue < Qty Then
            PossibleQty = BuildValue
        Else
            PossibleQty = Qty
        End If

        ' Returns before anything is written, so no kit-build transaction exists when nothing can
        ' be built.
        If PossibleQty = 0 Then Return 0

        KitBuildTrans = New Transaction()
        ' The header takes its entity, parent link and both dates from ParentTrans, and those
        ' dates are reused on every line below.
        KitBuildTrans.Type = TransactionType.InventoryKitBuild
        KitBuildTrans.CommentOrig = "Kit Build"
        If ParentTrans IsNot Nothing Then
            KitBuildTrans.PrimaryEntityID = ParentTrans.PrimaryEntityID
            KitBuildTrans.ParentTransactionID = ParentTrans.TransactionID
            KitBuildTrans.DateWritten = ParentTrans.DateWritten
            KitBuildTrans.DatePosted = ParentTrans.DatePosted
        Else
            KitBuildTrans.PrimaryEntityID = GlobalSettings.OnsiteCustomer.EntityID
            KitBuildTrans.DateWritten = DateNow()
            KitBuildTrans.DatePosted = DateNow()
        End If
        KitBuildTrans.ProductID = Kit.ProductID
        KitBuildTrans.Qty = PossibleQty
        KitBuildTrans.InventoryDetailID = DetailID
        KitBuildTrans.IsPosted = True
        ' Created with DBNew and posted before the loop, because it is passed as the parent of
        ' every adjustment line below.
        KitBuildTrans.DBNew()
        KitBuildTrans.Post(False)

        ' now add a InvAdjItems to pull out the QtyPerKit of each Product in the kit
        For Each part In KitParts
            ' The Double product is converted to Integer, rounding to the nearest value with ties
            ' to even: 4 kits at 2.5 per kit gives 10, and 3 kits at 0.5 gives 2.
            PartQtyToAdd = PossibleQty * CDbl(part.Qty)
            InvDetail.ProductID = part.PartProductID
            InvDetail.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentKitBuild
            ' The part lines carry the kit's vendor price, not the part's own.
            InvDetail.VendorPrice = Kit.VendorPrice

            ' The part comes from the in-memory AllProducts list, while the kit itself was read
            ' from the database above.
            Dim p As Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, part.PartProductID)
            InvDetail.ProductOrderCode = p.OrderCode
            InvDetail.PurchaseName = p.ShortDescription

            ' The total value and the quantity on hand of this part in the inventory, as of the
            ' parent's posted date.
            PartInvValue = p.GetInventoryValue(Nothing, Inventory, ParentTrans.DatePosted, bIgnoreNegativeInventory)
            Dim PartOnHand As Integer = p.GetQtyOnHand(Nothing, Inventory, ParentTrans.DatePosted, bIgnoreNegativeInventory)
            ' Three cases follow. Taking all the stock removes its whole value, taking some of it
            ' removes a proportional share, and having none on hand falls back to average cost.
            If PartQtyToAdd <> PartOnHand Then
                If PartOnHand <> 0 Then
                    ' Proportional share of the stock value, made negative: taking 10 of 20 on
                    ' hand worth 5000 gives 0.5 × 5000, recorded as -2500.
                    InvDetail.UnitRcvTotalAmount = CInt((CDbl(PartQtyToAdd) / CDbl(PartOnHand)) * PartInvValue) * -1
                Else
                    ' With nothing on hand there is no ratio, so the value is average cost times
                    ' the quantity, made negative.
                    InvDetail.UnitRcvTotalAmount = CInt(p.GetAverageCost(Nothing, Inventory, ParentTrans.DatePosted, bIgnoreNegativeInventory) * CDbl(PartQtyToAdd) * -1)
                End If
            Else
                ' Taking exactly what is on hand removes the full recorded value, with no rounding
                ' left behind.
                InvDetail.UnitRcvTotalAmount = PartInvValue * -1 ' had to reverse these otherwise the figures were backwards.
            End If

            ' The value of the parts taken out goes into the value of the kit
            ActualValue += -1 * InvDetail.UnitRcvTotalAmount

            ' A negative quantity removes the parts from stock, matching the negative value set
            ' above.
            InvDetail.QtyReceived = -PartQtyToAdd
            ' Written under KitBuildTrans with its dates, one line per part.
            BuildKitTrans.InventoryAdjustItem(KitBuildTrans, Inventory, InvDetail, "", KitBuildTrans.DateWritten, KitBuildTrans.DatePosted, "")

        Next

        ' after all the parts have been subtracted from the inventory, add the kits to inventory
        InvDetail = New InventoryDetail()
        ' The kit line's value is the total removed from the parts: parts valued at 2500 and 1200
        ' give a kit line of 3700 for the whole batch.
        InvDetail.ProductID = Kit.ProductID
        InvDetail.VendorPrice = 0
        InvDetail.UnitRcvTotalAmount = ActualValue
        InvDetail.QtyReceived = PossibleQty

        ' PossibleQty of zero has already returned, so this test only separates positive from
        ' negative quantities. A negative Qty therefore reaches the Else branch, where the part
        ' lines have added stock back.
        If PossibleQty > 0 Then
            InvDetail.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentReceipt
            BuildKitTrans.InventoryAdjustItem(KitBuildTrans, Inventory, InvDetail, "", KitBuildTrans.DateWritten, KitBuildTrans.DatePosted, "")
        Else
            InvDetail.Type = InventoryDetail.InventoryDetailType.InventoryAdjustmentKitBuild
            BuildKitTrans.InventoryAdjustItem(KitBuildTrans, Inventory, InvDetail, "", KitBuildTrans.DateWritten, KitBuildTrans.DatePosted, "")
        End If

        ' The quantity actually built, after the stock cap, not the quantity requested.
        Return CInt(PossibleQty)

    End Function


#End Region

End Class
