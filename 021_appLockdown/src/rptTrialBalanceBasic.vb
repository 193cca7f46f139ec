' Builds a trial balance section report from an account list. The Accounts setter filters and
' sorts the list and opens the enumerator that FetchData walks, copying each account's Type,
' AccountNumber, sub-account key and EntityID into unbound fields. Detail_Format works out each
' account's balance, less any changes loaded since SinceDate, and adds it to a running sub-account
' total. Group footers then roll the totals upward: sub-account into account, account into the
' debit or credit side of its type, and type into the grand totals that the report footer prints.
' Each footer zeroes its own total after passing it on, so the totals depend on the footers
' formatting in group order.
Imports libLockdown

Partial Public Class rptTrialBalanceBasic

    ' Private data
    Public _Accounts As New libLockdown.AccountList
    Private _Account As libLockdown.Account
    Private _AccountEnumerator As libLockdown.AccountList.AccountsEnumerator
    Private _Journal As libLockdown.JournalEntry
    Private _AccountChanges As New clDatabase.AccountChanges
    Private BankAccounts As New libLockdown.BankAccountList
    Private CashDrawers As New libLockdown.CashDrawerList
    Private SiteFunds As New libLockdown.FinancialEntityList
    Private Vendors As New libLockdown.FinancialEntityList
    Private CustomerSites As New libLockdown.FinancialEntityList
    Private Products As New libLockdown.ProductList
    Private _bShowSubAccounts As Boolean = True
    Private _bUseSinceDate As Boolean
    Private _SinceDate As Date
    ''' <summary>
    ''' Running totals for the roll-up chain, each zeroed by the footer that passes it on; for
    ''' example, sub accounts of 300 and 200 make an account total of 500, which then adds 500 to
    ''' its type's debit or credit total.
    ''' </summary>
    Private _SubAccountTotal, _AccountTotal, _TypeDBTotal, _TypeCRTotal, _DBTotal, _CRTotal As Long
    Private _IsDBAccount As Boolean
    ''' <summary>
    ''' Copies of the last detail row's keys; the group footers read these rather than _Account,
    ''' because FetchData has already replaced _Account with the next row, or with Nothing at the
    ''' end of the data.
    ''' </summary>
    Private _LastAcctNumber, _LastSubAcctKey, _LastEntityID As Long
    Private _LastBankAccountID As Integer
    ''' <summary>
    ''' Counted up in each page footer, so it is still 0 while the first page header formats.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property SinceDate() As Date
        Get
            Return _SinceDate
        End Get
        Set(Value As Date)
            _SinceDate = Value
        End Set
    End Property

    Public Property UseSinceDate As Boolean
        Get
            Return _bUseSinceDate
        End Get
        Set(value As Boolean)
            _bUseSinceDate = value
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

    Public Property Accounts As libLockdown.AccountList
        Get
            Return _Accounts
        End Get
        Set(Value As libLockdown.AccountList)
            _Accounts = Value
            Dim sFilter As String

            sFilter = "AccountNumber = 1000 OR " _
                & "AccountNumber = 1100 OR " _
                & "AccountNumber = 1050 OR " _
                & "AccountNumber = 2100 OR " _
                & "AccountNumber = 1200 OR " _
                & "AccountNumber = 5302 OR " _
                & "AccountNumber = 5350 OR " _
                & "AccountNumber = 4300 OR " _
                & "AccountNumber = 2000"
            ' Only the listed account numbers stay in view, ordered by type, then number,
            ' sub-account key and entity, matching the fields FetchData fills.
            _Accounts.ActivateFilter(sFilter, "Type ASC, AccountNumber ASC, SubAccountKey ASC, EntityID ASC", DataViewRowState.CurrentRows)
            ' Assigning Accounts is what creates the enumerator that FetchData walks, so it must
            ' be set before the report runs.
            _AccountEnumerator = _Accounts.GetLockedEnumerator
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also names the generated document.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler ghAccount.Format, AddressOf ghAccount_Format

    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Counted here rather than in the header, so the page header sees the count of pages
        ' already finished.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' set the report defaults
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        ' Load all the lists of accounts
        BankAccounts.DBFind(BankAccountList.DBFindEnum.All, 0)
        ' CashDrawers and the lists loaded below are passed to GetAccountSubGroupName to name sub
        ' accounts in the sub-account header and footer.
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.All, 0)
        SiteFunds.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 2)
        ' SiteFunds gets a second load, by entity group 2 with sub group 1, after the load by
        ' entity group 2 alone.
        SiteFunds.DBFind(False, FinancialEntityList.DBFindEnum.EntityGroupAndSubGroup, 2, 1)
        Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 3)
        CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 5)
        Products.DBFind(True, ProductList.DBFindEnum.All, 0)

        ' Changes are loaded only when UseSinceDate is set, but Detail_Format subtracts whatever
        ' _AccountChanges reports for each account either way.
        If _bUseSinceDate Then
            _AccountChanges.SinceDate = _SinceDate
            _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, False, 0, 0)
            _AccountChanges.LoadChangesByAccountNumber(GlobalSettings.Database)
        End If

        ' With sub accounts off, the sub-account header and footer and the account footer are
        ' suppressed, and the header-level debit and credit total labels are shown instead.
        If _bShowSubAccounts Then
            gfSubAccount.Visible = True
            lblAccountDBTotalHDR.Visible = False
            lblAccountCRTotalHDR.Visible = False
            gfAccount.Visible = True
        Else
            ghSubAccount.Visible = False
            gfSubAccount.Visible = False
            lblAccountDBTotalHDR.Visible = True
            lblAccountCRTotalHDR.Visible = True
            gfAccount.Visible = False
        End If


    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page header always shows; later ones follow the user's header and footer
        ' option.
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
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim lTempBalance As Long

        If _Account IsNot Nothing Then
            ' For example, a Balance of 50000 with a reported change of 12000 gives 38000, which
            ' is shown and added to the sub-account total.
            lTempBalance = _Account.Balance - _AccountChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)
            lblDetailBalance.Text = MoneyFormat(lTempBalance)
            _SubAccountTotal += lTempBalance
            ' gfAccount uses the side left by the account's last detail row.
            _IsDBAccount = IsDebitBalance(_Account)
            _LastAcctNumber = _Account.AccountNumber
            _LastSubAcctKey = _Account.SubAccountKey
            _LastEntityID = _Account.EntityID
            _LastBankAccountID = _Account.BankAccountID
        End If

    End Sub


    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If _AccountEnumerator.MoveNext() Then
            eArgs.EOF = False
            _Account = _AccountEnumerator.Current

            Fields("Type").Value = _Account.Type
            Fields("AccountNumber").Value = _Account.AccountNumber
            ' For 1000, 1050, 4100 and 5100 the SubAccountKey field carries the account's
            ' BankAccountID instead of its SubAccountKey.
            Select Case _Account.AccountNumber
                Case 1000, 1050, 4100, 5100
                    Fields("SubAccountKey").Value = _Account.BankAccountID
                Case Else
                    Fields("SubAccountKey").Value = _Account.SubAccountKey
            End Select
            Fields("EntityID").Value = _Account.EntityID
        Else
            ' Clearing _Account at the end of the data makes the handlers that check for Nothing
            ' leave their labels alone.
            eArgs.EOF = True
            _Account = Nothing
        End If

    End Sub

    Private Sub rptReconcile_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        ' These unbound fields are registered once, before any data is fetched, and FetchData
        ' fills them for each row.
        Fields.Add("Type")
        Fields.Add("AccountNumber")
        Fields.Add("SubAccountKey")
        Fields.Add("EntityID")
    End Sub

    ''' <summary>The account header names the account; it stays hidden while sub accounts are off.</summary>
    Private Sub ghAccount_Format(sender As Object, e As EventArgs)
        ' Nothing is left to describe once the data has run out.
        If _Account Is Nothing Then Return
        lblAccountNumber.Text = _Account.AccountNumber
        lblAccountName.Text = _Accounts.GetAccountTypeGroupName(_Account.AccountNumber)
        If Not _bShowSubAccounts Then ghAccount.Visible = False
    End Sub

    Private Sub ghType_Format(sender As Object, e As EventArgs) Handles ghType.Format
        If _Account IsNot Nothing Then
            Me.lblTypeName.Text = _Account.Type.ToString
        End If
    End Sub


    Private Function IsDebitBalance(ByVal Account As libLockdown.Account) As Boolean
        ' Accounts 1000, 1050, 1100, 1200, 5302 and 5350 go to the credit column; every other
        ' number, such as 2000, goes to the debit column.
        Select Case Account.AccountNumber
            Case 1000, 1050, 1100, 1200, 5302, 5350
                Return False
            Case Else
                Return True
        End Select
    End Function


    Private Sub gfSubAccount_Format(sender As Object, e As EventArgs) Handles gfSubAccount.Format
        lblSubAccountNumber2.Text = _LastSubAcctKey
        ' Uses the saved last-row values, because _Account already holds the next row, or Nothing,
        ' when this footer formats.
        lblSubAccountName2.Text = _Accounts.GetAccountSubGroupName(_LastAcctNumber, _LastSubAcctKey, _LastEntityID, _LastBankAccountID, CashDrawers, SiteFunds, Vendors, CustomerSites, Products)
        lblSubTotal.Text = MoneyFormat(_SubAccountTotal)
        ' Passes the sub-account total up and zeroes it for the next sub account.
        _AccountTotal += _SubAccountTotal
        _SubAccountTotal = 0
    End Sub


    Private Sub gfAccount_Format(sender As Object, e As EventArgs) Handles gfAccount.Format
        lblAccountName2.Text = _Accounts.GetAccountTypeGroupName(_LastAcctNumber)

        If Not _bShowSubAccounts Then
            ' Without sub accounts, the total label shows the account number instead.
            lblTotalLabel.Text = _LastAcctNumber
        End If

        ' An account total of 500 on a debit account shows only in the debit label and adds 500 to
        ' _TypeDBTotal; otherwise it goes to the credit side.
        If _IsDBAccount Then
            lblAccountCRTotal.Visible = False
            lblAccountDBTotal.Visible = True
            lblAccountDBTotal.Text = MoneyFormat(_AccountTotal)
            _TypeDBTotal += _AccountTotal
        Else
            lblAccountCRTotal.Visible = True
            lblAccountDBTotal.Visible = False
            lblAccountCRTotal.Text = MoneyFormat(_AccountTotal)
            _TypeCRTotal += _AccountTotal
        End If
        ' Zeroed so the next account starts from nothing.
        _AccountTotal = 0
    End Sub


    Private Sub gfType_Format(sender As Object, e As EventArgs) Handles gfType.Format
        lblTypeDBTotal.Text = MoneyFormat(_TypeDBTotal)
        lblTypeCRTotal.Text = MoneyFormat(_TypeCRTotal)

        ' Type totals are added to the grand totals and then cleared, so each type starts from
        ' zero.
        _DBTotal += _TypeDBTotal
        _CRTotal += _TypeCRTotal

        _TypeDBTotal = 0
        _TypeCRTotal = 0
    End Sub

    Private Sub ghSubAccount_Format(sender As Object, e As EventArgs) Handles ghSubAccount.Format
        If _Account IsNot Nothing Then
            lblSubAccountNumber.Text = _Account.SubAccountKey
            lblSubAccountName.Text = _Accounts.GetAccountSubGroupName(_Account.AccountNumber, _Account.SubAccountKey, _Account.EntityID, _Account.BankAccountID, CashDrawers, SiteFunds, Vendors, CustomerSites, Products)
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' The grand totals hold every type footer's debit and credit sums.
        lblDBTotal.Text = MoneyFormat(_DBTotal)
        lblCRTotal.Text = MoneyFormat(_CRTotal)
    End Sub
End Class
