' Turns a transaction into double-entry ledger postings and builds inventory item transactions
' that are posted the same way. Each posting routine finds its debit and credit accounts, usually
' through pooled lists from GetAccountList or an entity's own accounts. It hands each pair with
' one amount to DBUpdateLedger, then clears and unlocks every pooled list it took. Inventory
' routines also keep quantity and average-cost accounts keyed by location and ProductID.
' PostInventoryIn re-averages the unit cost there, and PostInventoryCost reads it back. The public
' item builders create child transactions with NewInventoryItem and save, then post, them through
' SaveAndPostItem; purchase order receipt and cancel run their writes in one database transaction
' that is rolled back and rethrown on any exception.
Imports clDatabase.Database

Partial Public Class Transaction
    Inherits TableBase

#Region " Posting Routines (called by the Post dispatcher) "

    ''' <summary>
    ''' Finds the two accounts and writes one balanced journal pair, in the form every posting
    ''' routine uses: lists from GetAccountList, DBUpdateLedger, then clear and unlock.
    ''' </summary>
    Private Sub PostPair(ByRef Database As clDatabase.Database,
                         ByVal DebitType As AccountList.AccountType, ByVal DebitEntity As FinancialEntity, ByVal DebitSec As FinancialEntity, ByVal DebitExtra As Long,
                         ByVal CreditType As AccountList.AccountType, ByVal CreditEntity As FinancialEntity, ByVal CreditSec As FinancialEntity, ByVal CreditExtra As Long,
                         ByVal Amount As Long)
        ' Two separate lists are taken so the debit match is still at index 0 after the credit
        ' search runs.
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList

        ' Both searches are scoped to this transaction's BankAccountID, and only the first match,
        ' index 0, is posted; DebitExtra and CreditExtra select a sub-account, such as a resident
        ' balance bucket in the transfer routines.
        DebitLedger.DBFindAccount(True, DebitType, DebitEntity, DebitSec, DebitExtra, BankAccountID, True)
        CreditLedger.DBFindAccount(True, CreditType, CreditEntity, CreditSec, CreditExtra, BankAccountID, True)
        ' Amount goes to the debit account given first and the credit account given second, in the
        ' Dr/Cr order of the routine headers.
        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), Amount, 0)

        ' The lists are released only after the update, since the accounts passed to
        ' DBUpdateLedger were read from them.
        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub

    ''' <summary>
    ''' The balance bucket a bill payment is taken from: the savings bill types pay from their
    ''' savings bucket, every other bill from the payer's primary balance account.
    ''' </summary>
    Private Function GetBillPayerAccount(ByVal Payer As FinancialEntity) As Account
        ' Unspecified is the fallback: it stays set for any payer that is not a resident and for
        ' any bill type not listed below, and then the payer's primary account is returned.
        Dim Bucket As ResidentBalanceType.ResidentBalanceTypeEnum = ResidentBalanceType.ResidentBalanceTypeEnum.Unspecified
        ' Only residents are mapped to savings buckets; other payers skip the Select entirely.
        If Payer.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            Select Case BillType
                Case BillTypeEnum.SavingsMain, BillTypeEnum.SavingsMainSettlement : Bucket = ResidentBalanceType.ResidentBalanceTypeEnum.Savings
                ' Example: a resident paying a SavingsSecondSettlement bill pays from the
                ' SavingsSecondary bucket, while a site fund paying the same bill type still pays
                ' from its primary account.
                Case BillTypeEnum.SavingsSecond, BillTypeEnum.SavingsSecondSettlement : Bucket = ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary
                Case BillTypeEnum.SavingsMedical : Bucket = ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical
            End Select
        End If
        If Bucket = ResidentBalanceType.ResidentBalanceTypeEnum.Unspecified Then Return Payer.GetPrimaryAccount(BankAccountID)

        ' A plain New list is used here rather than the pool, so nothing has to be cleared or
        ' unlocked before returning; Bucket is passed as the sub-account key of the resident
        ' balance account.
        Dim Ledger As New AccountList
        Ledger.DBFindAccount(True, AccountList.AccountType.LIAB_RESIDENT_BALANCES, Payer, Nothing, Bucket, BankAccountID, True)
        Return Ledger(0)
    End Function

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Bank Service Charge - the reverse of Bank Interest
    '                  Dr: 5100 Bank Account Expense                  - Using the BankID Parameter
    '                  Cr: 1000 Bank Account                          - Using the BankID Parameter
    '
    '                  Dr: 2100 Fund Balance
    '                  Cr: 4603 Fund Disbursement (Bank Debit)
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostBankCharge(ByRef Database As clDatabase.Database, ByRef PrimaryEntity As FinancialEntity)
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList
        ' The bank's LedgerReference, not its ID, is the key passed to pick the expense and asset
        ' accounts tied to this bank.
        Dim BankLedger As New BankAccountList

        BankLedger.DBFind(BankAccountList.DBFindEnum.ByID, BankAccountID)

        DebitLedger.DBFindAccount(True, AccountList.AccountType.EXPENSE_BANK_ACCOUNT, Nothing, Nothing, BankLedger(0).LedgerReference, BankAccountID, True)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.ASSET_BANK_ACCOUNT, Nothing, Nothing, BankLedger(0).LedgerReference, BankAccountID, False)
        ' WriteAmount is posted to both pairs, so the bank-side and fund-side entries always carry
        ' the same amount.
        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), WriteAmount, 0)

        ' The fund pair is searched into the same two lists and index 0 is read again, so the fund
        ' accounts for PrimaryEntity, with sub key 0, take the place of the bank accounts for this
        ' second update.
        DebitLedger.DBFindAccount(True, AccountList.AccountType.LIAB_FUND_BALANCE, PrimaryEntity, Nothing, 0, BankAccountID, True)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.INCOME_FUND_DISBURSE_BANKDEBIT, PrimaryEntity, Nothing, 0, BankAccountID, True)
        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), WriteAmount, 0)

        ' The pooled lists are released once, after both pairs.
        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Bill - the payer owes the payee; the sale is unrealized until paid
    '                Dr: the payer's debt account for the payee (GetDebtAccount: 1200 for a resident,
    '                    1500/1600 for a site fund, 1300 vendor, 1400 customer site)
    '                Cr: 4300 Sales Charged (payer, payee)
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostBill(ByRef Database As clDatabase.Database, ByVal PrimaryEntity As FinancialEntity, ByVal SecEntity As FinancialEntity)
        ' Only the sales account needs a list; the debit comes straight from the payer's
        ' GetDebtAccount for the payee.
        Dim SalesLedger As AccountList = Globals.GlobalSettings.GetAccountList

        ' The sales account is searched by both payer and payee, with the payer as primary entity.
        SalesLedger.DBFindAccount(True, AccountList.AccountType.INCOME_SALES_CHARGED, PrimaryEntity, SecEntity, 0, BankAccountID, True)
        DBUpdateLedger(Database, PrimaryEntity.GetDebtAccount(SecEntity), SalesLedger(0), WriteAmount, 0)

        SalesLedger.Clear() : SalesLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Bill Payment
    '                Dr: 2000 Resident Balance (or the payer's fund/savings balance)
    '                Cr: the payer's debt account for the payee
    '
    '                Dr: 5302 Realized Sales (payer, payee)
    '                Cr: the payee's balance (2100 for a fund)
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostBillPayment(ByRef Database As clDatabase.Database, ByVal PrimaryEntity As FinancialEntity, ByVal SecEntity As FinancialEntity)
        Dim SalesLedger As AccountList = Globals.GlobalSettings.GetAccountList

        ' First pair: clears the debt PostBill raised, taking the money from the bucket
        ' GetBillPayerAccount picks, so a resident's savings bill reduces that savings bucket
        ' instead of the main balance.
        DBUpdateLedger(Database, GetBillPayerAccount(PrimaryEntity), PrimaryEntity.GetDebtAccount(SecEntity), WriteAmount, 0)

        SalesLedger.DBFindAccount(True, AccountList.AccountType.EXPENSE_REALIZED_SALES, PrimaryEntity, SecEntity, 0, BankAccountID, True)
        ' Second pair: the payee's primary account for this bank is credited with the same
        ' WriteAmount.
        DBUpdateLedger(Database, SalesLedger(0), SecEntity.GetPrimaryAccount(BankAccountID), WriteAmount, 0)

        SalesLedger.Clear() : SalesLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Disbursements (cash, check, ACH) - the reverse of an Add
    '                Dr: 5200 Disbursements (entity group)
    '                Cr: Cash Drawer (cash) / 1000 Bank Account (check, ACH)
    '
    '                Dr: 2000 Resident Balance (2100 for a site fund)
    '                Cr: 4350 Resident Disbursement (4600/4601/4606 for a site fund)
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostDisbursement(ByRef Database As clDatabase.Database, ByVal PrimaryEntity As FinancialEntity, ByVal PaidFrom As Account, ByVal FundDisburseType As AccountList.AccountType)
        Dim ExpenseLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim IncomeLedger As AccountList = Globals.GlobalSettings.GetAccountList

        ' The expense leg is posted for every entity group; PaidFrom, chosen by the wrappers
        ' below, decides whether the drawer or the bank is credited.
        ExpenseLedger.DBFindAccount(True, AccountList.AccountType.EXPENSE_DISBURSEMENTS, PrimaryEntity, Nothing, 0, BankAccountID, True)
        DBUpdateLedger(Database, ExpenseLedger(0), PaidFrom, WriteAmount, 0)

        ' Like PostAdd, only residents and site funds get the balance entry.
        If PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            ' Residents always use the resident disbursement account with the fixed sub key 1,
            ' whichever payment method called; FundDisburseType is not used on this branch.
            IncomeLedger.DBFindAccount(True, AccountList.AccountType.INCOME_RESIDENT_DISBURSE, PrimaryEntity, Nothing, 1, BankAccountID, True)
            DBUpdateLedger(Database, PrimaryEntity.GetPrimaryAccount(BankAccountID), IncomeLedger(0), WriteAmount, 0)
        ElseIf PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund Then
            ' Site funds use the method-specific income type passed in, e.g.
            ' INCOME_FUND_DISBURSE_CHECK from PostCheck.
            IncomeLedger.DBFindAccount(True, FundDisburseType, PrimaryEntity, Nothing, 0, BankAccountID, True)
            DBUpdateLedger(Database, PrimaryEntity.GetPrimaryAccount(BankAccountID), IncomeLedger(0), WriteAmount, 0)
        End If

        ' For any other entity group only the expense pair is posted, and both lists are still
        ' released.
        ExpenseLedger.Clear() : ExpenseLedger.PoolLock = False
        IncomeLedger.Clear() : IncomeLedger.PoolLock = False
    End Sub

    ''' <summary>
    ''' Reads the bank from the global list of all banks, loads its accounts, and takes the first
    ''' one as the bank ledger; a first account of any other type throws instead of posting.
    ''' </summary>
    Private Function GetBankLedger() As Account
        Dim Bank As BankAccount = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, BankAccountID)
        Bank.LoadAccounts()
        Dim BankLedger As Account = Bank.Accounts(0)
        ' AccountNumber is compared directly with an AccountType value, so the type values and the
        ' account numbers share one range here.
        If BankLedger.AccountNumber <> AccountList.AccountType.ASSET_BANK_ACCOUNT Then Throw New Exception("Bad bank account in posting.  Contact technical support.")
        Return BankLedger
    End Function

    ''' <summary>
    ''' Each call reads the drawer for CashDrawerID from the database again, loads its accounts and
    ''' returns the first match.
    ''' </summary>
    Private Function GetCashDrawer() As CashDrawer
        Dim CDL As New CashDrawerList
        CDL.DBFind(CashDrawerList.DBFindEnum.ByID, CashDrawerID)
        CDL.Item(0).LoadAccounts()
        Return CDL.Item(0)
    End Function

    Private Sub PostCashDisbursement(ByRef Database As clDatabase.Database, ByRef PrimaryEntity As FinancialEntity)
        ' The drawer's first account must be its cash drawer asset, since it becomes the credit
        ' leg of the disbursement.
        Dim CashLedger As Account = GetCashDrawer().Accounts(0)
        If CashLedger.AccountNumber <> AccountList.AccountType.ASSET_CASH_DRAWER Then Throw New Exception("Bad Accounts passed to PostCashDisbursement.  Contact technical support.")
        PostDisbursement(Database, PrimaryEntity, CashLedger, AccountList.AccountType.INCOME_FUND_DISBURSE_CASH)
    End Sub

    Private Sub PostCheck(ByRef Database As clDatabase.Database, ByRef PrimaryEntity As FinancialEntity)
        ' Checks and ACH both pay from the bank asset ledger and differ only in the fund income
        ' type used for site funds.
        PostDisbursement(Database, PrimaryEntity, GetBankLedger(), AccountList.AccountType.INCOME_FUND_DISBURSE_CHECK)
    End Sub

    Private Sub PostACH(ByRef Database As clDatabase.Database, ByRef PrimaryEntity As FinancialEntity)
        PostDisbursement(Database, PrimaryEntity, GetBankLedger(), AccountList.AccountType.INCOME_FUND_DISBURSE_ACH)
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Money Count - the counted cash leaves the drawer for the bank
    '                Dr: 1050 Cash in Transit (drawer's bank)
    '                Cr: 1100 Cash Drawer
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostMoneyCount(ByRef Database As clDatabase.Database)
        ' The drawer's own BankAccountID picks the bank, not the transaction's BankAccountID, so
        ' the cash goes into transit for the bank the drawer belongs to.
        Dim Drawer As CashDrawer = GetCashDrawer()
        Dim Bank As BankAccount = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Drawer.BankAccountID)
        Bank.LoadAccounts()
        ' Both accounts come from loaded account lists through Find, matched by each owner's
        ' LedgerReference and bank, so no pooled list is taken and none is released.
        Dim Debit As Account = Bank.Accounts.Find(AccountList.AccountType.ASSET_CASH_IN_TRANSIT, Nothing, Nothing, Bank.LedgerReference, Bank.BankAccountID, True)
        Dim Credit As Account = Drawer.Accounts.Find(AccountList.AccountType.ASSET_CASH_DRAWER, Nothing, Nothing, Drawer.LedgerReference, Drawer.BankAccountID, True)
        ' ClrAmount, not WriteAmount, is the amount moved here.
        DBUpdateLedger(Database, Debit, Credit, ClrAmount, 0)
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Deposit - cash in transit reaches the bank
    '                Dr: 1000 Bank Account
    '                Cr: 1050 Cash in Transit
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostDeposit(ByRef Database As clDatabase.Database)
        ' The transaction's own BankAccountID picks the bank, and both legs are accounts of that
        ' one bank, so a deposit only moves money from in-transit to the bank balance.
        Dim Bank As BankAccount = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, BankAccountID)
        Bank.LoadAccounts()
        Dim Debit As Account = Bank.Accounts.Find(AccountList.AccountType.ASSET_BANK_ACCOUNT, Nothing, Nothing, Bank.LedgerReference, Bank.BankAccountID, True)
        Dim Credit As Account = Bank.Accounts.Find(AccountList.AccountType.ASSET_CASH_IN_TRANSIT, Nothing, Nothing, Bank.LedgerReference, Bank.BankAccountID, True)
        DBUpdateLedger(Database, Debit, Credit, WriteAmount, 0)
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Money Count Error - WriteAmount is the shortage (negative when over)
    '                Dr: 5101 Cash Over/Short (drawer)
    '                Cr: 1100 Cash Drawer
    '
    '                Dr: 2100 Over/Short Fund Balance
    '                Cr: 5603 Fund Count Error
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostMoneyCountError(ByRef Database As clDatabase.Database)
        ' Example: a drawer short by 5.00 has WriteAmount 500, debiting over/short and crediting
        ' the drawer 500; a drawer over by 2.00 has WriteAmount -200, so the same pair posts
        ' negative amounts and raises the drawer balance.
        Dim Drawer As CashDrawer = GetCashDrawer()
        Dim Debit As Account = Drawer.Accounts.Find(AccountList.AccountType.EXPENSE_CASH_OVERSHORT, Nothing, Nothing, Drawer.LedgerReference, Drawer.BankAccountID, True)
        Dim Credit As Account = Drawer.Accounts.Find(AccountList.AccountType.ASSET_CASH_DRAWER, Nothing, Nothing, Drawer.LedgerReference, Drawer.BankAccountID, True)
        DBUpdateLedger(Database, Debit, Credit, WriteAmount, 0)

        ' The over/short fund carries the difference.
        Dim Fund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.OverShortEntityID)
        If Fund IsNot Nothing Then
            ' The fund pair posts the same signed WriteAmount as the drawer pair.
            PostPair(Database, AccountList.AccountType.LIAB_FUND_BALANCE, Fund, Nothing, 0,
                     AccountList.AccountType.EXPENSE_FUND_COUNTERROR, Fund, Nothing, 0, WriteAmount)
        End If
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Petty Cash Count Error - WriteAmount is the shortage (negative when over)
    '                Dr: 4101 Petty Cash (drawer)
    '                Cr: 1100 Cash Drawer
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostPettyCashCountError(ByRef Database As clDatabase.Database)
        Dim Drawer As CashDrawer = GetCashDrawer()
        ' The petty cash account is searched into a pooled list while the drawer account comes
        ' from the drawer's loaded accounts, so only DebitLedger is released.
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        DebitLedger.DBFindAccount(True, AccountList.AccountType.INCOME_CASH_DRAWER_PETTY_CASH, Nothing, Nothing, Drawer.LedgerReference, Drawer.BankAccountID, True)
        Dim Credit As Account = Drawer.Accounts.Find(AccountList.AccountType.ASSET_CASH_DRAWER, Nothing, Nothing, Drawer.LedgerReference, Drawer.BankAccountID, True)
        DBUpdateLedger(Database, DebitLedger(0), Credit, WriteAmount, 0)
        DebitLedger.Clear() : DebitLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Resident balance bucket transfers (SubAccountKey = ResidentBalanceTypeEnum: 1 Main, 2 Savings, 3 Held ...)
    '                Savings XFER:         Dr 2000 Main      / Cr 2000 Savings bucket
    '                Savings Release XFER: Dr 2000 Savings   / Cr 2000 Main
    '                Held Funds XFER:      Dr 2000 Main      / Cr 2000 Held
    '                Held Funds Release:   Dr 2000 Held      / Cr 2000 Main
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostSavingsXFER(ByRef Database As clDatabase.Database, ByRef PrimaryEntity As FinancialEntity, ByVal SavingsReference As ResidentBalanceType.ResidentBalanceTypeEnum)
        ' Both legs are the resident balance account of the same resident; only the sub key
        ' differs: Main is debited and the caller's SavingsReference bucket is credited.
        PostPair(Database, AccountList.AccountType.LIAB_RESIDENT_BALANCES, PrimaryEntity, Nothing, ResidentBalanceType.ResidentBalanceTypeEnum.Main,
                 AccountList.AccountType.LIAB_RESIDENT_BALANCES, PrimaryEntity, Nothing, SavingsReference, WriteAmount)
    End Sub

    Private Sub PostSavingsReleaseXFER(ByRef Database As clDatabase.Database, ByRef PrimaryEntity As FinancialEntity, ByVal SavingsReference As ResidentBalanceType.ResidentBalanceTypeEnum)
        ' The mirror of PostSavingsXFER: the SavingsReference bucket is debited and Main credited,
        ' so a transfer followed by a release of the same amount and bucket nets to zero in both.
        PostPair(Database, AccountList.AccountType.LIAB_RESIDENT_BALANCES, PrimaryEntity, Nothing, SavingsReference,
                 AccountList.AccountType.LIAB_RESIDENT_BALANCES, PrimaryEntity, Nothing, ResidentBalanceType.ResidentBalanceTypeEnum.Main, WriteAmount)
    End Sub

    Private Sub PostHeldFundsXFER(ByRef Database As clDatabase.Database, ByRef PrimaryEntity As FinancialEntity)
        ' The same pattern with the fixed Held bucket in place of a caller-chosen savings bucket.
        PostPair(Database, AccountList.AccountType.LIAB_RESIDENT_BALANCES, PrimaryEntity, Nothing, ResidentBalanceType.ResidentBalanceTypeEnum.Main,
                 AccountList.AccountType.LIAB_RESIDENT_BALANCES, PrimaryEntity, Nothing, ResidentBalanceType.ResidentBalanceTypeEnum.Held, WriteAmount)
    End Sub

    Private Sub PostHeldFundsRelease(ByRef Database As clDatabase.Database, ByRef PrimaryEntity As FinancialEntity)
        ' Reverses the PostHeldFundsXFER pair for the amount released.
        PostPair(Database, AccountList.AccountType.LIAB_RESIDENT_BALANCES, PrimaryEntity, Nothing, ResidentBalanceType.ResidentBalanceTypeEnum.Held,
                 AccountList.AccountType.LIAB_RESIDENT_BALANCES, PrimaryEntity, Nothing, ResidentBalanceType.ResidentBalanceTypeEnum.Main, WriteAmount)
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Resident Debt Writeoff
    '                Dr: 5350 Resident Writeoff (resident, fund)
    '                Cr: the resident's debt account for the fund (1200)
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostResidentDebtWriteoff(ByRef Database As clDatabase.Database, ByVal Fund As FinancialEntity, ByVal Resident As FinancialEntity)
        Dim WriteoffLedger As AccountList = Globals.GlobalSettings.GetAccountList

        ' The writeoff expense is searched with the resident as primary and the fund as secondary,
        ' the opposite of this routine's argument order.
        WriteoffLedger.DBFindAccount(True, AccountList.AccountType.EXPENSE_RESIDENT_WRITEOFF, Resident, Fund, 0, BankAccountID, True)
        ' The credit is Resident.GetDebtAccount(Fund), the same account PostBill debits when this
        ' resident is billed by this fund, so the writeoff reduces that debt.
        DBUpdateLedger(Database, WriteoffLedger(0), Resident.GetDebtAccount(Fund), WriteAmount, 0)

        WriteoffLedger.Clear() : WriteoffLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Inventory postings. Quantity accounts (99xxx) take Qty, value accounts take WriteAmount in cents.
    '  The unit cost of a product at a location is the balance of 99900 (contra 99901), see PostPOReceiptItem.
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Function GetAverageUnitCost(ByVal InventoryLocation As FinancialEntity) As Decimal
        Dim CostLedger As AccountList = Globals.GlobalSettings.GetAccountList
        ' Inventory accounts are searched by location with ProductID as the sub key and Nothing
        ' for the bank.
        CostLedger.DBFindAccount(True, AccountList.AccountType.INVENTORY_AVERAGE_COST, InventoryLocation, Nothing, ProductID, Nothing, True)
        ' BalancePrecise is a Decimal unit cost in currency units, not cents; PostInventoryCost
        ' multiplies by 100 to get cents.
        GetAverageUnitCost = CostLedger(0).BalancePrecise
        CostLedger.Clear() : CostLedger.PoolLock = False
    End Function

    ''' <summary>
    ''' Cost of goods leaving the location: Dr ExpenseType / Cr 1900 Inventory at the average unit
    ''' cost times Qty, e.g. 3 units at 2.3333 are 700 cents.
    ''' </summary>
    Private Sub PostInventoryCost(ByRef Database As clDatabase.Database, ByVal InventoryLocation As FinancialEntity, ByVal ExpenseType As AccountList.AccountType, ByVal Units As Integer)
        ' Example: average cost 2.3333 times 3 units is 6.9999, times 100 is 699.99, rounded to
        ' 700 cents; Math.Round on a Decimal sends an exact half cent to the even neighbour, and
        ' negative Units give a negative cost.
        Dim Cost As Long = CLng(Math.Round(GetAverageUnitCost(InventoryLocation) * Units * 100D))
        ' A zero cost, such as for a product with no average cost yet, posts nothing and takes no
        ' pooled lists.
        If Cost = 0 Then Return
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList
        ' ExpenseType is the debit, EXPENSE_COGS in the sale and backorder fill routines.
        DebitLedger.DBFindAccount(True, ExpenseType, InventoryLocation, Nothing, ProductID, Nothing, True)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.ASSET_INVENTORY, InventoryLocation, Nothing, ProductID, Nothing, True)
        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), Cost, 0)
        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub

    ''' <summary>
    ''' Goods entering the location at WriteAmount: value, quantity and the new weighted average
    ''' unit cost, the same three entries PostPOReceiptItem makes.
    ''' </summary>
    Private Sub PostInventoryIn(ByRef Database As clDatabase.Database, ByVal InventoryLocation As FinancialEntity, ByVal ValueContra As AccountList.AccountType, ByVal QtyContra As AccountList.AccountType)
        Dim DebitLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim CreditLedger As AccountList = Globals.GlobalSettings.GetAccountList
        Dim PreviousBalance As Integer
        Dim PreviousCost As Decimal
        Dim NewCost As Decimal
        Dim CostUpdate As Boolean = False

        DebitLedger.DBFindAccount(True, AccountList.AccountType.ASSET_INVENTORY, InventoryLocation, Nothing, ProductID, Nothing, True)
        CreditLedger.DBFindAccount(True, ValueContra, InventoryLocation, Nothing, ProductID, Nothing, True)
        ' First pair: the value, WriteAmount in cents, enters inventory against the caller's
        ' ValueContra.
        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), WriteAmount, 0)

        DebitLedger.DBFindAccount(True, AccountList.AccountType.INVENTORY_QTY_ONHAND, InventoryLocation, Nothing, ProductID, Nothing, True)
        CreditLedger.DBFindAccount(True, QtyContra, InventoryLocation, Nothing, ProductID, Nothing, True)
        ' The on-hand balance is read before the quantity update, so PreviousBalance is the stock
        ' held before this receipt.
        PreviousBalance = DebitLedger(0).Balance
        ' Second pair posts Qty, a unit count, not money.
        DBUpdateLedger(Database, DebitLedger(0), CreditLedger(0), Qty, 0)

        DebitLedger.DBFindAccount(True, AccountList.AccountType.INVENTORY_AVERAGE_COST, InventoryLocation, Nothing, ProductID, Nothing, True)
        CreditLedger.DBFindAccount(True, AccountList.AccountType.INVENTORY_AVERAGE_COST_CONTRA, InventoryLocation, Nothing, ProductID, Nothing, True)
        ' The average cost account is read as the old unit cost; it is changed only by posting the
        ' difference below, so its balance always holds the current average.
        PreviousCost = DebitLedger(0).BalancePrecise
        ' Weighted average when stock was on hand: e.g. 10 units at 2.00 plus 5 units for 1500
        ' cents give (20 + 15) / 15 = 2.3333; the check on PreviousBalance + Qty keeps the divisor
        ' from being zero.
        If PreviousBalance + Qty <> 0 AndAlso PreviousBalance > 0 Then
            NewCost = (((PreviousBalance * PreviousCost) + (CDec(WriteAmount) / 100)) / (PreviousBalance + Qty))
            CostUpdate = True
        ElseIf Qty <> 0 Then
            NewCost = (CDec(WriteAmount) / 100) / Qty
            CostUpdate = True
        End If
        ' Posting only NewCost - PreviousCost makes the account's balance equal NewCost;
        ' DBUpdateLedgerPrecise carries the Decimal amount that the cents-based update cannot.
        If CostUpdate AndAlso NewCost - PreviousCost <> 0 Then
            DBUpdateLedgerPrecise(Database, DebitLedger(0), CreditLedger(0), NewCost - PreviousCost, 0)
        End If

        DebitLedger.Clear() : DebitLedger.PoolLock = False
        CreditLedger.Clear() : CreditLedger.PoolLock = False
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Inventory Sale Item
    '                Dr 99500 / Cr 99100   (Quantity shipped)
    '                Dr 5900 COGS / Cr 1900 Inventory (average cost * Qty)
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostInventorySale(ByRef Database As clDatabase.Database, ByVal PrimaryEntity As FinancialEntity, ByVal InventoryLocation As FinancialEntity)
        ' A zero quantity posts neither cost nor quantity.
        If Qty = 0 Then Return
        ' The cost is taken at the current average before the quantity pair moves units out of
        ' on-hand.
        PostInventoryCost(Database, InventoryLocation, AccountList.AccountType.EXPENSE_COGS, Qty)
        PostPair(Database, AccountList.AccountType.INVENTORY_QTY_CUSTOMER_SALES, InventoryLocation, Nothing, ProductID,
                 AccountList.AccountType.INVENTORY_QTY_ONHAND, InventoryLocation, Nothing, ProductID, Qty)
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Inventory Backorder Item - ordered, not shipped
    '                Dr 99200 / Cr 99500   (Quantity)
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostInventoryBackorder(ByRef Database As clDatabase.Database, ByVal PrimaryEntity As FinancialEntity, ByVal InventoryLocation As FinancialEntity)
        ' Only quantities move here; no value or cost is posted until the backorder is filled.
        PostPair(Database, AccountList.AccountType.INVENTORY_QTY_BACKORDER, InventoryLocation, Nothing, ProductID,
                 AccountList.AccountType.INVENTORY_QTY_CUSTOMER_SALES, InventoryLocation, Nothing, ProductID, Qty)
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Inventory Backorder Fill Item - the backorder is shipped
    '                Dr 99500 / Cr 99200   (Quantity off backorder)
    '                Dr 99500 / Cr 99100   (Quantity shipped)
    '                Dr 5900 COGS / Cr 1900 Inventory
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostInventoryBackorderFill(ByRef Database As clDatabase.Database, ByVal InventoryLocation As FinancialEntity)
        ' First undoes PostInventoryBackorder's pair for this Qty, then books the shipment the
        ' same way PostInventorySale does.
        PostPair(Database, AccountList.AccountType.INVENTORY_QTY_CUSTOMER_SALES, InventoryLocation, Nothing, ProductID,
                 AccountList.AccountType.INVENTORY_QTY_BACKORDER, InventoryLocation, Nothing, ProductID, Qty)
        PostInventoryCost(Database, InventoryLocation, AccountList.AccountType.EXPENSE_COGS, Qty)
        PostPair(Database, AccountList.AccountType.INVENTORY_QTY_CUSTOMER_SALES, InventoryLocation, Nothing, ProductID,
                 AccountList.AccountType.INVENTORY_QTY_ONHAND, InventoryLocation, Nothing, ProductID, Qty)
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Inventory Receipt Item (no purchase order)
    '                Dr 1900 / Cr 4900     (Amount)
    '                Dr 99100 / Cr 99400   (Quantity)
    '                Dr 99900 / Cr 99901   (Booking Unit Cost)
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostInventoryReceiptItem(ByRef Database As clDatabase.Database, ByVal InventoryLocation As FinancialEntity)
        ' Receipts without a purchase order use INCOME_INVENTORY_RECEIPTS as the value contra and
        ' INVENTORY_QTY_PURCHASES for quantity.
        PostInventoryIn(Database, InventoryLocation, AccountList.AccountType.INCOME_INVENTORY_RECEIPTS, AccountList.AccountType.INVENTORY_QTY_PURCHASES)
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Inventory Adjust Item. Qty and WriteAmount carry the sign of the adjustment.
    '    Added stock:   Dr 1900 / Cr 4900, Dr 99100 / Cr 99401, unit cost re-averaged
    '    Removed stock: the same pairs with the negative Qty and WriteAmount, unit cost unchanged
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostInventoryAdjustItem(ByRef Database As clDatabase.Database, ByVal InventoryLocation As FinancialEntity)
        PostInventoryAdjust(Database, InventoryLocation, AccountList.AccountType.INCOME_INVENTORY_RECEIPTS)
    End Sub

    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    '  Inventory Adjust Kit Item - parts leave and kits enter against 5950 Kit Expense, so a kit
    '  build nets to zero there: Dr 1900 / Cr 5950 (Amount), Dr 99100 / Cr 99401 (Quantity)
    ' ------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PostInventoryAdjustKitItem(ByRef Database As clDatabase.Database, ByVal InventoryLocation As FinancialEntity)
        ' A kit item differs from a plain adjustment only in posting its value against EXPENSE_KIT
        ' instead of INCOME_INVENTORY_RECEIPTS.
        PostInventoryAdjust(Database, InventoryLocation, AccountList.AccountType.EXPENSE_KIT)
    End Sub

    Private Sub PostInventoryAdjust(ByRef Database As clDatabase.Database, ByVal InventoryLocation As FinancialEntity, ByVal ValueContra As AccountList.AccountType)
        ' Only added stock, a positive Qty, goes through PostInventoryIn and re-averages the unit
        ' cost.
        If Qty > 0 Then
            PostInventoryIn(Database, InventoryLocation, ValueContra, AccountList.AccountType.INVENTORY_QTY_ADJUSTMENTS)
        Else
            ' Example: removing 2 units worth 4.60 arrives as Qty -2 and WriteAmount -460, so both
            ' pairs post negative amounts and the average cost account is left as it is; a zero
            ' Qty with a non-zero WriteAmount changes the value only.
            If WriteAmount <> 0 Then
                PostPair(Database, AccountList.AccountType.ASSET_INVENTORY, InventoryLocation, Nothing, ProductID,
                         ValueContra, InventoryLocation, Nothing, ProductID, WriteAmount)
            End If
            If Qty <> 0 Then
                PostPair(Database, AccountList.AccountType.INVENTORY_QTY_ONHAND, InventoryLocation, Nothing, ProductID,
                         AccountList.AccountType.INVENTORY_QTY_ADJUSTMENTS, InventoryLocation, Nothing, ProductID, Qty)
            End If
        End If
    End Sub

