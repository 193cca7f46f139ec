' Posts a transaction to the ledger. Post first takes the primary, secondary, third and inventory
' entities from the transaction's own ID fields, reusing the primary and secondary entities when
' they are passed in. It then applies the booking-ID and closed-resident rules and picks a posting
' routine by Type. Each routine looks up a debit account and a credit account and passes them,
' with an amount, to DBUpdateLedger in that order. Types with no ledger effect are listed as empty
' cases, and any unlisted type must be a void, which goes to PostVoid. After an inventory item
' posting at top level, a later-dated inventory transaction triggers RepostInventoryTransactions.
Imports clDatabase.Database

Partial Public Class Transaction
    Inherits TableBase

#Region " Posting Routines "

    ''' <summary>
    ''' TopLevelPost is read only by the inventory repost check at the end, and SavingsReference is
    ''' passed only to the two savings transfer routines. The PrimaryEntity and SecEntity arguments
    ''' only save a lookup. The transaction's PrimaryEntityID and SecEntityID decide whether an
    ''' entity is used at all, and an ID of zero or less replaces the argument with Nothing.
    ''' </summary>
    Public Sub Post(ByVal TopLevelPost As Boolean, ByVal SavingsReference As ResidentBalanceType.ResidentBalanceTypeEnum, ByVal PrimaryEntity As FinancialEntity, ByVal SecEntity As FinancialEntity)
        ' This global database handle is passed into every routine below that takes one, so all
        ' ledger writes of one Post go through it.
        Dim Database As clDatabase.Database = Globals.GlobalSettings.Database
        Dim ThirdEntity As FinancialEntity
        Dim InventoryEntity As FinancialEntity
        Dim EntityList As New FinancialEntityList
        Dim DetailList As New TransactionDetailList
        Dim Detail As TransactionDetail
        ' BookingValid is cleared only by the booking-ID rule. When it is False no routine runs
        ' and ZeroBookingIDException is thrown at the very end, so a blocked booking writes
        ' nothing.
        Dim BookingValid As Boolean = True

        If PrimaryEntityID > 0 Then
            If PrimaryEntity Is Nothing Then
                ' The primary entity is loaded by ID only when the caller did not supply it.
                ' Item(0) is taken without checking Count, so the find is assumed to return the
                ' row.
                EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
                PrimaryEntity = EntityList.Item(0)
            End If

            Dim Parent As Transaction
            Dim TL As New TransactionList
            ' Parent is loaded only for child transactions. Otherwise it stays Nothing, and the
            ' booking rule below tests for Nothing before it reads Parent.Type.
            If ParentTransactionID > 0 Then
                TL.DBFind(True, TransactionList.DBFindEnum.TransactionByID, ParentTransactionID)
                Parent = TL.Item(0)
            End If

            ' The booking rule applies only when RequireBookingID and DisplayBookingID are both
            ' on, and only to a resident whose BookingID is not "NonResident" and is below 1. A
            ' child of a ResidentMerge is exempt. For example, a resident with BookingID 0 under a
            ' ResidentMerge parent stays valid, but without that parent it is blocked.
            If Globals.GlobalSettings.UserOptions.RequireBookingID AndAlso Globals.GlobalSettings.UserOptions.DisplayBookingID AndAlso
           PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident AndAlso
           PrimaryEntity.BookingID <> "NonResident" AndAlso
           PrimaryEntity.BookingID < 1 AndAlso Not (Not Parent Is Nothing AndAlso Parent.Type = TransactionType.ResidentMerge) Then
                BookingValid = False
            End If

            ' The closed-resident rule is skipped while _ReleaseInProgress is set. OpenEntity,
            ' OpenEntityVoid and OpenEntityReissue are let through because they are how an
            ' inactive resident's account is re-opened.
            If Not _ReleaseInProgress AndAlso Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents AndAlso
                PrimaryEntity.IsActive = False AndAlso PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident AndAlso
                Type <> TransactionType.OpenEntity AndAlso Type <> TransactionType.OpenEntityVoid AndAlso Type <> TransactionType.OpenEntityReissue Then
                Throw New Exception("Resident " & PrimaryEntity.DisplayNameID & " is inactive.  To perform any transactions you must first re-open the resident's account.")
            End If
        Else
            ' A passed-in entity is dropped when the transaction has no primary ID, so routines
            ' receive Nothing rather than a stale entity.
            PrimaryEntity = Nothing
        End If

        If SecEntityID > 0 Then
            If SecEntity Is Nothing Then
                ' DBFind here passes False where the primary lookup passed True. The EntityID
                ' filter then narrows the view, so Item(0) is the secondary entity even if the
                ' list still holds rows from an earlier find.
                EntityList.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, SecEntityID)
                EntityList.ActivateFilter("EntityID = " & SecEntityID, "", DataViewRowState.CurrentRows)
                SecEntity = EntityList.Item(0)
            End If

            ' This is the same inactive-resident rule as for the primary entity, applied to the
            ' secondary entity and with the same exempt open-entity types.
            If Not _ReleaseInProgress AndAlso Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents AndAlso
                SecEntity.IsActive = False AndAlso SecEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident AndAlso
                Type <> TransactionType.OpenEntity AndAlso Type <> TransactionType.OpenEntityVoid AndAlso Type <> TransactionType.OpenEntityReissue Then
                Throw New Exception("Resident " & SecEntity.DisplayNameID & " is inactive.  To perform any transactions you must first re-open the resident's account.")
            End If

            ' The filter is removed before the next lookup so that the next DBFind and filter on
            ' this shared list start from the full view.
            EntityList.DeactivateFilter()
        Else
            SecEntity = Nothing
        End If

        If ThirdEntityID > 0 Then
            ' No argument supplies the third or inventory entity, so both are always loaded by ID,
            ' using the same find, filter, Item(0) and unfilter sequence as the secondary entity.
            EntityList.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, ThirdEntityID)
            EntityList.ActivateFilter("EntityID = " & ThirdEntityID, "", DataViewRowState.CurrentRows)
            ThirdEntity = EntityList.Item(0)
            EntityList.DeactivateFilter()
        Else
            ThirdEntity = Nothing
        End If

        ' The inventory entity is the location that the inventory routines receive as
        ' InventoryLocation. It is Nothing when InventoryID is zero or less.
        If InventoryID > 0 Then
            EntityList.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, InventoryID)
            EntityList.ActivateFilter("EntityID = " & InventoryID, "", DataViewRowState.CurrentRows)
            InventoryEntity = EntityList.Item(0)
            EntityList.DeactivateFilter()
        Else
            InventoryEntity = Nothing
        End If

        Select Case Me.Type
            Case TransactionType.CollectAllowanceAdd, TransactionType.CollectAllowanceDisburse
                ' The collect allowance routines need the first detail row for its RemoteEntityID,
                ' so a transaction with no detail throws here, before any ledger write. For all
                ' other types Detail stays Nothing and is never passed on.
                DetailList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
                If DetailList.Count = 0 Then
                    Throw New Exception("Transaction " & Type & " must have a detail before posting")
                End If
                Detail = DetailList(0)
        End Select

        ' Only one routine runs per transaction, chosen by Type. The routines differ in which of
        ' the resolved entities they receive.
        If BookingValid Then
            Select Case Me.Type
                Case Transaction.TransactionType.Add : PostAdd(Database, PrimaryEntity)
                Case Transaction.TransactionType.ACHDeposit : PostACHDeposit(Database, PrimaryEntity)
                ' An accounting adjustment carries its own debit and credit account IDs, so it
                ' needs no entity.
                Case Transaction.TransactionType.AccountingAdjustment : PostAdjustment(Database)
                Case Transaction.TransactionType.BalanceForward : PostBalanceForward(Database, PrimaryEntity)
                Case Transaction.TransactionType.BankInterest : PostBankInterest(Database, PrimaryEntity)
                Case Transaction.TransactionType.BankServiceCharge : PostBankCharge(Database, PrimaryEntity)
                Case Transaction.TransactionType.Bill : PostBill(Database, PrimaryEntity, SecEntity)
                Case Transaction.TransactionType.BillPayment : PostBillPayment(Database, PrimaryEntity, SecEntity)
                Case Transaction.TransactionType.CashDisbursement : PostCashDisbursement(Database, PrimaryEntity)
                Case Transaction.TransactionType.Check : PostCheck(Database, PrimaryEntity)
                Case Transaction.TransactionType.ACH : PostACH(Database, PrimaryEntity)
                Case Transaction.TransactionType.Deposit : PostDeposit(Database)
                Case Transaction.TransactionType.MoneyCount : PostMoneyCount(Database)
                Case Transaction.TransactionType.MoneyCountError : PostMoneyCountError(Database)
                Case Transaction.TransactionType.PettyCashCountError : PostPettyCashCountError(Database)
                Case Transaction.TransactionType.SavingsReleaseXFER : PostSavingsReleaseXFER(Database, PrimaryEntity, SavingsReference)
                Case Transaction.TransactionType.SavingsXFER : PostSavingsXFER(Database, PrimaryEntity, SavingsReference)
                Case Transaction.TransactionType.HeldFundsXFER : PostHeldFundsXFER(Database, PrimaryEntity)
                Case Transaction.TransactionType.HeldFundsRelease : PostHeldFundsRelease(Database, PrimaryEntity)
                Case Transaction.TransactionType.InventorySaleItem : PostInventorySale(Database, PrimaryEntity, InventoryEntity)
                Case Transaction.TransactionType.InventoryBackorderItem : PostInventoryBackorder(Database, PrimaryEntity, InventoryEntity)
                Case Transaction.TransactionType.InventoryBackorderFillItem : PostInventoryBackorderFill(Database, InventoryEntity)
                Case Transaction.TransactionType.PurchaseOrderItem : PostPurchaseOrderItem(Database, InventoryEntity)
                Case Transaction.TransactionType.POReceiptItem : PostPOReceiptItem(Database, InventoryEntity)
                Case Transaction.TransactionType.InventoryReceiptItem : PostInventoryReceiptItem(Database, InventoryEntity)
                Case Transaction.TransactionType.InventoryAdjustItem : PostInventoryAdjustItem(Database, InventoryEntity)
                Case Transaction.TransactionType.InventoryAdjustKitItem : PostInventoryAdjustKitItem(Database, InventoryEntity)
                Case Transaction.TransactionType.PurchaseOrderCancelItem : PostPurchaseOrderCancelItem(Database, InventoryEntity)
                ' The write-off routine takes the secondary entity before the primary one, the
                ' reverse of the order used by the other two-entity routines.
                Case Transaction.TransactionType.ResidentDebtWriteoff : PostResidentDebtWriteoff(Database, SecEntity, PrimaryEntity)
                Case Transaction.TransactionType.ResidentDebtTransfer : PostResidentDebtTransfer(Database, PrimaryEntity, SecEntity, ThirdEntity)
                Case Transaction.TransactionType.PettyCashReceipt : PostPettyCashReceipt(Database)
                Case Transaction.TransactionType.CollectAllowanceAdd : PostCollectAllowanceAdd(Database, PrimaryEntity, Detail)
                Case Transaction.TransactionType.CollectAllowanceDisburse : PostCollectAllowanceDisburse(Database, PrimaryEntity, Detail)
                ' The types from here through AutoTransactionWaiverVoid are matched with empty
                ' bodies so that they never reach Case Else. A new type with no ledger effect must
                ' be added to this list, or Post will throw for it unless IsVoidTransaction
                ' accepts it.
                Case Transaction.TransactionType.PettyCashCount '  Do Nothing
                Case Transaction.TransactionType.CloseChildAccount '  Do nothing
                Case Transaction.TransactionType.CloseEntity '  Do Nothing
                Case Transaction.TransactionType.ReleaseGroup '  Do Nothing
                Case Transaction.TransactionType.FundSweep '  Do Nothing
                Case Transaction.TransactionType.FundSweepVoid '  Do Nothing
                Case Transaction.TransactionType.Invoice '  Do Nothing
                Case Transaction.TransactionType.InvoiceVoid '  Do Nothing
                Case Transaction.TransactionType.OpenChildAccount '  Do Nothing
                Case Transaction.TransactionType.OpenChildAccountVoid '  Do Nothing
                Case Transaction.TransactionType.OpenEntity '  Do Nothing
                Case Transaction.TransactionType.OpenEntityVoid '  Do Nothing
                Case Transaction.TransactionType.PostChange '  Do Nothing
                Case Transaction.TransactionType.ResidentRelease
                Case Transaction.TransactionType.ResidentReleaseVoid '  Do Nothing
                Case Transaction.TransactionType.PeriodClose
                Case Transaction.TransactionType.PeriodCloseVoid
                Case Transaction.TransactionType.CustomerInvoice
                Case Transaction.TransactionType.InventoryAdjust
                Case Transaction.TransactionType.PurchaseOrder
                Case Transaction.TransactionType.POReceipt
                Case Transaction.TransactionType.InventoryCredit
                Case Transaction.TransactionType.PurchaseOrderCancel
                Case Transaction.TransactionType.InventoryBackorder
                Case Transaction.TransactionType.InventoryBackorderFill
                Case Transaction.TransactionType.InventoryBackorderFillBuildKitItem
                Case Transaction.TransactionType.ComboTransaction
                Case Transaction.TransactionType.Bond
                Case Transaction.TransactionType.BondCancel
                Case Transaction.TransactionType.BondsmanBondPay
                Case Transaction.TransactionType.InventoryKitBuild
                Case Transaction.TransactionType.InventoryKitBuildVoid
                Case Transaction.TransactionType.AutoTransactionWaiver
                Case Transaction.TransactionType.AutoTransactionWaiverVoid

                ' Any type not listed above is posted as a void through PostVoid(False, False)
                ' when IsVoidTransaction is true. Otherwise the numeric Type value goes into the
                ' thrown message.
                Case Else ' should be a void of some sort
                    If IsVoidTransaction() Then
                        PostVoid(False, False)
                    Else
                        Throw New Exception("Unknown Posting Type: " & Me.Type)
                    End If
            End Select

            ' This check runs only after a successful dispatch and only for inventory item types,
            ' including InventoryBackorderFillBuildKitItem, which has no posting of its own above.
            Select Case Type
                Case TransactionType.InventorySaleItem, TransactionType.InventoryAdjustItem, TransactionType.PurchaseOrderItem, TransactionType.POReceiptItem, TransactionType.InventoryReceiptItem,
                     TransactionType.PurchaseOrderCancelItem, TransactionType.InventoryBackorderItem, TransactionType.InventoryBackorderFillItem, TransactionType.InventoryAdjustKitItem, TransactionType.InventoryBackorderFillBuildKitItem
                    If TopLevelPost Then
                        ' This counts product transactions (ProductID > 0) whose DatePosted is
                        ' later than this one's, compared to the millisecond. PostPOReceiptItem
                        ' derives average cost from the balances present at posting time. A
                        ' back-dated inventory posting therefore changes what later postings saw,
                        ' so one later row is enough to repost them all. Nested posts with
                        ' TopLevelPost False skip the check.
                        If Globals.GlobalSettings.Database.SQLScalar("SELECT COUNT(TransactionID) FROM Transactions WHERE DatePosted > '" & DatePosted.ToString("yyyy-MM-dd HH:mm:ss.fff") & "' AND ProductID > 0") > 0 Then
                            RepostInventoryTransactions(Nothing)
                        End If
                    End If
            End Select
        Else
            ' A blocked booking reports the primary entity's DisplayName. PrimaryEntity is never
            ' Nothing here, because BookingValid can only be cleared inside the PrimaryEntityID
            ' branch.
            Throw New ZeroBookingIDException(PrimaryEntity.DisplayName)
        End If
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Collect Allowance Add Posting
    '  DR:  Money on Hand Dr: 88100
    '  CR:  SiteFund Transfer Cr: 88200
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostCollectAllowanceAdd(ByRef Database As clDatabase.Database, ByVal PrimaryEntity As FinancialEntity, ByVal Detail As TransactionDetail)
        ' The held allowance account is found with no entity and a zero reference. The resident
        ' allowance account is keyed by the primary entity and by the detail's RemoteEntityID, so
        ' each remote entity has its own resident allowance account.
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList

        DebitLedger.DBFindAccount(True, AccountList.AccountType.COLLECT_HELD_ALLOWANCE, Nothing, Nothing, 0, 0, True)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.COLLECT_RESIDENT_ALLOWANCE, PrimaryEntity, Nothing, Detail.RemoteEntityID, 0, True)
        ' WriteAmount is moved from the resident allowance account into the held allowance
        ' account.
        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), WriteAmount, 0)

        ' Every list taken from GetAccountList in these routines is cleared and has PoolLock reset
        ' at the end. Keep that pairing when adding another list.
        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Collect Allowance Disburse Posting
    '  DR:  SiteFund Transfer Dr: 88200
    '  CR:  Money on Hand Cr: 88100
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostCollectAllowanceDisburse(ByRef Database As clDatabase.Database, ByVal PrimaryEntity As FinancialEntity, ByVal Detail As TransactionDetail)
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList

        ' This mirrors PostCollectAllowanceAdd with debit and credit swapped. A disburse of the
        ' same WriteAmount and RemoteEntityID reverses an earlier add on both accounts.
        DebitLedger.DBFindAccount(True, AccountList.AccountType.COLLECT_RESIDENT_ALLOWANCE, PrimaryEntity, Nothing, Detail.RemoteEntityID, 0, True)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.COLLECT_HELD_ALLOWANCE, Nothing, Nothing, 0, 0, True)
        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), WriteAmount, 0)

        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Resident Credit Dr: 8150
    '  Resident Debt CR: 1200
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostResidentDebtTransfer(ByRef Database As clDatabase.Database, ByVal PrimaryEntity As FinancialEntity, ByVal SecEntity As FinancialEntity, ByVal ThirdEntity As FinancialEntity)
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList

        ' Both accounts are looked up with the primary and secondary entities together, and the
        ' same WriteAmount moves from sales charged to resident debt.
        DebitLedger.DBFindAccount(True, AccountList.AccountType.INCOME_SALES_CHARGED, PrimaryEntity, SecEntity, 0, 0, True)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.ASSET_RESIDENT_DEBT, PrimaryEntity, SecEntity, 0, 0, True)

        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), WriteAmount, 0)

        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  PettyCash Receipt
    '  DR:  PettyCash Dr: 1100
    '  CR:  Bank Account Cr: 1000
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostPettyCashReceipt(ByRef Database As clDatabase.Database)
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList

        Dim CDL As New CashDrawerList
        ' The drawer is loaded by the transaction's CashDrawerID. Its BankAccountID, not the
        ' transaction's, selects the bank for the credit side.
        CDL.DBFind(CashDrawerList.DBFindEnum.ByID, CashDrawerID)
        CDL.Item(0).LoadAccounts()

        CDL.DBFind(CashDrawerList.DBFindEnum.ByID, CashDrawerID)
        CDL.Item(0).LoadAccounts()

        Dim Bank As BankAccount = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, CDL.Item(0).BankAccountID)
        Bank.LoadAccounts()

        ' The debit is the drawer's cash drawer account, matched on the drawer's LedgerReference
        ' and the bank ID. The credit is the bank's own asset account, matched on the bank's
        ' LedgerReference. Both Finds search the account collections loaded just above.
        Dim Debit As Account = CDL.Item(0).Accounts.Find(AccountList.AccountType.ASSET_CASH_DRAWER, Nothing, Nothing, CDL.Item(0).LedgerReference, Bank.BankAccountID, True)
        Dim Credit As Account = Bank.Accounts.Find(AccountList.AccountType.ASSET_BANK_ACCOUNT, Nothing, Nothing, Bank.LedgerReference, Bank.BankAccountID, True)
        DBUpdateLedger(Database, Debit, Credit, WriteAmount, 0)

        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Credit Resident Balances Dr: 5301
    '  Credit Resident Balances Cr: 2000
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostBalanceForward(ByRef Database As clDatabase.Database, ByVal PrimaryEntity As FinancialEntity)
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList

        ' The expense account is looked up with reference 2, where PostAdd passes 1 for the same
        ' account type, so a balance forward lands on a different expense account than a cash add.
        ' The liability side passes 1.
        DebitLedger.DBFindAccount(True, AccountList.AccountType.EXPENSE_RESIDENT_INCOME, PrimaryEntity, Nothing, 2, BankAccountID, True)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.LIAB_RESIDENT_BALANCES, PrimaryEntity, Nothing, 1, BankAccountID, True)
        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), WriteAmount, 0)

        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  ACH Deposit - We will debit ACH receipts and accounts receivable (similar to a check deposit)
    '                Dr: 1000 Bank Account (.5 * BankID)
    '                Cr: Income from ACH Receipts
    '
    '                Dr: 5303 Accounts Receivable (Account 5303 + BankID * 1 + SiteID * 10)
    '                Cr: Resident Balances
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostACHDeposit(ByRef Database As clDatabase.Database, ByRef PrimaryEntity As FinancialEntity)
        Dim Bank As BankAccount
        Dim BankLedger As Account
        Dim EntityLedger As Account
        Dim AccountsReceivable As Account
        Dim ReceiptLedger As AccountList = Globals.GlobalSettings.GetAccountList

        ' The bank comes from the transaction's BankAccountID. The first account loaded for it is
        ' expected to be the bank asset account, and the guard throws before anything is written
        ' if it is not.
        Bank = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, BankAccountID)
        Bank.LoadAccounts()

        BankLedger = Bank.Accounts(0)

        If BankLedger.AccountNumber <> AccountList.AccountType.ASSET_BANK_ACCOUNT Then Throw New Exception("Bad Accounts passed to PostACHDeposit.  Contact technical support.")

        PrimaryEntity.LoadAccounts()

        ' The entity's ACH receipt account is chosen per bank and must be INCOME_ACH_RECEIPTS.
        ' Both guards run before the first write, so a wrong account leaves nothing half posted.
        EntityLedger = PrimaryEntity.GetACHDepositAccount(Bank.BankAccountID)

        If EntityLedger.AccountNumber <> AccountList.AccountType.INCOME_ACH_RECEIPTS Then Throw New Exception("Bad Accounts passed to PostACHDeposit. Contact technical support.")

        ' The first entry debits the bank and credits ACH income for the full WriteAmount,
        ' whatever the entity's group.
        DBUpdateLedger(Database, BankLedger, EntityLedger, WriteAmount, 0)

        ' The entity's primary account is the balance account that the second entry credits. Its
        ' expected type depends on the entity group checked below.
        AccountsReceivable = PrimaryEntity.GetPrimaryAccount(BankAccountID)

        ' A resident must have LIAB_RESIDENT_BALANCES as its primary account, and the debit is its
        ' resident ACH income expense account. A site fund instead needs LIAB_FUND_BALANCE and
        ' uses EXPENSE_FUND_ACHRECEIPT. Any other group gets only the bank entry above.
        If PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            If AccountsReceivable.AccountNumber <> AccountList.AccountType.LIAB_RESIDENT_BALANCES Then Throw New Exception("Bad resident account in PostAdd. Contact technical support.")
            ReceiptLedger.DBFindAccount(True, AccountList.AccountType.EXPENSE_RESIDENT_ACH_INCOME, PrimaryEntity, Nothing, 0, BankAccountID, True)
            DBUpdateLedger(Database, ReceiptLedger(0), AccountsReceivable, WriteAmount, 0)
        End If

        If PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund Then
            If AccountsReceivable.AccountNumber <> AccountList.AccountType.LIAB_FUND_BALANCE Then Throw New Exception("Bad resident account in PostAdd. Contact technical support.")
            ReceiptLedger.DBFindAccount(True, AccountList.AccountType.EXPENSE_FUND_ACHRECEIPT, PrimaryEntity, Nothing, 0, BankAccountID, True)
            DBUpdateLedger(Database, ReceiptLedger(0), AccountsReceivable, WriteAmount, 0)
        End If
        ' Remove is called on the primary account once both branches are done, even when neither
        ' branch posted.
        AccountsReceivable.Remove()
        ReceiptLedger.Clear() : ReceiptLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Cash Deposit - We will debit cash receipts and resident balances, (this may or may not involve a resident)
    '                 Dr: Cash Drawer
    '                 Cr: Income from Cash Receipts
    '
    '                 Dr: 5301 Resident Balance (5600 for a site fund)
    '                 Cr: Resident Balances
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostAdd(ByRef Database As clDatabase.Database, ByRef PrimaryEntity As FinancialEntity)
        Dim CDL As New CashDrawerList
        Dim CashLedger As Account
        Dim ResidentBalanceLedger As Account
        Dim EntityLedger As Account
        Dim ResidentList As AccountList = Globals.GlobalSettings.GetAccountList

        ' The drawer's first loaded account must be the cash drawer asset account. The guard below
        ' throws before any ledger write if it is not.
        CDL.DBFind(CashDrawerList.DBFindEnum.ByID, CashDrawerID)
        CDL.Item(0).LoadAccounts()

        CashLedger = CDL.Item(0).Accounts(0)

        If CashLedger.AccountNumber <> AccountList.AccountType.ASSET_CASH_DRAWER Then Throw New Exception("Bad Accounts passed to PostAdd.  Contact technical support.")

        PrimaryEntity.LoadAccounts()

        ' The cash receipt account is chosen by the drawer's BankAccountID. The balance account
        ' below is chosen by the transaction's BankAccountID.
        EntityLedger = PrimaryEntity.GetCashReceiptAccount(CDL(0).BankAccountID)

        If EntityLedger.AccountNumber <> AccountList.AccountType.INCOME_CASH_RECEIPTS Then Throw New Exception("Bad Accounts passed to PostAdd. Contact technical support.")

        ' The first entry debits the cash drawer and credits cash receipts for the full
        ' WriteAmount.
        DBUpdateLedger(Database, CashLedger, EntityLedger, WriteAmount, 0)

        ResidentBalanceLedger = PrimaryEntity.GetPrimaryAccount(BankAccountID)

        ' Residents need LIAB_RESIDENT_BALANCES and debit their resident income expense account,
        ' found with reference 1. Site funds need LIAB_FUND_BALANCE and debit
        ' EXPENSE_FUND_CASHRECEIPT. Any other group gets only the drawer entry.
        If PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            If ResidentBalanceLedger.AccountNumber <> AccountList.AccountType.LIAB_RESIDENT_BALANCES Then Throw New Exception("Bad resident account in PostAdd. Contact technical support.")
            ResidentList.DBFindAccount(True, AccountList.AccountType.EXPENSE_RESIDENT_INCOME, PrimaryEntity, Nothing, 1, BankAccountID, True)
            DBUpdateLedger(Database, ResidentList(0), ResidentBalanceLedger, WriteAmount, 0)
        End If

        If PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund Then
            If ResidentBalanceLedger.AccountNumber <> AccountList.AccountType.LIAB_FUND_BALANCE Then Throw New Exception("Bad resident account in PostAdd. Contact technical support.")
            ResidentList.DBFindAccount(True, AccountList.AccountType.EXPENSE_FUND_CASHRECEIPT, PrimaryEntity, Nothing, 0, BankAccountID, True)
            DBUpdateLedger(Database, ResidentList(0), ResidentBalanceLedger, WriteAmount, 0)
        End If

        ' As in PostACHDeposit, the balance account has Remove called on it after both branches,
        ' whichever group applied.
        ResidentBalanceLedger.Remove()
        ResidentList.Clear() : ResidentList.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Adjustments
    '                Dr: DBAccountID
    '                Cr: CRAccountID
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostAdjustment(ByRef Database As clDatabase.Database)
        ' ------------------------------------------------------------------------------------------------------------------------------------------------
        '  Get Accounts
        ' ------------------------------------------------------------------------------------------------------------------------------------------------
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        ' An adjustment posts between the exact account IDs stored on the transaction in
        ' DBAccountID and CRAccountID. No account type is checked, so any pair of stored IDs is
        ' accepted.
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList

        DebitLedger.DBFind(True, AccountList.DBFindEnum.AccountID, DBAccountID)
        CreditLedger.DBFind(True, AccountList.DBFindEnum.AccountID, CRAccountID)

        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), WriteAmount, 0)

        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Bank Interest - We will debit the bank account and credit Bank Interest Receivable.  Then we will
    '                  debit the Interest Expense and credit Interest Payable
    '                  Dr: 1000 Bank Account                          - Using the BankID Parameter
    '                  Cr: 4100 Bank Interest Receivable              - Using the BankID Parameter
    '
    '                  Dr: 5602 Interest Expense                      - Using the BankID Parameter
    '                  Cr: 2100 Interest Payable                      - Using the BankID Parameter
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostBankInterest(ByRef Database As clDatabase.Database, ByRef PrimaryEntity As FinancialEntity)
        ' ------------------------------------------------------------------------------------------------------------------------------------------------
        '  Get accounts
        ' ------------------------------------------------------------------------------------------------------------------------------------------------
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim BankLedger As BankAccountList

        ' The bank record is loaded only for its LedgerReference, which selects the bank asset and
        ' bank income accounts in the first entry.
        BankLedger = New BankAccountList
        BankLedger.DBFind(BankAccountList.DBFindEnum.ByID, BankAccountID)

        ' The first pair is found with no entity and passes False as the last argument, where
        ' every other lookup in this file passes True.
        DebitLedger.DBFindAccount(True, AccountList.AccountType.ASSET_BANK_ACCOUNT, Nothing, Nothing, BankLedger(0).LedgerReference, BankAccountID, False)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.INCOME_BANK_ACCOUNT, Nothing, Nothing, BankLedger(0).LedgerReference, BankAccountID, False)

        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), WriteAmount, 0)

        ' ------------------------------------------------------------------------------------------------------------------------------------------------
        '  Credit increase Interest Payable
        ' ------------------------------------------------------------------------------------------------------------------------------------------------
        DebitLedger.DBFindAccount(True, AccountList.AccountType.EXPENSE_FUND_BANKCREDIT, PrimaryEntity, Nothing, 0, BankAccountID, True)
        ' The second entry reuses the same lists and WriteAmount against the primary entity's fund
        ' expense and fund balance accounts. The interest therefore lands on both the bank
        ' accounts and the entity's fund.
        CreditLedger.DBFindAccount(True, AccountList.AccountType.LIAB_FUND_BALANCE, PrimaryEntity, Nothing, 0, BankAccountID, True)

        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), WriteAmount, 0)

        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Post Item to Inventory (Purchase Order)
    '                Dr: 99101
    '                Cr: 99400
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostPurchaseOrderItem(ByRef Database As clDatabase.Database, ByVal InventoryLocation As FinancialEntity)
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList

        ' Purchase order items post the quantity Qty, not WriteAmount. The accounts are keyed by
        ' location and ProductID, with no bank account.
        DebitLedger.DBFindAccount(True, AccountList.AccountType.INVENTORY_QTY_ONORDER, InventoryLocation, Nothing, ProductID, Nothing, True)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.INVENTORY_QTY_PURCHASES, InventoryLocation, Nothing, ProductID, Nothing, True)
        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), Qty, 0)

        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Post Item to Inventory  (Cancelling Purchase Order Items)
    '                Dr: 99400
    '                Cr: 99101
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostPurchaseOrderCancelItem(ByRef Database As clDatabase.Database, ByVal InventoryLocaiton As FinancialEntity)
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList

        ' This is the reverse of PostPurchaseOrderItem. Cancelling the same Qty returns the
        ' on-order and purchases quantity accounts to where they were before the order.
        DebitLedger.DBFindAccount(True, AccountList.AccountType.INVENTORY_QTY_PURCHASES, InventoryLocaiton, Nothing, ProductID, Nothing, True)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.INVENTORY_QTY_ONORDER, InventoryLocaiton, Nothing, ProductID, Nothing, True)
        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), Qty, 0)

        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Post Item to Inventory (PO Receipt)
    '                Dr 1900 / Cr 4900     (Amount)
    '                Dr 99100 / Cr 99101   (Quantity)
    '                Dr 99900 / Cr 99901   (Booking Unit Cost)
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostPOReceiptItem(ByRef Database As clDatabase.Database, ByVal InventoryLocation As FinancialEntity)
        ' PreviousBalance holds the on-hand quantity. PreviousCost and NewBalance hold per-unit
        ' average costs, kept on the average cost account.
        Dim PreviousBalance As Integer
        Dim PreviousCost As Decimal
        Dim CostUpdate As Boolean = False
        Dim NewBalance As Decimal
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList

        DebitLedger.DBFindAccount(True, AccountList.AccountType.ASSET_INVENTORY, InventoryLocation, Nothing, ProductID, Nothing, True)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.INCOME_INVENTORY_RECEIPTS, InventoryLocation, Nothing, ProductID, Nothing, True)
        ' The value entry moves WriteAmount into inventory assets. The quantity and average-cost
        ' entries below are posted separately, on their own accounts.
        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), WriteAmount, 0)

        DebitLedger.DBFindAccount(True, AccountList.AccountType.INVENTORY_QTY_ONHAND, InventoryLocation, Nothing, ProductID, Nothing, True)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.INVENTORY_QTY_ONORDER, InventoryLocation, Nothing, ProductID, Nothing, True)
        ' The on-hand balance is read before the quantity post so that it reflects stock before
        ' this receipt. The average-cost formula depends on that.
        PreviousBalance = DebitLedger(0).Balance
        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), Qty, 0)

        DebitLedger.DBFindAccount(True, AccountList.AccountType.INVENTORY_AVERAGE_COST, InventoryLocation, Nothing, ProductID, Nothing, True)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.INVENTORY_AVERAGE_COST_CONTRA, InventoryLocation, Nothing, ProductID, Nothing, True)
        ' The current average cost is read with BalancePrecise because cost per unit needs more
        ' precision than the amount balances.
        PreviousCost = DebitLedger(0).BalancePrecise
        ' Weighted average: with 10 on hand at 2.00 and a receipt of Qty 5 for WriteAmount 3000,
        ' the result is (10 × 2.00 + 30.00) / 15 = 3.3333… The zero check keeps the divisor from
        ' being zero, and the PreviousBalance > 0 check keeps empty or negative stock from
        ' weighting the result.
        If PreviousBalance + Qty <> 0 AndAlso PreviousBalance > 0 Then
            NewBalance = (((PreviousBalance * PreviousCost) + (CDec(WriteAmount) / 100)) / (PreviousBalance + Qty))
            CostUpdate = True
        ElseIf Qty <> 0 Then
            NewBalance = (CDec(WriteAmount) / 100) / Qty
            CostUpdate = True
        End If
        If CostUpdate Then
            ' The average cost is stored as an account balance, so only the change is posted. In
            ' the weighted example, 3.3333… − 2.00 = 1.3333… goes through DBUpdateLedgerPrecise. A
            ' zero change writes nothing.
            Dim Difference As Decimal = NewBalance - PreviousCost
            If Difference <> 0 Then
                DBUpdateLedgerPrecise(Database, DebitLedger(0), CreditLedger(0), Difference, 0)
            End If
        End If

        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub
#End Region

End Class
