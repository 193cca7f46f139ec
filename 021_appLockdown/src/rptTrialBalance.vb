' Produces a trial balance as an ActiveReports section report that is fed rows from code rather
' than bound to a data source. The Accounts setter must run before the report starts. ReportStart
' then loads the lookup lists and balance-change sets, and FetchData hands over rows until
' NextAccount runs out. A closing balance is the current balance less the changes since a chosen
' date. With UseStartDate, PseudoCloseBalance also shifts revenue and expense activity onto the
' retained-earnings accounts 9000 and 9001. Year-to-date mode runs a second, current-month chain
' of totals beside the main one and shows it in extra columns.
Imports libLockdown
Imports clDatabase
Imports modGeneral
Imports modReports
Imports modPrinting

''' <summary>
''' Trial balance report. FetchData walks the sorted account list one row at a time. Detail adds
''' each row's closing balance to the sub-account total, and each group footer rolls its total into
''' the level above and then zeroes it. Grouping is by Type, AccountNumber and SubAccountKey.
''' </summary>
Public Class rptTrialBalance
    Inherits GrapeCity.ActiveReports.SectionReport

    ' Trial Balance Report
    ' Created August 16, 2010
    ' Copy of Balance Sheet Report Code with Reconcile Report Data.

    Public _Accounts As New AccountList
    ''' <summary>
    ''' The row being formatted. FetchData sets it from the enumerator and clears it at the end, so
    ''' Detail and the group headers check it for Nothing before reading it.
    ''' </summary>
    Private _Account As Account
    ''' <summary>
    ''' Created only by the Accounts setter and advanced only by NextAccount.
    ''' </summary>
    Private _AccountEnumerator As AccountList.AccountsEnumerator
    Private _Journal As JournalEntry
    ''' <summary>
    ''' The chain of running totals works like this. Detail adds to _SubAccountTotal, gfSubAccount
    ''' moves that into _AccountTotal, gfAccount moves it into the debit or credit type total, and
    ''' gfType moves those into _DBTotal and _CRTotal.
    ''' </summary>
    Private _SubAccountTotal As Long
    Private _AccountTotal As Long
    ''' <summary>
    ''' Type and grand totals are split by side, because gfAccount files each account total under
    ''' debit or credit according to _IsDBAccount.
    ''' </summary>
    Private _TypeDBTotal As Long
    Private _TypeCRTotal As Long
    Private _DBTotal As Long
    Private _CRTotal As Long

    ''' <summary>
    ''' These mirror the totals above. They are added to only in year-to-date mode and appear in the
    ''' columns that ReportStart makes visible for that mode.
    ''' </summary>
    Private _CurrMonthSubAccountTotal As Long
    Private _CurrMonthAccountTotal As Long
    Private _CurrMonthTypeDBTotal As Long
    Private _CurrMonthTypeCRTotal As Long
    Private _CurrMonthDBTotal As Long
    Private _CurrMonthCRTotal As Long

    ''' <summary>
    ''' Group footers read these instead of _Account. By the time a footer formats, _Account may
    ''' already hold the first row of the next group, or Nothing at the end.
    ''' </summary>
    Private _IsDBAccount As Boolean
    ''' <summary>
    ''' Set at the end of Detail_Format. gfSubAccount passes all four to GetAccountSubGroupName, and
    ''' gfAccount reads _LastAcctNumber for its name and label.
    ''' </summary>
    Private _LastAcctNumber As Long
    Private _LastSubAcctKey As Long
    Private _LastEntityID As Long
    Private _LastBankAccountID As Integer

    Private BankAccounts As New BankAccountList
    ''' <summary>
    ''' CashDrawers, SiteFunds, Vendors, CustomerSites and Products are filled in ReportStart. The
    ''' sub-account header and footer hand them to GetAccountSubGroupName to name each sub-account.
    ''' </summary>
    Private CashDrawers As New CashDrawerList
    Private SiteFunds As New FinancialEntityList
    Private Vendors As New FinancialEntityList
    Private CustomerSites As New FinancialEntityList
    ''' <summary>
    ''' Stays Nothing unless ShowDetails is on when the report starts.
    ''' </summary>
    Private AllEntities As FinancialEntityList
    Private Products As New ProductList


    ''' <summary>
    ''' Holds the balance changes since SinceDate, which Detail_Format subtracts to get the closing
    ''' balance. Nothing is loaded into it unless UseSinceDate is set.
    ''' </summary>
    Private _AccountChanges As New AccountChanges
    ''' <summary>
    ''' Created in ReportStart only under UseStartDate, so it is Nothing otherwise. Only
    ''' PseudoCloseBalance reads it, and only under the same flag.
    ''' </summary>
    Private _StartAcctChanges As AccountChanges
    Private _CurrMonthAccountChanges As New clDatabase.AccountChanges
    ''' <summary>
    ''' Created only when UseStartDate is set and the period is year-to-date, which is also the only
    ''' case in which PseudoCloseBalance reads it.
    ''' </summary>
    Private _CurrMonthStartAcctChanges As clDatabase.AccountChanges

    ''' <summary>
    ''' Defaults to showing sub-account footers. ReportStart and the account header and footer all
    ''' branch on it.
    ''' </summary>
    Private _bShowSubAccounts As Boolean = True
    Private _bUseSinceDate As Boolean
    Private _SinceDate As Date
    ''' <summary>
    ''' Turns on PseudoCloseBalance. With it off, closing balances keep their revenue and expense
    ''' activity and no retained-earnings adjustment is built.
    ''' </summary>
    Private _bUseStartDate As Boolean = False
    Private _StartDate As Date
    ''' <summary>
    ''' Running sum of revenue less expense activity. Added to the balance of account 9000 when that
    ''' row is formatted.
    ''' </summary>
    Private _REAdjust As Long = 0
    ''' <summary>
    ''' Keyed by SubAccountKey. Holds activity from 4300 minus 5302 and 5350, added to the matching
    ''' 9001 sub-account.
    ''' </summary>
    Private _UnrealREAdjust As New Hashtable
    ''' <summary>
    ''' ReportStart reads this to decide whether AllEntities is loaded, so it must be set before the
    ''' report runs.
    ''' </summary>
    Private _bShowDetails As Boolean
    ''' <summary>
    ''' Simple mode narrows NextAccount to a fixed list of account numbers and hides the report
    ''' footer.
    ''' </summary>
    Private _SimpleTrialBalance As Boolean = False
    Private _CurrMonthStartDate As Date
    ''' <summary>
    ''' Year_To_Date adds the current-month columns, and any other value gives a single set of
    ''' columns. It is stored as the enum but set through an Integer property.
    ''' </summary>
    Private _PeriodEnum As enumTrialBalancePeriod = enumTrialBalancePeriod.Normal

    ''' <summary>
    ''' The page footer counts this up, and the page header reads it to tell the first page apart
    ''' from later ones.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' Read only when UseSinceDate is set, to date both since-date change sets.
    ''' </summary>
    Public Property SinceDate() As Date
        Get
            SinceDate = _SinceDate
        End Get
        Set(ByVal dValue As Date)
            _SinceDate = dValue
        End Set
    End Property

    ''' <summary>
    ''' Read only when UseStartDate is set in year-to-date mode, to date the current-month start
    ''' change set.
    ''' </summary>
    Public Property CurrMonthStartDate() As Date
        Get
            CurrMonthStartDate = _CurrMonthStartDate
        End Get
        Set(ByVal dValue As Date)
            _CurrMonthStartDate = dValue
        End Set
    End Property

    ''' <summary>
    ''' Whenever UseStartDate is set, this loads the start-date change set. PseudoCloseBalance uses
    ''' that set only outside year-to-date mode.
    ''' </summary>
    Public Property StartDate() As Date
        Get
            StartDate = _StartDate
        End Get
        Set(ByVal dValue As Date)
            _StartDate = dValue
        End Set
    End Property

    Public Property UseSinceDate() As Boolean
        Get
            UseSinceDate = _bUseSinceDate
        End Get
        Set(ByVal bValue As Boolean)
            _bUseSinceDate = bValue
        End Set
    End Property

    Public Property UseStartDate() As Boolean
        Get
            UseStartDate = _bUseStartDate
        End Get
        Set(ByVal bValue As Boolean)
            _bUseStartDate = bValue
        End Set
    End Property


    ''' <summary>
    ''' Must be set before the report starts. ReportStart loads AllEntities only under this flag,
    ''' and Detail_Format looks entities up in it.
    ''' </summary>
    Public Property ShowDetails() As Boolean
        Get
            ShowDetails = _bShowDetails
        End Get
        Set(ByVal bValue As Boolean)
            _bShowDetails = bValue
        End Set
    End Property

    Public Property ShowSubAccounts() As Boolean
        Get
            ShowSubAccounts = _bShowSubAccounts
        End Get
        Set(ByVal bValue As Boolean)
            _bShowSubAccounts = bValue
        End Set
    End Property

    Public Property SimpleTrialBalance() As Boolean
        Get
            SimpleTrialBalance = _SimpleTrialBalance
        End Get
        Set(ByVal bValue As Boolean)
            _SimpleTrialBalance = bValue
        End Set
    End Property

    Public Property Accounts() As AccountList
        Get
            Accounts = _Accounts
        End Get
        Set(ByVal AccountsIn As AccountList)
            _Accounts = AccountsIn
            ' The group sections break only when their field changes, so rows of one type, account
            ' and sub-account must be contiguous. This sort provides that.
            _Accounts.ActivateFilter("", "Type ASC, AccountNumber ASC, SubAccountKey ASC, EntityID ASC", DataViewRowState.CurrentRows)
            ' This is the only place the enumerator used by FetchData is created, so Accounts must
            ' be assigned before the report runs.
            _AccountEnumerator = _Accounts.GetLockedEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Takes and returns an Integer, so callers pass the enumTrialBalancePeriod value as a number.
    ''' The backing field holds it as the enum.
    ''' </summary>
    Public Property PeriodEnum() As Integer
        Get
            PeriodEnum = _PeriodEnum
        End Get
        Set(ByVal Value As Integer)
            _PeriodEnum = Value
        End Set
    End Property

    Public Property Title() As String
        Get
            Title = _sTitle
        End Get
        Set(ByVal sValue As String)
            _sTitle = sValue
            ' The generated document takes the title as its name as well.
            Document.Name = sValue
        End Set
    End Property
    ''' <summary>
    ''' An empty subtitle hides its label in ReportHeader_Format.
    ''' </summary>
    Public Property SubTitle() As String
        Get
            SubTitle = _sSubTitle
        End Get
        Set(ByVal sValue As String)
            _sSubTitle = sValue
        End Set
    End Property

    ''' <summary>
    ''' InitializeComponent builds every section and control, so the handlers below can rely on them
    ''' existing once the constructor has run.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Counted here, after the page header has formatted. The header therefore sees 0 while the
        ' first page is laid out.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' txtPageCount sits right after this label and is a PageCount summary, completing "Page N
        ' of M".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the machine's short date format on the day of printing, not any date the report
        ' covers.
        lblPrintDate.Text = "Printed " & Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Runs before any row is fetched. Detail_Format and the group sections depend on every list
    ''' and change set loaded here.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        '
        ' Initialize Page Number
        '
        _iPageNumber = 0
        ' Reset so a second run does not carry retained-earnings adjustments from the first.
        _REAdjust = 0

        '
        ' Set Headers and Footer
        '
        FormatHeader(ReportHeader)
        ' The header and footer sections go through the shared formatting helpers before any of
        ' them formats.
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        '
        ' Clear the Unrealized RE Hash
        '
        _UnrealREAdjust.Clear()

        '
        ' Load Bank Accounts From The Database
        '
        BankAccounts.DBFind(BankAccountList.DBFindEnum.All, 0, True)

        '
        ' Load Cash Drawers From The Database
        '
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.All, 0, True)

        '
        ' Get The Site Funds
        '
        SiteFunds.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund, False)
        SiteFunds.DBFind(False, FinancialEntityList.DBFindEnum.EntityGroupAndSubGroup, 2, 1)

        '
        ' Get The Vendors
        '
        Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor, False)

        '
        ' Get the customer Sites
        '
        CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite, False)

        '
        ' Get the Products
        '
        Products.DBFind(True, ProductList.DBFindEnum.All, 0)

        '
        ' Go find all of the Financial Entities
        '
        If _bShowDetails Then
            ' Loaded only when details are shown. Detail_Format looks entities up only under the
            ' same flag.
            AllEntities = New FinancialEntityList
            AllEntities.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        End If


        '
        ' Go find all of the changes
        '
        If _bUseSinceDate Then

            ' These changes turn the current balance back into the balance as at the since date in
            ' Detail_Format.
            _AccountChanges.SinceDate = _SinceDate
            ' Changes are loaded both by account id and by account number. Detail_Format queries
            ' them only by id.
            _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 0)
            _AccountChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)

            ' In year-to-date mode a second set feeds the current-month column.
            If _PeriodEnum = enumTrialBalancePeriod.Year_To_Date Then

                _CurrMonthAccountChanges.SinceDate = _SinceDate
                _CurrMonthAccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 0)
                _CurrMonthAccountChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)

            End If

        End If

        ' Independent of UseSinceDate, so either change set can be loaded without the other.
        If _bUseStartDate Then

            ' Start-date changes are needed only by PseudoCloseBalance, which does nothing unless
            ' UseStartDate is set.
            _StartAcctChanges = New clDatabase.AccountChanges
            _StartAcctChanges.SinceDate = _StartDate
            _StartAcctChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, 0, 0)
            _StartAcctChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)

            If _PeriodEnum = enumTrialBalancePeriod.Year_To_Date Then

                ' Created anew on each run, so changes loaded by an earlier run are not reused.
                _CurrMonthStartAcctChanges = New clDatabase.AccountChanges
                _CurrMonthStartAcctChanges.SinceDate = _CurrMonthStartDate
                _CurrMonthStartAcctChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, 0, 0)
                _CurrMonthStartAcctChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)


            End If
        End If


        ' Without sub-accounts the account footer is the only line per account. gfAccount_Format
        ' relabels it with the account number.
        If _bShowSubAccounts Then
            ' gfAccount stays visible in both branches, and only the sub-account footer and the
            ' account header switch. ghSubAccount keeps its designer setting, which is hidden.
            gfSubAccount.Visible = True
            gfAccount.Visible = True
        Else
            gfSubAccount.Visible = False
            ghAccount.Visible = False
            gfAccount.Visible = True
        End If

        ' Current-month columns and their headings appear only in year-to-date mode.
        If _PeriodEnum = enumTrialBalancePeriod.Year_To_Date Then
            ' These nine labels are switched together, so a new current-month heading or
            ' grand-total label needs a line in both branches. Account-level current-month labels
            ' are not in this list, because gfAccount_Format shows them per account.
            lblCurrentMonth.Visible = True
            lblYearToDate.Visible = True
            lblCurrMonthDB.Visible = True
            lblCurrMonthCR.Visible = True
            lblTypeDBTotalCurrMonth.Visible = True
            lblTypeCRTotalCurrMonth.Visible = True
            lblDBTotalCurrMonth.Visible = True
            lblCRTotalCurrMonth.Visible = True
            lblCurrentMonthSubTotal.Visible = True
        Else
            lblCurrentMonth.Visible = False
            lblYearToDate.Visible = False
            lblCurrMonthDB.Visible = False
            lblCurrMonthCR.Visible = False
            lblTypeDBTotalCurrMonth.Visible = False
            lblTypeCRTotalCurrMonth.Visible = False
            lblDBTotalCurrMonth.Visible = False
            lblCRTotalCurrMonth.Visible = False
            lblCurrentMonthSubTotal.Visible = False
        End If

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle
        ' The first page always shows the page header. Later pages follow the user's header/footer
        ' option.
        If _iPageNumber = 0 Then
            ' Page zero here is the first page, because the footer has not counted it yet.
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' The report header already carries the title on the first page, so the per-page title
        ' starts from the second.
        If _iPageNumber > 0 Then
            ' Once made visible, the per-page title is never hidden again for the rest of the run.
            lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' The designer starts the subtitle hidden, so it appears only when text was supplied.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If


    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        ' Both start at 0. Outside year-to-date mode iCurrMonthCloseBalance stays 0 and is never
        ' added to a total.
        Dim iCloseBalance As Long
        Dim iCurrMonthCloseBalance As Long

        If Not _Account Is Nothing Then

            ' Example: balance 1,000 with 200 of changes since the since date gives a closing
            ' balance of 800.
            iCloseBalance = _Account.Balance - _AccountChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)

            If _PeriodEnum = enumTrialBalancePeriod.Year_To_Date Then

                ' Same subtraction against the current-month change set, so both columns start
                ' from the same current balance.
                iCurrMonthCloseBalance = _Account.Balance - _CurrMonthAccountChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)

            End If

            ' Must run before the totals below, because it moves revenue and expense activity out
            ' of the balance.
            PseudoCloseBalance(iCloseBalance)

            If _PeriodEnum = enumTrialBalancePeriod.Year_To_Date Then

                ' PseudoCloseBalance changes whichever balance it is given by reference, so the
                ' current-month figure is adjusted in place in the same way.
                PseudoCloseBalance(iCurrMonthCloseBalance)

            End If

            ' A detail line needs a non-zero balance, details turned on, an entity id above 0 and
            ' a found entity.
            If iCloseBalance <> 0 And _bShowDetails Then
                ' MoneyFormat is used only for display. The total below keeps the raw Long.
                lblDetailBalance.Text = MoneyFormat(iCloseBalance)
                If _Account.EntityID > 0 Then
                    Dim Entity As FinancialEntity = AllEntities.Find(_Account.EntityID)
                    If Not Entity Is Nothing Then
                        lblDetailName.Text = Entity.DisplayName
                        Detail.Visible = True
                    End If
                Else
                    ' Rows with an EntityID of 0 or below get no detail line at all.
                    Detail.Visible = False
                End If
            Else
                Detail.Visible = False
            End If


            ' Added whether or not the detail line is visible, so hidden rows still count in the
            ' totals.
            _SubAccountTotal += iCloseBalance

            If _PeriodEnum = enumTrialBalancePeriod.Year_To_Date Then
                _CurrMonthSubAccountTotal += iCurrMonthCloseBalance
            End If
            _IsDBAccount = _Account.IsDebitBalance

            '
            ' Prepare for the Next Sub Account Change
            '  
            _LastAcctNumber = _Account.AccountNumber
            ' _LastSubAcctKey takes SubAccountKey even for the accounts that FetchData groups by
            ' bank account id. The bank id travels separately in _LastBankAccountID.
            _LastSubAcctKey = _Account.SubAccountKey
            _LastEntityID = _Account.EntityID
            _LastBankAccountID = _Account.BankAccountID

        End If

    End Sub

    ''' <summary>
    ''' Applies only with UseStartDate. Revenue and expense accounts lose the activity since the
    ''' start date, and that amount is rolled into retained earnings. Account 9000 gets the general
    ''' sum and 9001 gets the per-sub-account sum. Equity rows receive only what earlier rows have
    ''' built up, so this relies on the Type sort placing revenue and expense rows before Gov_Equity
    ''' rows.
    ''' </summary>
    Private Sub PseudoCloseBalance(ByRef Balance As Long)

        ' Holds the row's Balance less its start-date change. When it is zero, the balance and
        ' both adjustment stores are left alone.
        Dim iJournalValue As Long

        If _bUseStartDate Then

            ' Only Income, Expense and Equity rows are touched. Every other type passes through
            ' unchanged.
            If _Account.Type = Account.AccountType.Income Then
                '
                ' Added Code to Reflect changes in Revenue and Expense Accounts.
                ' Should put the code inside each type of report.
                '
                If _PeriodEnum = enumTrialBalancePeriod.Year_To_Date Then
                    ' iJournalValue is the current balance less the change since the start.
                    ' Example: balance 1,000 with 700 changed since the start gives 300. A closing
                    ' balance of 800 then becomes 500, and 300 goes to retained earnings.
                    iJournalValue = _Account.Balance - _CurrMonthStartAcctChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
                Else
                    iJournalValue = _Account.Balance - _StartAcctChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
                End If
                If iJournalValue <> 0 Then
                    Balance -= iJournalValue
                    ' 4300 is tracked per sub-account so that it lands on the matching 9001
                    ' sub-account rather than on 9000.
                    If _Account.AccountNumber = 4300 Then
                        ' One running amount is kept per SubAccountKey. Example: two 4300 rows
                        ' with key 7 and values 100 and 50 leave 150 under key 7.
                        If _UnrealREAdjust.ContainsKey(_Account.SubAccountKey) Then
                            _UnrealREAdjust(_Account.SubAccountKey) += iJournalValue
                        Else
                            _UnrealREAdjust.Add(_Account.SubAccountKey, iJournalValue)
                        End If
                    Else
                        ' Every income account other than 4300 feeds the single general
                        ' adjustment.
                        _REAdjust += iJournalValue
                    End If
                End If
            ElseIf _Account.Type = Account.AccountType.Expense Then

                ' YEAR_TO_DATE and Year_To_Date name the same member, because Visual Basic ignores
                ' case in identifiers.
                If _PeriodEnum = enumTrialBalancePeriod.YEAR_TO_DATE Then
                    ' In year-to-date mode the current-month start changes are used in place of
                    ' the start-date ones.
                    iJournalValue = _Account.Balance - _CurrMonthStartAcctChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
                Else
                    iJournalValue = _Account.Balance - _StartAcctChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
                End If

                If iJournalValue <> 0 Then
                    ' Expenses reduce retained earnings, so the sign is reversed from the revenue
                    ' branch.
                    Balance -= iJournalValue

                    ' Both expense accounts feed the Unrealized New & Used adjustment
                    If _Account.AccountNumber = 5302 Or _Account.AccountNumber = 5350 Then
                        If _UnrealREAdjust.ContainsKey(_Account.SubAccountKey) Then
                            ' Expense amounts are subtracted. Example: 4300 activity of 150 and
                            ' 5302 activity of 40 on the same key leave 110 for that key's 9001
                            ' row.
                            _UnrealREAdjust(_Account.SubAccountKey) -= iJournalValue
                        Else
                            ' A key first seen on an expense row starts out negative.
                            _UnrealREAdjust.Add(_Account.SubAccountKey, -1 * iJournalValue)
                        End If
                    Else
                        ' Example: revenue rows adding 300 and an expense row of 120 leave
                        ' _REAdjust at 180.
                        _REAdjust -= iJournalValue
                    End If

                End If

            ElseIf _Account.Type = Account.AccountType.Equity Then

                ' 9000 takes the general adjustment. 9001 takes only the adjustment for its own
                ' SubAccountKey, and no change if none was recorded.
                If _Account.AccountNumber = 9000 Then

                    ' Whatever _REAdjust holds when the 9000 row formats is added, and later rows
                    ' do not change that row. Example: 180 added to a 1,000 balance gives 1,180.
                    Balance += _REAdjust

                ElseIf _Account.AccountNumber = 9001 Then

                    If _UnrealREAdjust.ContainsKey(_Account.SubAccountKey) Then

                        Balance += _UnrealREAdjust(_Account.SubAccountKey)

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' The report engine calls this for each row until EOF is set True. The Fields values set here
    ''' are what the group sections compare to decide where a group breaks.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        If NextAccount() Then

            eArgs.EOF = False

            ' NextAccount has already positioned the enumerator. Setting EOF false tells the
            ' report another row follows.
            _Account = _AccountEnumerator.Current

            ' Each name assigned here must be one that DataInitialize added.
            Fields("Type").Value = _Account.Type
            Fields("AccountNumber").Value = _Account.AccountNumber

            ' In the case of Cash Accounts use the Bank Account Key to
            ' create multiple sub account sections
            '
            Select Case _Account.AccountNumber
                ' Cash and bank-related accounts group by bank account, giving one sub-account
                ' section per bank account.
                Case 1000, 1050, 4100, 5100
                    Fields("SubAccountKey").Value = _Account.BankAccountID
                Case Else
                    Fields("SubAccountKey").Value = _Account.SubAccountKey
            End Select
            Fields("EntityID").Value = _Account.EntityID

        Else

            ' With _Account cleared, Detail and the group headers skip their work on the final
            ' call.
            eArgs.EOF = True
            _Account = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Advances to the next printable account. Returns False once the enumerator is exhausted,
    ''' which ends the report. Simple mode keeps only the listed account numbers. Normal mode drops
    ''' 1999, 2999 and two excluded account types.
    ''' </summary>
    Private Function NextAccount() As Boolean

        '
        ' Loop Thriugh the accounts until we find one not 1999 or 2999
        '

        NextAccount = False

        ' NextAccount stays False inside the loop, because a match leaves through Return. The loop
        ' therefore ends only when MoveNext returns False, and the function then returns False.
        While _AccountEnumerator.MoveNext And Not NextAccount

            ' Skipped rows overwrite _Account as well. FetchData sets it again from Current after
            ' a match.
            _Account = _AccountEnumerator.Current

            If _SimpleTrialBalance Then

                ' Any account number not listed falls through the Select and the loop moves on.
                ' This mode does not apply the 1999, 2999 and type exclusions of the normal
                ' branch.
                Select Case _Account.AccountNumber

                    Case 1000
                        Return True

                    Case 1100

                        Return True

                    Case 1050

                        Return True

                    Case 2100

                        Return True

                    Case 1200


                        Return True

                    Case 5302

                        Return True

                    Case 5350

                        Return True

                    Case 4300

                        Return True

                        ' Show 2000 AP in Trial Balance

                    Case 2000

                        Return True

                End Select
            Else
                ' All four conditions must hold. Example: account 1999 is skipped whatever its
                ' type, and a CollectCommissary or Inventory row is skipped whatever its number.
                If _Account.AccountNumber <> 1999 And _Account.AccountNumber <> 2999 _
                    And _Account.Type <> Account.AccountType.CollectCommissary _
                    And _Account.Type <> Account.AccountType.Inventory Then
                    Return True
                End If
            End If

        End While

    End Function

    ''' <summary>
    ''' FetchData assigns only to these four names. Three of them are the DataField values that the
    ''' group headers break on.
    ''' </summary>
    Private Sub rptReconcile_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize

        ' These must match the group DataField names: Type, AccountNumber and SubAccountKey.
        Fields.Add("Type")
        Fields.Add("AccountNumber")
        Fields.Add("SubAccountKey")
        Fields.Add("EntityID")

    End Sub

    Private Sub ghType_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ghType.Format

        If Not _Account Is Nothing Then
            ' Shows the enum member name of the type that opens the group.
            lblTypeName.Text = _Account.Type.ToString
        End If


    End Sub

    Private Sub ghAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ghAccount.Format

        If Not _Account Is Nothing Then
            ' AccountNumber is converted to text implicitly.
            lblAccountNumber.Text = _Account.AccountNumber
            lblAccountName.Text = _Accounts.GetAccountTypeGroupName(_Account.AccountNumber)
            ' Also hidden in ReportStart. Repeated here on each account group.
            If Not _bShowSubAccounts Then
                ghAccount.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' This footer is the innermost group footer, so it formats before gfAccount reads
    ''' _AccountTotal for the same account. It also runs when an outer group changes.
    ''' </summary>
    Private Sub gfSubAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gfSubAccount.Format

        ' Sub-account footers use the last row's keys, since _Account may already belong to the
        ' next group.
        lblSubAccountNumber2.Text = _LastSubAcctKey
        ' The name comes from the saved keys of the group's last row, together with the lookup
        ' lists loaded in ReportStart.
        lblSubAccountName2.Text = _Accounts.GetAccountSubGroupName(_LastAcctNumber, _LastSubAcctKey, _LastEntityID, _LastBankAccountID, CashDrawers, SiteFunds, Vendors, CustomerSites, Products)
        lblSubTotal.Text = MoneyFormat(_SubAccountTotal)
        ' Rolled up even when the footer is hidden below, so account totals always include every
        ' sub-account.
        _AccountTotal += _SubAccountTotal
        If _PeriodEnum = enumTrialBalancePeriod.Year_To_Date Then
            lblCurrentMonthSubTotal.Text = MoneyFormat(_CurrMonthSubAccountTotal)
            ' The current-month sub-total is added only in year-to-date mode, matching Detail,
            ' which adds to it only then.
            _CurrMonthAccountTotal += _CurrMonthSubAccountTotal
        End If
        ' The line is hidden for zero totals, when sub-accounts are off, and for the listed
        ' account numbers. Their amounts still reach the account total.
        If _SubAccountTotal = 0 Or Not _bShowSubAccounts Or _LastAcctNumber = 5900 Or _LastAcctNumber = 4700 Or _LastAcctNumber = 4900 Or _
          _LastAcctNumber = 1900 Or _LastAcctNumber = 5950 Then
            ' Example: account 4700 with a sub-account total of 250 prints nothing here, yet 250
            ' still reaches _AccountTotal.
            gfSubAccount.Visible = False
        Else
            gfSubAccount.Visible = True
        End If
        ' Zeroed after use so the next sub-account starts clean.
        _SubAccountTotal = 0
        _CurrMonthSubAccountTotal = 0

    End Sub

    ''' <summary>
    ''' Formats after every sub-account footer of the account, so _AccountTotal is complete by now.
    ''' </summary>
    Private Sub gfAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gfAccount.Format

        lblAccountName2.Text = _Accounts.GetAccountTypeGroupName(_LastAcctNumber)
        ' When sub-accounts are off, this footer stands alone, so it is shortened and shows the
        ' account number in place of "Total:".
        If Not _bShowSubAccounts Then
            lblTotalLabel.Text = _LastAcctNumber
            Line2.Visible = False
            ' 0.198 is just under the 0.2 height of this footer's labels and down from the
            ' designer's 0.21875, so the standalone line sits tighter.
            gfAccount.Height = 0.198
        End If
        ' The column comes from the last row of the account. All rows of one account are taken to
        ' share the same debit or credit side.
        If _IsDBAccount Then
            lblAccountCRTotal.Visible = False
            lblAccountDBTotal.Visible = True
            ' Example: an account totalling 500 on the debit side shows 500 in the debit column
            ' and raises _TypeDBTotal by 500, while the credit label is hidden.
            lblAccountDBTotal.Text = MoneyFormat(_AccountTotal)
            _TypeDBTotal += _AccountTotal
            If _PeriodEnum = enumTrialBalancePeriod.Year_To_Date Then
                lblAccountCRTotalCurrMonth.Visible = False
                lblAccountDBTotalCurrMonth.Visible = True
                lblAccountDBTotalCurrMonth.Text = MoneyFormat(_CurrMonthAccountTotal)
                _CurrMonthTypeDBTotal += _CurrMonthAccountTotal
            End If
        Else
            lblAccountCRTotal.Visible = True
            lblAccountDBTotal.Visible = False
            lblAccountCRTotal.Text = MoneyFormat(_AccountTotal)
            _TypeCRTotal += _AccountTotal
            If _PeriodEnum = enumTrialBalancePeriod.Year_To_Date Then
                lblAccountCRTotalCurrMonth.Visible = True
                lblAccountDBTotalCurrMonth.Visible = False
                lblAccountCRTotalCurrMonth.Text = MoneyFormat(_CurrMonthAccountTotal)
                _CurrMonthTypeCRTotal += _CurrMonthAccountTotal
            End If
        End If
        ' Reset only after both the display and the roll-up. Moving these lines earlier would lose
        ' the account's total.
        _AccountTotal = 0
        _CurrMonthAccountTotal = 0

    End Sub

    ''' <summary>
    ''' Formats after the last account footer of the type, so both side totals are complete here.
    ''' </summary>
    Private Sub gfType_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gfType.Format

        ' Type totals roll into the grand totals, then reset for the next type.
        lblTypeDBTotal.Text = MoneyFormat(_TypeDBTotal)
        lblTypeCRTotal.Text = MoneyFormat(_TypeCRTotal)
        _DBTotal += _TypeDBTotal
        _CRTotal += _TypeCRTotal
        If _PeriodEnum = enumTrialBalancePeriod.Year_To_Date Then
            lblTypeDBTotalCurrMonth.Text = MoneyFormat(_CurrMonthTypeDBTotal)
            lblTypeCRTotalCurrMonth.Text = MoneyFormat(_CurrMonthTypeCRTotal)
            _CurrMonthDBTotal += _CurrMonthTypeDBTotal
            _CurrMonthCRTotal += _CurrMonthTypeCRTotal
        End If
        ' All four type totals are zeroed every time, including the current-month pair that stays
        ' 0 outside year-to-date mode.
        _TypeDBTotal = 0
        _TypeCRTotal = 0
        _CurrMonthTypeDBTotal = 0
        _CurrMonthTypeCRTotal = 0

    End Sub

    ''' <summary>
    ''' The designer hides this header, so these labels are filled but not shown in the layout as
    ''' built.
    ''' </summary>
    Private Sub ghSubAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ghSubAccount.Format

        If Not _Account Is Nothing Then
            lblSubAccountNumber.Text = _Account.SubAccountKey
            ' Uses the current row's keys, which belong to the group here because a header formats
            ' before its group's rows.
            lblSubAccountName.Text = _Accounts.GetAccountSubGroupName(_Account.AccountNumber, _Account.SubAccountKey, _Account.EntityID, _Account.BankAccountID, CashDrawers, SiteFunds, Vendors, CustomerSites, Products)

        End If

    End Sub

    ''' <summary>
    ''' The grand totals are final here, because every type footer has already rolled its totals in.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

        ' Simple mode lists only some accounts, and the grand totals are not shown.
        If _SimpleTrialBalance Then
            ReportFooter.Visible = False
        End If
        ' The labels are filled even when simple mode has hidden the footer.
        lblDBTotal.Text = MoneyFormat(_DBTotal)
        lblCRTotal.Text = MoneyFormat(_CRTotal)
        If _PeriodEnum = enumTrialBalancePeriod.Year_To_Date Then
            lblDBTotalCurrMonth.Text = MoneyFormat(_CurrMonthDBTotal)
            lblCRTotalCurrMonth.Text = MoneyFormat(_CurrMonthCRTotal)
        End If

    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTrialBalance))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ghType = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.gfType = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.ghAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.gfAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.ghSubAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.gfSubAccount = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCurrMonthDB = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCurrMonthCR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCurrentMonth = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYearToDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTypeName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountDBTotalHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountCRTotalHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountDBTotalHDRCurrMonth = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountCRTotalHDRCurrMonth = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAccountName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDetailName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAccountNumber2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubAccountName2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCurrentMonthSubTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountDBTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountCRTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountName2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblAccountDBTotalCurrMonth = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountCRTotalCurrMonth = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTypeCRTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTypeDBTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTypeDBTotalCurrMonth = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTypeCRTotalCurrMonth = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDBTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCRTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDBTotalCurrMonth = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCRTotalCurrMonth = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCurrMonthDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCurrMonthCR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCurrentMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYearToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountDBTotalHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountCRTotalHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountDBTotalHDRCurrMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountCRTotalHDRCurrMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountNumber2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubAccountName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCurrentMonthSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountDBTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountCRTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountDBTotalCurrMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountCRTotalCurrMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeCRTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeDBTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeDBTotalCurrMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeCRTotalCurrMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDBTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCRTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDBTotalCurrMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCRTotalCurrMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDetailBalance, Me.lblDetailName})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.7916667!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDBTotal, Me.lblCRTotal, Me.lblDBTotalCurrMonth, Me.lblCRTotalCurrMonth})
        Me.ReportFooter.Height = 0.3020833!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Label31, Me.Label32, Me.lblCurrMonthDB, Me.lblCurrMonthCR, Me.lblCurrentMonth, Me.lblYearToDate})
        Me.PageHeader.Height = 0.65625!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'ghType
        '
        Me.ghType.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTypeName})
        Me.ghType.DataField = "Type"
        Me.ghType.Height = 0.3333333!
        Me.ghType.Name = "ghType"
        '
        'gfType
        '
        Me.gfType.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTypeCRTotal, Me.lblTypeDBTotal, Me.lblTypeDBTotalCurrMonth, Me.lblTypeCRTotalCurrMonth})
        Me.gfType.Height = 0.3020833!
        Me.gfType.Name = "gfType"
        '
        'ghAccount
        '
        Me.ghAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountNumber, Me.lblAccountName, Me.lblAccountDBTotalHDR, Me.lblAccountCRTotalHDR, Me.lblAccountDBTotalHDRCurrMonth, Me.lblAccountCRTotalHDRCurrMonth})
        Me.ghAccount.DataField = "AccountNumber"
        Me.ghAccount.Height = 0.2!
        Me.ghAccount.Name = "ghAccount"
        '
        'gfAccount
        '
        Me.gfAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountDBTotal, Me.lblAccountCRTotal, Me.lblAccountName2, Me.lblTotalLabel, Me.Line2, Me.lblAccountDBTotalCurrMonth, Me.lblAccountCRTotalCurrMonth})
        Me.gfAccount.Height = 0.21875!
        Me.gfAccount.Name = "gfAccount"
        '
        'ghSubAccount
        '
        Me.ghSubAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubAccountName, Me.lblSubAccountNumber})
        Me.ghSubAccount.DataField = "SubAccountKey"
        Me.ghSubAccount.Height = 0.1875!
        Me.ghSubAccount.Name = "ghSubAccount"
        Me.ghSubAccount.Visible = False
        '
        'gfSubAccount
        '
        Me.gfSubAccount.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTotal, Me.lblSubAccountNumber2, Me.lblSubAccountName2, Me.lblCurrentMonthSubTotal})
        Me.gfSubAccount.Height = 0.1979167!
        Me.gfSubAccount.Name = "gfSubAccount"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.5!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.125!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.125!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.25!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.125!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.25!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.25!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.125!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.25!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label31
        '
        Me.Label31.Height = 0.2!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 4.75!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "text-align: right; text-decoration: underline; ddo-char-set: 1"
        Me.Label31.Text = "Debit"
        Me.Label31.Top = 0.4375!
        Me.Label31.Width = 0.8125!
        '
        'Label32
        '
        Me.Label32.Height = 0.2!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 5.5625!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "text-align: right; text-decoration: underline; ddo-char-set: 1"
        Me.Label32.Text = "Credit"
        Me.Label32.Top = 0.4375!
        Me.Label32.Width = 0.8125!
        '
        'lblCurrMonthDB
        '
        Me.lblCurrMonthDB.Height = 0.2!
        Me.lblCurrMonthDB.HyperLink = Nothing
        Me.lblCurrMonthDB.Left = 3.125!
        Me.lblCurrMonthDB.Name = "lblCurrMonthDB"
        Me.lblCurrMonthDB.Style = "text-align: right; text-decoration: underline; ddo-char-set: 1"
        Me.lblCurrMonthDB.Text = "Debit"
        Me.lblCurrMonthDB.Top = 0.4375!
        Me.lblCurrMonthDB.Visible = False
        Me.lblCurrMonthDB.Width = 0.8125!
        '
        'lblCurrMonthCR
        '
        Me.lblCurrMonthCR.Height = 0.2!
        Me.lblCurrMonthCR.HyperLink = Nothing
        Me.lblCurrMonthCR.Left = 3.9375!
        Me.lblCurrMonthCR.Name = "lblCurrMonthCR"
        Me.lblCurrMonthCR.Style = "text-align: right; text-decoration: underline; ddo-char-set: 1"
        Me.lblCurrMonthCR.Text = "Credit"
        Me.lblCurrMonthCR.Top = 0.4375!
        Me.lblCurrMonthCR.Visible = False
        Me.lblCurrMonthCR.Width = 0.8125!
        '
        'lblCurrentMonth
        '
        Me.lblCurrentMonth.Height = 0.2!
        Me.lblCurrentMonth.HyperLink = Nothing
        Me.lblCurrentMonth.Left = 3.75!
        Me.lblCurrentMonth.Name = "lblCurrentMonth"
        Me.lblCurrentMonth.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCurrentMonth.Text = "Current Month"
        Me.lblCurrentMonth.Top = 0.25!
        Me.lblCurrentMonth.Visible = False
        Me.lblCurrentMonth.Width = 0.875!
        '
        'lblYearToDate
        '
        Me.lblYearToDate.Height = 0.2!
        Me.lblYearToDate.HyperLink = Nothing
        Me.lblYearToDate.Left = 5.375!
        Me.lblYearToDate.Name = "lblYearToDate"
        Me.lblYearToDate.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblYearToDate.Text = "Year To Date"
        Me.lblYearToDate.Top = 0.25!
        Me.lblYearToDate.Visible = False
        Me.lblYearToDate.Width = 0.8125!
        '
        'lblTypeName
        '
        Me.lblTypeName.Height = 0.2!
        Me.lblTypeName.HyperLink = Nothing
        Me.lblTypeName.Left = 1.265625!
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Style = "font-size: 12pt; font-weight: bold; text-align: center"
        Me.lblTypeName.Text = "Assets"
        Me.lblTypeName.Top = 0.0!
        Me.lblTypeName.Width = 3.927083!
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.Height = 0.1875!
        Me.lblAccountNumber.HyperLink = Nothing
        Me.lblAccountNumber.Left = 0.0625!
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.lblAccountNumber.Text = "Number"
        Me.lblAccountNumber.Top = 0.0!
        Me.lblAccountNumber.Width = 0.625!
        '
        'lblAccountName
        '
        Me.lblAccountName.Height = 0.1875!
        Me.lblAccountName.HyperLink = Nothing
        Me.lblAccountName.Left = 0.6875!
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.lblAccountName.Text = "Account Name"
        Me.lblAccountName.Top = 0.0!
        Me.lblAccountName.Width = 3.927083!
        '
        'lblAccountDBTotalHDR
        '
        Me.lblAccountDBTotalHDR.Height = 0.2!
        Me.lblAccountDBTotalHDR.HyperLink = Nothing
        Me.lblAccountDBTotalHDR.Left = 4.75!
        Me.lblAccountDBTotalHDR.Name = "lblAccountDBTotalHDR"
        Me.lblAccountDBTotalHDR.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountDBTotalHDR.Text = "AcctDBTotal"
        Me.lblAccountDBTotalHDR.Top = 0.0!
        Me.lblAccountDBTotalHDR.Visible = False
        Me.lblAccountDBTotalHDR.Width = 0.8125!
        '
        'lblAccountCRTotalHDR
        '
        Me.lblAccountCRTotalHDR.Height = 0.2!
        Me.lblAccountCRTotalHDR.HyperLink = Nothing
        Me.lblAccountCRTotalHDR.Left = 5.5625!
        Me.lblAccountCRTotalHDR.Name = "lblAccountCRTotalHDR"
        Me.lblAccountCRTotalHDR.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountCRTotalHDR.Text = "AcctCRTotal"
        Me.lblAccountCRTotalHDR.Top = 0.0!
        Me.lblAccountCRTotalHDR.Visible = False
        Me.lblAccountCRTotalHDR.Width = 0.8125!
        '
        'lblAccountDBTotalHDRCurrMonth
        '
        Me.lblAccountDBTotalHDRCurrMonth.Height = 0.2!
        Me.lblAccountDBTotalHDRCurrMonth.HyperLink = Nothing
        Me.lblAccountDBTotalHDRCurrMonth.Left = 3.125!
        Me.lblAccountDBTotalHDRCurrMonth.Name = "lblAccountDBTotalHDRCurrMonth"
        Me.lblAccountDBTotalHDRCurrMonth.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountDBTotalHDRCurrMonth.Text = "AcctDBTotal"
        Me.lblAccountDBTotalHDRCurrMonth.Top = 0.0!
        Me.lblAccountDBTotalHDRCurrMonth.Visible = False
        Me.lblAccountDBTotalHDRCurrMonth.Width = 0.8125!
        '
        'lblAccountCRTotalHDRCurrMonth
        '
        Me.lblAccountCRTotalHDRCurrMonth.Height = 0.2!
        Me.lblAccountCRTotalHDRCurrMonth.HyperLink = Nothing
        Me.lblAccountCRTotalHDRCurrMonth.Left = 3.9375!
        Me.lblAccountCRTotalHDRCurrMonth.Name = "lblAccountCRTotalHDRCurrMonth"
        Me.lblAccountCRTotalHDRCurrMonth.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountCRTotalHDRCurrMonth.Text = "AcctCRTotal"
        Me.lblAccountCRTotalHDRCurrMonth.Top = 0.0!
        Me.lblAccountCRTotalHDRCurrMonth.Visible = False
        Me.lblAccountCRTotalHDRCurrMonth.Width = 0.8125!
        '
        'lblSubAccountName
        '
        Me.lblSubAccountName.Height = 0.1875!
        Me.lblSubAccountName.HyperLink = Nothing
        Me.lblSubAccountName.Left = 0.875!
        Me.lblSubAccountName.Name = "lblSubAccountName"
        Me.lblSubAccountName.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.lblSubAccountName.Text = "SubAccount Name"
        Me.lblSubAccountName.Top = 0.0!
        Me.lblSubAccountName.Width = 3.875!
        '
        'lblSubAccountNumber
        '
        Me.lblSubAccountNumber.Height = 0.1875!
        Me.lblSubAccountNumber.HyperLink = Nothing
        Me.lblSubAccountNumber.Left = 0.25!
        Me.lblSubAccountNumber.Name = "lblSubAccountNumber"
        Me.lblSubAccountNumber.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.lblSubAccountNumber.Text = "Number"
        Me.lblSubAccountNumber.Top = 0.0!
        Me.lblSubAccountNumber.Visible = False
        Me.lblSubAccountNumber.Width = 0.625!
        '
        'lblDetailBalance
        '
        Me.lblDetailBalance.Height = 0.1875!
        Me.lblDetailBalance.HyperLink = Nothing
        Me.lblDetailBalance.Left = 3.9375!
        Me.lblDetailBalance.Name = "lblDetailBalance"
        Me.lblDetailBalance.Style = "font-size: 8pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblDetailBalance.Text = "Balance"
        Me.lblDetailBalance.Top = 0.0!
        Me.lblDetailBalance.Width = 0.8125!
        '
        'lblDetailName
        '
        Me.lblDetailName.Height = 0.1875!
        Me.lblDetailName.HyperLink = Nothing
        Me.lblDetailName.Left = 0.9375!
        Me.lblDetailName.Name = "lblDetailName"
        Me.lblDetailName.Style = "font-size: 8pt; font-weight: normal; text-align: left; white-space: nowrap; ddo-c" &
    "har-set: 1"
        Me.lblDetailName.Text = "Fund Balance - Commissary"
        Me.lblDetailName.Top = 0.0!
        Me.lblDetailName.Width = 3.0!
        '
        'lblSubTotal
        '
        Me.lblSubTotal.Height = 0.1875!
        Me.lblSubTotal.HyperLink = Nothing
        Me.lblSubTotal.Left = 3.625!
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblSubTotal.Text = "TypeDBTotal"
        Me.lblSubTotal.Top = 0.0!
        Me.lblSubTotal.Width = 0.8125!
        '
        'lblSubAccountNumber2
        '
        Me.lblSubAccountNumber2.Height = 0.1875!
        Me.lblSubAccountNumber2.HyperLink = Nothing
        Me.lblSubAccountNumber2.Left = 0.25!
        Me.lblSubAccountNumber2.Name = "lblSubAccountNumber2"
        Me.lblSubAccountNumber2.Style = "font-size: 9.75pt; font-weight: normal; text-align: right; white-space: nowrap; " &
    "ddo-char-set: 0"
        Me.lblSubAccountNumber2.Text = "Number"
        Me.lblSubAccountNumber2.Top = 0.0!
        Me.lblSubAccountNumber2.Visible = False
        Me.lblSubAccountNumber2.Width = 0.625!
        '
        'lblSubAccountName2
        '
        Me.lblSubAccountName2.Height = 0.1875!
        Me.lblSubAccountName2.HyperLink = Nothing
        Me.lblSubAccountName2.Left = 0.875!
        Me.lblSubAccountName2.Name = "lblSubAccountName2"
        Me.lblSubAccountName2.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.lblSubAccountName2.Text = "SubAccount Name"
        Me.lblSubAccountName2.Top = 0.0!
        Me.lblSubAccountName2.Width = 3.0625!
        '
        'lblCurrentMonthSubTotal
        '
        Me.lblCurrentMonthSubTotal.Height = 0.1875!
        Me.lblCurrentMonthSubTotal.HyperLink = Nothing
        Me.lblCurrentMonthSubTotal.Left = 2.8125!
        Me.lblCurrentMonthSubTotal.Name = "lblCurrentMonthSubTotal"
        Me.lblCurrentMonthSubTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCurrentMonthSubTotal.Text = "TypeDBTotal"
        Me.lblCurrentMonthSubTotal.Top = 0.0!
        Me.lblCurrentMonthSubTotal.Width = 0.8125!
        '
        'lblAccountDBTotal
        '
        Me.lblAccountDBTotal.Height = 0.2!
        Me.lblAccountDBTotal.HyperLink = Nothing
        Me.lblAccountDBTotal.Left = 4.75!
        Me.lblAccountDBTotal.Name = "lblAccountDBTotal"
        Me.lblAccountDBTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountDBTotal.Text = "AcctDBTotal"
        Me.lblAccountDBTotal.Top = 0.0!
        Me.lblAccountDBTotal.Width = 0.8125!
        '
        'lblAccountCRTotal
        '
        Me.lblAccountCRTotal.Height = 0.2!
        Me.lblAccountCRTotal.HyperLink = Nothing
        Me.lblAccountCRTotal.Left = 5.5625!
        Me.lblAccountCRTotal.Name = "lblAccountCRTotal"
        Me.lblAccountCRTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountCRTotal.Text = "AcctCRTotal"
        Me.lblAccountCRTotal.Top = 0.0!
        Me.lblAccountCRTotal.Width = 0.8125!
        '
        'lblAccountName2
        '
        Me.lblAccountName2.Height = 0.2!
        Me.lblAccountName2.HyperLink = Nothing
        Me.lblAccountName2.Left = 1.375!
        Me.lblAccountName2.Name = "lblAccountName2"
        Me.lblAccountName2.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.lblAccountName2.Text = "Account Name"
        Me.lblAccountName2.Top = 0.0!
        Me.lblAccountName2.Width = 3.3125!
        '
        'lblTotalLabel
        '
        Me.lblTotalLabel.Height = 0.2!
        Me.lblTotalLabel.HyperLink = Nothing
        Me.lblTotalLabel.Left = 0.875!
        Me.lblTotalLabel.Name = "lblTotalLabel"
        Me.lblTotalLabel.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.lblTotalLabel.Text = "Total:"
        Me.lblTotalLabel.Top = 0.0!
        Me.lblTotalLabel.Width = 0.5!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.875!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.0!
        Me.Line2.Width = 3.5625!
        Me.Line2.X1 = 0.875!
        Me.Line2.X2 = 4.4375!
        Me.Line2.Y1 = 0.0!
        Me.Line2.Y2 = 0.0!
        '
        'lblAccountDBTotalCurrMonth
        '
        Me.lblAccountDBTotalCurrMonth.Height = 0.2!
        Me.lblAccountDBTotalCurrMonth.HyperLink = Nothing
        Me.lblAccountDBTotalCurrMonth.Left = 3.125!
        Me.lblAccountDBTotalCurrMonth.Name = "lblAccountDBTotalCurrMonth"
        Me.lblAccountDBTotalCurrMonth.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountDBTotalCurrMonth.Text = "AcctDBTotal"
        Me.lblAccountDBTotalCurrMonth.Top = 0.0!
        Me.lblAccountDBTotalCurrMonth.Visible = False
        Me.lblAccountDBTotalCurrMonth.Width = 0.8125!
        '
        'lblAccountCRTotalCurrMonth
        '
        Me.lblAccountCRTotalCurrMonth.Height = 0.2!
        Me.lblAccountCRTotalCurrMonth.HyperLink = Nothing
        Me.lblAccountCRTotalCurrMonth.Left = 3.9375!
        Me.lblAccountCRTotalCurrMonth.Name = "lblAccountCRTotalCurrMonth"
        Me.lblAccountCRTotalCurrMonth.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblAccountCRTotalCurrMonth.Text = "AcctCRTotal"
        Me.lblAccountCRTotalCurrMonth.Top = 0.0!
        Me.lblAccountCRTotalCurrMonth.Visible = False
        Me.lblAccountCRTotalCurrMonth.Width = 0.8125!
        '
        'lblTypeCRTotal
        '
        Me.lblTypeCRTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTypeCRTotal.Height = 0.2!
        Me.lblTypeCRTotal.HyperLink = Nothing
        Me.lblTypeCRTotal.Left = 5.5625!
        Me.lblTypeCRTotal.Name = "lblTypeCRTotal"
        Me.lblTypeCRTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblTypeCRTotal.Text = "TypeCRTotal"
        Me.lblTypeCRTotal.Top = 0.0625!
        Me.lblTypeCRTotal.Width = 0.8125!
        '
        'lblTypeDBTotal
        '
        Me.lblTypeDBTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTypeDBTotal.Height = 0.2!
        Me.lblTypeDBTotal.HyperLink = Nothing
        Me.lblTypeDBTotal.Left = 4.75!
        Me.lblTypeDBTotal.Name = "lblTypeDBTotal"
        Me.lblTypeDBTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblTypeDBTotal.Text = "TypeDBTotal"
        Me.lblTypeDBTotal.Top = 0.0625!
        Me.lblTypeDBTotal.Width = 0.8125!
        '
        'lblTypeDBTotalCurrMonth
        '
        Me.lblTypeDBTotalCurrMonth.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTypeDBTotalCurrMonth.Height = 0.2!
        Me.lblTypeDBTotalCurrMonth.HyperLink = Nothing
        Me.lblTypeDBTotalCurrMonth.Left = 3.125!
        Me.lblTypeDBTotalCurrMonth.Name = "lblTypeDBTotalCurrMonth"
        Me.lblTypeDBTotalCurrMonth.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblTypeDBTotalCurrMonth.Text = "TypeDBTotal"
        Me.lblTypeDBTotalCurrMonth.Top = 0.0625!
        Me.lblTypeDBTotalCurrMonth.Visible = False
        Me.lblTypeDBTotalCurrMonth.Width = 0.8125!
        '
        'lblTypeCRTotalCurrMonth
        '
        Me.lblTypeCRTotalCurrMonth.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTypeCRTotalCurrMonth.Height = 0.2!
        Me.lblTypeCRTotalCurrMonth.HyperLink = Nothing
        Me.lblTypeCRTotalCurrMonth.Left = 3.9375!
        Me.lblTypeCRTotalCurrMonth.Name = "lblTypeCRTotalCurrMonth"
        Me.lblTypeCRTotalCurrMonth.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblTypeCRTotalCurrMonth.Text = "TypeCRTotal"
        Me.lblTypeCRTotalCurrMonth.Top = 0.0625!
        Me.lblTypeCRTotalCurrMonth.Visible = False
        Me.lblTypeCRTotalCurrMonth.Width = 0.8125!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.25!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.375!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.0625!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0.0625!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'lblDBTotal
        '
        Me.lblDBTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblDBTotal.Height = 0.2!
        Me.lblDBTotal.HyperLink = Nothing
        Me.lblDBTotal.Left = 4.75!
        Me.lblDBTotal.Name = "lblDBTotal"
        Me.lblDBTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblDBTotal.Text = "TypeDBTotal"
        Me.lblDBTotal.Top = 0.0625!
        Me.lblDBTotal.Width = 0.8125!
        '
        'lblCRTotal
        '
        Me.lblCRTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblCRTotal.Height = 0.2!
        Me.lblCRTotal.HyperLink = Nothing
        Me.lblCRTotal.Left = 5.5625!
        Me.lblCRTotal.Name = "lblCRTotal"
        Me.lblCRTotal.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCRTotal.Text = "TypeCRTotal"
        Me.lblCRTotal.Top = 0.0625!
        Me.lblCRTotal.Width = 0.8125!
        '
        'lblDBTotalCurrMonth
        '
        Me.lblDBTotalCurrMonth.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblDBTotalCurrMonth.Height = 0.2!
        Me.lblDBTotalCurrMonth.HyperLink = Nothing
        Me.lblDBTotalCurrMonth.Left = 3.125!
        Me.lblDBTotalCurrMonth.Name = "lblDBTotalCurrMonth"
        Me.lblDBTotalCurrMonth.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblDBTotalCurrMonth.Text = "TypeDBTotal"
        Me.lblDBTotalCurrMonth.Top = 0.0625!
        Me.lblDBTotalCurrMonth.Visible = False
        Me.lblDBTotalCurrMonth.Width = 0.8125!
        '
        'lblCRTotalCurrMonth
        '
        Me.lblCRTotalCurrMonth.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblCRTotalCurrMonth.Height = 0.2!
        Me.lblCRTotalCurrMonth.HyperLink = Nothing
        Me.lblCRTotalCurrMonth.Left = 3.9375!
        Me.lblCRTotalCurrMonth.Name = "lblCRTotalCurrMonth"
        Me.lblCRTotalCurrMonth.Style = "font-size: 9pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblCRTotalCurrMonth.Text = "TypeCRTotal"
        Me.lblCRTotalCurrMonth.Top = 0.0625!
        Me.lblCRTotalCurrMonth.Visible = False
        Me.lblCRTotalCurrMonth.Width = 0.8125!
        '
        'rptTrialBalance
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.458333!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.ghType)
        Me.Sections.Add(Me.ghAccount)
        Me.Sections.Add(Me.ghSubAccount)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.gfSubAccount)
        Me.Sections.Add(Me.gfAccount)
        Me.Sections.Add(Me.gfType)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold" &
            "; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: " &
            "bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCurrMonthDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCurrMonthCR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCurrentMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYearToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountDBTotalHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountCRTotalHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountDBTotalHDRCurrMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountCRTotalHDRCurrMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountNumber2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubAccountName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCurrentMonthSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountDBTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountCRTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountDBTotalCurrMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountCRTotalCurrMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeCRTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeDBTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeDBTotalCurrMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeCRTotalCurrMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDBTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCRTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDBTotalCurrMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCRTotalCurrMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clauses above attach to these sections. The label, shape and
    ''' line fields below have no handlers and are declared as plain fields.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents ghType As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents ghAccount As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' The sections are added in nested order, type, account and sub-account around Detail, which
    ''' makes the footers format innermost first.
    ''' </summary>
    Private WithEvents ghSubAccount As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents gfSubAccount As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents gfAccount As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents gfType As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Fixed Debit and Credit headings over the main total columns. The current-month headings sit
    ''' to their left.
    ''' </summary>
    Private Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCurrMonthDB As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCurrMonthCR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCurrentMonth As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYearToDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTypeName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountDBTotalHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountCRTotalHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountDBTotalHDRCurrMonth As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountCRTotalHDRCurrMonth As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubAccountName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubAccountNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDetailBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDetailName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubAccountNumber2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubAccountName2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCurrentMonthSubTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountDBTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountCRTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountName2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' gfAccount_Format hides this rule when sub-accounts are off.
    ''' </summary>
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblAccountDBTotalCurrMonth As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountCRTotalCurrMonth As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTypeCRTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTypeDBTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTypeDBTotalCurrMonth As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTypeCRTotalCurrMonth As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDBTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCRTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDBTotalCurrMonth As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Current-month grand totals, made visible only in year-to-date mode.
    ''' </summary>
    Private lblCRTotalCurrMonth As GrapeCity.ActiveReports.SectionReportModel.Label

End Class
