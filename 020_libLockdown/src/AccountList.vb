' Keeps a per-instance typed dataset of ledger account rows and provides the chart of account
' codes, lookups and display labels that work over it. An account is identified by its number (an
' AccountType code), a sub-account key that LedgerRef derives from the type and the entities
' involved, the owning entity ID and, for the types AccountRequiresBankAcctID names, a bank
' account ID. The DBFind family fills the dataset in one of two ways: from the database through
' the shared Database helper and Accounts adapter, or by copying matching rows out of the global
' AccountCache when one is set. Find, Find2 and the filter-based helpers then search only rows
' already loaded. NewAccount and the create-if-missing paths build a classified account and
' persist it with DBNew. The indexer and AccountsEnumerator wrap each row in a new Account,
' reading either live through the list's current filter or from a snapshot taken when locked.
Imports clDatabase

''' <summary>
''' Hands its own dataset and Accounts table to the base collection in the constructor, so base
''' filtering and counting work on the same rows that this class queries and fills.
''' </summary>
Public Class AccountList
    Inherits TableCollectionBase(Of Account)

    ''' <summary>
    ''' Codes stored as an account's AccountNumber. Their ranges match the classification in
    ''' NewAccount: 1xxx assets, 2xxx liabilities, 4xxx income, 5xxx expenses, 9xxx equity, 88xxx
    ''' commissary collection, and 99xxx inventory quantity and cost. Changing a value changes which
    ''' stored rows every lookup matches.
    ''' </summary>
    Public Enum AccountType
        ASSET_BANK_ACCOUNT = 1000
        ASSET_BANK_TRANSFERS_IN_TRANSIT = 1025
        ASSET_CASH_IN_TRANSIT = 1050
        ASSET_CASH_DRAWER = 1100
        ASSET_RESIDENT_DEBT = 1200
        ASSET_VENDOR_RECEIVABLES = 1300
        ASSET_CUSTOMERSITE_RECEIVABLES = 1400
        AR_STOP_LOSS_RECV = 1500
        AR_INTER_ENTITY_AR = 1600
        ASSET_INVENTORY = 1900
        ASSET_RESIDENT_XFER_PENDING = 1998
        ASSET_XFER_PENDING = 1999
        LIAB_RESIDENT_BALANCES = 2000
        LIAB_RESIDENT_PAYABLES = 2001
        LIAB_FUND_BALANCE = 2100
        LIAB_VENDOR_PAYABLES = 2300
        LIAB_CUSTOMERSITE_PAYABLES = 2400
        LIAB_RESIDENT_XFER_PENDING = 2998
        LIAB_XFER_PENDING = 2999
        INCOME_BANK_ACCOUNT = 4100
        INCOME_CASH_DRAWER_PETTY_CASH = 4101
        INCOME_BANK_TRANSFER_IN_TRANSIT_OUTBOUND = 4125
        INCOME_CASH_RECEIPTS = 4200
        INCOME_ACH_RECEIPTS = 4201
        INCOME_SALES_CHARGED = 4300
        INCOME_SALES_COLLECT = 4301
        INCOME_RESIDENT_DISBURSE = 4350
        INCOME_RESIDENT_DISBURSE_INTERNAL = 4351
        INCOME_RESIDENT_TRANSFER_DISBURSEMENT_INCOME = 4360
        INCOME_VENDOR_CREDIT = 4500
        INCOME_FUND_DISBURSE_CHECK = 4600
        INCOME_FUND_DISBURSE_CASH = 4601
        INCOME_FUND_DISBURSE_XFER = 4602
        INCOME_FUND_DISBURSE_BANKDEBIT = 4603
        INCOME_FUND_DISBURSE_RESCREDITS = 4604
        INCOME_FUND_DISBURSE_PROFIT = 4605
        INCOME_FUND_DISBURSE_ACH = 4606

        INCOME_CUSTOMERSITE_SALES = 4700
        INCOME_INVENTORY_RECEIPTS = 4900
        EXPENSE_BANK_ACCOUNT = 5100
        EXPENSE_BANK_TRANSFER_IN_TRANSIT_RECEIPTS = 5125
        EXPENSE_CASH_OVERSHORT = 5101
        EXPENSE_DISBURSEMENTS = 5200
        EXPENSE_RESIDENT_CREDITS = 5300
        EXPENSE_RESIDENT_INCOME = 5301
        EXPENSE_REALIZED_SALES = 5302
        EXPENSE_RESIDENT_ACH_INCOME = 5303
        EXPENSE_RESIDENT_WRITEOFF = 5350
        EXPENSE_RESIDENT_TRANSFER_INCOME_EXPENSE = 5360
        EXPENSE_RESIDENT_TRANSFER_INCOME_INTERNAL = 5361
        EXPENSE_VENDOR_PAYMENTS = 5500
        EXPENSE_FUND_CASHRECEIPT = 5600
        EXPENSE_FUND_XFER = 5601
        EXPENSE_FUND_BANKCREDIT = 5602
        EXPENSE_FUND_COUNTERROR = 5603
        EXPENSE_FUND_PROFIT = 5605
        EXPENSE_FUND_ACHRECEIPT = 5606
        EXPENSE_CUSTOMERSITE_EXPENSE = 5700
        EXPENSE_COGS = 5900
        EXPENSE_KIT = 5950
        RETAINED_EARNINGS = 9000
        RETAINED_EARNINGS_UNREAL = 9001
        COLLECT_RESIDENT_ALLOWANCE = 88200
        COLLECT_HELD_ALLOWANCE = 88100
        INVENTORY_QTY_ONHAND = 99100
        INVENTORY_QTY_ONORDER = 99101
        INVENTORY_QTY_BACKORDER = 99200
        INVENTORY_QTY_PURCHASES = 99400
        INVENTORY_QTY_ADJUSTMENTS = 99401
        INVENTORY_QTY_CUSTOMER_SALES = 99500
        INVENTORY_QTY_SHRINKAGE = 99501
        INVENTORY_AVERAGE_COST = 99900
        INVENTORY_AVERAGE_COST_CONTRA = 99901 'Do not use anywhere except on expense account.
    End Enum

    ''' <summary>
    ''' Lookup kinds for the in-memory Find overload, which handles only ByID.
    ''' </summary>
    Enum FindEnum
        ByID = 1
    End Enum

    ''' <summary>
    ''' Query kinds for the DBFind overloads. Some need one value and others need two, so each kind
    ''' is served only by the overload whose Select Case handles it.
    ''' </summary>
    Enum DBFindEnum
        AllByEntity = 3
        AccountID = 4
        AllByNumber = 5
        AllByType = 6
        AllByBankAccountID = 7
        AllByEntityListAndNumber = 8
        AllByNumberNegativeBalance = 9
        DebtLetter2DebtAccounts = 10
        DebtLetter3DebtAccounts = 11
        AllDebtAccountsBySubAccount = 12
        AllByEntitySortASCByAccountID = 13
        AllDebtWithBalanceByEntity = 14
        ''' <summary>
        ''' Members without an explicit value continue from the one before. AccountIDList is
        ''' therefore 15, OrderByAccountNo is 101 and ResidentLDGRIDAndSubAccountType is 102, and
        ''' reordering these members would change their values.
        ''' </summary>
        AccountIDList
        All = 100
        OrderByAccountNo
        ResidentLDGRIDAndSubAccountType
    End Enum

    ''' <summary>
    ''' Maps an account number to its group label by matching it against the AccountType codes.
    ''' Numbers with no case, such as AR_STOP_LOSS_RECV, AR_INTER_ENTITY_AR and the COLLECT codes,
    ''' fall to "UNKNOWN".
    ''' </summary>
    Function GetAccountTypeGroupName(ByVal Number As Long) As String
        Select Case Number
            ' Number is a Long, and each case compares it with the enum's numeric value. For
            ' example, 2000 matches LIAB_RESIDENT_BALANCES.
            Case AccountList.AccountType.ASSET_BANK_ACCOUNT
                Return "Bank Accounts"
            Case AccountList.AccountType.ASSET_BANK_TRANSFERS_IN_TRANSIT
                Return "Bank Transfers in Transit"
            Case AccountList.AccountType.EXPENSE_BANK_TRANSFER_IN_TRANSIT_RECEIPTS
                Return "Bank Transfers in Transit Expense"
            Case AccountList.AccountType.ASSET_CASH_IN_TRANSIT
                Return "Cash In Transit"
            Case AccountList.AccountType.ASSET_CASH_DRAWER
                Return "Cash Drawers"
            Case AccountList.AccountType.ASSET_RESIDENT_DEBT
                Return "Resident Debt"
            Case AccountList.AccountType.ASSET_VENDOR_RECEIVABLES
                Return "Vendor Receivables"
            Case AccountList.AccountType.ASSET_CUSTOMERSITE_RECEIVABLES
                Return "Customer Site Receivables"
            Case AccountList.AccountType.ASSET_XFER_PENDING
                Return "Fund Transfer Receipts Pending"
            Case AccountList.AccountType.ASSET_INVENTORY
                Return "Inventory"

            Case AccountList.AccountType.EXPENSE_BANK_ACCOUNT
                Return "Bank Account Expenses"
            Case AccountList.AccountType.EXPENSE_CASH_OVERSHORT
                Return "Cash Over and Short"
            Case AccountList.AccountType.EXPENSE_DISBURSEMENTS
                Return "Disbursements"
            Case AccountList.AccountType.EXPENSE_VENDOR_PAYMENTS
                Return "Vendor Payments"
            Case AccountList.AccountType.EXPENSE_RESIDENT_CREDITS
                Return "Resident Credits"
            Case AccountList.AccountType.EXPENSE_RESIDENT_INCOME
                Return "Resident Income"
            Case AccountList.AccountType.EXPENSE_REALIZED_SALES
                Return "Realized Sales/Fees"
            Case AccountList.AccountType.EXPENSE_RESIDENT_ACH_INCOME
                Return "Resident ACH Income"
            Case AccountList.AccountType.EXPENSE_FUND_BANKCREDIT
                Return "Fund Income - Bank Credits"
            Case AccountList.AccountType.EXPENSE_FUND_CASHRECEIPT
                Return "Fund Income - Cash Receipts"
            Case AccountList.AccountType.EXPENSE_FUND_COUNTERROR
                Return "Fund Income - Count Errors"
            Case AccountList.AccountType.EXPENSE_FUND_PROFIT
                Return "Fund Income - Profit Sweeps"
            Case AccountList.AccountType.EXPENSE_FUND_XFER
                Return "Fund Income - XFER"
            Case AccountList.AccountType.EXPENSE_FUND_ACHRECEIPT
                Return "Fund Income - ACH"

            Case AccountList.AccountType.EXPENSE_CUSTOMERSITE_EXPENSE
                Return "Customer Site Expense"
            Case AccountList.AccountType.EXPENSE_COGS
                Return "Cost of Goods Sold"
            Case AccountList.AccountType.EXPENSE_KIT
                Return "Kit Building"
            Case AccountList.AccountType.EXPENSE_RESIDENT_WRITEOFF
                Return "Resident Debt Write-off"

            Case AccountList.AccountType.INCOME_BANK_ACCOUNT
                Return "Bank Account Income"
            Case AccountList.AccountType.INCOME_BANK_TRANSFER_IN_TRANSIT_OUTBOUND
                Return "Bank Transfers in Transit Outbound"
            Case AccountList.AccountType.INCOME_CASH_DRAWER_PETTY_CASH
                Return "Cash Drawer / Petty Cash Income"
            Case AccountList.AccountType.INCOME_CASH_RECEIPTS
                Return "Cash Receipts"
            Case AccountList.AccountType.INCOME_ACH_RECEIPTS
                Return "ACH Receipts"
            Case AccountList.AccountType.INCOME_SALES_CHARGED
                Return "Sales/Fees Charged"
            Case AccountList.AccountType.INCOME_SALES_COLLECT
                Return "Sales/Fees Collected"
            Case AccountList.AccountType.INCOME_RESIDENT_DISBURSE
                Return "Resident Disbursements"
            Case AccountList.AccountType.INCOME_RESIDENT_TRANSFER_DISBURSEMENT_INCOME
                Return "Resident Transfer Disbursements"
            Case AccountList.AccountType.EXPENSE_RESIDENT_TRANSFER_INCOME_EXPENSE
                Return "Resident Transfer Income Expense"
            Case AccountList.AccountType.INCOME_VENDOR_CREDIT
                Return "Vendor Credits"
            Case AccountList.AccountType.INCOME_CUSTOMERSITE_SALES
                Return "Customer Sales"
            Case AccountList.AccountType.INCOME_FUND_DISBURSE_BANKDEBIT
                Return "Fund Disbursements - Bank Debits"
            Case AccountList.AccountType.INCOME_FUND_DISBURSE_CASH
                Return "Fund Disbursements - Cash"
            Case AccountList.AccountType.INCOME_FUND_DISBURSE_CHECK
                Return "Fund Disbursements - Check"
            Case AccountList.AccountType.INCOME_FUND_DISBURSE_PROFIT
                Return "Fund Disbursements - Profit Sweeps"
            Case AccountList.AccountType.INCOME_FUND_DISBURSE_RESCREDITS
                Return "Fund Disbursements - Res. Credits"
            Case AccountList.AccountType.INCOME_FUND_DISBURSE_XFER
                Return "Fund Disbursements - XFER"
            Case AccountList.AccountType.INCOME_FUND_DISBURSE_ACH
                Return "Fund Disbursements - ACH"
            Case AccountList.AccountType.INCOME_INVENTORY_RECEIPTS
                Return "Inventory Receipts"

            Case AccountList.AccountType.LIAB_RESIDENT_PAYABLES
                Return "Pending Payments to Residents"
            Case AccountList.AccountType.LIAB_RESIDENT_BALANCES
                Return "Resident Balances"
            Case AccountList.AccountType.LIAB_VENDOR_PAYABLES
                Return "Vendor Payables"
            Case AccountList.AccountType.LIAB_CUSTOMERSITE_PAYABLES
                Return "Customer Site Payables"
            Case AccountList.AccountType.LIAB_FUND_BALANCE
                Return "Fund Balances"
            Case AccountList.AccountType.LIAB_XFER_PENDING
                Return "Fund Transfer Payments Pending"

            Case AccountList.AccountType.RETAINED_EARNINGS
                Return "Retained Earnings"
            Case AccountList.AccountType.RETAINED_EARNINGS_UNREAL
                Return "Unrealized Earnings"
            Case AccountList.AccountType.INVENTORY_QTY_ADJUSTMENTS
                Return "Inventory Qty Adjustments"
            Case AccountList.AccountType.INVENTORY_QTY_BACKORDER
                Return "Inventory Qty Backordered"
            Case AccountList.AccountType.INVENTORY_QTY_CUSTOMER_SALES
                Return "Inventory Qty Customer Sales"
            Case AccountList.AccountType.INVENTORY_QTY_ONHAND
                Return "Inventory Qty OnHand"
            Case AccountList.AccountType.INVENTORY_QTY_ONORDER
                Return "Inventory Qty OnOrder"
            Case AccountList.AccountType.INVENTORY_QTY_PURCHASES
                Return "Inventory Qty Purchases"
            Case AccountList.AccountType.INVENTORY_QTY_SHRINKAGE
                Return "Inventory Qty Shrinkage"
            Case AccountList.AccountType.INVENTORY_AVERAGE_COST
                Return "Inventory Average Cost"
            Case AccountList.AccountType.INVENTORY_AVERAGE_COST_CONTRA
                Return "Inventory Average Cost Contra"
            Case AccountList.AccountType.LIAB_RESIDENT_XFER_PENDING
                Return "Resident Balance Transfer Pending"
            Case AccountList.AccountType.EXPENSE_RESIDENT_TRANSFER_INCOME_INTERNAL
                Return "Internal Resident Balance Transfer"
            Case AccountList.AccountType.INCOME_RESIDENT_DISBURSE_INTERNAL
                Return "Internal Resident Disbursement"
            Case AccountList.AccountType.ASSET_RESIDENT_XFER_PENDING
                Return "Resident Balance Transfer Pending"
            Case AccountList.AccountType.INCOME_FUND_DISBURSE_ACH
                Return "Fund Disbursements - ACH"

            Case Else
                Return "UNKNOWN"
        End Select
    End Function

    ''' <summary>
    ''' Turns an account's sub-account key into a readable name, and how it does so depends on the
    ''' account number. Bank-level types look up the bank account. Product, drawer, vendor,
    ''' customer-site and fund types filter the caller's lists. Group and resident-balance types
    ''' decode the key directly. Each filter is switched off again before returning, so the shared
    ''' lists passed by reference are left unfiltered.
    ''' </summary>
    Function GetAccountSubGroupName(ByVal Number As Long, ByVal SubAccount As Long, ByVal EntityID As Long, ByVal BankAccountID As Integer, ByRef CashDrawers As CashDrawerList, ByRef SiteFunds As FinancialEntityList, ByRef Vendors As FinancialEntityList, ByRef CustomerSites As FinancialEntityList, ByRef Products As ProductList)

        Select Case Number
            ' These types keep sub-account key 0 in LedgerRef, so the name comes from the
            ' BankAccountID argument rather than from SubAccount.
            Case AccountList.AccountType.ASSET_BANK_ACCOUNT, AccountList.AccountType.ASSET_CASH_IN_TRANSIT, _
                    AccountList.AccountType.INCOME_BANK_ACCOUNT, AccountList.AccountType.EXPENSE_BANK_ACCOUNT

                Dim ba As BankAccount
                ' Searches BankAccountsAll, which includes bank accounts outside the current
                ' user's list, and returns "UNKNOWN" when the ID is not present.
                ba = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, BankAccountID)
                If ba Is Nothing Then
                    Return "UNKNOWN"
                Else
                    Return ba.AccountName
                End If

            Case AccountList.AccountType.ASSET_INVENTORY, AccountList.AccountType.INCOME_INVENTORY_RECEIPTS, _
                    AccountList.AccountType.EXPENSE_COGS, AccountList.AccountType.EXPENSE_KIT, _
                    AccountList.AccountType.INVENTORY_QTY_ONHAND, AccountList.AccountType.INVENTORY_QTY_ONORDER, _
                    AccountList.AccountType.INVENTORY_QTY_BACKORDER, AccountList.AccountType.INVENTORY_QTY_PURCHASES, _
                    AccountList.AccountType.INVENTORY_QTY_ADJUSTMENTS, AccountList.AccountType.INVENTORY_QTY_CUSTOMER_SALES, _
                    AccountList.AccountType.INVENTORY_QTY_SHRINKAGE, AccountList.AccountType.INVENTORY_AVERAGE_COST, _
                    AccountList.AccountType.INVENTORY_AVERAGE_COST_CONTRA
                ' For inventory types the sub-account key is the product ID, which LedgerRef takes
                ' from ExtraID. Row 0 is read with no count check, so the filter is expected to
                ' match.
                Products.ActivateFilter("ProductID = " & SubAccount.ToString)
                Dim p As Product = Products(0)
                ' Switched off before returning, because Products belongs to the caller and would
                ' otherwise stay filtered to this one product.
                Products.DeactivateFilter()
                Return p.ShortDescription

            Case AccountList.AccountType.ASSET_CASH_DRAWER, AccountList.AccountType.INCOME_CASH_DRAWER_PETTY_CASH, _
                    AccountList.AccountType.EXPENSE_CASH_OVERSHORT
                ' For drawer types the sub-account key is the drawer's LedgerReference, taken from
                ' ExtraID in LedgerRef.
                CashDrawers.ActivateFilter("LedgerReference = " & SubAccount.ToString())
                Dim c As CashDrawer = CashDrawers(0)
                CashDrawers.DeactivateFilter()
                Return c.Name

            Case AccountList.AccountType.ASSET_RESIDENT_DEBT, AccountList.AccountType.ASSET_XFER_PENDING, _
                    AccountList.AccountType.LIAB_RESIDENT_PAYABLES, AccountList.AccountType.LIAB_FUND_BALANCE, _
                    AccountList.AccountType.LIAB_XFER_PENDING, _
                    AccountList.AccountType.INCOME_SALES_CHARGED, AccountList.AccountType.INCOME_SALES_COLLECT, _
                    AccountList.AccountType.INCOME_FUND_DISBURSE_CHECK, AccountList.AccountType.INCOME_FUND_DISBURSE_CASH, _
                    AccountList.AccountType.INCOME_FUND_DISBURSE_XFER, AccountList.AccountType.INCOME_FUND_DISBURSE_BANKDEBIT, _
                    AccountList.AccountType.INCOME_FUND_DISBURSE_RESCREDITS, AccountList.AccountType.INCOME_FUND_DISBURSE_PROFIT, _
                    AccountList.AccountType.INCOME_FUND_DISBURSE_ACH, _
                    AccountList.AccountType.EXPENSE_RESIDENT_CREDITS, AccountList.AccountType.EXPENSE_REALIZED_SALES, _
                    AccountList.AccountType.EXPENSE_RESIDENT_WRITEOFF, _
                    AccountList.AccountType.EXPENSE_FUND_CASHRECEIPT, AccountList.AccountType.EXPENSE_FUND_XFER, _
                    AccountList.AccountType.EXPENSE_FUND_BANKCREDIT, AccountList.AccountType.EXPENSE_FUND_COUNTERROR, _
                    AccountList.AccountType.EXPENSE_FUND_PROFIT, AccountList.AccountType.EXPENSE_FUND_ACHRECEIPT, _
                    AccountList.AccountType.RETAINED_EARNINGS_UNREAL
                ' For fund-related types the sub-account key is a fund's LedgerReference, as
                ' LedgerRef sets it from Entity or SecEntity. The caller's SiteFunds list is tried
                ' first because it needs no query.
                SiteFunds.ActivateFilter("LedgerReference = " & SubAccount.ToString())
                If SiteFunds.Count > 0 Then
                    Dim ff As FinancialEntity = SiteFunds(0)
                    SiteFunds.DeactivateFilter()
                    Return ff.Name
                Else
                    'Shit, the focs associated funds may be inactive.
                    SiteFunds.DeactivateFilter()
                    ' When no listed fund matches, a fresh list is loaded from the database by
                    ' EntityID and the first entity's name is used. This lookup uses the entity
                    ' ID, not the ledger reference.
                    Dim OtherFunds As New FinancialEntityList
                    OtherFunds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, EntityID)
                    If OtherFunds.Count > 0 Then
                        Return OtherFunds(0).Name
                    End If
                End If

            ' These internal transfer types are labelled by the kind of the owning entity, which
            ' is loaded by EntityID, rather than by a fund name.
            Case AccountList.AccountType.INCOME_RESIDENT_DISBURSE_INTERNAL, AccountList.AccountType.EXPENSE_RESIDENT_TRANSFER_INCOME_INTERNAL
                Dim foc As New FinancialEntityList

                foc.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, EntityID)
                If foc.Count > 0 Then
                    Dim f As FinancialEntity = foc(0)
                    ' Residents give "Resident Fund". Every other entity group gives "Site Funds".
                    If f.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                        Return "Resident Fund"
                    Else
                        Return "Site Funds"
                    End If
                End If


            ' For these types LedgerRef stores Entity.EntityGroup as the sub-account key, so the
            ' key here is a group code rather than a reference to one entity.
            Case AccountList.AccountType.INCOME_CASH_RECEIPTS, AccountList.AccountType.INCOME_ACH_RECEIPTS, _
                    AccountList.AccountType.EXPENSE_DISBURSEMENTS
                ' For example, a cash-receipts account created for a vendor stores the Vendor
                ' group value as its key and is labelled "Vendors".
                Select Case SubAccount
                    Case FinancialEntity.EntityGroupEnum.SiteFund
                        Return "Site Funds"
                    Case FinancialEntity.EntityGroupEnum.Resident
                        Return "Resident Fund"
                    Case FinancialEntity.EntityGroupEnum.Vendor
                        Return "Vendors"
                    Case FinancialEntity.EntityGroupEnum.CustomerSite
                        Return "Customer Sites"
                    Case Else
                        Return "UNKNOWN"
                End Select

            Case AccountList.AccountType.ASSET_VENDOR_RECEIVABLES, AccountList.AccountType.LIAB_VENDOR_PAYABLES, _
                    AccountList.AccountType.INCOME_VENDOR_CREDIT, AccountList.AccountType.EXPENSE_VENDOR_PAYMENTS
                ' The vendor is found by LedgerReference, which matches Entity.LedgerReference as
                ' stored by LedgerRef for these types.
                Vendors.ActivateFilter("LedgerReference = " & SubAccount.ToString())
                Dim v As FinancialEntity = Vendors(0)
                Vendors.DeactivateFilter()
                Return v.Name
            Case AccountList.AccountType.EXPENSE_CUSTOMERSITE_EXPENSE, AccountList.AccountType.ASSET_CUSTOMERSITE_RECEIVABLES, _
                    AccountList.AccountType.LIAB_CUSTOMERSITE_PAYABLES
                ' Customer-site receivable, payable and expense accounts store the site's
                ' LedgerReference as their key.
                CustomerSites.ActivateFilter("LedgerReference = " & SubAccount.ToString())
                Dim v As FinancialEntity = CustomerSites(0)
                CustomerSites.DeactivateFilter()
                Return v.Name

            Case AccountList.AccountType.INCOME_CUSTOMERSITE_SALES
                ' Customer-site sales store ExtraID as the sub-account key in LedgerRef, so the
                ' site is found by the account's EntityID instead.
                CustomerSites.ActivateFilter("EntityID = " & EntityID.ToString())
                Dim v As FinancialEntity = CustomerSites(0)
                CustomerSites.DeactivateFilter()
                Return v.Name
            Case AccountList.AccountType.LIAB_RESIDENT_BALANCES
                ' Resident balance sub-accounts are numbered 1 to 6. GetDatasetNameBalance decodes
                ' the same numbers, and it labels key 2 by comparing cash drawers.
                Select Case SubAccount
                    Case 1
                        Return "Main"
                    Case 4
                        Return "Bail"
                    Case 3
                        Return "Held"
                    Case 2
                        Return "Savings"
                    Case 5
                        Return "Voluntary Savings"
                    Case 6
                        Return "Medical Savings"
                    Case Else
                        Return "UNKNOWN"
                End Select
            Case AccountList.AccountType.RETAINED_EARNINGS
                Return "Retained Earnings"
            Case AccountList.AccountType.EXPENSE_RESIDENT_INCOME
                ' Resident income distinguishes key 1 (cash receipts) from key 2 (balance
                ' forward).
                Select Case SubAccount
                    Case 1
                        Return "Cash Receipts"
                    Case 2
                        Return "Balance Forward"

                End Select
            Case AccountList.AccountType.EXPENSE_RESIDENT_ACH_INCOME
                Return "ACH Receipts"
            Case AccountList.AccountType.INCOME_RESIDENT_DISBURSE
                ' Resident disbursement keys are 1 for cash and 2 for check.
                Select Case SubAccount
                    Case 1
                        Return "Cash"
                    Case 2
                        Return "Check"

                End Select
            Case Else
                Return "UNKNOWN"
        End Select


    End Function

    ''' <summary>
    ''' Enumerates the list as Account objects. Unlocked, it reads through the parent list at each
    ''' step, so it follows the parent's active filter and current row count. Locked, it iterates a
    ''' row snapshot taken at construction.
    ''' </summary>
    Public Class AccountsEnumerator
        Implements IEnumerator(Of Account)

        ''' <summary>
        ''' Starts at -1 because MoveNext increments before the first Current read, so the first
        ''' item read is row 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As AccountList
        Private _rows As List(Of DataRow)
        ''' <summary>
        ''' Set only when a snapshot was taken. The filter and sort arguments have no effect when
        ''' unlocked.
        ''' </summary>
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose

        End Sub

        Public Sub New(ByVal table As clDatabase.dsAccounts.AccountsDataTable, ByVal ParentList As AccountList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                ' DataTable.Select applies the filter and sort once and returns a copied row
                ' array. Rows added or filters changed later do not affect a locked enumeration.
                _rows = New List(Of DataRow)(table.Select(filter, sort))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public ReadOnly Property Current() As Account Implements System.Collections.Generic.IEnumerator(Of Account).Current
            Get
                ' Each read builds a new Account around the row, so two reads of the same position
                ' give distinct wrapper objects.
                If _IsLocked Then
                    Return New Account(_rows(_iCurrentRow))
                Else
                    ' When unlocked, the position indexes FilteredRows while a filter is active
                    ' and the whole table otherwise. This matches the way the parent's Item
                    ' property chooses rows.
                    If _ParentList.IsFilterActive Then
                        Return New Account(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New Account(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' Returns False once the position passes the last index. For example, with 3 rows the
        ''' calls return True, True, True and then False when the position reaches 3.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False Else Return True
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then Return False Else Return True
            End If

        End Function

        ''' <summary>
        ''' Going back to -1 makes the next MoveNext land on row 0 again. A locked snapshot is not
        ''' refreshed.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class

    ''' <summary>
    ''' Each list owns its own typed dataset. The DBFind methods load into it, and the base class
    ''' works on it through _Baseds.
    ''' </summary>
    Protected _ds As dsAccounts = New dsAccounts
    ''' <summary>
    ''' The Accounts table of _ds. Select-based lookups, the indexer and enumerators all read this
    ''' table directly.
    ''' </summary>
    Protected _table As dsAccounts.AccountsDataTable = _ds.Accounts

    Private _PoolLock As Boolean = False
    Public Property PoolLock() As Boolean
        Get
            Return _PoolLock
        End Get
        Set(ByVal value As Boolean)
            _PoolLock = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the first auto-increment column in the table count downward.
    ''' </summary>
    Public Sub New()
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                ' With seed -1 and step -1, rows created locally get IDs -1, -2, -3 and so on in
                ' turn.
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' Registers the dataset and table with the base class. Base filter, count and clear
        ' operations depend on these being the same objects used here.
        _Baseds = _ds
        Basetable = _table

    End Sub

    ''' <summary>
    ''' Builds an Account in this list's dataset with its number, sub-account key and bank account
    ''' ID set. It then classifies the account by type and normal balance side. The account is not
    ''' saved here; the create paths in DBFindAccount and Find call DBNew afterwards.
    ''' </summary>
    Function NewAccount(ByVal Type As AccountType, ByVal SubAccountKey As Integer, ByVal ExtraName As String, ByVal BankAccountID As Integer) As Account

        Dim a As Account
        a = New Account(_ds)
        a.AccountNumber = Type
        a.SubAccountKey = SubAccountKey
        a.BankAccountID = BankAccountID

        If ExtraName.Length > 0 Then ExtraName = "-" & ExtraName

        ' Assets and expenses are debit-normal. Liabilities, income and equity are credit-normal.
        ' Inventory and commissary codes mix both sides, as set case by case below.
        Select Case Type
            Case AccountType.ASSET_BANK_ACCOUNT
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Asset
            Case AccountType.ASSET_CASH_IN_TRANSIT
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Asset
            Case AccountType.ASSET_CASH_DRAWER
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Asset
            ' The two receivable codes have no label in GetAccountTypeGroupName but are classified
            ' here the same way as resident debt.
            Case AccountType.ASSET_RESIDENT_DEBT, AccountType.AR_STOP_LOSS_RECV, AccountType.AR_INTER_ENTITY_AR
                a.Type = Account.AccountType.Asset
                a.IsDebitBalance = True
            Case AccountType.ASSET_VENDOR_RECEIVABLES
                a.Type = Account.AccountType.Asset
                a.IsDebitBalance = True
            Case AccountType.ASSET_CUSTOMERSITE_RECEIVABLES
                a.Type = Account.AccountType.Asset
                a.IsDebitBalance = True
            Case AccountType.ASSET_XFER_PENDING, AccountList.AccountType.ASSET_RESIDENT_XFER_PENDING
                a.Type = Account.AccountType.Asset
                a.IsDebitBalance = True
            Case AccountType.ASSET_INVENTORY
                a.Type = Account.AccountType.Asset
                a.IsDebitBalance = True
            Case AccountType.LIAB_RESIDENT_BALANCES
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Liability
            Case AccountType.LIAB_RESIDENT_PAYABLES
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Liability
            Case AccountType.LIAB_FUND_BALANCE
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Liability
            Case AccountType.LIAB_VENDOR_PAYABLES
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Liability
            Case AccountType.LIAB_XFER_PENDING, AccountList.AccountType.LIAB_RESIDENT_XFER_PENDING
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Liability
            Case AccountType.LIAB_CUSTOMERSITE_PAYABLES
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Liability

            Case AccountType.INCOME_BANK_ACCOUNT
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Income
            Case AccountType.INCOME_CASH_DRAWER_PETTY_CASH
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Income
            Case AccountType.INCOME_CASH_RECEIPTS
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Income
            Case AccountType.INCOME_ACH_RECEIPTS
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Income
            Case AccountType.INCOME_SALES_CHARGED
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Income
            Case AccountType.INCOME_SALES_COLLECT
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Income
            Case AccountType.INCOME_RESIDENT_DISBURSE
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Income
            Case AccountType.INCOME_VENDOR_CREDIT
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Income
            Case AccountType.INCOME_CUSTOMERSITE_SALES
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Income
            Case AccountType.INCOME_RESIDENT_DISBURSE_INTERNAL, AccountType.INCOME_FUND_DISBURSE_CHECK, _
                    AccountType.INCOME_FUND_DISBURSE_CASH, AccountType.INCOME_FUND_DISBURSE_XFER, _
                    AccountType.INCOME_FUND_DISBURSE_BANKDEBIT, AccountType.INCOME_FUND_DISBURSE_RESCREDITS, _
                    AccountType.INCOME_FUND_DISBURSE_PROFIT, AccountType.INCOME_FUND_DISBURSE_ACH
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Income
            Case AccountType.INCOME_INVENTORY_RECEIPTS
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Income

            Case AccountType.EXPENSE_BANK_ACCOUNT
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Expense
            Case AccountType.EXPENSE_CASH_OVERSHORT
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Expense
            Case AccountType.EXPENSE_DISBURSEMENTS
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Expense
            Case AccountType.EXPENSE_RESIDENT_CREDITS
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Expense
            Case AccountType.EXPENSE_RESIDENT_INCOME
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Expense
            Case AccountType.EXPENSE_REALIZED_SALES
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Expense
            Case AccountType.EXPENSE_RESIDENT_ACH_INCOME
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Expense
            Case AccountType.EXPENSE_VENDOR_PAYMENTS
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Expense
            Case AccountType.EXPENSE_FUND_CASHRECEIPT, AccountType.EXPENSE_FUND_BANKCREDIT, _
                    AccountType.EXPENSE_FUND_COUNTERROR, AccountType.EXPENSE_FUND_PROFIT, _
                    AccountType.EXPENSE_FUND_ACHRECEIPT, _
                    AccountType.EXPENSE_RESIDENT_TRANSFER_INCOME_INTERNAL, _
                    AccountList.AccountType.EXPENSE_FUND_XFER
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Expense
            Case AccountType.EXPENSE_CUSTOMERSITE_EXPENSE
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Expense
            Case AccountType.EXPENSE_COGS
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Expense
            Case AccountType.EXPENSE_KIT
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Expense
            Case AccountType.EXPENSE_RESIDENT_WRITEOFF
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Expense
            Case AccountType.RETAINED_EARNINGS
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Equity
            Case AccountType.RETAINED_EARNINGS_UNREAL
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Equity

            ' Held allowance is debit-normal and resident allowance is credit-normal, and both
            ' share the CollectCommissary type.
            Case AccountType.COLLECT_HELD_ALLOWANCE
                a.IsDebitBalance = True
                a.Type = Account.AccountType.CollectCommissary

            Case AccountType.COLLECT_RESIDENT_ALLOWANCE
                a.IsDebitBalance = False
                a.Type = Account.AccountType.CollectCommissary

            ' Quantity and cost tracking are all Inventory type. On-hand, on-order, customer
            ' sales, shrinkage and average cost are debit-normal. Backorder, purchases,
            ' adjustments and the cost contra are credit-normal.
            Case AccountType.INVENTORY_QTY_ONHAND
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Inventory

            Case AccountType.INVENTORY_QTY_ONORDER
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Inventory

            Case AccountType.INVENTORY_QTY_BACKORDER
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Inventory
            Case AccountType.INVENTORY_QTY_PURCHASES
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Inventory
            Case AccountType.INVENTORY_QTY_ADJUSTMENTS
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Inventory
            Case AccountType.INVENTORY_QTY_CUSTOMER_SALES
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Inventory
            Case AccountType.INVENTORY_QTY_SHRINKAGE
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Inventory
            Case AccountType.INVENTORY_AVERAGE_COST
                a.IsDebitBalance = True
                a.Type = Account.AccountType.Inventory
            Case AccountType.INVENTORY_AVERAGE_COST_CONTRA
                a.IsDebitBalance = False
                a.Type = Account.AccountType.Inventory
            ' Codes with no case here, such as ASSET_BANK_TRANSFERS_IN_TRANSIT or
            ' INCOME_BANK_TRANSFER_IN_TRANSIT_OUTBOUND, cannot be created and raise this
            ' exception.
            Case Else
                Throw New Exception("UNKNOWN ACCOUNT TYPE")

        End Select

        Return a

    End Function

    ''' <summary>
    ''' Looks up a loaded row by account number and sub-account key, ignoring entity and bank
    ''' account. It throws when more than one row matches.
    ''' </summary>
    Public Function Find2(ByVal AccountNumber As Long, ByVal SubAccountKey As Long) As Account

        Dim rows() As clDatabase.dsAccounts.AccountsRow = _table.Select("AccountNumber = " & AccountNumber.ToString & " AND SubAccountKey = " & SubAccountKey.ToString)

        ' GetUpperBound(0) is one less than the match count. One match gives 0 and returns that
        ' row, two give 1 and throw, and none gives -1 and returns Nothing.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple accounts found with the same identifiers.")
        End If
        If rows.GetUpperBound(0) < 0 Then Return Nothing
        Return New Account(rows(0))

    End Function

    ''' <summary>
    ''' Same as the two-key overload, with EntityID added to the filter so that accounts sharing a
    ''' number and key across entities can be told apart.
    ''' </summary>
    Public Function Find2(ByVal AccountNumber As Long, ByVal EntityID As Long, ByVal SubAccountKey As Long) As Account

        Dim rows() As clDatabase.dsAccounts.AccountsRow = _table.Select("EntityID = " & EntityID.ToString & " AND AccountNumber = " & AccountNumber.ToString & " AND SubAccountKey = " & SubAccountKey.ToString)

        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple accounts found with the same identifiers.")
        End If
        If rows.GetUpperBound(0) < 0 Then Return Nothing
        Return New Account(rows(0))

    End Function

    ''' <summary>
    ''' Shortest form: the bank-account restriction is bypassed and no bank account list is used.
    ''' </summary>
    Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing)

        DBFind(ClearRecords, Type, Value, True)

    End Function

    ''' <summary>
    ''' Adds control over the per-user bank-account restriction while still passing no bank account
    ''' list.
    ''' </summary>
    Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal BypassBankAccountRestriction As Boolean)

        DBFind(ClearRecords, Type, Value, BypassBankAccountRestriction, Nothing)

    End Function

    ''' <summary>
    ''' Loads accounts for a single-value query kind. Rows come from the database through the shared
    ''' Database helper when no AccountCache is set, and from the cache otherwise. Each DB case adds
    ''' select parameters to the shared helper and then runs DBSelectQuery with the Accounts
    ''' adapter. The order matters: every parameter must be added before the query runs.
    ''' </summary>
    Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal BypassBankAccountRestriction As Boolean, ByVal BankAccountList As BankAccountList)
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.Accounts.DataAdapter

        If ClearRecords Then
            ' Empties the list first when asked. Otherwise new rows are added to those already
            ' loaded.
            Me.Clear()
        End If
        ' Resets the list's inherited row position after a reload.
        _iCurrentRow = 0

        ' A non-null global AccountCache switches every lookup below to copying rows from memory
        ' instead of querying.
        If Globals.GlobalSettings.AccountCache Is Nothing Then
            '	the data is NOT cached, so we need to query the DB.

            If BypassBankAccountRestriction = False Then
                ' Limits rows to accounts with no bank account (ID 0) or to bank accounts whose
                ' AllowedUserID is 0, the current user, or one of the user's groups from
                ' UserGroupAssignments. It is a passthrough clause, added ahead of the
                ' case-specific parameters.
                db.AddSelectParameter(" (BankAccountID = 0 OR BankAccountID IN (SELECT BankAccountID FROM BankAccounts WHERE (AllowedUserID = 0 OR AllowedUserID = " & Globals.GlobalSettings.CurrentUser.UserID & " OR AllowedUserID IN (SELECT GroupID FROM UserGroupAssignments WHERE UserID = " & Globals.GlobalSettings.CurrentUser.UserID.ToString & ")) ))", 0, SearchParameter.ParamTestEnum.Passthrough)
            End If

            Select Case Type
                Case DBFindEnum.AllByBankAccountID
                    db.DBSelectQuery(ClearRecords, _ds, da, "BankAccountID", Value)
                Case DBFindEnum.AccountID
                    db.DBSelectQuery(ClearRecords, _ds, da, "AccountID", Value)
                Case DBFindEnum.AllByEntity
                    ' When a non-empty bank account list is given, rows are further limited to
                    ' those bank account IDs through an IN list built by
                    ' MakeBankAccountListString.
                    If BankAccountList IsNot Nothing AndAlso BankAccountList.Count > 0 Then
                        db.AddSelectParameter("BankAccountID", BankAccountList.MakeBankAccountListString, SearchParameter.ParamTestEnum.InList)
                    End If
                    db.DBSelectQuery(ClearRecords, _ds, da, "EntityID", Value)
                Case DBFindEnum.AllByNumber
                    If BankAccountList IsNot Nothing AndAlso BankAccountList.Count > 0 Then
                        db.AddSelectParameter("BankAccountID", BankAccountList.MakeBankAccountListString, SearchParameter.ParamTestEnum.InList)
                    End If
                    db.DBSelectQuery(ClearRecords, _ds, da, "AccountNumber", Value)
                Case DBFindEnum.AllByType
                    db.DBSelectQuery(ClearRecords, _ds, da, "Type", Value)
                Case DBFindEnum.OrderByAccountNo
                    ' Accounts of the type in Value, ordered by ascending account number.
                    db.AddSelectParameter("AccountNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    db.DBSelectQuery(ClearRecords, _ds, da, "Type", Value)
                Case DBFindEnum.AllByNumberNegativeBalance
                    If BankAccountList IsNot Nothing AndAlso BankAccountList.Count > 0 Then
                        db.AddSelectParameter("BankAccountID", BankAccountList.MakeBankAccountListString, SearchParameter.ParamTestEnum.InList)
                    End If
                    ' Keeps only accounts whose Balance is below 0, on top of the account-number
                    ' match.
                    db.AddSelectParameter("Balance", "0", SearchParameter.ParamTestEnum.LessThan)
                    db.DBSelectQuery(ClearRecords, _ds, da, "AccountNumber", Value)
                ' The debt-letter and sub-account debt kinds need two values and are served only
                ' by the six-argument overload. This overload rejects them.
                Case DBFindEnum.DebtLetter2DebtAccounts, DBFindEnum.DebtLetter3DebtAccounts
                    'We need to limit these debt accounts to a specific balance based on the user's configured debt letter options.
                    Throw New Exception("Unknown Type " & Type.ToString)
                Case DBFindEnum.AllDebtAccountsBySubAccount
                    Throw New Exception("Unknown Type " & Type.ToString)
                Case DBFindEnum.AllByEntitySortASCByAccountID
                    ' Filters by entity and orders the result by AccountID ascending. Because both
                    ' are set as parameters, DBSelectQuery is called without its own column.
                    db.AddSelectParameter("EntityID", Value)
                    db.AddSelectParameter("AccountID", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    db.DBSelectQuery(ClearRecords, _ds, da)
                Case DBFindEnum.AccountIDList
                    'Value is a list of account IDs
                    db.DBSelectQuery(ClearRecords, _ds, da, "AccountID", Value, SearchParameter.ParamTestEnum.InList)
                Case DBFindEnum.All
                    ' Selects every account whose number is not 0.
                    db.DBSelectQuery(ClearRecords, _ds, da, "AccountNumber", "0", SearchParameter.ParamTestEnum.NotEqual)
                Case Else
                    Throw New Exception("Unknown Type " & Type.ToString)
            End Select

        Else

            'Search the working cache instead of the DB.
            Select Case Type
                ' The cache path copies rows that match a DataTable filter expression built by
                ' concatenation. Value is placed into the expression as text. Only the expression
                ' decides which rows come back; the bank-account clause and list above are not
                ' part of this path.
                Case DBFindEnum.AllByBankAccountID
                    Globals.GlobalSettings.AccountCache.CopyInto(_ds, "BankAccountID = " & Value)
                Case DBFindEnum.AccountID
                    Globals.GlobalSettings.AccountCache.CopyInto(_ds, "AccountID = " & Value)
                Case DBFindEnum.AllByEntity
                    Globals.GlobalSettings.AccountCache.CopyInto(_ds, "EntityID = " & Value)
                Case DBFindEnum.AllByNumber
                    Globals.GlobalSettings.AccountCache.CopyInto(_ds, "AccountNumber = " & Value)
                Case DBFindEnum.AllByType
                    Globals.GlobalSettings.AccountCache.CopyInto(_ds, "Type = " & Value)
                Case DBFindEnum.OrderByAccountNo
                    ' The second argument is a sort expression, so the copied rows arrive ordered
                    ' by account number.
                    Globals.GlobalSettings.AccountCache.CopyInto(_ds, "Type = " & Value, "AccountNumber ASC")
                Case DBFindEnum.AllByNumberNegativeBalance
                    Globals.GlobalSettings.AccountCache.CopyInto(_ds, "Balance < 0 ")
                Case DBFindEnum.DebtLetter2DebtAccounts, DBFindEnum.DebtLetter3DebtAccounts
                    Throw New Exception("Unknown Type " & Type.ToString)
                Case DBFindEnum.AllDebtAccountsBySubAccount
                    Throw New Exception("Unknown Type " & Type.ToString)
                Case DBFindEnum.All
                    Globals.GlobalSettings.AccountCache.CopyInto(_ds, "AccountNumber <> 0 ")
                Case DBFindEnum.AllByEntitySortASCByAccountID
                    ' CStr turns the entity ID into text before it is joined into the expression,
                    ' and the rows are ordered by AccountID.
                    Globals.GlobalSettings.AccountCache.CopyInto(_ds, "EntityID = " & CStr(Value), "AccountID ASC")
                Case Else
                    Throw New Exception("Unknown Type " & Type.ToString)
            End Select

        End If

    End Function

    ''' <summary>
    ''' Loads accounts for query kinds that need two values. Value1 and Value2 mean different things
    ''' for each kind, as noted per case. The database path applies the same optional bank-account
    ''' restriction as the single-value overload.
    ''' </summary>
    Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal BypassBankAccountRestriction As Boolean, ByVal BankAccountList As BankAccountList)
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.Accounts.DataAdapter

        If ClearRecords Then
            Me.Clear()
        End If
        _iCurrentRow = 0

        If Globals.GlobalSettings.AccountCache Is Nothing Then
            '	the data is NOT cached, so we need to query the DB.

            If BypassBankAccountRestriction = False Then
                db.AddSelectParameter(" (BankAccountID = 0 OR BankAccountID IN (SELECT BankAccountID FROM BankAccounts WHERE (AllowedUserID = 0 OR AllowedUserID = " & Globals.GlobalSettings.CurrentUser.UserID & " OR AllowedUserID IN (SELECT GroupID FROM UserGroupAssignments WHERE UserID = " & Globals.GlobalSettings.CurrentUser.UserID.ToString & ")) ))", 0, SearchParameter.ParamTestEnum.Passthrough)
            End If

            Select Case Type
                ' Value1 must already be a parenthesised ID list, such as BuildEntityIDListString
                ' output. Value2 is the account number.
                Case DBFindEnum.AllByEntityListAndNumber
                    'Value 1 is a list of entity IDs
                    db.AddSelectParameter("EntityID", Value1, SearchParameter.ParamTestEnum.InList)
                    db.AddSelectParameter("AccountNumber", Value2)

                    db.DBSelectQuery(ClearRecords, _ds, da)
                Case DBFindEnum.DebtLetter2DebtAccounts
                    ' Letter 2 uses its own cutoff and reads letter 3's cutoff so that it can stop
                    ' where letter 3 begins.
                    Dim cutoffdays1 As Integer = Globals.GlobalSettings.UserOptions.DebtLetter2CutoffDays()
                    Dim cutoffdays2 As Integer = Globals.GlobalSettings.UserOptions.DebtLetter3CutoffDays()
                    Dim rundate As Date = DateNow()
                    ' The configured minimum is divided by 100 before comparison. An option value
                    ' of 2500 gives a balance floor of 25.0.
                    Dim cutoffbalance As Double = Globals.GlobalSettings.UserOptions.DebtLetter2BalanceMinimum() / 100.0

                    db.AddJoinParameter("Accounts.EntityID", "Entities.EntityID")
                    db.AddSelectParameter("Entities.IsActive", 0)
                    ' Keeps inactive entities closed at least cutoffdays1 days before the run
                    ' date. If letter 3 is enabled with a non-zero cutoff, the next line also
                    ' requires fewer than cutoffdays2 days. With cutoffs of 30 and 60, an entity
                    ' closed 45 days ago qualifies here, and one closed 75 days ago qualifies only
                    ' for letter 3.
                    db.AddSelectParameter("DATEDIFF(day, Entities.DateClosed, '" & rundate & "') >= " & cutoffdays1, 0, SearchParameter.ParamTestEnum.Passthrough)
                    If Globals.GlobalSettings.UserOptions.DebtLetter3Enabled AndAlso cutoffdays2 <> 0 Then db.AddSelectParameter("DATEDIFF(day, Entities.DateClosed, '" & rundate & "') < " & cutoffdays2, 0, SearchParameter.ParamTestEnum.Passthrough)
                    ' Only balances strictly greater than the floor qualify. Value2 picks the
                    ' account number and Value1 the single entity.
                    db.AddSelectParameter("Accounts.Balance", cutoffbalance, SearchParameter.ParamTestEnum.GreaterThan)
                    db.AddSelectParameter("Accounts.AccountNumber", Value2, SearchParameter.ParamTestEnum.Equal)
                    db.AddSelectParameter("Entities.EntityID", Value1, SearchParameter.ParamTestEnum.Equal)
                    db.DBSelectQuery(ClearRecords, _ds, da)
                Case DBFindEnum.DebtLetter3DebtAccounts
                    ' Letter 3 has only a lower bound: accounts closed at least its cutoff number
                    ' of days qualify, with no upper limit.
                    Dim cutoffdays2 As Integer = Globals.GlobalSettings.UserOptions.DebtLetter3CutoffDays()
                    Dim rundate As Date = DateNow()
                    Dim cutoffbalance As Double = Globals.GlobalSettings.UserOptions.DebtLetter3BalanceMinimum() / 100.0

                    db.AddJoinParameter("Accounts.EntityID", "Entities.EntityID")
                    db.AddSelectParameter("Entities.IsActive", 0)
                    db.AddSelectParameter("DATEDIFF(day, Entities.DateClosed, '" & rundate & "') >= " & cutoffdays2, 0, SearchParameter.ParamTestEnum.Passthrough)
                    db.AddSelectParameter("Accounts.Balance", cutoffbalance, SearchParameter.ParamTestEnum.GreaterThan)
                    db.AddSelectParameter("Accounts.AccountNumber", Value2, SearchParameter.ParamTestEnum.Equal)
                    db.AddSelectParameter("Entities.EntityID", Value1, SearchParameter.ParamTestEnum.Equal)
                    db.DBSelectQuery(ClearRecords, _ds, da)
                Case DBFindEnum.AllDebtAccountsBySubAccount
                    ' Value1 is the sub-account key and Value2 the account number. Only
                    ' debit-normal accounts with a positive balance are kept.
                    db.AddSelectParameter("SubAccountKey", Value1)
                    db.AddSelectParameter("AccountNumber", Value2)
                    db.AddSelectParameter("Balance", 0, SearchParameter.ParamTestEnum.GreaterThan)
                    db.AddSelectParameter("IsDebitBalance", 1)

                    db.DBSelectQuery(ClearRecords, _ds, da)
                ' Visual Basic cases do not fall through, so each of these empty cases matches its
                ' kind and runs nothing. Only AllDebtWithBalanceByEntity carries the query below.
                Case DBFindEnum.AllByEntity
                Case DBFindEnum.AllByNumber
                Case DBFindEnum.AllByType
                Case DBFindEnum.AccountID
                Case DBFindEnum.AllByBankAccountID
                Case DBFindEnum.AllByNumberNegativeBalance
                Case DBFindEnum.AllByEntitySortASCByAccountID
                Case DBFindEnum.AllDebtWithBalanceByEntity
                    ' The account number is fixed to resident debt and the balance must be
                    ' non-zero. Value1 is the sub-account key and Value2 the entity.
                    db.AddSelectParameter("AccountNumber", AccountList.AccountType.ASSET_RESIDENT_DEBT)
                    db.AddSelectParameter("Balance", 0, SearchParameter.ParamTestEnum.NotEqual)
                    db.AddSelectParameter("SubAccountKey", Value1)
                    db.AddSelectParameter("EntityID", Value2)

                    db.DBSelectQuery(ClearRecords, _ds, da)
                ' Value1 is the fund's ledger reference, kept as the sub-account key, and Value2
                ' the resident's entity ID.
                Case DBFindEnum.ResidentLDGRIDAndSubAccountType
                    ' Both values are plain equality tests, ANDed together by the shared helper.
                    db.AddSelectParameter("SubAccountKey", Value1)
                    db.AddSelectParameter("EntityID", Value2)
                    db.DBSelectQuery(ClearRecords, _ds, da)
            End Select

        Else

            'Search the working cache instead of the DB.
            Select Case Type
                Case DBFindEnum.AllByEntityListAndNumber
                    ' Value1 is joined as text directly after "IN", so it needs the parentheses
                    ' already, as in "(-1,5,9)".
                    Globals.GlobalSettings.AccountCache.CopyInto(_ds, "EntityID IN " & Value1 & " AND AccountNumber = " & Value2)
                Case DBFindEnum.AllByEntity
                Case DBFindEnum.DebtLetter2DebtAccounts
                    ' These two debt-letter cases run a database query even though this is the
                    ' cache branch, using the same filters as the database path above.
                    Dim cutoffdays1 As Integer = Globals.GlobalSettings.UserOptions.DebtLetter2CutoffDays()
                    Dim cutoffdays2 As Integer = Globals.GlobalSettings.UserOptions.DebtLetter3CutoffDays()
                    Dim rundate As Date = DateNow()
                    Dim cutoffbalance As Double = Globals.GlobalSettings.UserOptions.DebtLetter2BalanceMinimum() / 100.0

                    db.AddJoinParameter("Accounts.EntityID", "Entities.EntityID")
                    db.AddSelectParameter("Entities.IsActive", 0)
                    db.AddSelectParameter("DATEDIFF(day, Entities.DateClosed, '" & rundate & "') >= " & cutoffdays1, 0, SearchParameter.ParamTestEnum.Passthrough)
                    If Globals.GlobalSettings.UserOptions.DebtLetter3Enabled AndAlso cutoffdays2 <> 0 Then db.AddSelectParameter("DATEDIFF(day, Entities.DateClosed, '" & rundate & "') < " & cutoffdays2, 0, SearchParameter.ParamTestEnum.Passthrough)
                    db.AddSelectParameter("Accounts.Balance", cutoffbalance, SearchParameter.ParamTestEnum.GreaterThan)
                    db.AddSelectParameter("Accounts.AccountNumber", Value2, SearchParameter.ParamTestEnum.Equal)
                    db.AddSelectParameter("Entities.EntityID", Value1, SearchParameter.ParamTestEnum.Equal)
                    db.DBSelectQuery(ClearRecords, _ds, da)
                Case DBFindEnum.DebtLetter3DebtAccounts
                    Dim cutoffdays As Integer = Globals.GlobalSettings.UserOptions.DebtLetter3CutoffDays()
                    Dim rundate As Date = DateNow()
                    Dim cutoffbalance As Double = Globals.GlobalSettings.UserOptions.DebtLetter3BalanceMinimum() / 100.0

                    db.AddJoinParameter("Accounts.EntityID", "Entities.EntityID")
                    db.AddSelectParameter("Entities.IsActive", 0)
                    db.AddSelectParameter("DATEDIFF(day, Entities.DateClosed, '" & rundate & "') >= " & cutoffdays, 0, SearchParameter.ParamTestEnum.Passthrough)
                    db.AddSelectParameter("Accounts.Balance", cutoffbalance, SearchParameter.ParamTestEnum.GreaterThan)
                    db.AddSelectParameter("Accounts.AccountNumber", Value2, SearchParameter.ParamTestEnum.Equal)
                    db.AddSelectParameter("Entities.EntityID", Value1, SearchParameter.ParamTestEnum.Equal)
                    db.DBSelectQuery(ClearRecords, _ds, da)
                Case DBFindEnum.AllDebtAccountsBySubAccount
                    ' The same four conditions as the database path, written as one cache filter
                    ' expression.
                    Globals.GlobalSettings.AccountCache.CopyInto(_ds, "SubAccountKey = " & Value1 & " AND AccountNumber = " & Value2 & " AND Balance > 0 AND IsDebitBalance = 1")
                Case DBFindEnum.AllByNumber
                Case DBFindEnum.AllByType
                Case DBFindEnum.AccountID
                Case DBFindEnum.AllByBankAccountID
                Case DBFindEnum.AllByNumberNegativeBalance
                Case DBFindEnum.AllByEntitySortASCByAccountID
                Case DBFindEnum.AllDebtWithBalanceByEntity
                    ' This case also queries the database rather than the cache.
                    db.AddSelectParameter("AccountNumber", AccountList.AccountType.ASSET_RESIDENT_DEBT)
                    db.AddSelectParameter("Balance", 0, SearchParameter.ParamTestEnum.NotEqual)
                    db.AddSelectParameter("SubAccountKey", Value1)
                    db.AddSelectParameter("EntityID", Value2)

                    db.DBSelectQuery(ClearRecords, _ds, da)
                Case DBFindEnum.ResidentLDGRIDAndSubAccountType
                    ' Value1 is the sub-account key and Value2 the entity ID, matching the
                    ' database path.
                    Globals.GlobalSettings.AccountCache.CopyInto(_ds, "SubAccountKey = " & Value1 & " AND EntityID = " & Value2)
            End Select

        End If

    End Function

    ''' <summary>
    ''' Loads inventory accounts in three passes, appending each pass to the first: all
    ''' Inventory-type accounts, asset inventory accounts, and customer-sales quantity accounts. A
    ''' ProductID or InventoryEntityID of 0 or less drops that filter, so all products or all
    ''' locations are included.
    ''' </summary>
    Function DBFindInventoryAccounts(ByVal ClearRecords As Boolean, ByVal ProductID As Integer, ByVal InventoryEntityID As Integer)
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.Accounts.DataAdapter

        If ClearRecords Then
            Me.Clear()
        End If
        _iCurrentRow = 0

        If Globals.GlobalSettings.AccountCache Is Nothing Then
            '	the data is NOT cached, so we need to query the DB.

            If ProductID > 0 Then
                ' An inventory account's sub-account key is the product ID, because LedgerRef
                ' returns ExtraID for these types.
                db.AddSelectParameter("SubAccountKey", ProductID)
            End If
            If InventoryEntityID > 0 Then
                db.AddSelectParameter("EntityID", InventoryEntityID)
            End If

            ' Matches the Type column set by NewAccount, so it picks up all quantity and cost
            ' accounts at once.
            db.AddSelectParameter("Type", Account.AccountType.Inventory)
            ' The first pass respects ClearRecords. The two later passes pass False so they add to
            ' these rows instead of replacing them.
            db.DBSelectQuery(ClearRecords, _ds, da)

            If ProductID > 0 Then
                db.AddSelectParameter("SubAccountKey", ProductID)
            End If
            ' Asset inventory accounts have Asset type, not Inventory, so the first pass cannot
            ' return them and this separate query by account number is needed.
            db.AddSelectParameter("AccountNumber", AccountList.AccountType.ASSET_INVENTORY)
            db.DBSelectQuery(False, _ds, da)

            If ProductID > 0 Then
                db.AddSelectParameter("SubAccountKey", ProductID)
            End If
            db.AddSelectParameter("AccountNumber", AccountList.AccountType.INVENTORY_QTY_CUSTOMER_SALES)
            db.DBSelectQuery(False, _ds, da)

        Else

            'Search the working cache instead of the DB.

            Dim SubAccountCriteria As String = ""
            Dim EntityIDCriteria As String = ""

            ' Criteria fragments start with " AND " so they can be appended to each base
            ' expression or left empty.
            If InventoryEntityID > 0 Then
                EntityIDCriteria = " AND EntityID = " & InventoryEntityID
            End If

            If ProductID > 0 Then
                SubAccountCriteria = " AND SubAccountKey = " & ProductID
            End If

            ' First pass in the cache: Inventory-type rows for the chosen product and location.
            Globals.GlobalSettings.AccountCache.CopyInto(_ds, "Type = " & Account.AccountType.Inventory & SubAccountCriteria & EntityIDCriteria)

            ' Second pass in the cache: asset inventory rows under the same product and location
            ' criteria.
            Globals.GlobalSettings.AccountCache.CopyInto(_ds, "AccountNumber = " & AccountList.AccountType.ASSET_INVENTORY & SubAccountCriteria & EntityIDCriteria)
            ' Customer-sales accounts are Inventory-type, so the first pass copied those at the
            ' location already; a second copy of a row breaks the AccountID key.
            Globals.GlobalSettings.AccountCache.CopyInto(_ds, "AccountNumber = " & AccountList.AccountType.INVENTORY_QTY_CUSTOMER_SALES & SubAccountCriteria & " AND NOT (Type = " & Account.AccountType.Inventory & EntityIDCriteria & ")")

        End If

    End Function

    ''' <summary>
    ''' Loads accounts by number, and by entity when one is given, through a one-off parameterized
    ''' command built from the shared Accounts adapter. The cache branch uses an equivalent filter
    ''' expression.
    ''' </summary>
    Function DBFindByEntityAcctNumber(ByVal ClearRecords As Boolean, ByRef Entity As FinancialEntity, ByVal AccountNumber As Long)

        Dim c As New SqlClient.SqlCommand

        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.Accounts.DataAdapter

        If ClearRecords Then
            Me.Clear()
        End If
        _iCurrentRow = 0

        If Globals.GlobalSettings.AccountCache Is Nothing Then
            '	the data is NOT cached, so we need to query the DB.

            c.CommandType = da.SelectCommand.CommandType
            ' Reuses the adapter's connection and any open transaction, so this read takes part in
            ' the same transaction as the shared adapter.
            c.Connection = CType(da.SelectCommand.Connection, SqlClient.SqlConnection)
            c.Transaction = CType(da.SelectCommand.Transaction, SqlClient.SqlTransaction)
            c.CommandTimeout = Globals.GlobalSettings.StationConfig.SQLTimeout

            If Entity Is Nothing Then
                ' Appends a WHERE clause to the adapter's own select text. That text therefore has
                ' to end without a WHERE clause of its own.
                c.CommandText = da.SelectCommand.CommandText & " WHERE (AccountNumber = @AccountNumber)"
            Else
                c.CommandText = da.SelectCommand.CommandText & " WHERE (EntityID = @EntityID) AND (AccountNumber = @AccountNumber)"
                ' Entity and account number go in as SQL parameters rather than being concatenated
                ' into the text.
                c.Parameters.Add(New SqlClient.SqlParameter("@EntityID", Entity.EntityID))
            End If

            c.Parameters.Add(New SqlClient.SqlParameter("@AccountNumber", AccountNumber))

            ' The shared adapter's command is swapped out for the one-off command only during the
            ' Fill.
            Dim SavedCommand As SqlClient.SqlCommand = CType(da.SelectCommand, SqlClient.SqlCommand)
            da.SelectCommand = c
            Try
                da.Fill(_ds)
            Finally
                ' Restored in Finally, so the shared adapter gets its original command back even
                ' if Fill throws.
                da.SelectCommand = SavedCommand
            End Try

        Else
            'Search the working cache instead of the DB.

            If Entity Is Nothing Then
                ' Without an entity, every entity's accounts with this number are copied.
                Globals.GlobalSettings.AccountCache.CopyInto(_ds, "AccountNumber = " & AccountNumber)
            Else
                Globals.GlobalSettings.AccountCache.CopyInto(_ds, "AccountNumber = " & AccountNumber & " AND EntityID = " & Entity.EntityID)
            End If

        End If

    End Function

    ''' <summary>
    ''' Loads accounts by number and sub-account key, optionally narrowed by entity and by bank
    ''' account. A BankAccountID of 0 leaves out the bank condition.
    ''' </summary>
    Function DBFindByEntityAcctNumber(ByVal ClearRecords As Boolean, ByRef Entity As FinancialEntity, ByVal AccountNumber As Long, ByVal SubAccount As Long, ByVal BankAccountID As Integer)

        Dim c As New SqlClient.SqlCommand

        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.Accounts.DataAdapter

        If ClearRecords Then
            Me.Clear()
        End If
        _iCurrentRow = 0

        If Globals.GlobalSettings.AccountCache Is Nothing Then
            '	the data is NOT cached, so we need to query the DB.

            If Entity IsNot Nothing Then db.AddSelectParameter("EntityID", Entity.EntityID)
            ' These equality parameters are ANDed by the shared helper and used by the
            ' DBSelectQuery call that follows.
            db.AddSelectParameter("AccountNumber", AccountNumber)
            db.AddSelectParameter("SubAccountKey", SubAccount)
            If BankAccountID <> 0 Then
                db.AddSelectParameter("BankAccountID", BankAccountID)
            End If
            db.DBSelectQuery(ClearRecords, _ds, da)

        Else
            'Search the working cache instead of the DB.
            Dim ExtraCriteria2 As String = ""
            ' Builds the optional bank condition, which is appended after the sub-account key in
            ' the cache expression.
            If BankAccountID <> 0 Then
                ExtraCriteria2 = "AND BankAccountID = " & BankAccountID
            End If

            If Entity Is Nothing Then
                Globals.GlobalSettings.AccountCache.CopyInto(_ds, "AccountNumber = " & AccountNumber & " AND SubAccountKey = " & SubAccount & ExtraCriteria2)
            Else
                Globals.GlobalSettings.AccountCache.CopyInto(_ds, "AccountNumber = " & AccountNumber & " AND EntityID = " & Entity.EntityID & " AND SubAccountKey = " & SubAccount & ExtraCriteria2)
            End If

        End If

    End Function

    ''' <summary>
    ''' Lists the account types kept separately per bank account. For any other type, callers store
    ''' and search with bank account ID 0.
    ''' </summary>
    Shared Function AccountRequiresBankAcctID(ByVal Type As AccountList.AccountType) As Boolean
        Select Case Type
            Case AccountList.AccountType.ASSET_BANK_ACCOUNT, AccountList.AccountType.ASSET_BANK_TRANSFERS_IN_TRANSIT, _
                    AccountList.AccountType.ASSET_CASH_IN_TRANSIT, AccountList.AccountType.ASSET_CASH_DRAWER, _
                    AccountList.AccountType.LIAB_RESIDENT_BALANCES, AccountList.AccountType.LIAB_RESIDENT_PAYABLES, _
                    AccountList.AccountType.LIAB_FUND_BALANCE, AccountList.AccountType.INCOME_BANK_ACCOUNT, _
                    AccountList.AccountType.INCOME_CASH_DRAWER_PETTY_CASH, _
                    AccountList.AccountType.INCOME_BANK_TRANSFER_IN_TRANSIT_OUTBOUND, _
                    AccountList.AccountType.INCOME_CASH_RECEIPTS, AccountList.AccountType.INCOME_ACH_RECEIPTS, _
                    AccountList.AccountType.INCOME_SALES_COLLECT, AccountList.AccountType.INCOME_RESIDENT_DISBURSE, _
                    AccountList.AccountType.INCOME_RESIDENT_DISBURSE_INTERNAL, AccountList.AccountType.INCOME_RESIDENT_TRANSFER_DISBURSEMENT_INCOME, _
                    AccountList.AccountType.INCOME_FUND_DISBURSE_CHECK, _
                    AccountList.AccountType.INCOME_FUND_DISBURSE_CASH, AccountList.AccountType.INCOME_FUND_DISBURSE_XFER, _
                    AccountList.AccountType.INCOME_FUND_DISBURSE_BANKDEBIT, AccountList.AccountType.INCOME_FUND_DISBURSE_RESCREDITS, _
                    AccountList.AccountType.INCOME_FUND_DISBURSE_PROFIT, AccountList.AccountType.INCOME_FUND_DISBURSE_ACH, _
                    AccountList.AccountType.EXPENSE_BANK_ACCOUNT, AccountList.AccountType.EXPENSE_CASH_OVERSHORT, _
                    AccountList.AccountType.EXPENSE_BANK_TRANSFER_IN_TRANSIT_RECEIPTS, _
                    AccountList.AccountType.EXPENSE_DISBURSEMENTS, AccountList.AccountType.EXPENSE_RESIDENT_CREDITS, _
                    AccountList.AccountType.EXPENSE_RESIDENT_INCOME, AccountList.AccountType.EXPENSE_REALIZED_SALES, _
                    AccountList.AccountType.EXPENSE_RESIDENT_ACH_INCOME, AccountList.AccountType.EXPENSE_RESIDENT_TRANSFER_INCOME_EXPENSE, _
                    AccountList.AccountType.EXPENSE_FUND_CASHRECEIPT, AccountList.AccountType.EXPENSE_FUND_XFER, _
                    AccountList.AccountType.EXPENSE_FUND_BANKCREDIT, AccountList.AccountType.EXPENSE_FUND_COUNTERROR, _
                    AccountList.AccountType.EXPENSE_FUND_PROFIT, AccountList.AccountType.EXPENSE_FUND_ACHRECEIPT, _
                    AccountList.AccountType.RETAINED_EARNINGS

                Return True

            Case Else
                Return False

        End Select
    End Function

    ''' <summary>
    ''' Loads a single account from the database or the cache by type, entity, derived sub-account
    ''' key and bank account. When nothing is found and CreateIfNotFound is set, it creates and
    ''' saves the account.
    ''' </summary>
    Function DBFindAccount(ByVal ClearRecords As Boolean, ByVal Type As AccountType, ByRef Entity As FinancialEntity, ByRef SecEntity As FinancialEntity, ByVal ExtraID As Long, ByVal BankAccountID As Integer, Optional ByVal CreateIfNotFound As Boolean = False)

        Dim AccountNumber As Long
        Dim BankID As Integer
        ' Types not kept per bank account always search with 0. For example, ASSET_INVENTORY
        ' requested with BankAccountID 3 is looked up with 0.
        If AccountList.AccountRequiresBankAcctID(Type) Then
            BankID = BankAccountID
        Else
            BankID = 0
        End If
        ' Despite its name, this local holds the sub-account key derived from the type and
        ' entities. The account number is the type itself.
        AccountNumber = LedgerRef(Type, Entity, SecEntity, ExtraID)

        ' Arguments go in positionally: the type becomes the account number, the derived key
        ' becomes SubAccount, and BankID is the bank account. With ClearRecords False, Count may
        ' include rows that were already loaded.
        DBFindByEntityAcctNumber(ClearRecords, Entity, _
                                    CType(Type, Account.AccountType), _
                                    AccountNumber, _
                                    BankID)

        ' Count is tested after the load, so an account counts as present when any loaded row
        ' exists.
        If Me.Count < 1 And CreateIfNotFound = True Then
            'Account doesn't exist yet, create it.

            Dim CreatedAccount As Account = NewAccount(Type, CInt(AccountNumber), "", BankID)

            If Entity Is Nothing Then
                CreatedAccount.EntityID = 0
            Else
                CreatedAccount.EntityID = Entity.EntityID
            End If

            ' DBNew(Nothing) persists the new account.
            CreatedAccount.DBNew(Nothing)

        End If

    End Function

    ''' <summary>
    ''' Find for the account types that are kept without a bank account (inventory, sales, cost of
    ''' goods): the bank account ID passed on is 0.
    ''' </summary>
    Function Find(ByVal Type As AccountType, ByRef Entity As FinancialEntity, ByRef SecEntity As FinancialEntity, ByVal ExtraID As Long) As Account
        Return Find(Type, Entity, SecEntity, ExtraID, 0)
    End Function

    ''' <summary>
    ''' Searches only rows already loaded in this list, matching on type, derived sub-account key,
    ''' bank account and, if given, entity. It throws on duplicates. With CreateIfNotFound it builds
    ''' and saves a missing account and returns it.
    ''' </summary>
    Function Find(ByVal Type As AccountType, ByRef Entity As FinancialEntity, ByRef SecEntity As FinancialEntity, ByVal ExtraID As Long, ByVal BankAccountID As Integer, Optional ByVal CreateIfNotFound As Boolean = False) As Account

        Dim rows() As clDatabase.dsAccounts.AccountsRow
        ' The derived key depends on the type. For LIAB_RESIDENT_BALANCES with ExtraID 2 it is 2,
        ' so entity 17 on bank account 3 gives the filter "EntityID = 17 AND AccountNumber = 2000
        ' AND SubAccountKey = 2 AND BankAccountID = 3".
        Dim l As Long = LedgerRef(Type, Entity, SecEntity, ExtraID)
        Dim iBankAccountID As Integer

        If AccountRequiresBankAcctID(Type) Then
            iBankAccountID = BankAccountID
        Else
            iBankAccountID = 0
        End If

        If Entity Is Nothing Then
            ' Without an entity, the search spans every entity's accounts with this number, key
            ' and bank.
            rows = _table.Select("AccountNumber = " & CLng(Type).ToString & " AND SubAccountKey = " & l.ToString & " AND BankAccountID = " & iBankAccountID.ToString)
        Else
            rows = _table.Select("EntityID = " & Entity.EntityID.ToString _
                                     & " AND AccountNumber = " & CLng(Type).ToString _
                                     & " AND SubAccountKey = " & l.ToString _
                                     & " AND BankAccountID = " & iBankAccountID.ToString)
        End If

        ' More than one match means the identifying columns are not unique among loaded rows. This
        ' is reported as an exception instead of picking one.
        If rows.GetUpperBound(0) > 0 Then
            'throw exception
            Throw New Exception("Multiple accounts found with the same identifiers.")
        End If
        If rows.GetUpperBound(0) < 0 Then
            If CreateIfNotFound = True Then
                'Account doesn't exist yet, create it.
                Dim m As String = ""

                If Not Entity Is Nothing Then
                    If Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then m = Entity.ResidentIDString
                End If

                ' CInt narrows the Long key. A key outside the Integer range raises an overflow
                ' exception here.
                Dim CreatedAccount As Account = NewAccount(Type, CInt(l), m, iBankAccountID)

                If Entity Is Nothing Then
                    CreatedAccount.EntityID = 0
                Else
                    CreatedAccount.EntityID = Entity.EntityID
                End If

                ' Saved immediately, and the new account is returned.
                CreatedAccount.DBNew(Nothing)

                Return CreatedAccount

            Else
                Return Nothing
            End If
        End If

        ' Exactly one match: it is wrapped in a new Account object.
        Return New Account(rows(0))

    End Function

    ''' <summary>
    ''' Derives the sub-account key stored with each account type. The key is 0 for bank-level
    ''' accounts, and ExtraID for drawers, products, resident sub-balances and similar. It is a
    ''' ledger reference for party accounts and an entity group code for receipt and disbursement
    ''' group accounts. A type that reads Entity or SecEntity needs that argument to be non-null.
    ''' </summary>
    Function LedgerRef(ByVal Type As AccountType, ByRef Entity As FinancialEntity, ByRef SecEntity As FinancialEntity, ByVal ExtraID As Long) As Long
        Select Case Type
            ' Bank account, cash in transit, bank income, bank expense and retained earnings all
            ' return 0. For these types the bank account ID alone distinguishes the accounts.
            Case AccountType.ASSET_BANK_ACCOUNT
                Return 0

            Case AccountType.ASSET_CASH_IN_TRANSIT
                Return 0

            Case AccountType.ASSET_CASH_DRAWER
                Return ExtraID

            Case AccountType.ASSET_RESIDENT_DEBT
                ' Resident debt is keyed by the second entity, the fund that is owed, not by the
                ' resident passed as Entity.
                Return SecEntity.LedgerReference

            Case AccountType.AR_STOP_LOSS_RECV, AccountType.AR_INTER_ENTITY_AR
                ' A fund's receivable from each entity that owes it, as a resident's debt account.
                Return SecEntity.LedgerReference

            Case AccountType.ASSET_VENDOR_RECEIVABLES
                Return Entity.LedgerReference

            Case AccountType.ASSET_CUSTOMERSITE_RECEIVABLES
                Return Entity.LedgerReference

            Case AccountType.ASSET_XFER_PENDING, AccountList.AccountType.ASSET_RESIDENT_XFER_PENDING
                Return Entity.LedgerReference

            Case AccountType.ASSET_INVENTORY
                Return ExtraID

            Case AccountList.AccountType.LIAB_RESIDENT_BALANCES
                Return ExtraID

            Case AccountList.AccountType.LIAB_RESIDENT_PAYABLES
                Return SecEntity.LedgerReference

            Case AccountList.AccountType.LIAB_FUND_BALANCE
                Return Entity.LedgerReference

            Case AccountList.AccountType.LIAB_VENDOR_PAYABLES
                Return Entity.LedgerReference

            Case AccountList.AccountType.LIAB_CUSTOMERSITE_PAYABLES
                Return Entity.LedgerReference

            Case AccountType.LIAB_XFER_PENDING, AccountList.AccountType.LIAB_RESIDENT_XFER_PENDING
                Return Entity.LedgerReference

            Case AccountType.INCOME_BANK_ACCOUNT
                Return 0

            Case AccountType.INCOME_CASH_DRAWER_PETTY_CASH
                Return ExtraID

            Case AccountType.INCOME_CASH_RECEIPTS
                ' Receipt and disbursement group accounts return the entity's group code.
                ' GetAccountSubGroupName later turns that code back into a group label.
                Return Entity.EntityGroup

            Case AccountType.INCOME_ACH_RECEIPTS
                Return Entity.EntityGroup

            Case AccountType.INCOME_SALES_CHARGED
                Return SecEntity.LedgerReference

            Case AccountType.INCOME_SALES_COLLECT
                Return SecEntity.LedgerReference

            Case AccountType.INCOME_RESIDENT_DISBURSE
                Return ExtraID

            Case AccountType.INCOME_VENDOR_CREDIT
                Return Entity.LedgerReference

            Case AccountList.AccountType.INCOME_CUSTOMERSITE_SALES
                Return ExtraID

            Case AccountList.AccountType.INCOME_RESIDENT_DISBURSE_INTERNAL, AccountType.INCOME_FUND_DISBURSE_CHECK, _
                    AccountType.INCOME_FUND_DISBURSE_CASH, AccountType.INCOME_FUND_DISBURSE_XFER, _
                    AccountType.INCOME_FUND_DISBURSE_BANKDEBIT, AccountType.INCOME_FUND_DISBURSE_RESCREDITS, _
                    AccountType.INCOME_FUND_DISBURSE_PROFIT, AccountType.INCOME_FUND_DISBURSE_ACH
                Return Entity.LedgerReference

            Case AccountType.INCOME_INVENTORY_RECEIPTS
                Return ExtraID

            Case AccountType.EXPENSE_BANK_ACCOUNT
                Return 0

            Case AccountType.EXPENSE_CASH_OVERSHORT
                Return ExtraID

            Case AccountType.EXPENSE_DISBURSEMENTS
                Return Entity.EntityGroup

            Case AccountType.EXPENSE_RESIDENT_CREDITS
                Return SecEntity.LedgerReference

            Case AccountType.EXPENSE_RESIDENT_INCOME
                Return ExtraID

            Case AccountType.EXPENSE_REALIZED_SALES
                Return SecEntity.LedgerReference

            Case AccountType.EXPENSE_RESIDENT_ACH_INCOME
                Return Entity.LedgerReference

            Case AccountType.EXPENSE_VENDOR_PAYMENTS
                Return Entity.LedgerReference

            Case AccountType.EXPENSE_CUSTOMERSITE_EXPENSE
                Return Entity.LedgerReference

            Case AccountType.EXPENSE_FUND_CASHRECEIPT, AccountType.EXPENSE_FUND_BANKCREDIT, _
                    AccountType.EXPENSE_FUND_COUNTERROR, AccountType.EXPENSE_FUND_PROFIT, _
                    AccountType.EXPENSE_FUND_ACHRECEIPT, _
                    AccountList.AccountType.EXPENSE_RESIDENT_TRANSFER_INCOME_INTERNAL, _
                    AccountType.EXPENSE_FUND_XFER
                Return Entity.LedgerReference

            Case AccountType.EXPENSE_COGS
                Return ExtraID

            Case AccountType.EXPENSE_KIT
                Return ExtraID

            Case AccountType.EXPENSE_RESIDENT_WRITEOFF
                Return SecEntity.LedgerReference

            Case AccountType.RETAINED_EARNINGS
                Return 0

            Case AccountType.RETAINED_EARNINGS_UNREAL
                Return Entity.LedgerReference

            Case AccountType.COLLECT_RESIDENT_ALLOWANCE
                Return ExtraID

            Case AccountType.COLLECT_HELD_ALLOWANCE
                Return ExtraID

            Case AccountType.INVENTORY_QTY_ONHAND, AccountType.INVENTORY_QTY_ONORDER, _
                    AccountType.INVENTORY_QTY_BACKORDER, AccountType.INVENTORY_QTY_PURCHASES, _
                    AccountType.INVENTORY_QTY_ADJUSTMENTS, AccountType.INVENTORY_QTY_CUSTOMER_SALES, _
                    AccountType.INVENTORY_QTY_SHRINKAGE, AccountType.INVENTORY_AVERAGE_COST, AccountType.INVENTORY_AVERAGE_COST_CONTRA
                Return ExtraID

            Case Else
                ' Codes without a case throw. This includes ASSET_BANK_TRANSFERS_IN_TRANSIT and
                ' the other transit and resident transfer income or expense codes.
                Throw New Exception("UNKNOWN ACCOUNT TYPE")

        End Select

    End Function

    ''' <summary>
    ''' Builds a two-column Name and Balance table for display, from resident balance, debt,
    ''' payable, transfer-pending and fund balance accounts loaded in this list. It works through a
    ''' scratch table with sort keys. The scratch rows are sorted so that primary cash accounts come
    ''' first, then other cash accounts, then the total debt row, then the rest by sub-account key
    ''' and name, and only Name and Balance are copied out.
    ''' </summary>
    Function GetDatasetNameBalance(ByVal PrimaryBankAccountID As Long) As DataSet

        Dim ds As New DataSet

        Dim drx As DataRow
        Dim drn As DataRow

        Dim TotalDebt As Decimal = Decimal.Zero

        Dim PrimaryAcctUsesFunds As Boolean = False

        'MAKE A FUND DATASET

        Dim acctds As New DataSet
        Dim rows() As DataRow
        acctds.Tables.Add("Accounts")
        ' Columns added without a type hold strings, so the sort keys compare as text. Sub-account
        ' keys 1 to 6 sort the same way as numbers.
        acctds.Tables(0).Columns.Add("IsPrimaryCashAccount")
        acctds.Tables(0).Columns.Add("IsCashAccount")
        acctds.Tables(0).Columns.Add("CashAccountSubAccountKey")
        acctds.Tables(0).Columns.Add("IsTotalDebt")
        acctds.Tables(0).Columns.Add("Name")
        acctds.Tables(0).Columns.Add("Balance")

        Dim a As Account
        ' First pass: finds whether the primary bank account has a fund balance account whose bank
        ' account appears in the BankAccounts list.
        For Each a In Me
            If a.AccountNumber = AccountList.AccountType.LIAB_FUND_BALANCE Then
                If a.BankAccountID = PrimaryBankAccountID Then
                    'PRIMARY ACCOUNT IS A FUND ACCOUNT
                    If Globals.GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, a.BankAccountID) IsNot Nothing Then
                        PrimaryAcctUsesFunds = True
                        Exit For
                    End If
                End If
            End If
        Next

        ' In Visual Basic, And binds tighter than Or, so the bank-account check applies only to
        ' the fund balance term. AndAlso then requires the whole group to have a non-zero balance,
        ' or to be the main sub-account (key 1) on the primary bank.
        For Each a In Me
            'Get all fund accounts for this bank account that have a positive debt.
            If (a.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES Or _
            a.AccountNumber = AccountList.AccountType.ASSET_RESIDENT_DEBT Or _
            a.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_PAYABLES Or _
            a.AccountNumber = AccountList.AccountType.LIAB_XFER_PENDING Or _
            a.AccountNumber = AccountList.AccountType.LIAB_FUND_BALANCE And (PrimaryAcctUsesFunds Or (Globals.GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, a.BankAccountID) IsNot Nothing))) _
            AndAlso (a.Balance <> 0 Or (a.BankAccountID = PrimaryBankAccountID And a.SubAccountKey = 1)) Then

                ' Scratch rows start as non-primary and non-debt. Cash rows overwrite these flags
                ' below.
                drx = acctds.Tables("Accounts").NewRow
                drx("IsPrimaryCashAccount") = 0

                drx("IsTotalDebt") = 0

                ' Resident balances and fund balances count as cash rows. They are sorted by
                ' sub-account key and marked primary when on the primary bank.
                If a.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES Or a.AccountNumber = AccountList.AccountType.LIAB_FUND_BALANCE Then
                    drx("IsCashAccount") = 1
                    drx("CashAccountSubAccountKey") = a.SubAccountKey
                    If a.BankAccountID = PrimaryBankAccountID Then drx("IsPrimaryCashAccount") = 1
                End If

                If a.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES Or a.AccountNumber = AccountList.AccountType.LIAB_FUND_BALANCE Then
                    ' The bank account name is prefixed only when BankAccountsAll holds more than
                    ' one bank account.
                    If Globals.GlobalSettings.BankAccountsAll.Count > 1 Then
                        Dim BA As BankAccount
                        BA = Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, a.BankAccountID)
                        If BA IsNot Nothing Then
                            drx("Name") = BA.AccountName & " "
                        End If
                    End If

                    ' Sub-account keys map to labels: 1 Balance, 2 Savings or Mandatory, 3 Held, 4
                    ' Bail, 5 Voluntary, 6 Medical.
                    If a.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES Then
                        Select Case a.SubAccountKey
                            Case 1
                                'main and held
                                drx("Name") &= "Balance"

                            Case 2
                                'Savings
                                If Globals.GlobalSettings.CashDrawer.BankAccountID = Globals.GlobalSettings.SavingsCashDrawer.BankAccountID Then
                                    drx("Name") &= "Savings"
                                Else
                                    drx("Name") &= "Mandatory"
                                End If
                            Case 4
                                'BAIL
                                drx("Name") &= "Bail"

                            Case 3
                                'HELD
                                drx("Name") &= "Held"

                            Case 5
                                'voluntary savings
                                drx("Name") &= "Voluntary"

                            Case 6
                                'medical savings
                                drx("Name") &= "Medical"

                            Case Else
                                drx("Name") &= " UNKNOWN Balance"

                        End Select
                    Else
                        drx("Name") &= "Balance"
                    End If

                    ' A zero-balance cash row still shows when it is primary and not Held. A
                    ' primary main balance of 0 appears as "$0.00", while a primary held balance
                    ' of 0 is left out.
                    If (a.Balance <> 0) _
                        Or (drx("IsPrimaryCashAccount") = 1 And a.SubAccountKey <> 3) _
                        Then
                        ' The three-part format covers positive, negative and zero: 12.5 gives
                        ' "$12.50", -12.5 gives "-$12.50" and 0 gives "$0.00".
                        drx("Balance") = a.BalancePrecise.ToString("$#,##0.00;-$#,##0.00;$0.00")
                        acctds.Tables("Accounts").Rows.Add(drx)
                    End If
                Else

                    ' Non-cash rows appear only with a non-zero balance. They are named after the
                    ' site fund whose LedgerReference equals the account's sub-account key.
                    If a.Balance <> 0 Then
                        Dim f As FinancialEntity
                        For Each f In Globals.GlobalSettings.SiteFunds
                            If f.LedgerReference = a.SubAccountKey Then
                                If a.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_PAYABLES Then
                                    drx("Name") = f.Name & " Payable"
                                Else
                                    drx("Name") = f.Name & " Debt"
                                    ' Everything but payables, including transfer-pending rows, is
                                    ' labelled Debt and added to the running total. Debts of 12.50
                                    ' and 7.25 give a total of 19.75.
                                    TotalDebt = Decimal.Add(TotalDebt, a.BalancePrecise)
                                End If
                            End If
                        Next

                        drx("Balance") = a.BalancePrecise.ToString("$#,##0.00;-$#,##0.00;$0.00")
                        acctds.Tables("Accounts").Rows.Add(drx)
                    End If
                End If
            End If
        Next

        ' A Total Debt row is added only when the summed debt is positive. Its IsTotalDebt flag
        ' makes it sort ahead of the non-cash rows.
        If TotalDebt > Decimal.Zero Then
            drx = acctds.Tables("Accounts").NewRow
            drx("IsTotalDebt") = 1
            drx("IsPrimaryCashAccount") = 0
            drx("Name") = "Total Debt"
            drx("Balance") = TotalDebt.ToString("$#,##0.00;-$#,##0.00;$0.00")
            acctds.Tables("Accounts").Rows.Add(drx)
        End If

        ds.Tables.Add("Accounts")
        ds.Tables(0).Columns.Add("Name")
        ds.Tables(0).Columns.Add("Balance")
        ' An empty filter selects all scratch rows, and the sort string puts them in the order
        ' described for this function.
        rows = acctds.Tables(0).Select("", "IsPrimaryCashAccount DESC, IsCashAccount DESC, IsTotalDebt DESC, CashAccountSubAccountKey ASC, Name ASC")

        ' Only Name and Balance are copied, so the sort key columns never reach the caller.
        For Each drn In rows
            drx = ds.Tables("Accounts").NewRow
            drx("Name") = drn("Name")
            drx("Balance") = drn("Balance")
            ds.Tables("Accounts").Rows.Add(drx)
        Next


        Return ds

    End Function

    ''' <summary>
    ''' Builds the same Name and Balance table directly from the raw rows, without primary-account
    ''' ordering, a total debt row or the bank-access check. Cash rows are added whatever their
    ''' balance.
    ''' </summary>
    Function GetDatasetNameBalanceOLD() As DataSet

        Dim ds As New DataSet
        ds.Tables.Add("Accounts")
        ds.Tables(0).Columns.Add("Name")
        ds.Tables(0).Columns.Add("Balance")

        Dim dr As clDatabase.dsAccounts.AccountsRow
        Dim drx As DataRow
        Dim ba As BankAccount

        ' Reads the typed rows of _ds directly, so any active list filter is not applied.
        For Each dr In _ds.Accounts.Rows
            If dr.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES _
                Or dr.AccountNumber = AccountList.AccountType.ASSET_RESIDENT_DEBT _
                Or dr.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_PAYABLES _
                Or dr.AccountNumber = AccountList.AccountType.LIAB_XFER_PENDING _
                Or dr.AccountNumber = AccountList.AccountType.LIAB_FUND_BALANCE Then
                'Get all fund accounts for this bank account that have a positive debt.

                drx = ds.Tables("Accounts").NewRow

                If dr.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES _
                    Or dr.AccountNumber = AccountList.AccountType.LIAB_FUND_BALANCE Then


                    ' Uses the BankAccounts list, both for the more-than-one check and for the
                    ' name lookup.
                    If Globals.GlobalSettings.BankAccounts.Count > 1 Then
                        'Multiple bank accounts, indicate which one
                        ba = Globals.GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, dr.BankAccountID)
                        If ba IsNot Nothing Then
                            drx("Name") = ba.AccountName & " "
                        End If
                    End If

                    If dr.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES Then
                        Select Case dr.SubAccountKey
                            Case 1
                                'main
                                drx("Name") &= "Balance"

                            Case 2
                                'SAV
                                drx("Name") &= "Savings"
                            Case 5
                                'voluntary savings
                                drx("Name") &= "Voluntary Savings"

                            Case 6
                                'medical savings
                                drx("Name") &= "Medical Savings"

                            Case 4
                                'BAIL
                                drx("Name") &= "Bail"

                            Case 3
                                'HELD
                                drx("Name") &= "Held"

                            Case Else
                                drx("Name") &= " UNKNOWN Balance"

                        End Select
                    Else

                        drx("Name") &= "Balance"

                    End If
                    ' Unlike non-cash rows, every resident and fund balance row is added here,
                    ' including zero balances.
                    drx("Balance") = dr.Balance.ToString("$#,##0.00;-$#,##0.00;$0.00")
                    ds.Tables("Accounts").Rows.Add(drx)
                Else

                    ' Non-cash rows need a non-zero balance and take their name from the site fund
                    ' whose LedgerReference matches the sub-account key.
                    If dr.Balance <> 0 Then

                        Dim f As FinancialEntity
                        For Each f In Globals.GlobalSettings.SiteFunds
                            If f.LedgerReference = dr.SubAccountKey Then
                                If dr.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_PAYABLES Then
                                    drx("Name") = f.Name & " Payable"
                                Else
                                    drx("Name") = f.Name & " Debt"
                                End If
                            End If
                        Next

                        drx("Balance") = dr.Balance.ToString("$#,##0.00;-$#,##0.00;$0.00")
                        ds.Tables("Accounts").Rows.Add(drx)
                    End If
                End If
            End If
        Next

        Return ds

    End Function

    ''' <summary>
    ''' Replaces this list's contents with one row, at position iIndex, taken from another accounts
    ''' dataset.
    ''' </summary>
    Function LoadFromDataSet(ByRef ds As clDatabase.dsAccounts, ByVal iIndex As Integer)

        Me.Clear()

        Dim r(0) As clDatabase.dsAccounts.AccountsRow
        r(0) = ds.Accounts(iIndex)
        ' Merge brings the row's values into this list's own dataset.
        _ds.Merge(r)

    End Function

    ''' <summary>
    ''' Sums Balance over the loaded accounts with the given number, using a temporary filter that
    ''' is removed again before returning.
    ''' </summary>
    Function TotalBalance(ByVal AccountNumber As Long) As Long
        ' The number is quoted in the filter expression, and the DataColumn comparison converts it
        ' to the column's type.
        Me.ActivateFilter("AccountNumber = '" & AccountNumber.ToString & "'")
        Dim a As Account
        Dim l As Long

        For Each a In Me
            l += a.Balance
        Next
        ' The filter is removed so that later indexing and enumeration see the whole list again.
        Me.DeactivateFilter()
        Return l
    End Function

    ''' <summary>
    ''' Finds a loaded account by AccountID. It returns Nothing when there is no match and throws
    ''' when the ID appears more than once.
    ''' </summary>
    Function Find(ByVal Type As FindEnum, ByVal Value As Object) As Account
        Dim rows() As clDatabase.dsAccounts.AccountsRow

        Select Case Type
            Case AccountList.FindEnum.ByID
                rows = _table.Select("AccountID = " & Value.ToString)
        End Select

        If rows.GetUpperBound(0) > 0 Then
            'throw exception
            Throw New Exception("Multiple accounts found with the same identifier.")
        End If
        If rows.GetUpperBound(0) < 0 Then
            Return Nothing
        End If

        Return New Account(rows(0))

    End Function

    ''' <summary>
    ''' Builds an IN-list string of the loaded accounts' entity IDs. Two accounts for entities 5 and
    ''' 9 give "(-1,5,9)", and duplicates are repeated as they occur.
    ''' </summary>
    Function BuildEntityIDListString() As String

        Dim ListString As String
        ' Starting with -1 keeps the list valid when empty: an empty list returns "(-1)" instead
        ' of "()".
        ListString = "(-1"

        Dim a As Account
        For Each a In Me
            ListString &= "," & a.EntityID
        Next

        ListString = ListString & ")"

        Return ListString

    End Function

    ''' <summary>
    ''' Same format for account IDs. The result suits DBFind's AccountIDList kind.
    ''' </summary>
    Function BuildAccountIDListString() As String

        Dim ListString As String
        ListString = "(-1"

        Dim a As Account
        For Each a In Me
            ListString &= "," & a.AccountID
        Next

        ListString = ListString & ")"

        Return ListString

    End Function

    ''' <summary>
    ''' Splits the loaded account IDs into IN-list strings of at most 2000 IDs each, each starting
    ''' with -1.
    ''' </summary>
    Function BuildAccountIDArray() As String()

        Dim ListArrayList As New ArrayList
        Dim ListString As New System.Text.StringBuilder
        Dim il As New List(Of String)


        Dim a As Account
        For Each a In Me
            il.Add(a.AccountID)
        Next

        Dim s As Integer
        ' The array size is the chunk count. For 4500 accounts s is 2, which gives three slots for
        ' 2000, 2000 and 500 IDs. For exactly 2000, s drops to 0, giving one slot. For 0 accounts,
        ' s becomes -1, giving an empty array.
        s = CInt(Me.Count \ 2000)
        If Me.Count Mod 2000 = 0 Then s -= 1
        Dim ilArray(s) As String
        Dim ilOuter = il.Select(Function(x, i) New With {.Index = i, .Value = x})
        ' Pairs each ID with its position, and integer division by 2000 gives the chunk number.
        ' Positions 0 to 1999 form chunk 0, 2000 to 3999 chunk 1, and so on.
        Dim ilGrouped = ilOuter.GroupBy(Function(x) x.Index \ 2000).Select(Function(x) x.Select(Function(v) v.Value).ToList())
        Dim ilArrayList As List(Of List(Of String)) = ilGrouped.ToList

        Dim groupcount As Integer = 0

        For Each g As List(Of String) In ilArrayList
            ' Each chunk starts with "(-1,". The trailing comma is trimmed after the loop, so a
            ' chunk of 7 and 8 becomes "(-1,7,8)".
            Dim tempString As String = "(-1,"
            For Each i As String In g
                tempString &= i & ","
            Next
            tempString = tempString.TrimEnd(",")
            tempString &= ")"
            ilArray(groupcount) = tempString
            groupcount += 1
        Next

        Return ilArray

    End Function

    ''' <summary>
    ''' Gives the base class indexed access through the typed default property.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Returns a new Account wrapper for the row at the index, counting filtered rows while a
    ''' filter is active and all table rows otherwise.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As Account
        Get
            Dim r As clDatabase.dsAccounts.AccountsRow
            If Me._bFilterActive = False Then
                r = _table(index)
                Return New Account(r)
            Else
                Return New Account(FilteredRows(index))
            End If

        End Get
        Set(ByVal Value As Account)
            ' Accounts cannot be replaced by index; setting throws.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' Adds the account's own DataRow to this table. The exact-type check rejects subclasses of
    ''' Account.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As Account)

        If value.GetType Is GetType(Account) Then
            _table.AddAccountsRow(CType(value.DataRow, clDatabase.dsAccounts.AccountsRow))
        Else
            Throw New Exception("Bad data type")
        End If

    End Sub

    ''' <summary>
    ''' Untyped overload that casts and forwards to the typed Remove. A non-Account argument fails
    ''' the cast.
    ''' </summary>
    Public Overloads Overrides Sub Remove(ByVal value As Object)

        Me.Remove(CType(value, Account))
    End Sub

    ''' <summary>
    ''' Removes the first loaded row with the same AccountID. It returns True when one is removed
    ''' and the default False otherwise.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As Account) As Boolean
        Dim DR As clDatabase.dsAccounts.AccountsRow

        ' Refused while filtered, so removal always searches the full table rather than a filtered
        ' view.
        If Me._bFilterActive = True Then
            Throw New Exception("Remove attempted with filter active")
        End If

        For Each DR In _table.Rows
            If DR.AccountID = value.AccountID Then
                _table.Rows.Remove(DR)
                Remove = True
                ' Leaves the loop right after removing, so the For Each does not continue over the
                ' changed row collection.
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Live enumerator: it follows the list's filter and row count as they are at each step.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Account)
        Return New AccountsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    ''' <summary>
    ''' Snapshot enumerator: the current filter and sort are applied once when it is created.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of Account)
        Return New AccountsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

End Class
