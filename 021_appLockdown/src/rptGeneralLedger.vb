' Builds a general-ledger section report whose rows are supplied by hand. FetchData walks the
' account list in type, number, sub-account and entity order, and within each printable account
' walks every journal entry posted to it, pairing each entry with its transaction. Group header
' handlers work out each account's balances from the change sets loaded for the start and since
' dates. PseudoCloseBalance moves equity and income amounts into the 9000 and 9001 accounts
' through _REAdjust and _UnrealREAdjust. Totals climb one level per footer, from sub-account to
' account to type to grand total, and each footer zeroes its own level after passing it up.
' Footers format after the next row has been fetched, so they read the _Last* fields that
' NextAccount copies from the outgoing account, and ReportStart resets all of this state so the
' flags must be set before the report runs.
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Controls
Imports GrapeCity.ActiveReports.Document
Imports System.Drawing.Printing
Imports libLockdown
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports clDatabase

Public Class rptGeneralLedger
    Inherits SectionReport
    ''' <summary>
    ''' Source of report rows. Assigning through the Accounts property applies the sort that
    ''' NextAccount's walk follows; assigning this public field directly skips that sort.
    ''' </summary>
    Public _Accounts As New AccountList
    Dim _Account As Account
    ''' <summary>
    ''' Re-created in ReportStart, so each run walks the list from the first account.
    ''' </summary>
    Private _AccountEnumerator As AccountList.AccountsEnumerator
    ''' <summary>
    ''' Running totals kept in cents and divided by 100 only when shown. _SubAccountTotal,
    ''' _AccountTotal and the type totals are zeroed by the footer that passes them up; the grand
    ''' totals are zeroed only in ReportStart.
    ''' </summary>
    Dim _SubAccountTotal As Long
    Dim _AccountTotal As Long
    Dim _TypeDBTotal As Long
    Dim _TypeCRTotal As Long
    Dim _DBTotal As Long
    Dim _CRTotal As Long
    ''' <summary>
    ''' Debit or credit side of the account that just closed. NextAccount sets it and gfAccount
    ''' reads it to pick the column and the type total.
    ''' </summary>
    Dim _IsDBAccount As Boolean
    Private _LastAcctNumber As Long = 0
    Private _LastSubAcctKey As Long = 0
    Private _LastEntityID As Long = 0
    Private _LastBankAccountID As Integer = 0
    Private _LastAccountID As Long = 0
    ''' <summary>
    ''' Set only when FetchData runs out of accounts, so gfSubAccount can recognise the final group.
    ''' </summary>
    Private _IsLastAccount As Boolean = False
    Dim BankAccounts As New BankAccountList
    Dim CashDrawers As New CashDrawerList
    Dim SiteFunds As New FinancialEntityList
    Dim Vendors As New FinancialEntityList
    Dim CustomerSites As New FinancialEntityList
    ''' <summary>
    ''' Loaded only when ShowDetails is on; it is read only inside the ShowDetails branch of
    ''' GroupHeader1_Format.
    ''' </summary>
    Dim AllEntities As FinancialEntityList
    Dim Products As New ProductList
    ''' <summary>
    ''' _AccountChanges is loaded only when UseSinceDate is on, and _StartAcctChanges only when
    ''' UseStartDate is on. Otherwise the lookups run against the empty instances created here.
    ''' </summary>
    Dim _AccountChanges As New AccountChanges
    Dim _StartAcctChanges As New AccountChanges
    Private _bShowSubAccounts As Boolean = True
    Private _bUseSinceDate As Boolean
    Public Property SinceDate As Date
    Private _bUseStartDate As Boolean = False
    Public Property StartDate As Date
    Public Property UseSinceDate As Boolean
        Get
            Return _bUseSinceDate
        End Get
        Set(value As Boolean)
            _bUseSinceDate = value
        End Set
    End Property
    Public Property UseStartDate As Boolean
        Get
            Return _bUseStartDate
        End Get
        Set(value As Boolean)
            _bUseStartDate = value
        End Set
    End Property
    ''' <summary>
    ''' Amounts PseudoCloseBalance moves out of equity and income accounts. 9000 takes the single
    ''' total; 9001 takes the per-sub-account amounts held in the Hashtable, keyed by SubAccountKey.
    ''' </summary>
    Private _REAdjust As Long = 0
    Dim _UnrealREAdjust As New Hashtable
    Private _bShowDetails As Boolean
    Private _SimpleTrialBalance As Boolean = False

    ''' <summary>
    ''' Both lists are loaded once per run in ReportStart for the date range. The journal list is
    ''' then re-filtered by AccountID each time FetchData moves to a new account.
    ''' </summary>
    Private _Transactions As New TransactionList
    Private _Transaction As Transaction
    Private _JournalEntries As New JournalList
    Private _JournalEnumerator As JournalList.JournalEnumerator
    Private _JournalEntry As JournalEntry
    ''' <summary>
    ''' _TransactionCount counts detail rows printed since the last sub-account footer, which resets
    ''' it. _JournalEntryCount is the size of the current account's filtered journal list.
    ''' </summary>
    Private _TransactionCount As Integer = 0
    Private _JournalEntryCount As Integer = 0

    ''' <summary>
    ''' Set in GroupHeader1_Format for the current account and read by gfSubAccount_Format to decide
    ''' whether an account with no printed entries still gets a footer.
    ''' </summary>
    Private _ResidentStartBalance As Long
    Private _ResidentEndBalance As Long

    Public Property ShowDetails As Boolean
        Get
            Return _bShowDetails
        End Get
        Set(value As Boolean)
            _bShowDetails = value
        End Set
    End Property
    Public Property ShowSubAccounts As Boolean
        Get
            Return _bShowSubAccounts
        End Get
        Set(value As Boolean)
            _bShowSubAccounts = value
        End Set
    End Property

    Public Property SimpleTrialBalance As Boolean
        Get
            Return _SimpleTrialBalance
        End Get
        Set(value As Boolean)
            _SimpleTrialBalance = value
        End Set
    End Property
    Public Property Accounts As AccountList
        Get
            Return _Accounts
        End Get
        Set(value As AccountList)
            _Accounts = value
            ' The sort order is Type, AccountNumber, SubAccountKey, EntityID. NextAccount's walk
            ' depends on it, because each group changes only when these values change between
            ' consecutive rows.
            _Accounts.ActivateFilter("", "Type ASC, AccountNumber ASC, SubAccountKey ASC, EntityID ASC", DataViewRowState.CurrentRows)
            _AccountEnumerator = _Accounts.GetLockedEnumerator
        End Set
    End Property
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(sTitle As String)
            _sTitle = sTitle
            ' Also names the generated document, so the title follows the report when it is
            ' exported or printed.
            Document.Name = sTitle
        End Set
    End Property
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(sSubTitle As String)
            _sSubTitle = sSubTitle
        End Set
    End Property
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Counted per formatted footer. PageHeader_Format reads this counter, and it is still 0
        ' while the first page header formats.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub
    ''' <summary>
    ''' Clears every running total, retained-earnings adjustment and _Last* field, and rebuilds the
    ''' account enumerator, so running the same instance again starts from scratch. It then reloads
    ''' the lookup lists and the transaction and journal data for the current flags and dates.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        _REAdjust = 0
        _DBTotal = 0
        _CRTotal = 0
        _TypeDBTotal = 0
        _TypeCRTotal = 0
        _LastAcctNumber = 0
        _LastSubAcctKey = 0
        _LastEntityID = 0
        _LastBankAccountID = 0
        _LastAccountID = 0
        _IsLastAccount = False
        _Account = Nothing
        _AccountEnumerator = _Accounts.GetLockedEnumerator
        _JournalEnumerator = Nothing
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
        FormatTextBoxAsCurrency(Label33)
        FormatTextBoxAsCurrency(lblAccountDBTotalHDR)
        FormatTextBoxAsCurrency(lblAccountCRTotalHDR)
        FormatTextBoxAsCurrency(Label34)
        FormatTextBoxAsCurrency(lblSubDBTotal)
        FormatTextBoxAsCurrency(lblSubCRTotal)
        FormatTextBoxAsCurrency(lblHeader1BalanceDB)
        FormatTextBoxAsCurrency(lblHeader1BalanceCR)
        FormatTextBoxAsCurrency(lblDetailBalanceDB)
        FormatTextBoxAsCurrency(lblDetailBalanceCR)
        FormatTextBoxAsCurrency(lblSubTotal)
        FormatTextBoxAsCurrency(lblAccountDBTotal)
        FormatTextBoxAsCurrency(lblAccountCRTotal)
        FormatTextBoxAsCurrency(lblTypeDBTotal)
        FormatTextBoxAsCurrency(lblTypeCRTotal)
        FormatTextBoxAsCurrency(lblDBTotal)
        FormatTextBoxAsCurrency(lblCRTotal)
        ' The Hashtable must start empty, because PseudoCloseBalance only adds to existing keys.
        _UnrealREAdjust.Clear()
        BankAccounts.DBFind(BankAccountList.DBFindEnum.All, 0, True)
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.All, 0, True)
        SiteFunds.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund, False)
        SiteFunds.DBFind(False, FinancialEntityList.DBFindEnum.EntityGroupAndSubGroup, 2, 1) 'put in owner name for vendor.
        Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor, False)
        CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite, False)
        Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
        ' Only the ShowDetails path in GroupHeader1_Format looks up entity names, so the full
        ' entity list is fetched just in that case.
        If _bShowDetails Then
            AllEntities = New FinancialEntityList
            AllEntities.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        End If
        If _bUseSinceDate Then
            _AccountChanges.SinceDate = _SinceDate
            'This version includes the balance changes.(DBAmount and Balance subtracted from DBAmount and Balance for transaction and entries posted since date.) 
            _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, False, 0, 0)
            'This version excludes the balance changes.(DBAmount and Balance subtracted from DBAmount and Balance for transaction and entries posted since date.)
            _AccountChanges.LoadChangesByAccountNumber(GlobalSettings.Database)
        End If
        If _bUseStartDate Then
            _StartAcctChanges = New AccountChanges
            _StartAcctChanges.SinceDate = _StartDate
            'This version includes the balance changes.(DBAmount and Balance subtracted from DBAmount and Balance for transaction and entries posted since date.) 
            _StartAcctChanges.LoadChangesByAccountID(GlobalSettings.Database, True, 0, 0)
            'This version excludes the balance changes.(DBAmount and Balance subtracted from DBAmount and Balance for transaction and entries posted since date.)
            _StartAcctChanges.LoadChangesByAccountNumber(GlobalSettings.Database)
        End If
        ' With sub-accounts off, the sub-account footer and account header are hidden, but the
        ' account footer stays visible so account totals still print.
        If _bShowSubAccounts Then
            gfSubAccount.Visible = True
            gfAccount.Visible = True
        Else
            gfSubAccount.Visible = False
            ghAccount.Visible = False
            gfAccount.Visible = True
        End If
        ' The dates are passed even when their Use flags are off, so the properties' default
        ' values still bound these queries.
        _Transactions.DBFind(TransactionList.DBFindEnum.InvoiceNumber_or_DateRange_or_MinAge, 0, 0, _StartDate, _SinceDate)
        _JournalEntries.DBFind(JournalList.DBFindEnum.All, 0, _StartDate, _SinceDate)
    End Sub
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page header formats before any page footer has raised the counter, so it is
        ' always shown. Later pages follow the user's header and footer option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label rather than leaving a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' A detail row prints only when FetchData left a transaction in _Transaction. Clearing it
    ''' after use stops the same entry from printing again on the row that opens an account with no
    ''' entries.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Detail.Visible = True
        If Not _Transaction Is Nothing Then
            lblDetailType.Text = _Transaction.DisplayType
            lblDetailDate.Text = _Transaction.DatePosted
            lblDetailName.Text = _Transaction.CommentOrig
            ' Amounts are stored in cents. For example, a DBAmount of 12345 shows as 123.45.
            lblDetailBalanceDB.Value = _JournalEntry.DBAmount / 100
            lblDetailBalanceCR.Value = _JournalEntry.CRAmount / 100
            ' A zero side is blanked so each entry shows only its debit or its credit.
            If lblDetailBalanceCR.Value = 0 Then
                lblDetailBalanceCR.Text = ""
            End If
            If lblDetailBalanceDB.Value = 0 Then
                lblDetailBalanceDB.Text = ""
            End If
            If _Transaction.Type = Transaction.TransactionType.Check Then
                lblDetailNumber.Text = _Transaction.CheckNumber
            Else
                lblDetailNumber.Text = _Transaction.TransactionID
            End If
            _TransactionCount += 1
            _Transaction = Nothing
        Else
            Detail.Visible = False
        End If
        'Suppress the subuntil dec' and jan' revenues. They are irrelevant in a trial balance.
        If _Account.AccountNumber = 9000 OrElse _Account.AccountNumber = 9001 Then
            Detail.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Does something only when UseStartDate is on. For equity and income accounts it takes the
    ''' account balance less the start-date change reported by _StartAcctChanges, subtracts that
    ''' from Balance, and adds it to or subtracts it from the retained-earnings adjustments.
    ''' </summary>
    Private Sub PseudoCloseBalance(ByRef Balance As Long, Account As Account)
        Dim sglREChange As Long

        If _bUseStartDate Then
            If Account.Type = Account.AccountType.Equity Then
                ' Example: Balance 50000 and a reported change of 20000 give 30000. The caller's
                ' Balance drops by 30000, and _REAdjust rises by 30000 (or falls by 30000 for an
                ' income account).
                sglREChange = Account.Balance - _StartAcctChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance)
                If sglREChange = 0 Then
                    Exit Sub
                End If
                Balance -= sglREChange
                ' Account 4300 is tracked per SubAccountKey so the amount lands on the matching
                ' 9001 sub-account rather than the single 9000 total.
                If Account.AccountNumber = 4300 Then
                    If _UnrealREAdjust.ContainsKey(Account.SubAccountKey) Then
                        _UnrealREAdjust(Account.SubAccountKey) += sglREChange
                    Else
                        _UnrealREAdjust.Add(Account.SubAccountKey, sglREChange)
                    End If
                Else
                    _REAdjust += sglREChange
                End If
            ElseIf Account.Type = Account.AccountType.Income Then
                sglREChange = Account.Balance - _StartAcctChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance)
                If sglREChange = 0 Then
                    Exit Sub
                End If
                Balance -= sglREChange
                ' Income accounts 5302 and 5350 feed the per-sub-account Hashtable with the sign
                ' reversed, mirroring the _REAdjust subtraction for other income accounts.
                If Account.AccountNumber = 5302 Or Account.AccountNumber = 5350 Then
                    If _UnrealREAdjust.ContainsKey(Account.SubAccountKey) Then
                        _UnrealREAdjust(Account.SubAccountKey) -= sglREChange
                    Else
                        _UnrealREAdjust.Add(Account.SubAccountKey, (-1 * sglREChange))
                    End If
                Else
                    _REAdjust -= sglREChange
                End If
            ElseIf Account.Type = Account.AccountType.Equity Then
                If Account.AccountNumber = 9000 Then
                    Balance += _REAdjust
                ElseIf Account.AccountNumber = 9001 Then
                    If _UnrealREAdjust.ContainsKey(Account.SubAccountKey) Then
                        Balance += _UnrealREAdjust(Account.SubAccountKey)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each call yields one row. The row is either the next journal entry of the current account,
    ''' or the first row of the next printable account, which also carries that account's first
    ''' entry when it has one.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Dim bDoNextAccount As Boolean
        ' While the current account still has entries, the Fields are left as they are, so the
        ' entry rows keep their account's grouping values.
        If Not _JournalEnumerator Is Nothing AndAlso _JournalEnumerator.MoveNext Then
            eArgs.EOF = False
            _JournalEntry = _JournalEnumerator.Current
            _Transaction = _Transactions.Find(_JournalEnumerator.Current.TransactionID)
        Else
            bDoNextAccount = NextAccount()
            If bDoNextAccount Then
                eArgs.EOF = False
                _Account = _AccountEnumerator.Current
                ' The filter and enumerator are rebuilt for each account. _JournalEntryCount is
                ' captured here for GroupHeader1_Format, which formats for this new row.
                _JournalEntries.ActivateFilter("AccountID = " & _Account.AccountID, "", DataViewRowState.CurrentRows)
                _JournalEnumerator = _JournalEntries.GetLockedEnumerator
                _JournalEntryCount = _JournalEntries.Count
                ' If the account has no entries, _Transaction stays Nothing, and Detail_Format
                ' hides the row that opens the account.
                If _JournalEnumerator.MoveNext Then
                    _JournalEntry = _JournalEnumerator.Current
                    _Transaction = _Transactions.Find(_JournalEnumerator.Current.TransactionID)
                End If
                ' These are the only places the grouping fields are assigned, so each group
                ' changes exactly when a new account starts.
                Fields("Type").Value = _Account.Type
                Fields("AccountNumber").Value = _Account.AccountNumber
                Select Case _Account.AccountNumber
                    ' Bank-type account numbers group by BankAccountID instead of SubAccountKey.
                    Case AccountList.AccountType.ASSET_BANK_ACCOUNT, AccountList.AccountType.ASSET_CASH_IN_TRANSIT, AccountList.AccountType.INCOME_BANK_ACCOUNT, AccountList.AccountType.EXPENSE_BANK_ACCOUNT
                        Fields("SubAccountKey").Value = _Account.BankAccountID
                    Case Else
                        Fields("SubAccountKey").Value = _Account.SubAccountKey
                End Select
                Fields("AccountID").Value = _Account.AccountID
            Else
                ' Marking the last account lets gfSubAccount_Format treat the final 9000 or 9001
                ' group differently.
                eArgs.EOF = True
                _IsLastAccount = True
            End If

        End If
    End Sub
    Private Function NextAccount() As Boolean
        Dim bFound As Boolean = False
        ' The _Last* fields are copied from the outgoing account before _Account moves on. Group
        ' footers format after the next row has been fetched, so footer code reads these fields to
        ' label and total the group that just closed. The copy is made once, before the loop, so
        ' at the end of the data the _Last* fields describe the final account.
        If Not _Account Is Nothing Then
            _IsDBAccount = _Account.IsDebitBalance
            _LastAcctNumber = _Account.AccountNumber
            _LastSubAcctKey = _Account.SubAccountKey
            _LastEntityID = _Account.EntityID
            _LastBankAccountID = _Account.BankAccountID
            _LastAccountID = _Account.AccountID
        End If
        While _AccountEnumerator.MoveNext And Not bFound
            _Account = _AccountEnumerator.Current
            ' Accounts 1999 and 2999 are never printed, nor are the LeaveBlank and IgnoreRecords
            ' types. Skipped rows do not reach the _Last* fields.
            If Not _Account.AccountNumber = 1999 And Not _Account.AccountNumber = 2999 And Not _Account.Type = Account.AccountType.CollectCommissary And Not _Account.Type = Account.AccountType.Inventory Then
                bFound = True
                Exit While
            End If
        End While
        Return bFound
    End Function
    ''' <summary>
    ''' Registers the unbound fields that FetchData fills; the names must match the Fields(...) keys
    ''' used there.
    ''' </summary>
    Private Sub rptReconcile_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        Me.Fields.Add("Type")
        Me.Fields.Add("AccountNumber")
        Me.Fields.Add("SubAccountKey")
        Me.Fields.Add("AccountID")
    End Sub
    ''' <summary>
    ''' Group headers format with the row that opens the group, so _Account here is already the new
    ''' type's account.
    ''' </summary>
    Private Sub ghType_Format(sender As Object, e As EventArgs) Handles ghType.Format
        If Not _Account Is Nothing Then
            lblTypeName.Text = _Account.Type.ToString
        End If

    End Sub
    Private Sub ghAccount_Format(sender As Object, e As EventArgs) Handles ghAccount.Format
        Dim bShowSubAcct As Boolean
        Dim dtStartBalance As Long
        Dim bShowDetail As Boolean

        If Not _Account Is Nothing Then
            lblAccountNumber.Text = _Account.AccountNumber
            lblAccountName.Text = _Accounts.GetAccountTypeGroupName(_Account.AccountNumber)

            ' Repeats the hide done in ReportStart, in case the section's visibility was changed
            ' after the run started.
            If Not _bShowSubAccounts Then
                ghAccount.Visible = False
                bShowSubAcct = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes a sub-account group: names it from the _Last* fields, prints _SubAccountTotal, adds
    ''' it to _AccountTotal, decides whether the footer shows, and then zeroes the per-group
    ''' counters.
    ''' </summary>
    Private Sub gfSubAccount_Format(sender As Object, e As EventArgs) Handles gfSubAccount.Format
        If Not _Account Is Nothing Then
            ' A _LastAcctNumber of 0 means no earlier account has been read. In every other case
            ' the _Last* values name this group: _Account already holds the next row, or at the
            ' end of the data a skipped account.
            If _LastAcctNumber = 0 Then
                lblSubAccountName2.Text = _Accounts.GetAccountSubGroupName(_Account.AccountNumber, _Account.SubAccountKey, _Account.EntityID, _Account.BankAccountID, CashDrawers, SiteFunds, Vendors, CustomerSites, Products)
            Else
                lblSubAccountName2.Text = _Accounts.GetAccountSubGroupName(_LastAcctNumber, _LastSubAcctKey, _LastEntityID, _LastBankAccountID, CashDrawers, SiteFunds, Vendors, CustomerSites, Products)
            End If
            lblSubTotal.Value = _SubAccountTotal / 100
            ' Rolled up even when the footer is hidden below, so account totals include every
            ' sub-account.
            _AccountTotal = _AccountTotal + _SubAccountTotal
            ' Example: no printed entries, start balance 500 and end balance 300 means the footer
            ' is shown. With the same start balance and an end balance of 0, it falls to the test
            ' below.
            If _TransactionCount > 0 OrElse (_ResidentEndBalance <> 0 AndAlso _ResidentStartBalance <> 0) Then
                gfSubAccount.Visible = True
            Else
                ' Without printed entries, the footer is hidden for a zero total, with
                ' sub-accounts off, or when the closed account number is 5900, 4700, 4900, 1900 or
                ' 5950.
                If _SubAccountTotal = 0 Or Not _bShowSubAccounts Or _LastAcctNumber = 5900 Or _LastAcctNumber = 4700 Or _LastAcctNumber = 4900 Or _LastAcctNumber = 1900 Or _LastAcctNumber = 5950 Then
                    gfSubAccount.Visible = False
                Else
                    gfSubAccount.Visible = True
                End If
            End If
            ' The 9000 and 9001 groups never show this footer. That covers the group just closed,
            ' or, when _Account still names 9000 or 9001, the last group of the data or the first
            ' account read.
            If (_LastAcctNumber = 9000 OrElse _LastAcctNumber = 9001) OrElse ((_Account.AccountNumber = 9000 OrElse _Account.AccountNumber = 9001) AndAlso (_IsLastAccount OrElse _LastAcctNumber = 0)) Then
                'if this is the Jan1 R/E it is not shown but the current earnings totals are added to the R/E
                gfSubAccount.Visible = False
            End If
            ' Reset here because this footer ends the group whose rows and balances these counters
            ' measured.
            _SubAccountTotal = 0
            _TransactionCount = 0
        Else
            gfSubAccount.Visible = False
        End If
    End Sub

    Private Sub gfAccount_Format(sender As Object, e As EventArgs) Handles gfAccount.Format
        ' A nonzero _LastAccountID counts as True, meaning an earlier account has been read. Only
        ' when it is 0 does _Account itself name the group.
        If _LastAccountID Then
            lblAccountName2.Text = _Accounts.GetAccountTypeGroupName(_LastAcctNumber)
        Else
            lblAccountName2.Text = _Accounts.GetAccountTypeGroupName(_Account.AccountNumber)
        End If

        If Not _bShowSubAccounts Then
            If _LastAccountID Then
                lblTotalLabel.Text = _LastAcctNumber
            Else
                lblTotalLabel.Text = _Account.AccountNumber
            End If
            Line2.Visible = False
            ' Shrinks the footer to a single line when it stands in for the hidden sub-account
            ' sections.
            gfAccount.Height = 0.198
        End If
        ' Example: a debit account with _AccountTotal 123456 shows 1234.56 in the debit column and
        ' adds 123456 to _TypeDBTotal.
        If _IsDBAccount Then
            lblAccountCRTotal.Visible = False
            lblAccountDBTotal.Visible = True
            lblAccountDBTotal.Value = _AccountTotal / 100
            _TypeDBTotal = _TypeDBTotal + _AccountTotal
        Else
            lblAccountCRTotal.Visible = True
            lblAccountDBTotal.Visible = False
            lblAccountCRTotal.Value = _AccountTotal / 100
            _TypeCRTotal = _TypeCRTotal + _AccountTotal
        End If
        _AccountTotal = 0
    End Sub
    Private Sub gfType_Format(sender As Object, e As EventArgs) Handles gfType.Format
        Dim acct As Account
        ' Looks up the closed account by ID to get its type, because _Account may already belong
        ' to the next type.
        If _LastAccountID Then
            acct = _Accounts.Find(AccountList.FindEnum.ByID, _LastAccountID)
        Else
            acct = _Account
        End If
        lblTypeTotal.Text = acct.Type.ToString() & " Total: "
        lblTypeDBTotal.Value = _TypeDBTotal / 100
        lblTypeCRTotal.Value = _TypeCRTotal / 100
        ' Type totals move into the grand totals before being zeroed, so ReportFooter_Format sees
        ' every type.
        _DBTotal = _DBTotal + _TypeDBTotal
        _CRTotal = _CRTotal + _TypeCRTotal
        _TypeDBTotal = 0
        _TypeCRTotal = 0
    End Sub
    Private Sub ghSubAccount_Format(sender As Object, e As EventArgs) Handles ghSubAccount.Format
        Dim bShowSubAcct As Boolean
        Dim dtStartBalance As Long
        If Not _Account Is Nothing Then
            bShowSubAcct = True
            ' True only for account numbers 1000, 1025, 1100, 1050, 5101, 9000 and 9001; every
            ' other account hides this header.
            If Not (_Account.AccountNumber <> 1000 _
            AndAlso _Account.AccountNumber <> 1025 _
            AndAlso _Account.AccountNumber <> 1100 _
            AndAlso _Account.AccountNumber <> 1050 _
            AndAlso _Account.AccountNumber <> 5101 _
            AndAlso _Account.AccountNumber <> 9000) _
            OrElse _Account.AccountNumber = 9001 Then
                If _Account.AccountNumber = 9000 OrElse _Account.AccountNumber = 9001 Then
                    ' Starting from 0, PseudoCloseBalance leaves only the amount it adds for the
                    ' account. A result of 0 hides the header.
                    PseudoCloseBalance(dtStartBalance, _Account)
                    If dtStartBalance = 0 Then
                        bShowSubAcct = False
                    End If
                Else
                    dtStartBalance = _Account.Balance - _StartAcctChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
                End If
                ' The start balance goes in the debit or credit column according to the account's
                ' normal side.
                If _Account.IsDebitBalance Then
                    lblSubDBTotal.Value = dtStartBalance / 100
                    lblSubCRTotal.Visible = False
                    lblSubDBTotal.Visible = True
                Else
                    lblSubCRTotal.Value = dtStartBalance / 100
                    lblSubDBTotal.Visible = False
                    lblSubCRTotal.Visible = True
                End If
                If bShowSubAcct Then
                    ghSubAccount.Visible = True
                Else
                    ghSubAccount.Visible = False
                End If
                lblSubAccountNumber.Text = _Account.SubAccountKey
                lblSubAccountName.Text = _Accounts.GetAccountSubGroupName(_Account.AccountNumber, _Account.SubAccountKey, _Account.EntityID, _Account.BankAccountID, CashDrawers, SiteFunds, Vendors, CustomerSites, Products)
            Else
                ghSubAccount.Visible = False
            End If
        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' The footer is still filled in, only hidden, so the grand totals stay correct.
        If _SimpleTrialBalance Then
            ReportFooter.Visible = False
        End If

        lblDBTotal.Value = _DBTotal / 100
        lblCRTotal.Value = _CRTotal / 100

    End Sub

    ''' <summary>
    ''' For each account, works out the start and end balances, adds the end balance to
    ''' _SubAccountTotal in the cases below, and shows a start-balance line only for entity accounts
    ''' when details are on.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        Dim aryTrans As New AccountList
        Dim acct As Account
        lblHeader1BalanceDB.Text = ""
        lblHeader1BalanceCR.Text = ""

        _ResidentStartBalance = 0
        _ResidentEndBalance = 0

        acct = _Account
        If Not acct Is Nothing Then
            ' _StartAcctChanges holds loaded changes only when UseStartDate was True at report start.
            _ResidentStartBalance = acct.Balance - _StartAcctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
            ' The end balance uses the since-date changes, then PseudoCloseBalance applies any
            ' retained-earnings moves.
            _ResidentEndBalance = acct.Balance - _AccountChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
            PseudoCloseBalance(_ResidentEndBalance, acct)
            ' 9000 and 9001 get their positive moved earnings added to the sub-account total, with
            ' no header line.
            If (acct.AccountNumber = 9000 OrElse acct.AccountNumber = 9001) AndAlso _ResidentEndBalance > 0 Then
                'This part of the code adds the earnings to be moved into REtained earnings onto the subaccount total.
                _SubAccountTotal += _ResidentEndBalance
                GroupHeader1.Visible = False
            End If
            ' Needs ShowDetails plus either journal entries or nonzero start and end balances.
            ' Outside this branch, only the 9000/9001 case above adds to _SubAccountTotal.
            If (_JournalEntryCount > 0 OrElse (_ResidentEndBalance <> 0 AndAlso _ResidentStartBalance <> 0)) AndAlso _bShowDetails Then
                ' Income and equity accounts do not show a start balance.
                If acct.Type = Account.AccountType.Income Or acct.Type = Account.AccountType.Equity Then
                    lblHeader1BalanceDB.Visible = False
                    lblHeader1BalanceCR.Visible = False
                Else
                    lblHeader1BalanceDB.Visible = True
                    lblHeader1BalanceCR.Visible = True
                End If
                If acct.IsDebitBalance Then
                    lblHeader1BalanceDB.Value = _ResidentStartBalance / 100
                Else
                    lblHeader1BalanceCR.Value = _ResidentStartBalance / 100
                End If
                ' Only entity accounts found in AllEntities get a visible line with the entity's
                ' display name; their end balance joins the sub-account total.
                If acct.EntityID > 0 Then
                    Dim fe As FinancialEntity = AllEntities.Find(acct.EntityID)
                    If Not fe Is Nothing Then
                        lblHeader1Name.Text = fe.DisplayName
                        _SubAccountTotal += _ResidentEndBalance
                        GroupHeader1.Visible = True
                    End If
                Else
                    ' Accounts 1000, 1025, 1100, 1050, 4100, 4125, 5100, 5125 and 5101 add their
                    ' end balance to the sub-account total without a line; every other account
                    ' adds nothing.
                    If Not (acct.AccountNumber <> 1000 _
                      AndAlso acct.AccountNumber <> 1025 _
                      AndAlso acct.AccountNumber <> 1100 _
                      AndAlso acct.AccountNumber <> 1050 _
                      AndAlso acct.AccountNumber <> 4100 _
                      AndAlso acct.AccountNumber <> 4125 _
                      AndAlso acct.AccountNumber <> 5100 _
                      AndAlso acct.AccountNumber <> 5125) _
                      OrElse acct.AccountNumber = 5101 Then
                        _SubAccountTotal += _ResidentEndBalance
                        GroupHeader1.Visible = False
                    Else
                        GroupHeader1.Visible = False
                    End If
                End If
            Else
                GroupHeader1.Visible = False
            End If
        Else
            GroupHeader1.Visible = False
        End If
    End Sub

    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
        ' This footer never prints.
        GroupFooter1.Visible = False
    End Sub
End Class