#End Region

#Region " Inventory item transactions "

    ''' <summary>
    ''' A new inventory item transaction under ParentTrans, for one product at one location,
    ''' not yet saved. SaveAndPostItem saves and posts it.
    ''' </summary>
    Private Function NewInventoryItem(ByVal ItemType As TransactionType, ByVal ParentTrans As Transaction, ByVal InventoryLocationID As Long, ByVal ItemProductID As Integer,
                                      ByVal ItemQty As Integer, ByVal Amount As Long, ByVal ItemDetailID As Long, ByVal Comment As String,
                                      ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String) As Transaction
        ' The item starts from the factory's new transaction and has no TransactionID until
        ' SaveAndPostItem saves it.
        Dim Item As Transaction = GlobalSettings.TransactionFactory.NewTransaction()
        Item.Type = ItemType
        ' With a parent, the item takes the parent's primary entity, points back to it and, when
        ' Comment is empty, reuses its original comment; Comment must then not be Nothing, since
        ' its Length is read.
        If ParentTrans IsNot Nothing Then
            Item.PrimaryEntityID = ParentTrans.PrimaryEntityID
            Item.ParentTransactionID = ParentTrans.TransactionID
            If Comment.Length = 0 Then Comment = ParentTrans.CommentOrig
        End If
        ' Location and detail IDs arrive as Long and are narrowed with CInt into the item's
        ' Integer fields.
        Item.InventoryID = CInt(InventoryLocationID)
        Item.ProductID = ItemProductID
        Item.Qty = ItemQty
        ' WriteAmount and ClrAmount both start at Amount, so an item is created fully cleared in
        ' amount; InventoryBackorderItem resets ClrAmount afterwards.
        Item.WriteAmount = Amount
        Item.ClrAmount = Amount
        Item.InventoryDetailID = CInt(ItemDetailID)
        Item.CommentOrig = Comment
        ' IsPosted is set before saving; the ledger entries are made by the Post call in
        ' SaveAndPostItem.
        Item.IsPosted = True
        Item.DateWritten = DateWritten
        Item.DatePosted = DatePosted
        ' An empty or Nothing GUIDReference leaves the value the factory gave the item.
        If GUIDReference IsNot Nothing AndAlso GUIDReference.Length > 0 Then Item.GUIDReference = GUIDReference
        Return Item
    End Function

    Private Shared Function SaveAndPostItem(ByVal Item As Transaction) As Long
        ' DBNew comes first so the item has its TransactionID before Post runs and before the ID
        ' is returned.
        Item.DBNew()
        Item.Post(True)
        Return Item.TransactionID
    End Function

    ''' <summary>
    ''' Adjusts one product at Inventory by the detail's QtyReceived and UnitRcvTotalAmount
    ''' (negative to take stock out). Under a kit build the item is a kit item, posted against
    ''' kit expense; otherwise an adjustment item.
    ''' </summary>
    Public Function InventoryAdjustItem(ByVal ParentTrans As Transaction, ByVal Inventory As FinancialEntity, ByVal InvDetail As InventoryDetail, ByVal Comment As String,
                                        ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String,
                                        Optional ByVal ReasonCode As InventoryAdjustReasonCodeEnum = InventoryAdjustReasonCodeEnum.UNKNOWN) As Long
        Dim ItemType As TransactionType = TransactionType.InventoryAdjustItem
        ' Only a parent of type InventoryKitBuild makes the item a kit item, whose posting uses
        ' the kit expense contra.
        If ParentTrans IsNot Nothing AndAlso ParentTrans.Type = TransactionType.InventoryKitBuild Then ItemType = TransactionType.InventoryAdjustKitItem
        ' QtyReceived and UnitRcvTotalAmount carry the sign of the adjustment, which
        ' PostInventoryAdjust uses to choose between adding and removing stock.
        Dim Item As Transaction = NewInventoryItem(ItemType, ParentTrans, Inventory.EntityID, InvDetail.ProductID, InvDetail.QtyReceived, InvDetail.UnitRcvTotalAmount,
                                                   InvDetail.InventoryDetailID, Comment, DateWritten, DatePosted, GUIDReference)
        ' Set after NewInventoryItem, which does not handle reason codes, and before the save, so
        ' the code is stored with the item.
        Item.InventoryAdjustReasonCode = ReasonCode
        Return SaveAndPostItem(Item)
    End Function

    ''' <summary>
    ''' The shipped part of a customer order line.
    ''' </summary>
    Public Function InventorySaleItem(ByVal ParentTrans As Transaction, ByVal InventoryLocationID As Long, ByVal ItemProductID As Integer, ByVal ItemQty As Integer,
                                      ByVal Amount As Long, ByVal ItemDetailID As Long, ByVal Comment As String,
                                      ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String) As Long
        Return SaveAndPostItem(NewInventoryItem(TransactionType.InventorySaleItem, ParentTrans, InventoryLocationID, ItemProductID, ItemQty, Amount, ItemDetailID,
                                                Comment, DateWritten, DatePosted, GUIDReference))
    End Function

    ''' <summary>
    ''' The part of a customer order line that waits for stock. It stays uncleared until
    ''' AttemptBackorderFill ships it.
    ''' </summary>
    Public Function InventoryBackorderItem(ByVal ParentTrans As Transaction, ByVal InventoryLocationID As Long, ByVal ItemProductID As Integer, ByVal ItemQty As Integer,
                                           ByVal Amount As Long, ByVal ItemDetailID As Long, ByVal Comment As String,
                                           ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String) As Long
        Dim Item As Transaction = NewInventoryItem(TransactionType.InventoryBackorderItem, ParentTrans, InventoryLocationID, ItemProductID, ItemQty, Amount, ItemDetailID,
                                                   Comment, DateWritten, DatePosted, GUIDReference)
        ' ClrAmount 0 and IsCleared False mark the whole Amount as still open;
        ' AttemptBackorderFill later ships WriteAmount - ClrAmount and clears the backorder.
        Item.ClrAmount = 0
        Item.IsCleared = False
        Return SaveAndPostItem(Item)
    End Function

    ''' <summary>
    ''' One ordered line of a purchase order: its quantity goes on order.
    ''' </summary>
    Public Function InventoryPurchaseOrderItem(ByVal ParentTrans As Transaction, ByVal InventoryLocation As FinancialEntity, ByVal INDet As InventoryDetail, ByVal Comment As String,
                                               ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String) As Long
        ' The ordered quantity and order total are used, not received figures; arrivals are
        ' recorded later through PurchaseOrderReceipt.
        Return SaveAndPostItem(NewInventoryItem(TransactionType.PurchaseOrderItem, ParentTrans, InventoryLocation.EntityID, INDet.ProductID, INDet.QtyOrdered,
                                                INDet.UnitOrderTotalAmount, INDet.InventoryDetailID, Comment, DateWritten, DatePosted, GUIDReference))
    End Function

    ''' <summary>
    ''' Receives the lines of RcptDetails against purchase order PO: a POReceipt (original: the
    ''' PO) with one POReceiptItem per line received, each line saved under the receipt, and the
    ''' PO's own lines counting what has arrived. The PO clears once every line has arrived.
    ''' Returns the receipt's ID.
    ''' </summary>
    Public Function PurchaseOrderReceipt(ByVal PO As Transaction, ByVal ParentTrans As Transaction, ByVal Inventory As FinancialEntity, ByVal RcptDetails As InventoryDetailList,
                                         ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date) As Long
        If PO.Type <> TransactionType.PurchaseOrder Then Throw New TransactionException("Only a purchase order can be received.")
        If PO.IsVoided Then Throw New TransactionException("This purchase order is voided.")

        ' Total sums every received line, including the ones skipped below; a skipped line has a
        ' zero amount, so Total still equals the sum of the posted item amounts.
        Dim Total As Long = 0
        For Each rd As InventoryDetail In RcptDetails
            Total += rd.UnitRcvTotalAmount
        Next

        Dim db As clDatabase.Database = GlobalSettings.Database
        Try
            ' Everything up to the commit runs in one database transaction, so an exception in any
            ' save or post rolls back the receipt, its items and the PO updates together.
            db.JoinTransaction()

            Dim Receipt As Transaction = GlobalSettings.TransactionFactory.NewTransaction()
            Receipt.Type = TransactionType.POReceipt
            Receipt.PrimaryEntityID = PO.PrimaryEntityID
            Receipt.InventoryID = CInt(Inventory.EntityID)
            Receipt.OrigTransactionID = PO.TransactionID
            Receipt.Reference = PO.Reference
            Receipt.WriteAmount = Total
            Receipt.ClrAmount = Total
            Receipt.CommentOrig = If(Comment.Length > 0, Comment, PO.CommentOrig)
            Receipt.IsPosted = True
            Receipt.DateWritten = DateWritten
            Receipt.DatePosted = DatePosted
            If ParentTrans IsNot Nothing Then Receipt.ParentTransactionID = ParentTrans.TransactionID
            ' The receipt is saved and posted first so its TransactionID exists for the details
            ' and items below.
            Receipt.DBNew()
            Receipt.Post(True)

            Dim Ordered As New InventoryDetailList
            ' The PO's ordered lines are loaded so each can count what has arrived against it.
            Ordered.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, PO.TransactionID)

            For Each rd As InventoryDetail In RcptDetails
                ' A line with neither quantity nor amount is left alone: it is not moved to the
                ' receipt and adds nothing to the PO.
                If rd.QtyReceived = 0 AndAlso rd.UnitRcvTotalAmount = 0 Then Continue For
                rd.TransactionID = CInt(Receipt.TransactionID)
                rd.Type = InventoryDetail.InventoryDetailType.InventoryReceipt
                rd.DateReceived = DatePosted
                ' UnitsReceived defaults to QtyReceived when the caller left it at zero; it is the
                ' count added to the PO line below.
                If rd.UnitsReceived = 0 Then rd.UnitsReceived = rd.QtyReceived
                rd.DBUpdate()

                ' Each item is a child of the receipt and shares its comment; no GUID reference is
                ' passed.
                SaveAndPostItem(NewInventoryItem(TransactionType.POReceiptItem, Receipt, Inventory.EntityID, rd.ProductID, rd.QtyReceived, rd.UnitRcvTotalAmount,
                                                 rd.InventoryDetailID, Receipt.CommentOrig, DateWritten, DatePosted, ""))

                ' The first PO line with the same ProductID takes the whole received count and
                ' amount; a second PO line for that product gets nothing, and a product not on the
                ' PO updates no line.
                For Each od As InventoryDetail In Ordered
                    If od.ProductID = rd.ProductID Then
                        od.UnitsReceived += rd.UnitsReceived
                        od.UnitRcvTotalAmount += rd.UnitRcvTotalAmount
                        od.DBUpdate()
                        Exit For
                    End If
                Next
            Next

            ' Example: a line ordered 10 that received 6 and then 4 reaches 10 and counts as in,
            ' while any line still short keeps the PO open; a PO with no lines counts as all in.
            Dim AllIn As Boolean = True
            For Each od As InventoryDetail In Ordered
                If od.UnitsReceived < od.QtyOrdered Then AllIn = False
            Next
            If AllIn Then
                PO.IsCleared = True
                PO.DateCleared = DatePosted
                PO.DBUpdate()
            End If

            db.CommitTransaction()
            Return Receipt.TransactionID
        Catch ex As Exception
            ' Rollback comes before the bare Throw, so the caller gets the original exception and
            ' stack after the database work is undone.
            db.RollbackTransaction()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Cancels what has not arrived of purchase order PO: a PurchaseOrderCancel (original: the
    ''' PO) with one PurchaseOrderCancelItem per line still on order, taking that quantity off
    ''' order, and the PO cleared. Returns the cancel's ID.
    ''' </summary>
    Public Function PurchaseOrderCancel(ByVal PO As Transaction, ByVal ParentTrans As Transaction, ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date) As Long
        If PO.Type <> TransactionType.PurchaseOrder Then Throw New TransactionException("Only a purchase order can be cancelled.")
        ' Unlike receiving, a cleared PO is refused too, since cancelling closes it.
        If PO.IsVoided OrElse PO.IsCleared Then Throw New TransactionException("This purchase order is already closed.")

        Dim db As clDatabase.Database = GlobalSettings.Database
        Try
            db.JoinTransaction()

            Dim Cancel As Transaction = GlobalSettings.TransactionFactory.NewTransaction()
            Cancel.Type = TransactionType.PurchaseOrderCancel
            Cancel.PrimaryEntityID = PO.PrimaryEntityID
            Cancel.InventoryID = PO.InventoryID
            Cancel.OrigTransactionID = PO.TransactionID
            Cancel.Reference = PO.Reference
            Cancel.CommentOrig = If(Comment.Length > 0, Comment, "Cancel of " & PO.CommentOrig)
            Cancel.IsPosted = True
            Cancel.DateWritten = DateWritten
            Cancel.DatePosted = DatePosted
            If ParentTrans IsNot Nothing Then Cancel.ParentTransactionID = ParentTrans.TransactionID
            ' The cancel is saved before its total is known so its items can point to it;
            ' WriteAmount and ClrAmount are set after the loop and stored by DBUpdate.
            Cancel.DBNew()
            Cancel.Post(True)

            Dim Ordered As New InventoryDetailList
            Ordered.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, PO.TransactionID)
            Dim Total As Long = 0
            For Each od As InventoryDetail In Ordered
                ' What is still on order is ordered minus received; fully received or
                ' over-received lines are skipped.
                Dim Remaining As Integer = od.QtyOrdered - CInt(od.UnitsReceived)
                If Remaining <= 0 Then Continue For
                Dim Amount As Long = 0
                ' The amount is the order total prorated to the remaining share: e.g. 10 ordered
                ' for 2500 cents with 4 received leaves 6, giving 1500; CLng sends an exact half
                ' to the even neighbour, and zero QtyOrdered gives 0.
                If od.QtyOrdered <> 0 Then Amount = CLng(CDec(od.UnitOrderTotalAmount) * Remaining / od.QtyOrdered)
                Total += Amount
                SaveAndPostItem(NewInventoryItem(TransactionType.PurchaseOrderCancelItem, Cancel, PO.InventoryID, od.ProductID, Remaining, Amount,
                                                 od.InventoryDetailID, Cancel.CommentOrig, DateWritten, DatePosted, ""))
            Next
            Cancel.WriteAmount = Total
            Cancel.ClrAmount = Total
            Cancel.DBUpdate()

            ' The PO is cleared whether or not any line was still on order.
            PO.IsCleared = True
            PO.DateCleared = DatePosted
            PO.DBUpdate()

            db.CommitTransaction()
            Return Cancel.TransactionID
        Catch ex As Exception
            db.RollbackTransaction()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Ships waiting backorders, oldest first, wherever their location now has the stock: each
    ''' backorder filled in full gets an InventoryBackorderFillItem under Trans (original: the
    ''' backorder) and is cleared. A backorder the stock cannot cover waits. FromCredit is set
    ''' when returned stock from a customer credit triggers the fill.
    ''' </summary>
    Public Sub AttemptBackorderFill(ByVal Trans As Transaction, ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date,
                                    Optional ByVal FromCredit As Boolean = False)
        Dim Backorders As New TransactionList
        ' Backorders active before DatePosted are loaded oldest first, and each is tried in that
        ' order.
        Backorders.DBFind(True, TransactionList.DBFindEnum.BackOrdersActiveBeforeDateAsc, DatePosted)
        Dim Locations As New FinancialEntityList

        For Each Backorder As Transaction In Backorders
            ' The type, cleared and voided checks are repeated on each row, so only open backorder
            ' items are filled.
            If Backorder.Type <> TransactionType.InventoryBackorderItem OrElse Backorder.IsCleared OrElse Backorder.IsVoided Then Continue For

            ' Locations acts as a cache: a location is read from the database only when it is not
            ' already in the list, and a backorder whose location still cannot be found is
            ' skipped.
            Dim Location As FinancialEntity = Locations.Find(CLng(Backorder.InventoryID))
            If Location Is Nothing Then
                Locations.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, Backorder.InventoryID)
                Location = Locations.Find(CLng(Backorder.InventoryID))
                If Location Is Nothing Then Continue For
            End If
            Dim Prod As Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, Backorder.ProductID)
            If Prod Is Nothing Then Continue For
            ' A backorder is filled only in full: if on-hand stock at its location on DatePosted
            ' is below its Qty, it keeps waiting, with no partial shipment.
            If Prod.GetQtyOnHand(Nothing, Location, DatePosted) < Backorder.Qty Then Continue For

            ' The fill amount is what is still uncleared on the backorder, the whole amount for
            ' one made by InventoryBackorderItem; primary entity and original transaction are then
            ' taken from the backorder, replacing what NewInventoryItem copied from Trans.
            Dim Fill As Transaction = NewInventoryItem(TransactionType.InventoryBackorderFillItem, Trans, Backorder.InventoryID, Backorder.ProductID, Backorder.Qty,
                                                       Backorder.WriteAmount - Backorder.ClrAmount, Backorder.InventoryDetailID, Comment, DateWritten, DatePosted, "")
            Fill.PrimaryEntityID = Backorder.PrimaryEntityID
            Fill.OrigTransactionID = Backorder.TransactionID
            SaveAndPostItem(Fill)

            ' Adding the fill's amount brings ClrAmount up to WriteAmount, and the cleared flag
            ' keeps later runs from filling this backorder again.
            Backorder.ClrAmount += Fill.WriteAmount
            Backorder.IsCleared = True
            Backorder.DateCleared = DatePosted
            Backorder.DBUpdate()
        Next
    End Sub

#End Region

End Class
