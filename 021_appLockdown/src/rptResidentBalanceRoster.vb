' Builds a per-resident balance roster as an unbound ActiveReports section report. The FetchData
' handler walks the resident list one entity at a time. For each resident, Detail_Format filters
' that resident's accounts, sums their balances into buckets by sub-account key and decides
' whether the row is shown. Callers set the filter and layout properties, and must assign
' Residents, before the report runs. ReportStart resets paging and, when a since-date is in use,
' loads the account changes that Detail_Format subtracts to roll balances back. Running totals
' kept in fields are printed and cleared by the group footer, so each group shows its own sums.
Imports libLockdown
Imports libLockdown.Globals
Imports clDatabase

Public Class rptResidentBalanceRoster
    ''' <summary>
    ''' Starts as an empty list, but no enumerator is created for it, so FetchData only works after
    ''' Residents has been assigned.
    ''' </summary>
    Public _Residents As FinancialEntityList = New FinancialEntityList
    ''' <summary>
    ''' Maps an EntityID to a transaction type; Detail_Format uses it to hide residents marked
    ''' closed or inactive.
    ''' </summary>
    Private _ResidentHash As Hashtable
    Private _Resident As FinancialEntity
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    Private _Accounts As AccountList = New AccountList
    Private _BalanceAccounts As AccountList = New AccountList
    ''' <summary>
    ''' These four accumulators run across detail rows and are zeroed by GroupFooter_Format after
    ''' printing, so they hold per-group sums.
    ''' </summary>
    Private _TotalAmount As Long
    Private _TotalAmountSecondary As Long
    Private _TotalAmountSecSavings As Long
    Private _TotalResidents As Long
    Private _Balance As Long
    Private _AccountChanges As AccountChanges = New AccountChanges
    Private _bUseSinceDate As Boolean
    Private _SinceDate As Date
    Private _bUseBalanceLimits As Boolean
    Private _iMinBalance As Long
    Private _iMaxBalance As Long
    Private _bUseLedgerReference As Boolean
    Private _iLedgerReference As Long
    Private _bIndigentsOnly As Boolean
    Private _tmpTransactions As TransactionList = New TransactionList
    Private _SavingsRpt As Boolean = False
    Private _ShowZeroAmounts As Boolean = False
    Private _BankAccountID As Integer = 0
    ''' <summary>
    ''' Counted up in PageFooter_Format, so it is still 0 while the first page's header is
    ''' formatted.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""


    Public Property BankAccountID() As Integer
        Get
            Return _BankAccountID
        End Get
        Set(ByVal value As Integer)
            _BankAccountID = value
        End Set
    End Property

    Public Property ShowZeroAmounts() As Boolean
        Get
            Return _ShowZeroAmounts
        End Get
        Set(ByVal value As Boolean)
            _ShowZeroAmounts = value
        End Set
    End Property

    ''Gets/Sets the hashtable used to determine if residents should be included in the report
    Public Property ResidentHash As Hashtable
        Get
            Return _ResidentHash
        End Get
        Set
            _ResidentHash = Value
            ' Assigning a hash also turns on ShowZeroAmounts, so set ShowZeroAmounts after
            ' ResidentHash if zero rows should stay hidden.
            _ShowZeroAmounts = True
        End Set
    End Property

    Public Property ShowLocationColumn As Boolean
        Get
            Return lblLocationHeader.Visible
        End Get
        Set
            ' The name label is narrowed from 4.167 to 2.125 inches to make room for the location
            ' column, and widened back when the column is hidden.
            If Value = True Then
                lblLocationHeader.Visible = True
                lblLocation.Visible = True
                lblName.Size = New System.Drawing.SizeF(2.125!, 0.2!)
            Else
                lblLocationHeader.Visible = False
                lblLocation.Visible = False
                lblName.Size = New System.Drawing.SizeF(4.167!, 0.2!)
            End If
        End Set
    End Property

    Public Property ShowIDColumn As Boolean
        Get
            Return lblID.Visible
        End Get
        Set(Value As Boolean)
            lblID.Visible = Value
            lblIDLabel.Visible = Value
        End Set
    End Property

    Public Property UseLedgerReference() As Boolean
        Get
            Return _bUseLedgerReference
        End Get
        Set(ByVal Value As Boolean)
            _bUseLedgerReference = Value
        End Set
    End Property

    Public Property LedgerReference() As Long
        Get
            Return _iLedgerReference
        End Get
        Set(ByVal Value As Long)
            _iLedgerReference = Value
        End Set
    End Property

    Public Property IndigentsOnly() As Boolean
        Get
            Return _bIndigentsOnly
        End Get
        Set(ByVal Value As Boolean)
            _bIndigentsOnly = Value
        End Set
    End Property

    Public Property UseBalanceLimits() As Boolean
        Get
            Return _bUseBalanceLimits
        End Get
        Set(ByVal Value As Boolean)
            _bUseBalanceLimits = Value
        End Set
    End Property

    Public Property MinBalance() As Long
        Get
            Return _iMinBalance
        End Get
        Set(ByVal Value As Long)
            _iMinBalance = Value
        End Set
    End Property

    Public Property MaxBalance() As Long
        Get
            Return _iMaxBalance
        End Get
        Set(ByVal Value As Long)
            _iMaxBalance = Value
        End Set
    End Property

    Public Property SinceDate() As Date
        Get
            Return _SinceDate
        End Get
        Set(ByVal Value As Date)
            _SinceDate = Value
        End Set
    End Property

    Public Property UseSinceDate() As Boolean
        Get
            Return _bUseSinceDate
        End Get
        Set(ByVal Value As Boolean)
            _bUseSinceDate = Value
        End Set
    End Property

    Public Property EnableSavings() As Boolean
        Get
            Return _SavingsRpt
        End Get
        Set(ByVal Value As Boolean)
            _SavingsRpt = Value
            If _SavingsRpt Then
                lblSecondaryAmountHDR.Visible = True
                lblSecondaryAmount.Visible = True
                lblTotalAmountSavings.Visible = True

                ' With voluntary savings there are three amount columns (Main, Vol Savings,
                ' secondary). Otherwise the secondary column is relabelled Main and the amount
                ' column Savings. Detail_Format fills the labels and totals to match this layout.
                If GlobalSettings.UserOptions.VoluntarySavingsEnabled Then
                    lblMainHDR.Visible = True
                    lblMain.Visible = True
                    lblMainTTL.Visible = True
                    lblAmountHeader.Text = "Vol Savings"
                Else
                    lblSecondaryAmountHDR.Text = "Main"
                    lblAmountHeader.Text = "Savings"
                End If
            Else
                lblSecondaryAmountHDR.Visible = False
                lblSecondaryAmount.Visible = False
                lblTotalAmountSavings.Visible = False
                lblAmountHeader.Text = "Amount"
            End If
        End Set
    End Property

    Public Property Accounts() As AccountList
        Get
            Return _Accounts
        End Get
        Set(ByVal Value As AccountList)
            _Accounts = Value
        End Set
    End Property

    Public Property BalanceAccounts() As AccountList
        Get
            Return _BalanceAccounts
        End Get
        Set(ByVal Value As AccountList)
            _BalanceAccounts = Value
        End Set
    End Property

    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Residents = Value
            ' The enumerator is created only here, so the list must be assigned before the report
            ' starts fetching.
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Also uses the title as the document name.
            Document.Name = Value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The footer formats after the header on each page, so the page number seen by
        ' PageHeader_Format is 0 on page one, 1 on page two, and so on.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
        ' Changes are loaded once per run, so Detail_Format can subtract them per account without
        ' further queries.
        If _bUseSinceDate Then
            _AccountChanges.SinceDate = _SinceDate
            _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, False, 0, 0)
        End If
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page always gets its header; later pages follow the user's header/footer
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

        ' When the user option is on, the report header is turned back on for page two onward.
        If GlobalSettings.UserOptions.ShowSubheaderOnPage2PlusOfReports And _iPageNumber >= 1 Then
            Me.ReportHeader.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub DataInitialize_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        ' An unbound field is added at initialization so FetchData can supply each resident's
        ' Location2 value.
        Me.Fields.Add("Location2")
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim AccountChange As Long
        Dim tmpAccount As Account
        Dim tmpSubAccountDescription As String
        Dim tmpBankDescription As String
        Dim lngMainBalance As Long
        Dim lngMasterBalance As Long
        Dim lngSecBalance As Long
        Dim lngIndigentBalance As Long
        Dim lngTotalBalance As Long
        Dim lngExemptFundBalance As Long
        Dim bExemptFundBalanceUsed As Boolean
        Dim lngMainFundBalance As Long
        Dim bZeroAccount As Boolean

        ' _Resident is Nothing once FetchData has reached the end of the list; in that case only
        ' the resident count check below runs.
        If _Resident IsNot Nothing Then
            If _ResidentHash IsNot Nothing = True Then
                ' A hash value of AccountClosed or UpdateInactive hides the row. A missing key
                ' falls back to the resident's active flag, and any other value shows the row.
                If _ResidentHash.Item(_Resident.EntityID) = Transaction.TransactionType.AccountClosed Or _ResidentHash.Item(_Resident.EntityID) = Transaction.TransactionType.UpdateInactive Then
                    Detail.Visible = False
                    lblClosed.Visible = True
                ElseIf _ResidentHash.Item(_Resident.EntityID) Is Nothing Then
                    If _Resident.IsActive Then
                        Detail.Visible = True
                        lblClosed.Visible = False
                    Else
                        Detail.Visible = False
                        lblClosed.Visible = True
                    End If
                Else
                    Detail.Visible = True
                    lblClosed.Visible = False
                End If
            End If

            lblID.Text = _Resident.ResidentIDString
            lblName.Text = _Resident.Name
            lblLocation.Text = _Resident.Location1 & _Resident.Location2 & _Resident.Location3

            ' Without a hash, every resident starts visible, and the closed label reflects whether
            ' the resident is inactive.
            If _ResidentHash Is Nothing Then
                Detail.Visible = True
                lblClosed.Visible = Not _Resident.IsActive
            End If
            If _bUseLedgerReference Then
                tmpSubAccountDescription = " AND SubAccountKey = " & _iLedgerReference
            Else
                tmpSubAccountDescription = ""
            End If
            If _BankAccountID > 0 Then
                tmpBankDescription = " AND BankAccountID = " & _BankAccountID
            Else
                tmpBankDescription = ""
            End If
            ' Builds a row filter such as "EntityID = 42 AND SubAccountKey = 2 AND BankAccountID =
            ' 7". The ledger and bank parts are left out when they are not in use. The filter is
            ' applied to current rows only, before the balances are summed below.
            _Accounts.ActivateFilter("EntityID = " & _Resident.EntityID & tmpSubAccountDescription & tmpBankDescription, "", DataViewRowState.CurrentRows)

            lngMasterBalance = 0
            lngIndigentBalance = 0
            lngMainBalance = 0
            lngSecBalance = 0
            lngTotalBalance = 0
            lngExemptFundBalance = 0
            bExemptFundBalanceUsed = False
            lngMainFundBalance = 0

            ' BalanceAccounts is summed into lngTotalBalance with the same since-date adjustment
            ' as the main loop.
            For Each tmpAccount In BalanceAccounts
                If _bUseSinceDate Then
                    ' Rolls the balance back to the since-date: the change recorded since then for
                    ' this account's debit/credit side is subtracted, e.g. a balance of 1000 with
                    ' 250 of later changes gives 750.
                    AccountChange = (tmpAccount.Balance - _AccountChanges.GetBalanceChangeByID(tmpAccount.AccountID, tmpAccount.IsDebitBalance))
                Else
                    AccountChange = tmpAccount.Balance
                End If
                lngTotalBalance = lngTotalBalance + AccountChange
            Next

            For Each tmpAccount In Accounts
                If _bUseSinceDate Then
                    AccountChange = (tmpAccount.Balance - _AccountChanges.GetBalanceChangeByID(tmpAccount.AccountID, tmpAccount.IsDebitBalance))
                Else
                    AccountChange = tmpAccount.Balance
                End If
                lngMasterBalance = lngMasterBalance + AccountChange
                bZeroAccount = True

                ' Sub-account keys pick the buckets. Key 1 feeds main and indigent; key 2 feeds
                ' secondary and, by option, indigent; key 5 feeds exempt and, by option, indigent;
                ' key 6 feeds secondary or exempt depending on the med-savings option; key 3 feeds
                ' the main fund. Every key adds to the master balance.
                Select Case tmpAccount.SubAccountKey
                    Case 1
                        lngMainBalance = lngMainBalance + AccountChange
                        lngIndigentBalance = lngIndigentBalance + AccountChange
                    Case 2
                        lngSecBalance = lngSecBalance + AccountChange
                        If GlobalSettings.UserOptions.IndigentBalanceIncludeMandatorySavings Then
                            lngIndigentBalance = lngIndigentBalance + AccountChange
                        End If
                    Case 5
                        lngExemptFundBalance = lngExemptFundBalance + AccountChange
                        If GlobalSettings.UserOptions.IndigentBalanceIncludeVoluntarySavings Then
                            lngIndigentBalance = lngIndigentBalance + AccountChange
                        End If
                    Case 6
                        If Not GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports Then
                            lngSecBalance = lngSecBalance + AccountChange
                        ElseIf GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports Then
                            lngExemptFundBalance = lngExemptFundBalance + AccountChange
                        End If
                    Case 3
                        lngMainFundBalance = lngMainFundBalance + AccountChange
                End Select
            Next

            ' A positive master balance shows the row even if the hash check above hid it. The
            ' balance-limit and empty-row checks below can still hide it again.
            If lngMasterBalance > 0 Then
                Detail.Visible = True
            End If

            ' The row passes when the master balance is at least the minimum and either at most
            ' the maximum or, for indigent-only reports, the indigent balance is at most the
            ' maximum. For example, with a range of 0–500, a master of 800 and an indigent balance
            ' of 300, the row passes; IsIndigent then decides whether it shows.
            If _bUseBalanceLimits Then
                If lngMasterBalance >= _iMinBalance And (lngMasterBalance <= _iMaxBalance Or _bIndigentsOnly And lngIndigentBalance <= _iMaxBalance) Then
                    Detail.Visible = True
                    If _bIndigentsOnly Then
                        Detail.Visible = _Resident.IsIndigent(Me.SinceDate, lngIndigentBalance)
                    End If
                Else
                    Detail.Visible = False
                End If
            End If

            Dim bResidentIsNonActive As Boolean = False

            If Detail.Visible Then
                ' Labels and totals are written only for visible rows, so hidden residents add
                ' nothing to the group sums.
                If _SavingsRpt Then
                    If GlobalSettings.UserOptions.VoluntarySavingsEnabled Then
                        lblMain.Text = MoneyFormat(lngMainBalance)
                        lblAmount.Text = MoneyFormat(lngExemptFundBalance)
                        lblSecondaryAmount.Text = MoneyFormat(lngSecBalance)
                        _TotalAmount += lngExemptFundBalance
                        _TotalAmountSecondary += lngSecBalance
                        _TotalAmountSecSavings += lngMainBalance
                    Else
                        lblAmount.Text = MoneyFormat(lngSecBalance)
                        lblSecondaryAmount.Text = MoneyFormat(lngMainBalance)
                        _TotalAmount += lngSecBalance
                        _TotalAmountSecondary += lngMainBalance
                    End If
                    ' On savings reports, a row counts as empty when both the secondary and exempt
                    ' buckets are zero, even if the main balance is not.
                    If lngSecBalance = 0 And lngExemptFundBalance = 0 Then
                        bResidentIsNonActive = True
                    End If
                ElseIf _bIndigentsOnly Then
                    If lngMasterBalance = 0 Then
                        bResidentIsNonActive = True
                    End If
                    lblAmount.Text = MoneyFormat(lngIndigentBalance)
                    ' A zero-master row that is not being shown with zero amounts does not add its
                    ' indigent balance to the total.
                    If _ShowZeroAmounts Or Not bResidentIsNonActive Then _TotalAmount += lngIndigentBalance
                Else
                    If lngMasterBalance = 0 Then
                        bResidentIsNonActive = True
                    End If
                    lblAmount.Text = MoneyFormat(lngMasterBalance)
                    _TotalAmount += lngMasterBalance
                End If
            End If

            ' Rows flagged empty are hidden unless ShowZeroAmounts is on. Their amounts have
            ' already been added to the totals above, except the indigent balance, which they leave out.
            If _ShowZeroAmounts = False And bResidentIsNonActive = True Then
                Detail.Visible = False
            End If
        End If

        ' The resident count for the group footer counts only rows that end up visible.
        If Detail.Visible Then
            _TotalResidents += 1
        End If
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' Each call advances to the next resident and publishes its Location2 value to the unbound
        ' field. Setting EOF ends the data once the list is exhausted.
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
            Fields("Location2").Value = _Resident.Location2
            ' Forces a page break after each group footer.
            GroupFooter1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        Else
            eArgs.EOF = True
            _Resident = Nothing
        End If
    End Sub


    Private Sub GroupFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' The three totals go to the columns chosen by EnableSavings; the resident count gets an
        ' "Accounts" suffix.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        lblTotalAmountSavings.Text = MoneyFormat(_TotalAmountSecondary)
        lblMainTTL.Text = MoneyFormat(_TotalAmountSecSavings)
        lblResidentCount.Text = _TotalResidents.ToString & " Accounts"

        ' Clearing after printing starts the next group's sums from zero.
        _TotalAmountSecSavings = 0
        _TotalAmountSecondary = 0
        _TotalAmount = 0
        _TotalResidents = 0
    End Sub


    ''' <summary>
    ''' The designer's InitializeComponent creates the labels and sections that the property setters
    ''' above change.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.InitializeComponent
    End Sub

End Class
