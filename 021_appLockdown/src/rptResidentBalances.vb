' Builds a section report with one row per resident showing account balances, and a footer with
' totals. Rows come from a FinancialEntityList that is stepped through one item per FetchData
' call. Callers set the lists, filters and mode properties before the report runs, and several
' setters also show, hide or relabel column controls, so the chosen mode decides the layout.
' ReportStart resets the counters, rewinds the enumerator and, when a since date is in use, loads
' account changes once. Each Detail_Format then filters the account lists to the current resident,
' sums balances by sub-account key, decides whether the row shows and adds to the running totals
' that ReportFooter_Format prints.
Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.Globals.GlobalSettings
Imports clDatabase

Partial Public Class rptResidentBalances
    Inherits GrapeCity.ActiveReports.SectionReport

#Region " Class Cache Variables "

    ''' <summary>
    ''' Shared with the Residents property. FetchData walks it through _ResidentEnumerator, so the
    ''' enumerator has to be rebuilt whenever the list changes, as both the Residents setter and
    ''' ReportStart do.
    ''' </summary>
    Public _Residents As New FinancialEntityList
    ''' <summary>
    ''' Keyed by resident EntityID. Its values are compared with Transaction.TransactionType members
    ''' in Detail_Format to choose row visibility and the closed label. When it is Nothing, the
    ''' closed label just follows IsActive.
    ''' </summary>
    Private _ResidentHash As Hashtable
    ''' <summary>
    ''' The resident FetchData last moved to. It is Nothing once the enumerator runs out, and
    ''' Detail_Format then skips all work.
    ''' </summary>
    Private _Resident As FinancialEntity
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator

    ''' <summary>
    ''' Re-filtered in Detail_Format to the current resident, and optionally to a ledger reference
    ''' and bank account. Its rows feed the main amount and the per-key balance buckets.
    ''' </summary>
    Private _Accounts As New AccountList
    ''' <summary>
    ''' Summed into the debt column. It is filtered to the current resident only when _DebtRpt is
    ''' set.
    ''' </summary>
    Private _BalanceAccounts As New AccountList
    ''' <summary>
    ''' Running totals that ReportStart resets and Detail_Format grows only for visible rows. The
    ''' footer prints this one in lblTotalAmount, the secondary total in lblTotalAmountSavings and
    ''' the SecSavings total in lblMainTTL.
    ''' </summary>
    Private _TotalAmount As Long
    Private _TotalAmountSecondary As Long
    Private _TotalAmountSecSavings As Long
    ''' <summary>
    ''' Counts the rows left visible, including zero-balance rows when they are shown. The footer
    ''' prints it as "N Accounts".
    ''' </summary>
    Private _TotalResidents As Long
    Private _IsResidentLevelsReport As Boolean = False
    Private _HideAmountCol As Boolean
    Private _Balance As Long   'this variable will hold either the total for a single resident or a running total for all residents.
    ''' <summary>
    ''' Gives, per account ID, the balance change since _SinceDate. It is loaded once in
    ''' ReportStart, and only when _bUseSinceDate is true.
    ''' </summary>
    Private _AccountChanges As New AccountChanges
    'when this variable is TRUE the date passed by _SinceDate is used to recalculate balances.
    Private _bUseSinceDate As Boolean
    ''' <summary>
    ''' The birthday cell is filled only when SSNOnDebt is also true.
    ''' </summary>
    Private _bUseBirthday As Boolean = False
    Private _SinceDate As Date

    'if this variable is set to true, use the limits given by _iMinBalance and _iMaxBalance during report
    Private _bUseBalanceLimits As Boolean

    'When this variable is true -- only use accounts matching _iLedgerReference
    Private _bUseLedgerReference As Boolean

    Private _iLedgerReference As Long
    ''' <summary>
    ''' When true, the resident's IsIndigent result decides the row, and the amount column shows the
    ''' indigent bucket instead of the full balance.
    ''' </summary>
    Private _bIndigentsOnly As Boolean
    Private _tmpTransactions As New TransactionList
    ''' <summary>
    ''' Flips how ResidentHash values are read in Detail_Format: in historic mode dormant residents
    ''' are shown, otherwise they are hidden.
    ''' </summary>
    Private _bHistoric As Boolean
    Private _SavingsRpt As Boolean = False
    Private _ShowLine As Boolean = False
    Private _DebtRpt As Boolean = False
    Private _HoldsRpt As Boolean = False
    ''' <summary>
    ''' Toggled after each visible row so visible rows alternate between Gainsboro and white. Hidden
    ''' rows do not disturb the pattern.
    ''' </summary>
    Private _Shade As Boolean = False
    ''' <summary>
    ''' When false, rows whose balance counts as zero for the current mode are hidden at the end of
    ''' Detail_Format.
    ''' </summary>
    Private _ShowZeroAmounts As Boolean = False
    ''' <summary>
    ''' Zero or less adds no bank filter, so accounts from every bank account are included.
    ''' </summary>
    Private _BankAccountID As Integer = 0
    Private _SSNOnDebt As Boolean = False
    Private _DistrictOnDebt As Boolean = False

    ''' <summary>
    ''' Setting true shows the location column relabelled "SSN" and clears the district flag, so
    ''' Detail_Format fills it from SocialSecurityID. Setting false changes only the flag and leaves
    ''' the labels as they were.
    ''' </summary>
    Public Property SSNOnDebt() As Boolean

        Set(ByVal value As Boolean)
            _SSNOnDebt = value

            If _SSNOnDebt = True Then
                lblLocationHeader.Visible = True
                lblLocation.Visible = True
                lblLocationHeader.Text = "SSN"
                _DistrictOnDebt = False
            End If
        End Set
        Get
            Return _SSNOnDebt
        End Get
    End Property

    ''' <summary>
    ''' Mirrors SSNOnDebt. Setting either flag true clears the other, so the last one set true
    ''' decides what the location column holds.
    ''' </summary>
    Public Property DistrictOnDebt() As Boolean
        Set(ByVal value As Boolean)
            _DistrictOnDebt = value
            If _DistrictOnDebt = True Then
                lblLocationHeader.Visible = True
                lblLocation.Visible = True
                lblLocationHeader.Text = "District"
                _SSNOnDebt = False
            End If
        End Set
        Get
            Return _DistrictOnDebt
        End Get
    End Property

    Public Property BankAccountID As Integer
        Set(value As Integer)
            _BankAccountID = value
        End Set
        Get
            Return _BankAccountID
        End Get
    End Property

    Public Property ShowZeroAmounts As Boolean
        Set(value As Boolean)
            _ShowZeroAmounts = value
        End Set
        Get
            Return _ShowZeroAmounts
        End Get
    End Property

    ''' <summary>
    ''' Assigning a hash also turns ShowZeroAmounts on. Set ShowZeroAmounts afterwards if
    ''' zero-balance rows should still be hidden.
    ''' </summary>
    Public Property ResidentHash As Hashtable
        Set(value As Hashtable)
            _ResidentHash = value
            _ShowZeroAmounts = True
        End Set
        Get
            Return _ResidentHash
        End Get
    End Property

    ''' <summary>
    ''' Debt mode puts the BalanceAccounts sum in the secondary column beside the resident's total
    ''' "Balance", and narrows the location label to make room. Setting false only clears the flag,
    ''' so labels already shown stay visible.
    ''' </summary>
    Public Property DebtRpt As Boolean
        Set(ByVal value As Boolean)
            _DebtRpt = value
            If _DebtRpt = True Then
                lblSecondaryAmountHDR.Visible = _DebtRpt
                lblSecondaryAmount.Visible = _DebtRpt
                lblTotalAmountSavings.Visible = _DebtRpt
                lblSecondaryAmountHDR.Text = "Debt"
                lblAmountHeader.Text = "Balance"

                lblLocation.Size = New SizeF(1.188, 0.2)
            End If
        End Set
        Get
            Return _DebtRpt
        End Get
    End Property

    ''' <summary>
    ''' Assigning any value hides the amount header, cell and total. Unlike HideAmount, it leaves
    ''' _HideAmountCol false, so Detail_Format still computes balances, filters rows and builds
    ''' totals.
    ''' </summary>
    Public WriteOnly Property DisableAmount As Boolean
        Set(ByVal value As Boolean)
            lblAmountHeader.Visible = False
            lblAmount.Visible = False
            Me.lblTotalAmount.Visible = False
        End Set
    End Property

    Public Property ShowLine As Boolean
        Set(value As Boolean)
            _ShowLine = value
            If value = True Then
                Me.lblBlankLine.Visible = True
            Else
                lblBlankLine.Visible = False
            End If
        End Set
        Get
            Return _ShowLine
        End Get
    End Property

    ''' <summary>
    ''' The getter reads label visibility, so it also reports true after SSNOnDebt or DistrictOnDebt
    ''' is set true. The name cell shrinks from 4.167 to 2.125 wide when the location column is
    ''' shown.
    ''' </summary>
    Public Property ShowLocationColumn As Boolean
        Set(ByVal value As Boolean)
            If value = True Then
                lblLocationHeader.Visible = True
                lblLocation.Visible = True
                Me.lblName.Size = New SizeF(2.125, 0.2)
            Else
                lblLocationHeader.Visible = False
                lblLocation.Visible = False
                Me.lblName.Size = New SizeF(4.167, 0.2)
            End If
        End Set
        Get
            Return lblLocationHeader.Visible
        End Get
    End Property

    Public Property ShowIDColumn As Boolean
        Set(ByVal value As Boolean)

            lblID.Visible = value
            lblIDLabel.Visible = value
        End Set
        Get
            Return lblID.Visible
        End Get
    End Property

    ''' <summary>
    ''' When true, " AND SubAccountKey = n" is added to the Accounts filter only. For example, with
    ''' LedgerReference 2 only the court-ordered bucket can be nonzero, and the debt sum is not
    ''' limited.
    ''' </summary>
    Public Property UseLedgerReference As Boolean
        Set(ByVal value As Boolean)
            _bUseLedgerReference = value
        End Set
        Get
            Return _bUseLedgerReference
        End Get
    End Property

    Public Property LedgerReference As Long
        Set(ByVal value As Long)
            _iLedgerReference = value
        End Set
        Get
            Return _iLedgerReference
        End Get
    End Property

    Public Property IndigentsOnly As Boolean
        Set(value As Boolean)
            _bIndigentsOnly = value
        End Set
        Get
            Return _bIndigentsOnly
        End Get
    End Property

    ''' <summary>
    ''' Limits are inclusive and override earlier visibility choices. With MinBalance 0 and
    ''' MaxBalance 1000, a balance of 1000 shows and 1001 is hidden.
    ''' </summary>
    Public Property UseBalanceLimits As Boolean
        Set(value As Boolean)
            _bUseBalanceLimits = value
        End Set
        Get
            Return _bUseBalanceLimits
        End Get
    End Property

    Private _iMinBalance As Long

    Public Property MinBalance() As Long
        Get
            Return _iMinBalance
        End Get
        Set(value As Long)
            _iMinBalance = value
        End Set
    End Property

    Private _iMaxBalance As Long

    Public Property MaxBalance() As Long
        Get
            Return _iMaxBalance
        End Get
        Set(value As Long)
            _iMaxBalance = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the date used to determine which balances to use in calculating a current
    ''' balance based upon a passed value historically.
    ''' </summary>
    Public Property SinceDate As Date
        Set(ByVal value As Date)
            _SinceDate = value
        End Set
        Get
            Return _SinceDate
        End Get
    End Property

    ''' <summary>
    ''' Must be set, together with SinceDate, before the report starts, because ReportStart loads
    ''' the account changes only at that point.
    ''' </summary>
    Public Property UseSinceDate As Boolean
        Set(ByVal value As Boolean)
            _bUseSinceDate = value
        End Set
        Get
            Return _bUseSinceDate
        End Get
    End Property

    ''' <summary>
    ''' Shows the birthday cell and relabels its header "DOB". Setting false leaves the labels as
    ''' they were.
    ''' </summary>
    Public Property UseBirthday As Boolean
        Set(ByVal value As Boolean)
            _bUseBirthday = value
            If _bUseBirthday = True Then
                lblBirthday.Visible = True
                lblDOB.Visible = True
                lblDOB.Text = "DOB"
            End If
        End Set
        Get
            Return Me._bUseBirthday
        End Get
    End Property

    ''' <summary>
    ''' When true, Detail_Format skips the whole balance block, so totals stay zero and rows are not
    ''' filtered by balance limits, indigence or zero amounts.
    ''' </summary>
    Public Property HideAmount() As Boolean
        Get
            Return _HideAmountCol
        End Get
        Set(ByVal Value As Boolean)
            _HideAmountCol = Value
            If _HideAmountCol Then
                Me.lblAmountHeader.Visible = False
                Me.lblAmount.Visible = False
                Me.lblTotalAmount.Visible = False
            Else
                Me.lblAmountHeader.Visible = True
                Me.lblAmount.Visible = True
                Me.lblTotalAmount.Visible = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Forces HideAmount on, so rows show the privilege level instead of balances, and no balance
    ''' filtering applies.
    ''' </summary>
    Public Property IsResidentLevelsReport() As Boolean
        Get
            Return _IsResidentLevelsReport
        End Get
        Set(ByVal Value As Boolean)
            _IsResidentLevelsReport = Value
            If _IsResidentLevelsReport Then
                HideAmount = True
                Me.lblPrivilegeLevel.Visible = True
                Me.lblPrivilegeAmount.Visible = True
                lblBlankLine.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Column mapping matches Detail_Format. With voluntary savings enabled, lblMain shows main,
    ''' the amount column shows savings (headed Vol or Med Savings) and the secondary column shows
    ''' court-ordered. Otherwise the amount column, headed "Savings", shows court-ordered and the
    ''' secondary column shows main.
    ''' </summary>
    Public Property EnableSavings() As Boolean
        Get
            Return _SavingsRpt
        End Get
        Set(ByVal value As Boolean)
            _SavingsRpt = value
            If value = True Then
                Me.lblSecondaryAmountHDR.Visible = True
                Me.lblSecondaryAmount.Visible = True
                Me.lblTotalAmountSavings.Visible = True
                If GlobalSettings.UserOptions.VoluntarySavingsEnabled("") = True Then
                    Me.lblMainHDR.Visible = True
                    Me.lblMain.Visible = True
                    Me.lblMainTTL.Visible = True
                    If Not GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports("") Then
                        Me.lblAmountHeader.Text = "Vol Savings"
                    Else
                        If GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports("") Then
                            Me.lblAmountHeader.Text = "Med Savings"
                        End If
                    End If
                Else
                    Me.lblSecondaryAmountHDR.Text = "Main"
                    Me.lblAmountHeader.Text = "Savings"
                End If
            Else
                Me.lblSecondaryAmountHDR.Visible = False
                Me.lblSecondaryAmount.Visible = False
                Me.lblTotalAmountSavings.Visible = False
                Me.lblAmountHeader.Text = "Amount"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Holds mode shows main in the amount column and the sub-account key 3 bucket in the secondary
    ''' column. Setting false only clears the flag.
    ''' </summary>
    Public Property EnableHolds() As Boolean
        Get
            Return _HoldsRpt
        End Get
        Set(ByVal value As Boolean) 'in the case of holds the values are saved like a debit balance account 
            _HoldsRpt = value
            If value Then
                Me.lblSecondaryAmountHDR.Visible = True
                Me.lblSecondaryAmountHDR.Text = "Holds"
                Me.lblSecondaryAmount.Visible = True
                Me.lblTotalAmountSavings.Visible = True
                Me.lblAmountHeader.Text = "Main"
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
    ''' <summary>
    ''' Rebuilding the enumerator here lets FetchData work even if ReportStart sees a Nothing list.
    ''' </summary>
    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Residents = Value
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property

    Public Property Historic As Boolean
        Get
            Return _bHistoric
        End Get
        Set(ByVal value As Boolean)
            _bHistoric = value
        End Set
    End Property

    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' Also names the report document, which is used as the document's display name.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            Me.Document.Name = Value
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

#End Region

#Region " Report Events "

    ''' <summary>
    ''' The counter grows once per footer, so each page shows its own number. The text ends with "of
    ''' " for a total to follow.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        Me._iPageNumber += 1
        ReportFooterSettings(Me.lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
        lblPrintTime.Text = Date.Now.ToShortTimeString
    End Sub

    ''' <summary>
    ''' Resets every counter and the stripe state so running the report again starts clean. The
    ''' account changes must be loaded here, before any Detail_Format call subtracts them.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) _
    Handles Me.ReportStart
        _iPageNumber = 0
        _TotalAmount = 0
        _TotalAmountSecondary = 0
        _TotalAmountSecSavings = 0
        _TotalResidents = 0
        _Shade = False
        If _Residents IsNot Nothing Then
            _ResidentEnumerator = _Residents.GetEnumerator
        End If
        If Me._bUseSinceDate Then
            _AccountChanges.SinceDate = _SinceDate
            _AccountChanges.LoadChangesByAccountID(GlobalSettings.Database, False, 0, 0)
        End If

        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub

    ''' <summary>
    ''' The page header formats before that page's footer increments the counter, so _iPageNumber is
    ''' 0 only on the first page. That page always shows the subtitle near the top and hides the
    ''' per-page title.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        If Me._iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        If Me._iPageNumber = 0 Then
            Me.txtSubTitle.Visible = True
            Me.lblTitlePerPage.Visible = False
            Me.txtSubTitle.Location = New PointF(0.5, 0.063)
        Else
            ' On later pages, the user options decide whether the header appears at all and
            ' whether the subtitle is moved down beneath the per-page title.
            If GlobalSettings.UserOptions.ShowSubheaderOnPage2PlusOfReports("") And _iPageNumber > 0 Then
                Me.txtSubTitle.Visible = True
                Me.lblTitlePerPage.Visible = True
                Me.txtSubTitle.Location = New PointF(0.5, 0.375)
            Else
                Me.txtSubTitle.Visible = False
                Me.lblTitlePerPage.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty subtitle hides the text box instead of leaving a blank line.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            txtSubTitle.Text = _sSubTitle
            Me.txtSubTitle.Visible = True
        Else
            Me.txtSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Visibility is decided in stages, and later stages override earlier ones: hash status, then
    ''' nonzero balance, balance limits, indigence, holds, and finally zero-amount hiding. Totals
    ''' and the row count include only rows still visible at each point.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If _Resident Is Nothing = False Then
            If Not _ResidentHash Is Nothing Then

                ' Historic mode converts the key to Integer, so the hash must be keyed by boxed
                ' Integer for lookups to match. Dormant entries show without the closed label,
                ' reopen entries show with it, and any other entry or a missing key hides the row.
                If _bHistoric Then
                    If _ResidentHash.Item(CInt(_Resident.EntityID)) = Transaction.TransactionType.DormantAll _
                        Or _ResidentHash.Item(CInt(_Resident.EntityID)) = Transaction.TransactionType.DormantHousing Then
                        Detail.Visible = True
                        lblClosed.Visible = False
                    Else
                        If _ResidentHash.Item(CInt(_Resident.EntityID)) = Transaction.TransactionType.ReopenAll _
                            Or _ResidentHash.Item(CInt(_Resident.EntityID)) = Transaction.TransactionType.ReopenHousing Then
                            Detail.Visible = True
                            lblClosed.Visible = True
                        Else
                            Detail.Visible = False
                            lblClosed.Visible = True
                        End If
                    End If
                Else

                    ' Here the key is used with EntityID's own type. Dormant entries are hidden
                    ' and marked closed. A missing entry falls back to IsActive, and any other
                    ' entry shows the row.
                    If _ResidentHash.Item(_Resident.EntityID) = Transaction.TransactionType.DormantAll _
                        Or _ResidentHash.Item(_Resident.EntityID) = Transaction.TransactionType.DormantHousing Then
                        Detail.Visible = False
                        lblClosed.Visible = True
                    Else
                        If _ResidentHash.Item(_Resident.EntityID) Is Nothing = True Then
                            If _Resident.IsActive = True Then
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
                End If
            End If

            lblID.Text = _Resident.ResidentIDString
            lblName.Text = _Resident.Name
            If _SSNOnDebt = True Then
                lblLocation.Text = _Resident.SocialSecurityID
                If _bUseBirthday Then
                    ' A birthday of 1/1/1800 is treated as having no date, so the cell is left
                    ' blank.
                    If _Resident.Birthday = CDate("1/1/1800") Then
                        lblBirthday.Text = ""
                    Else
                        lblBirthday.Text = _Resident.Birthday
                    End If
                End If
            ElseIf _DistrictOnDebt = True Then
                lblLocation.Text = _Resident.District
            Else
                lblLocation.Text = _Resident.DisplayLocation
            End If

            lblPrivilegeAmount.Text = _Resident.PrivilegeLevel

            ' Without a hash, the closed label simply marks inactive residents.
            If _ResidentHash Is Nothing = True Then
                Me.lblClosed.Visible = Not _Resident.IsActive
            End If

            If Not _HideAmountCol Then
                Dim iCourtOrderedAcctBalance As Integer
                Dim iMainAcctBalance As Integer
                Dim iIndigentAcctBalance As Long
                Dim iSavingsAcctBalance As Integer
                Dim iRoomDebtBalance As Integer
                Dim iHoldsAcctBalance As Integer
                Dim tmpTrans As Transaction
                Dim tmpAcct As Account
                Dim lCurrentBalance As Long
                Dim lCurrentAmount As Long
                Dim sAddWhere As String
                Dim sBankWhere As String
                Dim bHasChargeActivity As Boolean

                ' The ledger filter narrows only Accounts. The bank filter applies to both lists.
                If Me._bUseLedgerReference Then
                    sAddWhere = " AND SubAccountKey = " & _iLedgerReference
                Else
                    sAddWhere = ""
                End If

                If Me._BankAccountID > 0 Then
                    sBankWhere = " AND BankAccountID = " & _BankAccountID
                Else
                    sBankWhere = ""
                End If
                ' Outside debt mode, BalanceAccounts keeps whatever filter it already has. Its sum
                ' goes into iRoomDebtBalance, which is displayed only in the debt branch.
                If Me._DebtRpt Then
                    _BalanceAccounts.ActivateFilter("EntityID = " & _Resident.EntityID & sBankWhere, "", DataViewRowState.CurrentRows)
                End If
                _Accounts.ActivateFilter("EntityID = " & _Resident.EntityID & sAddWhere & sBankWhere, "", DataViewRowState.CurrentRows)

                lCurrentBalance = 0
                iIndigentAcctBalance = 0
                iMainAcctBalance = 0
                iCourtOrderedAcctBalance = 0
                iSavingsAcctBalance = 0
                iRoomDebtBalance = 0
                iHoldsAcctBalance = 0
                bHasChargeActivity = False

                'code to get debt balance.
                For Each tmpAcct In BalanceAccounts
                    If _bUseSinceDate Then
                        ' With a since date, the balance is rolled back by the change recorded
                        ' since that date. For example, a balance of 5000 with a change of 1200
                        ' gives 3800.
                        lCurrentAmount = tmpAcct.Balance - _AccountChanges.GetBalanceChangeByID(tmpAcct.AccountID, tmpAcct.IsDebitBalance)
                    Else
                        lCurrentAmount = tmpAcct.Balance
                    End If

                    iRoomDebtBalance += lCurrentAmount
                Next

                For Each tmpAcct In Accounts
                    If Me._bUseSinceDate Then
                        lCurrentAmount = tmpAcct.Balance - _AccountChanges.GetBalanceChangeByID(tmpAcct.AccountID, tmpAcct.IsDebitBalance)
                    Else
                        lCurrentAmount = tmpAcct.Balance
                    End If
                    lCurrentBalance += lCurrentAmount

                    bHasChargeActivity = True
                    ' Each balance also counts toward lCurrentBalance. Key 1 feeds main and
                    ' indigent. Key 2 feeds court-ordered, and indigent when the mandatory-savings
                    ' option is on. Key 5 feeds savings, and indigent when the voluntary-savings
                    ' option is on. Key 6 goes to court-ordered or savings depending on the
                    ' replace option. Key 3 feeds holds. Other keys affect only the overall
                    ' balance.
                    Select Case tmpAcct.SubAccountKey
                        Case 1
                            iMainAcctBalance += lCurrentAmount
                            iIndigentAcctBalance += lCurrentAmount
                        Case 2
                            iCourtOrderedAcctBalance += lCurrentAmount
                            If GlobalSettings.UserOptions.IndigentBalanceIncludeMandatorySavings("") Then
                                iIndigentAcctBalance += lCurrentAmount
                            End If
                        Case 5
                            iSavingsAcctBalance += lCurrentAmount
                            If GlobalSettings.UserOptions.IndigentBalanceIncludeVoluntarySavings("") Then
                                iIndigentAcctBalance += lCurrentAmount
                            End If
                        Case 6
                            If Not GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports("") Then
                                iCourtOrderedAcctBalance += lCurrentAmount
                            Else
                                If GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports("") Then
                                    iSavingsAcctBalance += lCurrentAmount
                                End If
                            End If
                        Case 3
                            iHoldsAcctBalance += lCurrentAmount
                    End Select
                Next

                ' A nonzero balance makes the row visible again even if the hash check above hid
                ' it.
                If lCurrentBalance <> 0 Then
                    Detail.Visible = True
                End If

                If _bUseBalanceLimits Then
                    ' Both ends are inclusive, and the result replaces whatever visibility was set
                    ' before.
                    If lCurrentBalance >= _iMinBalance And lCurrentBalance <= _iMaxBalance Then
                        Detail.Visible = True
                    Else
                        Detail.Visible = False
                    End If
                End If

                If Me._bIndigentsOnly Then
                    ' Replaces all earlier visibility choices with the resident's indigence,
                    ' judged as of SinceDate from the indigent bucket.
                    Detail.Visible = _Resident.IsIndigent(SinceDate, iIndigentAcctBalance)
                End If

                If Detail.Visible = True Then
                    If _SavingsRpt Then
                        If _Resident.SavingsEnabled = False And iCourtOrderedAcctBalance = 0 And iSavingsAcctBalance = 0 Then
                        End If
                    Else
                        ' Holds mode hides residents with no holds balance before anything is
                        ' added to the totals.
                        If Me._HoldsRpt Then
                            If iHoldsAcctBalance = 0 Then
                                Detail.Visible = False 'hide if no balance.
                            End If
                        End If
                    End If
                End If

                Dim bIsZeroBalance As Boolean = False
                If Detail.Visible Then
                    If _SavingsRpt Then
                        If GlobalSettings.UserOptions.VoluntarySavingsEnabled("") = True Then
                            Me.lblMain.Text = MoneyFormat(iMainAcctBalance)
                            lblAmount.Text = MoneyFormat(iSavingsAcctBalance)
                            lblSecondaryAmount.Text = MoneyFormat(iCourtOrderedAcctBalance)
                            _TotalAmount += iSavingsAcctBalance
                            _TotalAmountSecondary += iCourtOrderedAcctBalance
                            _TotalAmountSecSavings += iMainAcctBalance
                        Else
                            lblAmount.Text = MoneyFormat(iCourtOrderedAcctBalance)
                            lblSecondaryAmount.Text = MoneyFormat(iMainAcctBalance)
                            _TotalAmount += iCourtOrderedAcctBalance
                            _TotalAmountSecondary += iMainAcctBalance
                        End If
                        ' In savings mode, a row counts as zero only when both the court-ordered
                        ' and savings buckets are zero. The main balance is ignored.
                        If iCourtOrderedAcctBalance = 0 And iSavingsAcctBalance = 0 Then bIsZeroBalance = True
                    Else
                        If _HoldsRpt Then
                            lblAmount.Text = MoneyFormat(iMainAcctBalance)
                            lblSecondaryAmount.Text = MoneyFormat(iHoldsAcctBalance)
                            If iHoldsAcctBalance = 0 Then bIsZeroBalance = True
                            _TotalAmount += iMainAcctBalance
                            _TotalAmountSecondary += iHoldsAcctBalance
                        Else
                            If _DebtRpt Then
                                lblAmount.Text = MoneyFormat(lCurrentBalance)
                                lblSecondaryAmount.Text = MoneyFormat(iRoomDebtBalance)
                                _TotalAmount += lCurrentBalance
                                _TotalAmountSecondary += iRoomDebtBalance
                                If lCurrentBalance = 0 Then bIsZeroBalance = True
                            Else

                                If _bIndigentsOnly Then
                                    If lCurrentBalance = 0 Then bIsZeroBalance = True
                                    lblAmount.Text = MoneyFormat(iIndigentAcctBalance)
                                    ' An indigent row is added to the total only if it will stay
                                    ' visible. For example, a zero balance with ShowZeroAmounts
                                    ' false adds nothing and is hidden below.
                                    If _ShowZeroAmounts Or Not bIsZeroBalance Then _TotalAmount += iIndigentAcctBalance
                                Else
                                    If lCurrentBalance = 0 Then bIsZeroBalance = True
                                    lblAmount.Text = MoneyFormat(lCurrentBalance)
                                    _TotalAmount += lCurrentBalance
                                End If
                            End If
                        End If
                    End If
                    ' This hides a zero row after its amounts were already added to the totals in
                    ' most modes. Since those amounts are zero, the sums are unchanged.
                    If _ShowZeroAmounts = False And bIsZeroBalance = True Then
                        Detail.Visible = False
                    End If
                End If
            End If

            ' Counts and stripes only rows that end up visible, so the footer count matches the
            ' printed rows.
            If Detail.Visible Then
                _TotalResidents += 1
                If _Shade Then
                    Detail.BackColor = Drawing.Color.Gainsboro
                Else
                    Detail.BackColor = Drawing.Color.White
                End If
                _Shade = Not _Shade
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each call moves to the next resident. Setting EOF true ends the detail section once the list
    ''' runs out.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) _
 Handles Me.FetchData
        ' The enumerator is created by the Residents property setter and again at report start
        ' from the current _Residents list.
        If _ResidentEnumerator.MoveNext = True Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
        Else
            eArgs.EOF = True
            _Resident = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Prints the running totals built in Detail_Format. Labels hidden by the mode setters still
    ''' receive their text.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        lblTotalAmountSavings.Text = MoneyFormat(_TotalAmountSecondary)
        lblMainTTL.Text = MoneyFormat(_TotalAmountSecSavings)
        lblResidentCount.Text = _TotalResidents.ToString + " Accounts"
    End Sub

#End Region
End Class
