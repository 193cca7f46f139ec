' Builds and shows the audit, bank, resident, property, bond and user reports that the report
' screens ask for. Most public methods load the rows their report reads through the libLockdown
' list classes, set the report's options and hand it to ShowTitled. ShowTitled writes the title
' and subtitle and passes the report to ShowReport, which views or prints it. A bank account ID of
' 0 means every account throughout: BankAccountsFor turns it into Nothing, and both the
' transaction lookups and GetReportBankAccountSubtitle read Nothing as all accounts.
' FindTransactions and PeriodSubTitle give most period reports one lookup and one subtitle.
' Private helpers such as RunTransactionList, RunResidentTransactions, RunResidentDetailReports,
' RunHistory, RunPropertyList and RunPropertyInventory let several public entry points share one
' report layout.
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' The audit, bank and resident reports that the report screens run: each loads what its report
''' reads, sets its title and shows it.
''' </summary>
Partial Module modReports

#Region "Helpers"

    ''' <summary>The bank account part of a report subtitle; empty while only one bank account is set up.</summary>
    Public Function GetReportBankAccountSubtitle(ByVal BankAccountID As Integer) As String
        ' Goes through BankAccountsFor, so an ID of 0 becomes Nothing and reads as all accounts,
        ' and any other ID is looked up so the subtitle can show the account's stored name rather
        ' than its number.
        Return GetReportBankAccountSubtitle(BankAccountsFor(BankAccountID))
    End Function

    ''' <summary>
    ''' Builds the text that is appended to a period subtitle. It starts with two spaces so it can
    ''' follow the period text on the same line.
    ''' </summary>
    Public Function GetReportBankAccountSubtitle(ByVal BankAccounts As BankAccountList) As String
        ' With one bank account set up, or none, the subtitle leaves the account part out
        ' entirely. Passing any list gives "" in that case.
        If GlobalSettings.BankAccounts.Count < 2 Then Return ""
        ' Nothing, an empty list, or a list as long as the site's whole account list all count as
        ' every account. For example, with three accounts set up, a list of those three gives "
        ' Accounts: All Bank Accounts". The comparison is by count only.
        If BankAccounts Is Nothing OrElse BankAccounts.Count = 0 OrElse BankAccounts.Count = GlobalSettings.BankAccounts.Count Then Return "  Accounts: All Bank Accounts"
        ' With three accounts set up and a list holding the two named Trust and Commissary, the
        ' loop below gives "  Accounts: Trust, Commissary", in the list's own order.
        Dim Names As New List(Of String)
        For Each Bank As BankAccount In BankAccounts
            Names.Add(Bank.AccountName)
        Next
        Return "  Accounts: " & String.Join(", ", Names)
    End Function

    ''' <summary>The one bank account of an ID, or Nothing (every account) for 0.</summary>
    Private Function BankAccountsFor(ByVal BankAccountID As Integer) As BankAccountList
        ' Nothing rather than an empty list, because the callers pass this straight on as the bank
        ' account argument of the transaction lookups and to the subtitle builder, and both read
        ' Nothing as no restriction.
        If BankAccountID = 0 Then Return Nothing
        ' An ID that matches no account leaves this list empty. The subtitle builder then reads it
        ' as all accounts.
        Dim Banks As New BankAccountList
        Banks.DBFind(BankAccountList.DBFindEnum.ByID, BankAccountID)
        Return Banks
    End Function

    ''' <summary>The transactions of a kind posted in the period, in one bank account (0: all).</summary>
    Private Function FindTransactions(ByVal Kind As TransactionList.DBFindEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, Optional ByVal CashDrawers As Long() = Nothing) As TransactionList
        ' The period and bank accounts are given to the lookup itself. The two zeros and two -1
        ' values are the same fixed arguments that every period lookup in this module passes.
        Dim Transactions As New TransactionList
        ' The bank restriction comes from BankAccountsFor, so BankAccountID 0 passes Nothing and
        ' returns transactions of every account.
        Transactions.DBFind(True, Kind, 0, 0, StartDate, EndDate, -1, -1, BankAccountsFor(BankAccountID))
        ' The cash drawer narrowing is done on the loaded rows, not in the lookup. A Nothing or
        ' empty array leaves every drawer's transactions in.
        If CashDrawers IsNot Nothing AndAlso CashDrawers.Length > 0 Then
            ' For drawers {3, 7} the row filter reads "CashDrawerID IN (3,7)". RunTransactionList
            ' rebuilds this same text when it re-sorts, so the two must stay in step.
            Transactions.ActivateFilter("CashDrawerID IN (" & String.Join(",", CashDrawers) & ")", "", DataViewRowState.CurrentRows)
        End If
        Return Transactions
    End Function

    Private Function PeriodSubTitle(ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer) As String
        ' Gives three parts in order: the period text from TransactionSubtitle, the bank account
        ' part (empty with only one account set up), then a line break and "Printed By " with the
        ' signed-in user's name.
        Return TransactionSubtitle(StartDate, EndDate) & GetReportBankAccountSubtitle(BankAccountID) & vbCrLf & "Printed By " & GlobalSettings.CurrentUser.UserName
    End Function

    ''' <summary>Sets the title and subtitle that every report here has, and shows it.</summary>
    Private Sub ShowTitled(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Report As Object, ByVal Title As String, ByVal SubTitle As String)
        ' The report is late bound, so every report passed here must expose Title and SubTitle
        ' properties. A report without them fails at run time, not at compile time.
        Report.Title = Title
        Report.SubTitle = SubTitle
        ' Goes to the ShowReport form that takes a printer name and copies: with "" and 1 it
        ' prints one copy on the report's printer or the user's default printer, with no print
        ' dialog.
        ShowReport(Destination, Report, "", 1)
    End Sub

#End Region

#Region "Report styling"

    ''' <summary>The report header's bullet shapes and frame in the reports' grey.</summary>
    Public Sub FormatHeader(ByVal Header As GrapeCity.ActiveReports.SectionReportModel.Section)
        ' Report headers use the same dark grey as the page footers (FormatPageFooter).
        ColorSection(Header, Color.DimGray)
    End Sub

    ''' <summary>The page header's column band in light grey, its rules in black.</summary>
    Public Sub FormatPageHeader(ByVal Header As GrapeCity.ActiveReports.SectionReportModel.Section)
        ' Light grey here, against the dark grey of the report header and page footer.
        ColorSection(Header, Color.Gainsboro)
    End Sub

    ''' <summary>
    ''' Colours the page footer's shapes dark grey and turns its lines black, matching the report
    ''' header.
    ''' </summary>
    Public Sub FormatPageFooter(ByVal Footer As GrapeCity.ActiveReports.SectionReportModel.Section)
        ' A Nothing footer is ignored by ColorSection, so reports without a page footer can call
        ' this too.
        ColorSection(Footer, Color.DimGray)
    End Sub

    ''' <summary>A text box showing dollars formats them as MoneyFormat does: thousands and negatives per the user's options.</summary>
    Public Sub FormatTextBoxAsCurrency(ByVal Box As GrapeCity.ActiveReports.SectionReportModel.TextBox)
        ' For example, with CommaInThousands on, 1234.5 shows as "$1,234.50"; with it off, it
        ' shows as "$1234.50".
        Dim Amount As String = If(GlobalSettings.UserOptions.CommaInThousands, "$#,##0.00", "$0.00")
        ' The second part of the format is the negative section. With parentheses chosen, -1234.5
        ' shows as "($1,234.50)"; otherwise "-$1234.50" (or "-$1,234.50" with thousands
        ' separators). Zero uses the first section.
        Box.OutputFormat = Amount & ";" & If(GlobalSettings.UserOptions.NegativeNumberFormat = libLockdown.UserOptions.MoneyFormatEnum.ParenthesizedNegatives, "(" & Amount & ")", "-" & Amount)
    End Sub

    ''' <summary>Filled shapes take the colour, outlined ones its outline; lines stay black.</summary>
    Private Sub ColorSection(ByVal Sect As GrapeCity.ActiveReports.SectionReportModel.Section, ByVal ShapeColor As Color)
        ' Sections the report layout leaves out come in as Nothing; returning here lets every
        ' report call the Format helpers without checking first.
        If Sect Is Nothing Then Exit Sub
        ' Only the section's direct controls are walked. Shapes and lines are recoloured, and
        ' every other control keeps the colours set in the designer.
        For Each Ctl As GrapeCity.ActiveReports.SectionReportModel.ARControl In Sect.Controls
            If TypeOf Ctl Is GrapeCity.ActiveReports.SectionReportModel.Shape Then
                With DirectCast(Ctl, GrapeCity.ActiveReports.SectionReportModel.Shape)
                    ' An alpha of 0 marks a transparent fill. Such a shape is an outline only, so
                    ' its fill is left transparent and only its outline takes the colour.
                    If .BackColor.A > 0 Then .BackColor = ShapeColor
                    ' The outline is recoloured for filled and outlined shapes alike.
                    .LineColor = ShapeColor
                End With
            ElseIf TypeOf Ctl Is GrapeCity.ActiveReports.SectionReportModel.Line Then
                ' Lines are forced to black whatever colour the section's shapes get.
                DirectCast(Ctl, GrapeCity.ActiveReports.SectionReportModel.Line).LineColor = Color.Black
            End If
        Next
    End Sub

#End Region

#Region "Checks and deposits"

    ''' <summary>
    ''' Checks and deposits together, in one bank account (0: all). The report also gets the account
    ''' and dates so it can work out its own figures.
    ''' </summary>
    Public Sub RunCheckRegisterReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        ' The same period and bank account go to the report as properties and to FindTransactions
        ' below. The two must match or the report's own figures would cover a different range from
        ' its rows.
        Dim Report As New rptChecksRegister With {.BankAccountID = BankAccountID, .StartDate = StartDate, .EndDate = EndDate}
        ' AllChecksAndDeposits, the same lookup that the outstanding checks and ACH report uses.
        Report.Transactions = FindTransactions(TransactionList.DBFindEnum.AllChecksAndDeposits, StartDate, EndDate, BankAccountID)
        ShowTitled(Destination, Report, "Check Register", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>Checks written in the period: postings, fund checks, all checks or the checks voided in it.</summary>
    Public Sub RunCheckReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ReportType As CheckReportType, ByVal BankAccountID As Integer)
        ' All four kinds share one report class; only the lookup and a few flags on the report
        ' differ.
        Dim Report As New rptChecksRegister With {.BankAccountID = BankAccountID, .StartDate = StartDate, .EndDate = EndDate}
        Dim Title As String
        Select Case ReportType
            ' PostingIncludeACH is handled exactly like Posting here: the same AllChecks lookup
            ' with IsPostingReport set.
            Case CheckReportType.Posting, CheckReportType.PostingIncludeACH
                Report.IsPostingReport = True
                Report.Transactions = FindTransactions(TransactionList.DBFindEnum.AllChecks, StartDate, EndDate, BankAccountID)
                Title = "Check Postings"
            Case CheckReportType.FundChecks
                Report.Transactions = FindTransactions(TransactionList.DBFindEnum.FundChecks, StartDate, EndDate, BankAccountID)
                Title = "Fund Checks"
            Case CheckReportType.VoidedChecks
                ' UseVoidDates tells the report to show void dates. The lookup below matches the
                ' period against the void date rather than the posting date.
                Report.UseVoidDates = True
                Report.Transactions = FindTransactions(TransactionList.DBFindEnum.VoidedChecksByVoidDate, StartDate, EndDate, BankAccountID)
                Title = "Voided Checks"
            ' Every other CheckReportType, including a plain listing, falls through to all checks,
            ' so Title is always set before it is used.
            Case Else
                Report.Transactions = FindTransactions(TransactionList.DBFindEnum.AllChecks, StartDate, EndDate, BankAccountID)
                Title = "All Checks"
        End Select
        ShowTitled(Destination, Report, Title, PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>The checks written to one resident or fund in the period.</summary>
    Public Sub RunCheckReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Entity As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        ' The checks written to one resident or fund are found by loading all checks in the period
        ' and then filtering.
        Dim Report As New rptChecksRegister With {.BankAccountID = BankAccountID, .StartDate = StartDate, .EndDate = EndDate}
        ' Loads every check of the period and bank account first; the entity narrowing happens on
        ' the loaded rows.
        Dim Checks As TransactionList = FindTransactions(TransactionList.DBFindEnum.AllChecks, StartDate, EndDate, BankAccountID)
        ' PrimaryEntityID holds the payee. An entity with no checks in the period leaves an empty
        ' view, and the report still shows, with headings only.
        Checks.ActivateFilter("PrimaryEntityID = " & Entity.EntityID, "", DataViewRowState.CurrentRows)
        Report.Transactions = Checks
        ' The entity's name and ID sit on the first subtitle line, above the period and printed-by
        ' lines.
        ShowTitled(Destination, Report, "Checks", Entity.DisplayNameID & vbCrLf & PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>
    ''' Uncleared checks that are not voided, in the period and bank account.
    ''' </summary>
    Public Sub RunCurrentOutstandingCheckReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ReportType As CheckReportType, ByVal BankAccountID As Integer)
        ' Unlike the check register, this report gets no BankAccountID; the bank restriction
        ' reaches it only through the rows loaded below.
        Dim Report As New rptCurrentChecksOutstanding With {.StartDate = StartDate, .EndDate = EndDate}
        Report.Transactions = FindTransactions(TransactionList.DBFindEnum.UnclearedChecksNoVoids, StartDate, EndDate, BankAccountID)
        ShowTitled(Destination, Report, "Current Outstanding Checks", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>
    ''' Same rows as RunCurrentOutstandingCheckReport, plus each payee's record, contacts and the
    ''' checks' detail lines, so the report can print addresses.
    ''' </summary>
    Public Sub RunCurrentOutstandingCheckReportWithAddresses(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ReportType As CheckReportType, ByVal BankAccountID As Integer)
        Dim Report As New rptCurrentChecksOutstandingWithContactInfo With {.StartDate = StartDate, .EndDate = EndDate}
        ' Loaded first because the payees, contacts and details below are all found from these
        ' checks.
        Dim Checks As TransactionList = FindTransactions(TransactionList.DBFindEnum.UnclearedChecksNoVoids, StartDate, EndDate, BankAccountID)
        Dim Payees As New FinancialEntityList
        Dim Contacts As New ContactList
        Dim Details As New TransactionDetailList
        ' Each check's payee is looked up into the one Payees list. These calls pass False as the
        ' first argument, where almost every other lookup in this module passes True.
        For Each Check As Transaction In Checks
            ' A payee with several checks is looked up once per check.
            Payees.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, Check.PrimaryEntityID)
        Next
        ' Contacts are fetched in one lookup from the payees' ID list. The Count test skips it
        ' when there are no checks, so the contact list stays empty rather than being looked up
        ' with an empty ID list.
        If Payees.Count > 0 Then Contacts.DBFind(ContactList.DBFindEnum.EntityIDList, Payees.BuildEntityIDListString)
        ' The detail lines come from the whole check list in one lookup keyed by transaction ID,
        ' not one query per check.
        Details.DBFind(Checks, TransactionDetailList.DBFindListEnum.ByTransactionID)
        Report.PrimaryEntities = Payees
        Report.Contacts = Contacts
        Report.TransactionDetails = Details
        Report.Transactions = Checks
        ShowTitled(Destination, Report, "Current Outstanding Checks With Addresses", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>Checks and ACH withdrawals written in the period that have not cleared.</summary>
    Public Sub RunOutstandingChecksandACHReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ReportType As CheckReportType, ByVal BankAccountID As Integer)
        ' The title and subtitle are set here directly and ShowReport is called, which gives the
        ' same result as ShowTitled.
        Dim Report As New rptChecksOutstanding With {.StartDate = StartDate, .EndDate = EndDate}
        ' Loads checks and deposits both; which rows count as outstanding checks or ACHs is left
        ' to the report.
        Report.Transactions = FindTransactions(TransactionList.DBFindEnum.AllChecksAndDeposits, StartDate, EndDate, BankAccountID)
        Report.Title = "Outstanding Checks and ACHs"
        Report.SubTitle = PeriodSubTitle(StartDate, EndDate, BankAccountID)
        ShowReport(Destination, Report, "", 1)
    End Sub

    Public Sub RunOutstandingDepositsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ReportType As CheckReportType, ByVal BankAccountID As Integer)
        ' Both plain deposits and ACH deposits are loaded, and then narrowed to the open ones.
        Dim Deposits As TransactionList = FindTransactions(TransactionList.DBFindEnum.AllDepositsAndACHDeposits, StartDate, EndDate, BankAccountID)
        ' Keeps only rows neither voided nor cleared (both flags 0), oldest posting first.
        Deposits.ActivateFilter("IsVoided = 0 AND IsCleared = 0", "DatePosted ASC", DataViewRowState.CurrentRows)
        Dim Report As New rptChecksDeposits With {.StartDate = StartDate, .EndDate = EndDate}
        Report.Transactions = Deposits
        ShowTitled(Destination, Report, "Outstanding Deposits", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>
    ''' Deposits posted in the period, in one bank account (0: all).
    ''' </summary>
    Public Sub RunDepositReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        ' The same report class serves the one-deposit form below.
        Dim Report As New rptDepositDetails
        Report.Transactions = FindTransactions(TransactionList.DBFindEnum.AllDeposits, StartDate, EndDate, BankAccountID)
        ShowTitled(Destination, Report, "Deposits", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>The money receipts that make up one bank deposit.</summary>
    Public Sub RunDepositReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal DepositTransactionID As Long)
        Dim Report As New rptDepositDetails
        Dim Receipts As New TransactionList
        ' TransBankDeposit finds the receipts that the deposit with this transaction ID took in.
        Receipts.DBFind(True, TransactionList.DBFindEnum.TransBankDeposit, DepositTransactionID)
        Report.Transactions = Receipts
        ' The subtitle is only the deposit number, as in "Deposit 1042". It has no period or
        ' printed-by line.
        ShowTitled(Destination, Report, "Deposit Details", "Deposit " & DepositTransactionID)
    End Sub

    ''' <summary>
    ''' The listing rows come ready-made from the caller. Only the dates go into the subtitle, with
    ''' no bank account or printed-by line.
    ''' </summary>
    Public Sub RunCheckListing(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal UseBookingID As Boolean, ByVal Data As List(Of libLockdown.CheckListingData))
        ShowTitled(Destination, New rptCheckListing With {.Data = Data, .UseBookingID = UseBookingID}, "Check Listing", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>
    ''' As RunCheckListing, for voided checks. The caller supplies the rows.
    ''' </summary>
    Public Sub RunVoidedCheckListing(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal UseBookingID As Boolean, ByVal Data As List(Of VoidCheckListingData))
        ShowTitled(Destination, New rptVoidedCheckListing With {.Data = Data, .UseBookingID = UseBookingID}, "Voided Check Listing", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>
    ''' The report gets every financial entity, so it can name any party that appears in the
    ''' period's transactions.
    ''' </summary>
    Public Sub RunBankAnalysisDetailsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        Dim Report As New rptBankAnalysisDetails With {.StartDate = StartDate, .EndDate = EndDate}
        Dim Entities As New FinancialEntityList
        ' FinancialEntityList's All lookup with 0, not limited to residents or funds.
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        Report.Entities = Entities
        ' AllTransactions in the period and bank account; the report groups and totals them
        ' itself.
        Report.Transactions = FindTransactions(TransactionList.DBFindEnum.AllTransactions, StartDate, EndDate, BankAccountID)
        ShowTitled(Destination, Report, "Bank Analysis Details", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>
    ''' Same rows as the details report, but the summary layout has no entity list to name parties.
    ''' </summary>
    Public Sub RunBankAnalysisSummaryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        Dim Report As New rptBankAnalysisSummary With {.StartDate = StartDate, .EndDate = EndDate}
        Report.Transactions = FindTransactions(TransactionList.DBFindEnum.AllTransactions, StartDate, EndDate, BankAccountID)
        ShowTitled(Destination, Report, "Bank Analysis Summary", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

#End Region

#Region "Cash drawers"

    ''' <summary>
    ''' Money counts in the period, bank account and cash drawers (Nothing or empty: every drawer),
    ''' with totals.
    ''' </summary>
    Public Sub RunMoneyCountReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal CashDrawers As Long())
        Dim Report As New rptMoneyCounts With {.ShowTotals = True}
        ' The drawer narrowing is applied by FindTransactions after the lookup.
        Report.Transactions = FindTransactions(TransactionList.DBFindEnum.MoneyCounts, StartDate, EndDate, BankAccountID, CashDrawers)
        ShowTitled(Destination, Report, "Money Counts", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>The money counts that one bank deposit took in.</summary>
    Public Sub RunMoneyCountsForDepositReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Deposit As Transaction)
        ' The same layout as RunMoneyCountReport, with totals on.
        Dim Report As New rptMoneyCounts With {.ShowTotals = True}
        Dim Counts As New TransactionList
        ' MoneyCountsForDepositID keys on the deposit's transaction ID, not on a date range.
        Counts.DBFind(True, TransactionList.DBFindEnum.MoneyCountsForDepositID, Deposit.TransactionID)
        Report.Transactions = Counts
        ' The deposit's posting date is passed as both ends of the period, so the subtitle covers
        ' that one day.
        ShowTitled(Destination, Report, "Money Counts For Deposit " & Deposit.TransactionID, TransactionSubtitle(Deposit.DatePosted, Deposit.DatePosted))
    End Sub

    ''' <summary>
    ''' Per-drawer totals: the drawers, their money counts and their other transactions, all
    ''' narrowed to the same drawers.
    ''' </summary>
    Public Sub RunCashDrawerTotalsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal CashDrawers As Long())
        Dim Report As New rptCashDrawerTotals With {.StartDate = StartDate, .EndDate = EndDate}
        Dim Drawers As New CashDrawerList
        ' Every cash drawer is loaded and then filtered, so no drawers given means every drawer
        ' appears, including any with no activity.
        Drawers.DBFind(CashDrawerList.DBFindEnum.All, 0)
        ' This is the same "CashDrawerID IN (...)" text that FindTransactions builds, so the
        ' drawer list and both transaction lists below cover the same drawers.
        If CashDrawers IsNot Nothing AndAlso CashDrawers.Length > 0 Then Drawers.ActivateFilter("CashDrawerID IN (" & String.Join(",", CashDrawers) & ")", "", DataViewRowState.CurrentRows)
        Report.CashDrawers = Drawers
        ' The counts and the drawer transactions come from two separate lookups, so the report can
        ' set one against the other.
        Report.MoneyCounts = FindTransactions(TransactionList.DBFindEnum.MoneyCounts, StartDate, EndDate, BankAccountID, CashDrawers)
        Report.CashDrawerTransactions = FindTransactions(TransactionList.DBFindEnum.AllCashDrawerTransactions, StartDate, EndDate, BankAccountID, CashDrawers)
        ShowTitled(Destination, Report, "Cash Drawer Totals", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>
    ''' Takes no bank account parameter; the report reads the bank account of this station's current
    ''' cash drawer.
    ''' </summary>
    Public Sub RunCashProofReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ' GlobalSettings.CashDrawer is read when the report is built, so a station whose cash
        ' drawer setting is Nothing cannot run this report.
        Dim Report As New rptCashProof With {.StartDate = StartDate, .EndDate = EndDate, .BankAccountID = GlobalSettings.CashDrawer.BankAccountID}
        ' The subtitle is only the period, since the bank account here comes from the cash drawer
        ' rather than the screen.
        ShowTitled(Destination, Report, "Cash Proof", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>Money orders and checks received, with who took them and for whom.</summary>
    Public Sub RunMoneyOrdersandChecksReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal SortText As String, ByVal CashDrawers As Long())
        ' Money orders and checks received in the period, bank account and drawers, with the users
        ' and residents needed to name them.
        Dim Report As New rptMOChecks
        ' All money receipts are loaded; which lines are money orders or checks is read from the
        ' details loaded below.
        Dim Receipts As TransactionList = FindTransactions(TransactionList.DBFindEnum.AllMoneyReceipts, StartDate, EndDate, BankAccountID, CashDrawers)
        Dim Users As New UserList
        ' Every user is loaded so the report can name who took each receipt.
        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        Dim Residents As New FinancialEntityList
        ' Only residents (the Resident entity group) are loaded to name whom each receipt was for.
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        ' The report copies the receipts' details (their money order and check lines) when given them.
        Receipts.LoadDetailList()
        Report.Transactions = Receipts
        Report.Users = Users
        Report.Residents = Residents
        ' SortText is only shown in the subtitle, on its own line after the printed-by line.
        ShowTitled(Destination, Report, "Money Orders and Checks", PeriodSubTitle(StartDate, EndDate, BankAccountID) & vbCrLf & "Sorted By " & SortText)
    End Sub

#End Region

#Region "Funds and residents"

    ''' <summary>
    ''' Fund balances over the period, in one bank account (0: all).
    ''' </summary>
    Public Sub RunFundSummaryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        ' EndDate goes in as SinceDate, with both UseStartDate and UseSinceDate on, so the report
        ' uses both ends of the period.
        Dim Report As New rptFundSummary With {.StartDate = StartDate, .SinceDate = EndDate, .UseStartDate = True, .UseSinceDate = True, .BankAccountID = BankAccountID}
        Dim Funds As New FinancialEntityList
        ' SiteFunds with 0: the site's funds, one summary line each.
        Funds.DBFind(True, FinancialEntityList.DBFindEnum.SiteFunds, 0)
        Dim Accounts As New AccountList
        Accounts.DBFind(True, AccountList.DBFindEnum.All, 0)
        Report.Accounts = Accounts
        Report.Funds = Funds
        ShowTitled(Destination, Report, "Fund Summary", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>
    ''' Resident balances over the period, in one bank account (0: all).
    ''' </summary>
    Public Sub RunResidentSummaryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        ' Same date settings as the fund summary: EndDate becomes SinceDate, with both Use flags
        ' on.
        Dim Report As New rptResidentSummary With {.StartDate = StartDate, .SinceDate = EndDate, .UseStartDate = True, .UseSinceDate = True, .BankAccountID = BankAccountID}
        Dim Accounts As New AccountList
        ' Only the resident balances liability accounts are loaded. AllByNumber takes the account
        ' type as its key.
        Accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_RESIDENT_BALANCES)
        Report.Accounts = Accounts
        ShowTitled(Destination, Report, "Resident Summary", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>
    ''' The rows come ready-made from the caller. EndDate sets the title ("Resident Detailed
    ''' Balances On" and the short date), and the subtitle is today's long date.
    ''' </summary>
    Public Sub RunResidentDetailedBalances(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal UseBookingID As Boolean, ByVal Data As List(Of libLockdown.ResidentDetailedBalancesData))
        ShowTitled(Destination, New rptResidentDetailedBalance With {.Data = Data, .UseBookingID = UseBookingID}, "Resident Detailed Balances On " & EndDate.ToShortDateString, "Printed: " & Date.Today.ToLongDateString)
    End Sub

    ''' <summary>The voided transactions of one type (or of every type for 0) in the period.</summary>
    Public Sub RunTransactionVoidsReports(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal TransactionType As Integer)
        ' SingleTransactionType only tells the report whether one type was chosen; the type itself
        ' is applied by the filter below.
        Dim Report As New rptTransactionVoids With {.SingleTransactionType = TransactionType <> 0}
        ' Loads into the report's own lists: the report already holds these list objects, so they
        ' are filled in place rather than assigned.
        Report.Transactions.DBFind(True, TransactionList.DBFindEnum.AllTransactions, 0, 0, StartDate, EndDate, -1, -1, Nothing)
        ' Every transaction of the period is loaded, then narrowed to voided rows. With
        ' TransactionType 5, the filter reads "IsVoided = 1 AND TransactionType = 5"; rows are
        ' ordered by type, then posting date.
        Report.Transactions.ActivateFilter("IsVoided = 1" & If(TransactionType <> 0, " AND TransactionType = " & TransactionType, ""), "TransactionType ASC, DatePosted ASC", DataViewRowState.CurrentRows)
        ' All users and all financial entities are loaded so the report can name who voided each
        ' transaction and whose it was.
        Report.Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        Report.Residents.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        ShowTitled(Destination, Report, "Transaction Voids", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>
    ''' Average balances of residents over the period: the residents given, else the one resident,
    ''' sorted by ID, name or housing. Without UseDates the averages run over each resident's stay.
    ''' </summary>
    Public Sub RunAverageResidentBalancesReport(ByVal Destination As modPrinting.ViewPrintEnum, Optional ByVal Residents As FinancialEntityList = Nothing, Optional ByVal Resident As FinancialEntity = Nothing, Optional ByVal StartDate As Date = Nothing, Optional ByVal EndDate As Date = Nothing, Optional ByVal UseDates As Boolean = True, Optional ByVal Sort As ucResBalancePrinting.SortOrder = ucResBalancePrinting.SortOrder.ByID)
        ' Either Residents or Resident must be given. With neither, the Resident.EntityID below is
        ' read from Nothing.
        If Residents Is Nothing Then
            ' A single resident is wrapped in a list so the sorting and report code below handle
            ' one resident and many the same way.
            Residents = New FinancialEntityList
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
        End If
        ' The sort is picked from the array by Sort's numeric value, so the SortOrder members must
        ' be 0, 1 and 2 for ID, name and housing. For example, 2 orders by the four housing
        ' locations, then last name.
        Residents.ActivateFilter("", {"SSNPrefix ASC, SSN ASC", "LastName ASC, FirstName ASC", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC"}(Sort), DataViewRowState.CurrentRows)
        Dim Report As New rptAverageResidentBalances
        ' Without UseDates the report's StartDate and EndDate are never set, and the report is
        ' left with its own defaults.
        If UseDates Then
            Report.StartDate = StartDate
            Report.EndDate = EndDate
        End If
        Report.Entities = Residents
        ' With dates the subtitle is the period; without them, it is "Printed: " and today's long
        ' date, since there is no period to show.
        ShowTitled(Destination, Report, "Average Resident Balances", If(UseDates, TransactionSubtitle(StartDate, EndDate), "Printed: " & Date.Today.ToLongDateString))
    End Sub

#End Region

#Region "Sales"

    ''' <summary>
    ''' Invoice sales over the period for every bank account, grouped by location in the report.
    ''' </summary>
    Public Sub RunInvoiceSalesByLocationReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Report As New rptInvoiceSalesByLoc
        ' The bank account ID is fixed at 0, so invoices of every account are loaded.
        Report.InvoiceTransactions = FindTransactions(TransactionList.DBFindEnum.InvoiceTransactionsAll, StartDate, EndDate, 0)
        ShowTitled(Destination, Report, "Invoice Sales By Location", TransactionSubtitle(StartDate, EndDate))
    End Sub

#End Region

#Region "Receipts, disbursements and balances"

    ''' <summary>The balance sheet on EndDate, with or without the sub accounts.</summary>
    Public Sub RunBalanceReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        ' False: balances of the main accounts only.
        RunBalanceSheet(Destination, EndDate, BankAccountID, False)
    End Sub

    ''' <summary>
    ''' The balance sheet on EndDate, with each account's sub accounts listed.
    ''' </summary>
    Public Sub RunBalanceSubReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        ' True: the sub accounts are listed under their parents.
        RunBalanceSheet(Destination, EndDate, BankAccountID, True)
    End Sub

    ''' <summary>
    ''' Shared by both balance sheet entry points; only ShowSubAccounts and the title differ.
    ''' </summary>
    Private Sub RunBalanceSheet(ByVal Destination As modPrinting.ViewPrintEnum, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal ShowSubAccounts As Boolean)
        Dim Accounts As New AccountList
        ' Every account is loaded; the fourth argument, True, is passed only here among this
        ' module's account lookups.
        Accounts.DBFind(True, AccountList.DBFindEnum.All, 0, True)
        ' A balance sheet has no start, so EndDate is the only date and goes in as SinceDate.
        Dim Report As New rptBalanceSheet With {.SinceDate = EndDate, .UseSinceDate = True, .ShowSubAccounts = ShowSubAccounts}
        Report.Accounts = Accounts
        ' The subtitle reads "Balances on" plus the short date, then the bank account part. There
        ' is no printed-by line, unlike the period reports.
        ShowTitled(Destination, Report, If(ShowSubAccounts, "Balance Sheet With Sub Accounts", "Balance Sheet"), "Balances on " & EndDate.ToShortDateString & GetReportBankAccountSubtitle(BankAccountID))
    End Sub

    ''' <summary>
    ''' The cash drawer report of the transactions of one kind in the period, by date or (Sort 1)
    ''' by type; money receipts show their item counts, and Denominations each bill and coin.
    ''' </summary>
    Private Sub RunTransactionList(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Kind As TransactionList.DBFindEnum, ByVal Title As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal CashDrawers As Long(), Optional ByVal Sort As Integer = 0, Optional ByVal Denominations As Boolean = False)
        ' The cash drawer filter, if any, is already applied here by FindTransactions.
        Dim Transactions As TransactionList = FindTransactions(Kind, StartDate, EndDate, BankAccountID, CashDrawers)
        ' Sort 0, the default, keeps the order the lookup returned. Sort 1 re-sorts by type, then
        ' posting date; any other value keeps the lookup's order too.
        If Sort = 1 Then
            ' The drawer filter is rebuilt and passed again with the new sort, so the sorted view
            ' keeps exactly the drawers FindTransactions kept. "" leaves every drawer in.
            Dim CashDrawerFilter As String = If(CashDrawers IsNot Nothing AndAlso CashDrawers.Length > 0, "CashDrawerID IN (" & String.Join(",", CashDrawers) & ")", "")
            Transactions.ActivateFilter(CashDrawerFilter, "TransactionType ASC, DatePosted ASC", DataViewRowState.CurrentRows)
        End If
        Dim Report As New rptCashDrawer
        Report.Transactions = Transactions
        ' True only for the AllMoneyReceipts kind. Adds, disbursements and the other kinds run the
        ' same layout without item counts.
        Report.MoneyRecepts = (Kind = TransactionList.DBFindEnum.AllMoneyReceipts)
        ' All three detail flags are turned on together, so the report lists each bill and coin
        ' denomination.
        If Denominations Then
            Report.ShowIndividualDenominations = True
            Report.DisplayCashDetails = True
            Report.DisplayCoinDetails = True
        End If
        ' Every report built here gets the full period subtitle: dates, bank accounts and
        ' printed-by user.
        ShowTitled(Destination, Report, Title, PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>
    ''' Sort is passed through, so the screen chooses date order (0) or type order (1).
    ''' </summary>
    Public Sub RunAllMoneyReceiptsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal Sort As Integer, ByVal CashDrawers As Long())
        ' No denominations: the last optional argument is left False.
        RunTransactionList(Destination, TransactionList.DBFindEnum.AllMoneyReceipts, "All Money Receipts", StartDate, EndDate, BankAccountID, CashDrawers, Sort)
    End Sub

    ''' <summary>
    ''' Same rows and title as RunAllMoneyReceiptsReport; True as the last argument adds the
    ''' denomination columns.
    ''' </summary>
    Public Sub RunAllMoneyReceiptsReportWithIndDenominations(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal Sort As Integer, ByVal CashDrawers As Long())
        RunTransactionList(Destination, TransactionList.DBFindEnum.AllMoneyReceipts, "All Money Receipts", StartDate, EndDate, BankAccountID, CashDrawers, Sort, True)
    End Sub

    ''' <summary>
    ''' Money receipt adds in the period, drawers and bank account, always in lookup order.
    ''' </summary>
    Public Sub RunAllMoneyReceiptsAddReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal CashDrawers As Long())
        ' No Sort argument, so the default 0 keeps the lookup's order.
        RunTransactionList(Destination, TransactionList.DBFindEnum.AddsAll, "All Money Receipt Adds", StartDate, EndDate, BankAccountID, CashDrawers)
    End Sub

    ''' <summary>
    ''' The same money receipts as the all money receipts report, on the daily layout instead of the
    ''' cash drawer one.
    ''' </summary>
    Public Sub RunAllDailyMoneyReceiptsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal CashDrawers As Long())
        Dim Report As New rptDailyCashDrawer
        ' The rows are passed as loaded, with no re-sort, since the daily layout has its own
        ' grouping.
        Report.Transactions = FindTransactions(TransactionList.DBFindEnum.AllMoneyReceipts, StartDate, EndDate, BankAccountID, CashDrawers)
        ShowTitled(Destination, Report, "Daily Money Receipts", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>
    ''' Cash disbursements of the period, bank account and drawers, in lookup order.
    ''' </summary>
    Public Sub RunAllCashDisburseReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal CashDrawers As Long())
        RunTransactionList(Destination, TransactionList.DBFindEnum.AllCashDisbursements, "All Cash Disbursements", StartDate, EndDate, BankAccountID, CashDrawers)
    End Sub

    ''' <summary>
    ''' Cash drawer transactions are always in type order; this entry point takes no Sort.
    ''' </summary>
    Public Sub RunCashDrawerTransactionsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal CashDrawers As Long())
        ' Sort 1 is fixed here, so the rows are ordered by type, then posting date, within the
        ' chosen drawers.
        RunTransactionList(Destination, TransactionList.DBFindEnum.AllCashDrawerTransactions, "Cash Drawer Transactions", StartDate, EndDate, BankAccountID, CashDrawers, 1)
    End Sub

    ''' <summary>
    ''' Plain and ACH deposits together, on the cash drawer layout.
    ''' </summary>
    Public Sub RunMoneyReceiptsACHDeposits(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal CashDrawers As Long())
        ' Not AllMoneyReceipts, so the report's MoneyRecepts flag stays False for these rows.
        RunTransactionList(Destination, TransactionList.DBFindEnum.AllDepositsAndACHDeposits, "Money Receipts and ACH Deposits", StartDate, EndDate, BankAccountID, CashDrawers)
    End Sub

    ''' <summary>The write-offs of one fund's bills (of every fund for Nothing) in the period.</summary>
    Public Sub RunDebtWriteoffReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Fund As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        ' Write-offs are loaded with no bank account restriction (Nothing), whichever fund is
        ' chosen.
        Dim WriteOffs As New TransactionList
        If Fund Is Nothing Then
            ' With no fund, the active write-offs of every fund are loaded.
            WriteOffs.DBFind(True, TransactionList.DBFindEnum.BillWriteOffsActive, 0, 0, StartDate, EndDate, -1, -1, Nothing)
        Else
            ' The fund's entity ID goes in the lookup's ID argument, so the filtering is done by
            ' the lookup itself.
            WriteOffs.DBFind(True, TransactionList.DBFindEnum.BillWriteOffsActiveByFundID, Fund.EntityID, 0, StartDate, EndDate, -1, -1, Nothing)
        End If
        Dim Report As New rptResDebtWriteoff
        Report.Transactions = WriteOffs
        ' A chosen fund prefixes its name, as in "Commissary Debt Write-offs"; with none the title
        ' is just "Debt Write-offs".
        ShowTitled(Destination, Report, If(Fund Is Nothing, "", Fund.DisplayName & " ") & "Debt Write-offs", TransactionSubtitle(StartDate, EndDate))
    End Sub

#End Region


#Region "Accounts payable"

    ''' <summary>The transactions of every accounts-payable fund in the period; the report loads them fund by fund.</summary>
    Public Sub RunAccountDetailReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccounts As BankAccountList)
        ' Only the dates and bank accounts are given; the report finds the funds and their
        ' transactions itself.
        Dim Report As New rptAccountDetail With {.StartDate = StartDate, .EndDate = EndDate, .BankAccounts = BankAccounts}
        ' The bank account list comes straight from the caller. Nothing or every account reads as
        ' "All Bank Accounts" once two or more accounts exist.
        ShowTitled(Destination, Report, "Account Details", TransactionSubtitle(StartDate, EndDate) & GetReportBankAccountSubtitle(BankAccounts))
    End Sub

#End Region


#Region "Resident balance details"

    ''' <summary>
    ''' One balance details report per resident with transactions in the period, in the housing
    ''' locations given (empty: every location), sorted by name or housing. View shows the first
    ''' report, Print prints them all. Returns how many there are.
    ''' </summary>
    Public Function RunBalanceReports(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal Sort As modPrinting.enumSortType, ByVal OpenBalance As Object) As Integer
        ' With no locations given, all four are "", which applies no housing filter.
        Return RunBalanceReports(Destination, StartDate, EndDate, BankAccountID, Sort, "", "", "", "", OpenBalance)
    End Function

    ''' <summary>
    ''' Housing_Sort turns into the ByHousing flag; any other sort type orders by name.
    ''' </summary>
    Public Function RunBalanceReports(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal Sort As modPrinting.enumSortType, ByVal Location1 As String, ByVal Location2 As String, ByVal Location3 As String, ByVal Location4 As String, ByVal OpenBalance As Object) As Integer
        ' The four locations are packed into an array for RunResidentDetailReports, which reads
        ' exactly four entries.
        Return RunResidentDetailReports(Destination, GetType(rptResTransextra), "Resident Balance Details", StartDate, EndDate, BankAccountID, Sort = modPrinting.enumSortType.Housing_Sort, {Location1, Location2, Location3, Location4})
    End Function

    ''' <summary>
    ''' Same as RunBalanceReports but with the simple transaction-extra layout and its own title.
    ''' The count of residents found is dropped.
    ''' </summary>
    Public Sub RunMainResidentBalanceDetailsReports(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal Sort As modPrinting.enumSortType, Optional ByVal Location1 As String = "", Optional ByVal Location2 As String = "", Optional ByVal Location3 As String = "", Optional ByVal Location4 As String = "")
        ' The result is dropped, since this entry point is a Sub.
        RunResidentDetailReports(Destination, GetType(rptResTransextraSimple), "Main Resident Balance Details", StartDate, EndDate, BankAccountID, Sort = modPrinting.enumSortType.Housing_Sort, {Location1, Location2, Location3, Location4})
    End Sub

    ''' <summary>SortText is the screen's "Name Sort" or "Housing Sort".</summary>
    Public Sub RunResidentBalanceDetailsWithSavingsReports(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal SortText As String)
        ' Housing order only when SortText starts with "Housing", checked with case. "Name Sort"
        ' or any other text gives name order. No housing filter is applied.
        RunResidentDetailReports(Destination, GetType(rptResTransextraSavings), "Resident Balance Details With Savings", StartDate, EndDate, BankAccountID, SortText.StartsWith("Housing"), {"", "", "", ""})
    End Sub

    ''' <summary>
    ''' Shared by the three balance details entry points. ReportType must be a report class with a
    ''' parameterless constructor and the late-bound properties set below.
    ''' </summary>
    Private Function RunResidentDetailReports(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ReportType As Type, ByVal Title As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal ByHousing As Boolean, ByVal Locations As String()) As Integer
        Dim Residents As New FinancialEntityList
        ' Starts from every entity with transactions since StartDate; the resident-only and
        ' housing narrowing follow as a row filter.
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.WithTransactionsSinceDate, StartDate)
        ' The filter always starts with the resident group, so funds and other entities with
        ' transactions are dropped.
        Dim Filter As New List(Of String) From {"EntityGroup = " & CInt(FinancialEntity.EntityGroupEnum.Resident)}
        ' Locations must hold four entries, one per housing level, with empty or Nothing meaning
        ' no filter on that level.
        For i As Integer = 0 To 3
            ' Single quotes are doubled so a location such as O'Neil becomes 'O''Neil' in the
            ' filter text. Locations {"B", "", "", ""} add "Location1 = 'B'", joined to the
            ' resident clause with AND.
            If Locations(i) IsNot Nothing AndAlso Locations(i).Length > 0 Then Filter.Add("Location" & (i + 1) & " = '" & Locations(i).Replace("'", "''") & "'")
        Next
        ' Housing order runs through all four location levels, then last and first name; otherwise
        ' the order is last and first name only.
        Residents.ActivateFilter(String.Join(" AND ", Filter), If(ByHousing, "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC", "LastName ASC, FirstName ASC"), DataViewRowState.CurrentRows)
        ' Looked up once, outside the loop, so every resident's report uses the same account list.
        Dim Banks As BankAccountList = BankAccountsFor(BankAccountID)
        ' Counts every resident that passes the filter, whether or not a report is made for them.
        Dim Count As Integer = 0
        For Each Resident As FinancialEntity In Residents
            ' Counted before the View check, so the returned count is the number of residents
            ' matched even though View shows only one.
            Count += 1
            ' View opens only the first resident's report, since each report would open its own
            ' viewer; Print makes a report for every resident. With 40 residents, View shows one
            ' and the method returns 40.
            If Destination = modPrinting.ViewPrintEnum.View AndAlso Count > 1 Then Continue For
            Dim Transactions As New TransactionList
            ' Each resident's transactions come from their own lookup, in every account
            ' (ByEntityID_ALL), over the full period.
            Transactions.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, Resident.EntityID, 0, StartDate, EndDate, -1, -1, Banks)
            ' A new report instance per resident, so each printed report keeps its own data.
            Dim Report As Object = Activator.CreateInstance(ReportType)
            ' Read from the user's options on each pass; unlike RunResidentTransactions, no caller
            ' flag applies here.
            Report.ShowSpendingBalance = GlobalSettings.UserOptions.ShowSpendingBalanceOnBalanceDetailsReport
            Report.Resident = Resident
            Report.BankAccounts = Banks
            Report.Transactions = Transactions
            ' Each report's subtitle starts with the resident's name and ID on its own line.
            ShowTitled(Destination, Report, Title, Resident.DisplayNameID & vbCrLf & PeriodSubTitle(StartDate, EndDate, BankAccountID))
        Next
        Return Count
    End Function

#End Region


#Region "Audit lists"

    ''' <summary>Every transaction numbered in the period, in number order, so gaps in the numbers show.</summary>
    Public Sub AllReceiptsByNumberReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ' Transactions of the period numbered in order, for every bank account.
        Dim Report As New rptUserTransactions
        ' AllTransactionsNoSkippedIDs with bank account 0. The same rows feed the failures variant
        ' below.
        Report.Transactions = FindTransactions(TransactionList.DBFindEnum.AllTransactionsNoSkippedIDs, StartDate, EndDate, 0)
        ShowTitled(Destination, Report, "All Receipts By Number", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>As AllReceiptsByNumberReport, listing the numbers no transaction holds as failures.</summary>
    Public Sub AllReceiptswFailuresByNumberReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ' The same rows as AllReceiptsByNumberReport; only the report class differs.
        Dim Report As New rptUserTransactionsFailures
        Report.Transactions = FindTransactions(TransactionList.DBFindEnum.AllTransactionsNoSkippedIDs, StartDate, EndDate, 0)
        ShowTitled(Destination, Report, "All Receipts By Number With Failures", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>
    ''' Interface transaction detail rows for the period and one bank account.
    ''' </summary>
    Public Sub RunInterfaceTransactionsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        Dim Details As New InterfaceTransactionDetailList
        ' The bank account ID goes straight to this lookup, not through BankAccountsFor, so what 0
        ' selects here is decided by the lookup itself.
        Details.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByDateAndBankAccountID, BankAccountID, StartDate, EndDate)
        ShowTitled(Destination, New rptInterfaceTransactions With {.InterfaceTransactions = Details}, "Interface Transactions", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>
    ''' Phone calls of the period, grouped by hour in the report.
    ''' </summary>
    Public Sub RunPhoneUsageByHourReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Calls As New IVRCallList
        ' Every call in the range is loaded; the two zeros ask for no narrowing by other keys.
        Calls.DBFind(IVRCallList.DBFindEnum.All, 0, 0, StartDate, EndDate)
        ShowTitled(Destination, New rptPhoneUsage With {.Calls = Calls}, "Phone Usage By Hour", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>Work release direct deposits to cards in the period, with the ACHs that carried them.</summary>
    Public Sub RunWRDirectDepositTransactions(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ' Work release direct deposits for every bank account.
        Dim Report As New rptDirectDepositCardTransactions
        ' The ACHs and the payroll postings come from two lookups, so the report can set each
        ' payroll against the ACH that carried it.
        Report.ACHs = FindTransactions(TransactionList.DBFindEnum.AllACHs, StartDate, EndDate, 0)
        Report.Transactions = FindTransactions(TransactionList.DBFindEnum.Payrolls, StartDate, EndDate, 0)
        ShowTitled(Destination, Report, "Work Release Direct Deposit Transactions", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>
    ''' Posted customer invoices of the period with credits and profit shown.
    ''' </summary>
    Public Sub RunInvoiceProfitReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ' HideProfit is set False explicitly, and ShowCredits True, so the report prints both
        ' columns.
        Dim Report As New rptInvoices With {.ShowCredits = True, .HideProfit = False}
        Report.Transactions = FindTransactions(TransactionList.DBFindEnum.CustomerInvoicesAllPosted, StartDate, EndDate, 0)
        ShowTitled(Destination, Report, "Invoice Profit", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>The value of the products of a list type at the given inventory locations, on EndDate or now.</summary>
    Public Sub RunInventoryValueReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal EndDate As Date, ByVal UseEndDate As Boolean, ByVal List As InventoryListType, ByVal Sort As InventorySortOrder, ByVal ShowQtyAvailable As Boolean, ByVal InventoryLocations As FinancialEntityList)
        ' EndDate is passed even when UseEndDate is False; the flag decides whether the report
        ' reads it.
        Dim Report As New rptINVInventoryValue With {.EndDate = EndDate, .UseEndDate = UseEndDate, .ShowQtyAvailable = ShowQtyAvailable, .InventoryLocations = InventoryLocations}
        ' The product list is built from the list type, sort and locations before the report runs.
        Report.Products = GetInventoryProductList(List, Sort, InventoryLocations)
        ' With UseEndDate off, the subtitle shows today's date. If() returns a Date in both
        ' branches, so ToShortDateString applies to either.
        ShowTitled(Destination, Report, "Inventory Value", DisplayInventoryListType(, List) & " by " & DisplayInventorySort(Sort) & " on " & If(UseEndDate, EndDate, Date.Today).ToShortDateString)
    End Sub

#End Region


#Region "Money receipts of an account"

    ''' <summary>
    ''' The money received for one fund or resident in the period, in the given bank accounts:
    ''' the DOC layout for DOC money receipts, with the item counts when SeparateCounts.
    ''' </summary>
    Public Sub RunMoneyReceiptReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Entity As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccounts As BankAccountList, ByVal SeparateCounts As Boolean, ByVal IsDOCMoneyReceipt As Boolean, Optional ByVal WithGiftCards As Boolean = False)
        ' The bank accounts are given as a list, so the caller can pick several. Nothing means
        ' every account.
        Dim Receipts As New TransactionList
        ' EntityMoneyReceipts with the entity's ID: this one fund's or resident's receipts in the
        ' period.
        Receipts.DBFind(True, TransactionList.DBFindEnum.EntityMoneyReceipts, Entity.EntityID, 0, StartDate, EndDate, -1, -1, BankAccounts)
        ' IsDOCMoneyReceipt picks the DOC layout on the same cash drawer report.
        Dim Report As New rptCashDrawer With {.IsDOCMoneyReceipt = IsDOCMoneyReceipt}
        Report.Transactions = Receipts
        ' Always on, since every row here is a money receipt.
        Report.MoneyRecepts = True
        Report.SeperateTransactionCounts = SeparateCounts
        ' For example, DOC with gift cards gives "DOC Money Receipts With Gift Cards".
        ' WithGiftCards changes only the title here. The subtitle is the entity name, then the
        ' period and bank account part.
        ShowTitled(Destination, Report, If(IsDOCMoneyReceipt, "DOC ", "") & "Money Receipts" & If(WithGiftCards, " With Gift Cards", ""), Entity.DisplayName & vbCrLf & TransactionSubtitle(StartDate, EndDate) & GetReportBankAccountSubtitle(BankAccounts))
    End Sub

    ''' <summary>
    ''' Single bank account form: no separate item counts and the standard layout.
    ''' </summary>
    Public Sub RunMoneyReceiptReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Entity As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, Optional ByVal WithGiftCards As Boolean = False)
        ' The ID becomes a list (or Nothing for 0) through BankAccountsFor before the shared form
        ' runs.
        RunMoneyReceiptReport(Destination, Entity, StartDate, EndDate, BankAccountsFor(BankAccountID), False, False, WithGiftCards)
    End Sub

#End Region


#Region "Bonds"

    ''' <summary>
    ''' The bond agencies, looked up as the bond funds. Used by both bondsman reports.
    ''' </summary>
    Private Function BondAgencies() As FinancialEntityList
        Dim Agencies As New FinancialEntityList
        ' BondFunds with 0 returns every bond fund, with no narrowing.
        Agencies.DBFind(True, FinancialEntityList.DBFindEnum.BondFunds, 0)
        Return Agencies
    End Function

    ''' <summary>The bonds one sweep check paid out to an agency.</summary>
    Public Sub RunBondSweepReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal CheckTransactionID As Long, ByVal AgencyID As Integer)
        ' The bonds swept by one check, with that check's comment and payee on the report.
        Dim Bonds As New TransactionList
        ' BondsSweptByCheckID with the check's transaction ID.
        Bonds.DBFind(True, TransactionList.DBFindEnum.BondsSweptByCheckID, CheckTransactionID)
        Dim Checks As New TransactionList
        ' The check itself is looked up separately for its comment, number and payee.
        Checks.DBFind(True, TransactionList.DBFindEnum.TransactionByID, CheckTransactionID)
        ' A check that cannot be found leaves the comment empty rather than failing.
        Dim Report As New rptBondSweep With {.CommentOrig = If(Checks.Count > 0, Checks(0).CommentOrig, "")}
        Report.Transactions = Bonds
        ' For example, "Check 5531" followed by the payee. It is empty if the check was not found.
        ShowTitled(Destination, Report, "Bond Sweep", If(Checks.Count > 0, "Check " & Checks(0).CheckNumber & " " & Checks(0).PayableTo, ""))
    End Sub

    ''' <summary>The bonds of one agency posted in the period.</summary>
    Public Sub RunBondSheetReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Agency As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        ' The agency's entity ID narrows the lookup, and its name leads the title.
        RunBondList(Destination, TransactionList.DBFindEnum.BondsByEntityID, Agency.EntityID, Agency.DisplayName & " Bonds", StartDate, EndDate)
    End Sub

    ''' <summary>
    ''' Unpaid bonds of every agency in the period.
    ''' </summary>
    Public Sub RunOutstandingBondsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ' Value 0 asks for no agency narrowing.
        RunBondList(Destination, TransactionList.DBFindEnum.BondsUnpaid, 0, "Outstanding Bonds", StartDate, EndDate)
    End Sub

    ''' <summary>The bonds paid to one agency in the period and not yet swept to it.</summary>
    Public Sub RunUnremittedBondsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Agency As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        ' Bonds paid in the period but not yet swept to this agency.
        RunBondList(Destination, TransactionList.DBFindEnum.BondsPaidUnsweptByAgencyID, Agency.EntityID, Agency.DisplayName & " Unremitted Bonds", StartDate, EndDate)
    End Sub

    ''' <summary>
    ''' Shared bond sheet: Kind chooses which bonds, and Value is the agency ID (0: none).
    ''' </summary>
    Private Sub RunBondList(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Kind As TransactionList.DBFindEnum, ByVal Value As Integer, ByVal Title As String, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Bonds As New TransactionList
        ' No bank account restriction (Nothing), for every kind of bond list.
        Bonds.DBFind(True, Kind, Value, 0, StartDate, EndDate, -1, -1, Nothing)
        Dim Report As New rptBondSheet
        Report.Transactions = Bonds
        ShowTitled(Destination, Report, Title, TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>
    ''' Per-agency totals over the period; the report works out the sums from the agencies and
    ''' dates.
    ''' </summary>
    Public Sub RunBondsmanTotalsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ' No transactions are loaded here; the report is given only the dates and the agencies.
        Dim Report As New rptBondsmanTotals With {.StartDate = StartDate, .EndDate = EndDate}
        Report.Bondsmen = BondAgencies()
        ShowTitled(Destination, Report, "Bondsman Totals", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>
    ''' Every bond of the period that is not voided, with the payments made on each.
    ''' </summary>
    Public Sub RunAllBondsWithPaymentsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Report As New rptAllBondsWithPayments With {.StartDate = StartDate, .EndDate = EndDate, .Agencies = BondAgencies()}
        ' All bank accounts (0), not voided bonds only.
        Report.Transactions = FindTransactions(TransactionList.DBFindEnum.AllBondsNoVoids, StartDate, EndDate, 0)
        ShowTitled(Destination, Report, "All Bonds With Payments", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>The bonds paid in the period, of one agency (AgencyID above 0) or all, with or without each bond.</summary>
    Public Sub RunBondPaymentsSummaryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ShowDetails As Boolean, Optional ByVal AgencyID As Integer = 0)
        ' AgencyID also goes to the report, so it can tell whether one agency was chosen.
        Dim Report As New rptBondPaidSummary With {.StartDate = StartDate, .EndDate = EndDate, .ShowDetails = ShowDetails, .AgencyID = AgencyID}
        ' Bonds paid in the period, for every bank account.
        Dim Paid As TransactionList = FindTransactions(TransactionList.DBFindEnum.BondsPaid, StartDate, EndDate, 0)
        ' With an agency chosen, only bonds whose SecEntityID is that agency remain, in order of
        ' the date cleared. AgencyID 0 keeps every agency in lookup order.
        If AgencyID > 0 Then Paid.ActivateFilter("SecEntityID = " & AgencyID, "DateCleared ASC", DataViewRowState.CurrentRows)
        Report.Transactions = Paid
        ShowTitled(Destination, Report, "Bond Payments Summary", TransactionSubtitle(StartDate, EndDate))
    End Sub

#End Region


#Region "One resident's balances"

    ''' <summary>
    ''' One resident's transactions in the period in one bank account (0: all) on a transaction
    ''' report: main account only (Main) or every account, with the spending balance when asked.
    ''' </summary>
    Private Sub RunResidentTransactions(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Report As Object, ByVal Title As String, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ShowSpendingBalance As Boolean, ByVal BankAccountID As Integer, ByVal Main As Boolean)
        ' Looked up once, then used both for the transaction lookup and, for some report types, as
        ' the report's own account list.
        Dim Banks As BankAccountList = BankAccountsFor(BankAccountID)
        Dim Transactions As New TransactionList
        ' Main picks ByEntityID_Primary, the resident's main account only; otherwise
        ' ByEntityID_ALL covers every account.
        Transactions.DBFind(True, If(Main, TransactionList.DBFindEnum.ByEntityID_Primary, TransactionList.DBFindEnum.ByEntityID_ALL), Resident.EntityID, 0, StartDate, EndDate, -1, -1, Banks)
        ' rptResTransactions never has ShowSpendingBalance set here. The spending balance flag
        ' reaches only the transaction-extra layouts.
        If Not TypeOf Report Is rptResTransactions Then Report.ShowSpendingBalance = ShowSpendingBalance
        Report.Resident = Resident
        ' The transaction-extra reports read the accounts given; with none (all accounts) they keep
        ' their own empty list.
        If Banks IsNot Nothing OrElse TypeOf Report Is rptResTransactions Then Report.BankAccounts = Banks
        ' The rows are assigned after the resident and accounts, last before the title and
        ' subtitle.
        Report.Transactions = Transactions
        ' The subtitle's first line is the resident's name and ID, above the period and printed-by
        ' lines.
        ShowTitled(Destination, Report, Title, Resident.DisplayNameID & vbCrLf & PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>
    ''' Account Balance: every account, on the plain transactions layout. ShowSpendingBalance has no
    ''' effect on this layout.
    ''' </summary>
    Public Sub RunBalanceReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, Optional ByVal ShowSpendingBalance As Boolean = False, Optional ByVal BankAccountID As Integer = 0)
        ' False for Main, so the lookup covers every account.
        RunResidentTransactions(Destination, New rptResTransactions, "Account Balance", Resident, StartDate, EndDate, ShowSpendingBalance, BankAccountID, False)
    End Sub

    ''' <summary>
    ''' Main account only, on the plain transactions layout.
    ''' </summary>
    Public Sub RunMainBalanceReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        ' True for Main, so the lookup covers the primary account only.
        RunResidentTransactions(Destination, New rptResTransactions, "Main Account Balance", Resident, StartDate, EndDate, False, BankAccountID, True)
    End Sub

    ''' <summary>
    ''' Every account on the transaction-extra layout, with the spending balance as asked.
    ''' </summary>
    Public Sub RunBalanceDetailReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ShowSpendingBalance As Boolean, ByVal BankAccountID As Integer)
        ' rptResTransextra here; RunSimpleBalanceDetailReport uses the simple layout with the same
        ' title.
        RunResidentTransactions(Destination, New rptResTransextra, "Balance Details", Resident, StartDate, EndDate, ShowSpendingBalance, BankAccountID, False)
    End Sub

    ''' <summary>
    ''' Main account only on the transaction-extra layout, without a spending balance.
    ''' </summary>
    Public Sub RunMainBalanceDetailReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        ' ShowSpendingBalance is fixed False for this report.
        RunResidentTransactions(Destination, New rptResTransextra, "Main Account Balance Details", Resident, StartDate, EndDate, False, BankAccountID, True)
    End Sub

    ''' <summary>
    ''' Every account on the simple transaction-extra layout.
    ''' </summary>
    Public Sub RunSimpleBalanceDetailReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ShowSpendingBalance As Boolean, ByVal BankAccountID As Integer)
        ' Same title as RunBalanceDetailReport; only the layout class differs.
        RunResidentTransactions(Destination, New rptResTransextraSimple, "Balance Details", Resident, StartDate, EndDate, ShowSpendingBalance, BankAccountID, False)
    End Sub

    ''' <summary>
    ''' Main account only on the simple layout, with the spending balance as asked.
    ''' </summary>
    Public Sub RunSimpleMainBalanceDetailReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ShowSpendingBalance As Boolean, ByVal BankAccountID As Integer)
        ' True for Main; unlike RunMainBalanceDetailReport, the caller's spending balance flag is
        ' passed on.
        RunResidentTransactions(Destination, New rptResTransextraSimple, "Main Account Balance Details", Resident, StartDate, EndDate, ShowSpendingBalance, BankAccountID, True)
    End Sub

    ''' <summary>
    ''' Every account on the savings layout.
    ''' </summary>
    Public Sub RunBalanceDetailSavingsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ShowSpendingBalance As Boolean, ByVal BankAccountID As Integer)
        ' False for Main, so savings and every other account are loaded.
        RunResidentTransactions(Destination, New rptResTransextraSavings, "Balance Details With Savings", Resident, StartDate, EndDate, ShowSpendingBalance, BankAccountID, False)
    End Sub

    ''' <summary>The resident's bills that are still unpaid.</summary>
    Public Sub RunUnpaidDebtReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        ' Uncleared bills of one resident in the period, for every bank account.
        Dim Bills As New TransactionList
        ' The resident's entity ID narrows the lookup; Nothing for the bank accounts means no
        ' account restriction.
        Bills.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, Resident.EntityID, 0, StartDate, EndDate, -1, -1, Nothing)
        Dim Report As New rptResDebt With {.Resident = Resident}
        Report.Transactions = Bills
        ' The resident's name and ID, then the period, with no printed-by line.
        ShowTitled(Destination, Report, "Unpaid Debt", Resident.DisplayNameID & vbCrLf & TransactionSubtitle(StartDate, EndDate))
    End Sub

#End Region


#Region "One resident's history"

    ''' <summary>A history report of one resident: housing moves, ID or PIN changes in the period, with who made them.</summary>
    Private Sub RunHistory(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Report As Object, ByVal Kind As EntityHistoryList.DBFindEnum, ByVal Title As String, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        ' Kind picks housing, ID or PIN changes; the resident's ID and the period narrow the rows.
        Dim History As New EntityHistoryList
        History.DBFind(Kind, Resident.EntityID, 0, StartDate, EndDate)
        Dim Users As New UserList
        ' Every user is loaded so the report can name who made each change.
        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        ' The report is late bound; each history report passed in must expose Users, Resident and
        ' History.
        Report.Users = Users
        Report.Resident = Resident
        Report.History = History
        ShowTitled(Destination, Report, Title, Resident.DisplayNameID & vbCrLf & TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>
    ''' Housing moves of one resident in the period.
    ''' </summary>
    Public Sub RunHousingHistoryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        RunHistory(Destination, New rptResHousingHist, EntityHistoryList.DBFindEnum.HousingByEntityID, "Housing History", Resident, StartDate, EndDate)
    End Sub

    ''' <summary>
    ''' ID changes of one resident in the period.
    ''' </summary>
    Public Sub RunIDHistoryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        ' rptResIDHist serves both ID and PIN history; IsPinReport tells them apart.
        RunHistory(Destination, New rptResIDHist, EntityHistoryList.DBFindEnum.IDChangesByEntityID, "ID History", Resident, StartDate, EndDate)
    End Sub

    ''' <summary>
    ''' PIN changes of one resident in the period.
    ''' </summary>
    Public Sub RunPinHistoryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        ' The same report class as ID history, switched by IsPinReport.
        RunHistory(Destination, New rptResIDHist With {.IsPinReport = True}, EntityHistoryList.DBFindEnum.PinChangesByEntityID, "PIN History", Resident, StartDate, EndDate)
    End Sub

    ''' <summary>The groups (restrictions) assigned to and removed from one resident.</summary>
    Public Sub RunResRestrictionHistoryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        ' The assignments are found by resident alone (ByEntityAll); the period appears only in
        ' the subtitle.
        Dim Assignments As New RestrictionAssignmentList
        Assignments.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityAll, Resident.EntityID)
        Dim Restrictions As New RestrictionList
        ' Every restriction group is loaded so the report can name each assignment's group.
        Restrictions.DBFind(RestrictionList.DBFindEnum.All, 0)
        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        ' The users name who assigned or removed each group.
        Dim Report As New rptResRestrictHist With {.Resident = Resident, .Users = Users, .Restrictions = Restrictions}
        Report.RestrictionAssignments = Assignments
        ShowTitled(Destination, Report, "Group History", Resident.DisplayNameID & vbCrLf & TransactionSubtitle(StartDate, EndDate))
    End Sub

#End Region


#Region "Property"

    ''' <summary>A property receipt: the items of one received, released, returned or retired batch, with the signature lines.</summary>
    Private Sub RunPropertyReceipt(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal Batch As ResidentPropertyList.DBFindEnum, ByVal BatchGUID As String, ByVal Title As String)
        ' Property receipt for one batch, keyed by the batch's GUID string.
        Dim Items As New ResidentPropertyList
        ' The batch kind and GUID select the items; Nothing and 0 are the other two lookup
        ' arguments.
        Items.DBFind(True, Batch, BatchGUID, Nothing, 0)
        Dim Report As New rptResidentProperty With {.ShowResidentInfo = True, .ShowItemNumber = True, .ShowLocation = True, .ResidentSignatureLineVisible = True, .OfficerSignatureLineVisible = True}
        ' Exactly one of the four batch kinds is the one passed in, so at most one of these flags,
        ' or Signatureintake, is True.
        Report._ReleaseReport = (Batch = ResidentPropertyList.DBFindEnum.ByGUIDReleaseBatch)
        Report._ReturnedReport = (Batch = ResidentPropertyList.DBFindEnum.ByGUIDReturnBatch)
        Report._RetiredReport = (Batch = ResidentPropertyList.DBFindEnum.ByGUIDRetireBatch)
        ' The intake signature is turned on only for a received batch.
        Report.Signatureintake = (Batch = ResidentPropertyList.DBFindEnum.ByGUIDReceiveBatch)
        ' The release signature follows the release flag, so only a released batch gets it.
        Report.SignatureRelease = Report._ReleaseReport
        Report.ResidentPropertyList = Items
        Report.Title = Title
        ' Stamped with the current date and time in general short form, since a receipt has no
        ' period.
        Report.Subtitle = Resident.DisplayNameID & vbCrLf & Date.Now.ToString("g")
        ' Sets Title and Subtitle directly, then calls ShowReport rather than ShowTitled. This
        ' report's subtitle property is named Subtitle.
        ShowReport(Destination, Report, "", 1)
    End Sub

    ''' <summary>
    ''' Receipt for a received batch, with the intake signature.
    ''' </summary>
    Public Sub RunReceivedPropertyReceiptReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal BatchGUID As String)
        RunPropertyReceipt(Destination, Resident, ResidentPropertyList.DBFindEnum.ByGUIDReceiveBatch, BatchGUID, "Property Received")
    End Sub

    ''' <summary>
    ''' Receipt for a released batch, with the release signature.
    ''' </summary>
    Public Sub RunReleasedPropertyReceiptReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal BatchGUID As String)
        RunPropertyReceipt(Destination, Resident, ResidentPropertyList.DBFindEnum.ByGUIDReleaseBatch, BatchGUID, "Property Released")
    End Sub

    ''' <summary>
    ''' Receipt for a returned batch.
    ''' </summary>
    Public Sub RunReturnedPropertyReceiptReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal BatchGUID As String)
        RunPropertyReceipt(Destination, Resident, ResidentPropertyList.DBFindEnum.ByGUIDReturnBatch, BatchGUID, "Property Returned")
    End Sub

    ''' <summary>
    ''' Receipt for a retired batch.
    ''' </summary>
    Public Sub RunRetiredPropertyReceiptReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal BatchGUID As String)
        RunPropertyReceipt(Destination, Resident, ResidentPropertyList.DBFindEnum.ByGUIDRetireBatch, BatchGUID, "Property Retired")
    End Sub

    ''' <summary>A resident's property of one kind posted in the period (with no resident, a property group's, or what all residents hold).</summary>
    Private Sub RunPropertyList(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Kind As ResidentPropertyList.DBFindEnum, ByVal Title As String, ByVal Resident As FinancialEntity, ByVal Group As PropertyGroup, ByVal StartDate As Date, ByVal EndDate As Date, ByVal InventoryEntityID As Integer)
        ' Lookups here go by posting date, with InventoryEntityID as the last argument.
        Dim Items As New ResidentPropertyList
        ' With no resident, a group's items are listed. Kind is then ignored for the lookup but
        ' still sets the report flags below.
        If Resident Is Nothing AndAlso Group IsNot Nothing Then
            Items.DBFindByDatePosted(True, ResidentPropertyList.DBFindEnum.ByGroupID, Group.PropertyGroupID, Nothing, StartDate, EndDate, InventoryEntityID)
        ElseIf Resident Is Nothing Then
            Items.DBFindByDatePosted(True, ResidentPropertyList.DBFindEnum.AllActiveAssigned, 0, Nothing, StartDate, EndDate, InventoryEntityID)
        Else
            ' Only with a resident does Kind choose the lookup (active, all, released, returned or
            ' retired).
            Items.DBFindByDatePosted(True, Kind, Resident.EntityID, Nothing, StartDate, EndDate, InventoryEntityID)
        End If
        Dim Report As New rptResidentProperty With {.ShowDateGroup = True, .ShowItemNumber = True, .ShowLocation = True, .ShowUser = True, .ShowValue = True}
        ' These flags follow Kind even in the group and all-residents branches above.
        Report._ReleaseReport = (Kind = ResidentPropertyList.DBFindEnum.ByEntityIDReleased)
        Report._ReturnedReport = (Kind = ResidentPropertyList.DBFindEnum.ByEntityIDReturned)
        Report._RetiredReport = (Kind = ResidentPropertyList.DBFindEnum.ByEntityIDRetired)
        Report.ResidentPropertyList = Items
        Report.Title = Title
        ' The first subtitle line is the resident's name and ID, else the group name, else empty;
        ' the period follows on the next line.
        Report.Subtitle = If(Resident Is Nothing, If(Group Is Nothing, "", Group.GroupName), Resident.DisplayNameID) & vbCrLf & TransactionSubtitle(StartDate, EndDate)
        ShowReport(Destination, Report, "", 1)
    End Sub

    ''' <summary>The property received: all of it with the intake signature (ActiveOnly False), or what the resident still holds.</summary>
    Public Sub RunReceivedPropertyReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, Optional ByVal Group As PropertyGroup = Nothing, Optional ByVal StartDate As Date = Nothing, Optional ByVal EndDate As Date = Nothing, Optional ByVal ShowValue As Boolean = False, Optional ByVal ActiveOnly As Boolean = True, Optional ByVal InventoryEntityID As Integer = 0)
        ' ActiveOnly picks ByEntityIDActive and "Resident Property"; otherwise ByEntityID and
        ' "Property Intake".
        RunPropertyList(Destination, If(ActiveOnly, ResidentPropertyList.DBFindEnum.ByEntityIDActive, ResidentPropertyList.DBFindEnum.ByEntityID), If(ActiveOnly, "Resident Property", "Property Intake"), Resident, Group, StartDate, EndDate, InventoryEntityID)
    End Sub

    Public Sub RunReleasedPropertyReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, Optional ByVal Group As PropertyGroup = Nothing, Optional ByVal StartDate As Date = Nothing, Optional ByVal EndDate As Date = Nothing, Optional ByVal InventoryEntityID As Integer = 0)
        ' Released items of a resident, a group or all residents.
        RunPropertyList(Destination, ResidentPropertyList.DBFindEnum.ByEntityIDReleased, "Released Property", Resident, Group, StartDate, EndDate, InventoryEntityID)
    End Sub

    Public Sub RunReturnedPropertyReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, Optional ByVal Group As PropertyGroup = Nothing, Optional ByVal StartDate As Date = Nothing, Optional ByVal EndDate As Date = Nothing, Optional ByVal InventoryEntityID As Integer = 0)
        ' Returned items of a resident, a group or all residents.
        RunPropertyList(Destination, ResidentPropertyList.DBFindEnum.ByEntityIDReturned, "Returned Property", Resident, Group, StartDate, EndDate, InventoryEntityID)
    End Sub

    Public Sub RunRetiredPropertyReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, Optional ByVal Group As PropertyGroup = Nothing, Optional ByVal StartDate As Date = Nothing, Optional ByVal EndDate As Date = Nothing, Optional ByVal InventoryEntityID As Integer = 0)
        ' Retired items of a resident, a group or all residents.
        RunPropertyList(Destination, ResidentPropertyList.DBFindEnum.ByEntityIDRetired, "Retired Property", Resident, Group, StartDate, EndDate, InventoryEntityID)
    End Sub

#End Region


#Region "Releases, sweeps and payroll"

    ''' <summary>The transactions of one group release, in one bank account (0: all).</summary>
    Public Sub RunGroupReleaseReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ReleaseTransactionID As Long, ByVal BankAccountID As Integer)
        ' A group release and the transactions under it.
        Dim Transactions As New TransactionList
        ' CurrentAndChildTransactions: the release posting itself and each transaction under it.
        Transactions.DBFind(True, TransactionList.DBFindEnum.CurrentAndChildTransactions, ReleaseTransactionID)
        ' With a bank account chosen, only that account's rows remain; 0 keeps every account's
        ' rows.
        If BankAccountID > 0 Then Transactions.ActivateFilter("BankAccountID = " & BankAccountID, "", DataViewRowState.CurrentRows)
        ' The report also gets the bank account ID, so it knows which account was chosen.
        Dim Report As New rptGroupRelease With {.BankAccountID = BankAccountID, .ShowReleases = True}
        Report.Transactions = Transactions
        ' Stamped with the current date and time, since a release has no period, followed by the
        ' bank account part.
        ShowTitled(Destination, Report, "Group Release", "Printed " & Date.Now.ToString("g") & GetReportBankAccountSubtitle(BankAccountID))
    End Sub

    ''' <summary>The work assignments not yet paid for the period.</summary>
    Public Sub RunUnpaidPayrollReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal JobAssignments As JobAssignmentsList, ByVal SubTitle As String, ByVal StartDate As Date, ByVal EndDate As Date)
        ' The caller gives the assignments, so the report only gets them with the dates.
        Dim Report As New rptUnpaidPayroll With {.StartDate = StartDate, .EndDate = EndDate, .JobAssignments = JobAssignments}
        ' Trim drops the leading line break when SubTitle is "": "" & vbCrLf & period trims to the
        ' period alone.
        ShowTitled(Destination, Report, "Unpaid Payroll", (SubTitle & vbCrLf & TransactionSubtitle(StartDate, EndDate)).Trim)
    End Sub

#End Region


#Region "ISBA"

    ''' <summary>The ISBA balancing of one bank account's accounts over the period; the report reads the accounts itself.</summary>
    Public Sub RunISBABalancingReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        ' StartDate and EndDate go in as the report's StartDate and SinceDate, with the bank
        ' account ID.
        ShowTitled(Destination, New rptISBABalancing With {.StartDate = StartDate, .SinceDate = EndDate, .BankAccountID = BankAccountID}, "ISBA Balancing", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>
    ''' Every money receipt of the period, in one bank account, with no drawer filter.
    ''' </summary>
    Public Sub RunAllReceiptsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        ' Nothing for the drawers and the default Sort 0: every drawer, in lookup order.
        RunTransactionList(Destination, TransactionList.DBFindEnum.AllMoneyReceipts, "All Money Receipts", StartDate, EndDate, BankAccountID, Nothing)
    End Sub

    ''' <summary>Every check and cash disbursement of the period.</summary>
    Public Sub RunAllDisbursementsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        ' The cash disbursements are loaded first; the checks below are looked up into the same
        ' list.
        Dim Disbursements As TransactionList = FindTransactions(TransactionList.DBFindEnum.AllCashDisbursements, StartDate, EndDate, BankAccountID)
        ' The checks lookup passes False as its first argument and uses the same period and bank
        ' accounts, so the report shows disbursements and checks together.
        Disbursements.DBFind(False, TransactionList.DBFindEnum.AllChecks, 0, 0, StartDate, EndDate, -1, -1, BankAccountsFor(BankAccountID))
        Dim Report As New rptCashDrawer
        Report.Transactions = Disbursements
        ShowTitled(Destination, Report, "All Disbursements", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

#End Region


#Region "Users"

    ''' <summary>
    ''' Every user, stamped with today's date.
    ''' </summary>
    Public Sub RunUserList(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Users As New UserList
        ' AllUsers with 0, no narrowing.
        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        ShowTitled(Destination, New rptUsers With {.Users = Users}, "Users", "Printed " & Date.Today.ToLongDateString)
    End Sub

    ''' <summary>The transactions of one kind that one user wrote in the period.</summary>
    Private Function UserTransactions(ByVal Kind As TransactionList.DBFindEnum, ByVal User As User, ByVal StartDate As Date, ByVal EndDate As Date) As TransactionList
        ' One user's transactions of a kind in the period, for every bank account.
        Dim Transactions As New TransactionList
        ' The user's ID goes in the fourth argument, the one the period lookups elsewhere in this
        ' module set to 0; the entity ID slot before it stays 0.
        Transactions.DBFind(True, Kind, 0, User.UserID, StartDate, EndDate, -1, -1, Nothing)
        Return Transactions
    End Function

    ''' <summary>
    ''' Shared by the user transaction reports; only the kind and the title change.
    ''' </summary>
    Private Sub RunUserTransactions(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Kind As TransactionList.DBFindEnum, ByVal Title As String, ByVal User As User, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Report As New rptUserTransactions
        Report.Transactions = UserTransactions(Kind, User, StartDate, EndDate)
        ' The user's name on the first subtitle line, then the period.
        ShowTitled(Destination, Report, Title, User.UserName & vbCrLf & TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>
    ''' Every transaction the user wrote.
    ''' </summary>
    Public Sub RunUserAllTransactionsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal User As User, ByVal StartDate As Date, ByVal EndDate As Date)
        RunUserTransactions(Destination, TransactionList.DBFindEnum.AllTransactionsByUser, "User Transactions", User, StartDate, EndDate)
    End Sub

    ''' <summary>
    ''' Money receipts the user wrote.
    ''' </summary>
    Public Sub RunUserMoneyReceiptReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal User As User, ByVal StartDate As Date, ByVal EndDate As Date)
        RunUserTransactions(Destination, TransactionList.DBFindEnum.MoneyReceiptsByUser, "User Money Receipts", User, StartDate, EndDate)
    End Sub

    ''' <summary>
    ''' Checks and voids the user wrote.
    ''' </summary>
    Public Sub RunUserCheckPostingReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal User As User, ByVal StartDate As Date, ByVal EndDate As Date)
        RunUserTransactions(Destination, TransactionList.DBFindEnum.ChecksVoidsByUser, "User Checks", User, StartDate, EndDate)
    End Sub

    ''' <summary>
    ''' Cash disbursements the user wrote.
    ''' </summary>
    Public Sub RunUserCashDisburseReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal User As User, ByVal StartDate As Date, ByVal EndDate As Date)
        RunUserTransactions(Destination, TransactionList.DBFindEnum.CashDisbursementsByUser, "User Cash Disbursements", User, StartDate, EndDate)
    End Sub

    ''' <summary>
    ''' Active bills the user wrote, on the billing layout.
    ''' </summary>
    Public Sub RunUserBillingReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal User As User, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Report As New rptUserBilling
        ' Uses the same helper as RunUserTransactions but a different report class.
        Report.Transactions = UserTransactions(TransactionList.DBFindEnum.ActiveBillsByUser, User, StartDate, EndDate)
        ShowTitled(Destination, Report, "User Billing", User.UserName & vbCrLf & TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>One user's sign-in attempts in the period; every user's when the screen has no user chosen (Nothing).</summary>
    Public Sub RunUserAuthenticationsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal User As User, ByVal StartDate As Date, ByVal EndDate As Date)
        ' Sign-in attempts, by date and optionally by user.
        Dim Attempts As New UserAuthList
        If User Is Nothing Then
            ' With no user, user ID 0 and the AllByDate lookup.
            Attempts.DBFindWithDate(True, UserAuthList.DBFindEnum.AllByDate, StartDate, EndDate, 0)
        Else
            ' The user's ID narrows the lookup to that user's attempts.
            Attempts.DBFindWithDate(True, UserAuthList.DBFindEnum.AllForUserByDate, StartDate, EndDate, User.UserID)
        End If
        ' The subtitle starts with "All Users" or the chosen user's name.
        ShowTitled(Destination, New rptUserAuth With {.UserAuths = Attempts}, "User Sign-ins", If(User Is Nothing, "All Users", User.UserName) & vbCrLf & TransactionSubtitle(StartDate, EndDate))
    End Sub

#End Region


#Region "ACHs and payroll"

    ''' <summary>One transaction and (Children) the transactions under it.</summary>
    Private Function TransactionParts(ByVal TransactionID As Long, ByVal Children As Boolean) As TransactionList
        ' Shared by the ACH and payroll reports.
        Dim Transactions As New TransactionList
        ' Children picks the rows under the transaction (ChildTransactions); otherwise only the
        ' transaction with that ID.
        Transactions.DBFind(True, If(Children, TransactionList.DBFindEnum.ChildTransactions, TransactionList.DBFindEnum.TransactionByID), TransactionID)
        Return Transactions
    End Function

    ''' <summary>
    ''' The one transaction with this ID, or Nothing when the lookup finds none.
    ''' </summary>
    Private Function OneTransaction(ByVal TransactionID As Long) As Transaction
        Dim Transactions As TransactionList = TransactionParts(TransactionID, False)
        ' Returns Nothing instead of failing when the ID is not found, so the report gets a
        ' Nothing header.
        Return If(Transactions.Count > 0, Transactions(0), Nothing)
    End Function

    ''' <summary>
    ''' A partner ACH: the ACH transaction itself and the rows under it.
    ''' </summary>
    Public Sub RunPartnerACHReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ACHTransactionID As Long)
        ' Two lookups on the same ID: one for the header transaction and one for its children.
        ShowTitled(Destination, New rptPartnerACHDetails With {.PartnerACHTransaction = OneTransaction(ACHTransactionID), .Transactions = TransactionParts(ACHTransactionID, True)}, "Partner ACH Details", "ACH " & ACHTransactionID)
    End Sub

    ''' <summary>
    ''' A phone ACH: header transaction and children.
    ''' </summary>
    Public Sub RunPhoneACHReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ACHTransactionID As Long)
        ' Same pattern as the partner ACH, on the phone ACH layout.
        ShowTitled(Destination, New rptPhoneACHDetails With {.PhoneACHTransaction = OneTransaction(ACHTransactionID), .Transactions = TransactionParts(ACHTransactionID, True)}, "Phone ACH Details", "ACH " & ACHTransactionID)
    End Sub

    ''' <summary>
    ''' A direct deposit ACH: header and children.
    ''' </summary>
    Public Sub RunDirectDepositACHReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ACHTransactionID As Long)
        ' Same pattern, on the direct deposit layout.
        ShowTitled(Destination, New rptDirectDepositACHDetails With {.ACHTransaction = OneTransaction(ACHTransactionID), .Transactions = TransactionParts(ACHTransactionID, True)}, "Direct Deposit ACH Details", "ACH " & ACHTransactionID)
    End Sub

    ''' <summary>
    ''' A gift card ACH: only the child transactions are given.
    ''' </summary>
    Public Sub RunGiftCardACHReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ACHTransactionID As Long)
        ' Unlike the other ACH reports, no header transaction is looked up.
        ShowTitled(Destination, New rptGiftCardACH With {.GCTransactions = TransactionParts(ACHTransactionID, True)}, "Gift Card ACH Details", "ACH " & ACHTransactionID)
    End Sub

    ''' <summary>
    ''' A settlement ACH: only the child transactions are given.
    ''' </summary>
    Public Sub RunSettlementAchReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ACHTransactionID As Long)
        ' Same as the gift card form: children only, with the ACH number in the subtitle.
        ShowTitled(Destination, New rptSettlementAch With {.Transactions = TransactionParts(ACHTransactionID, True)}, "Settlement ACH Details", "ACH " & ACHTransactionID)
    End Sub

    ''' <summary>One payroll posting and the pay lines under it.</summary>
    Public Sub RunPayrollReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal PayrollTransactionID As Long)
        ' Unlike the ACH reports, one lookup gives the posting and its lines together.
        Dim Payroll As New TransactionList
        ' CurrentAndChildTransactions includes the payroll posting itself with its pay lines.
        Payroll.DBFind(True, TransactionList.DBFindEnum.CurrentAndChildTransactions, PayrollTransactionID)
        Dim Report As New rptPayroll
        Report.Transactions = Payroll
        ' The subtitle is "Payroll" followed by the posting's transaction ID, with no period.
        ShowTitled(Destination, Report, "Payroll", "Payroll " & PayrollTransactionID)
    End Sub

    ''' <summary>A customer's residents counted for per diem on each day of the period; the report counts them itself.</summary>
    Public Sub RunPerDiemDailyResidentReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customer As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        ' Only the customer and the dates are given; the report loads and counts the residents
        ' itself.
        ShowTitled(Destination, New rptPerDiemDailyResidents With {.Customer = Customer, .StartDate = StartDate, .EndDate = EndDate}, "Per Diem Daily Residents", Customer.DisplayName & vbCrLf & TransactionSubtitle(StartDate, EndDate))
    End Sub

#End Region


#Region "Visits"

    ''' <summary>Shows the visits of one inmate, found by the inmate's GUID, in the period.</summary>
    Public Sub RunInmateVisitsByInmateReport(ByVal Destination As ViewPrintEnum, ByVal Inmate As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal OnlyActive As Boolean)
        ' Visits are read from the remote visitation service, not from the local database.
        Dim Service = GlobalSettings.GetVisitationLogService
        ' The same credential components are reused for both service calls below.
        Dim Credentials = WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds)
        ' Both calls send the site's visitation token and site code, with "" as the option
        ' default, and the inmate's GUID.
        Dim Visits As VisitationLogService.RemoteVisits() = Service.GetInmateVisitsByInmateGUIDv2(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), Inmate.GUIDRef, StartDate, EndDate, OnlyActive, Credentials)
        ' A second call for the entity visit rows. Only the first result decides below whether the
        ' report runs.
        Dim EntityVisits As VisitationLogService.RemoteEntityVisit() = Service.GetInmateVisitsByInmateGUID(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), Inmate.GUIDRef, StartDate, EndDate, OnlyActive, Credentials)
        ' A Nothing result is taken as a failure to reach the service; an empty array is taken as
        ' no visits in range.
        If Visits Is Nothing Then
            MsgBox("Error contacting the remote server. Check your Internet connection and try again. If the problem persists, contact technical support", MsgBoxStyle.Exclamation)
        ElseIf Visits.Length = 0 Then
            MsgBox("Could not find any visits that have been created for the selected date range.", MsgBoxStyle.OkOnly, "No Visits")
        Else
            ' Every user is loaded so the report can name who created each visit.
            Dim Users As New libLockdown.UserList
            Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
            Dim Residents As New libLockdown.FinancialEntityList
            ' The one resident is wrapped in a list for the report.
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Inmate.EntityID)
            Dim Report As New rptAllInmateVisits With {.Visits = Visits, .Users = Users, .InmateVisits = EntityVisits, .Residents = Residents}
            Report.Title = "Inmate Visits"
            ' The dates are joined with their default string form, times included, not through
            ' TransactionSubtitle.
            Report.SubTitle = Inmate.DisplayNameID & vbCrLf & "From " & StartDate & " to " & EndDate
            ' Called directly with the Title and SubTitle already set, the same as ShowTitled
            ' would do.
            ShowReport(Destination, Report, "", 1)
        End If
    End Sub

#End Region

#Region "Per diem"

    ''' <summary>The per diem entries of a customer's residents in the period at the customer's rate, with each day (Details) and the federal IDs.</summary>
    Public Sub RunPerDiemResidentReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customer As FinancialEntity, ByVal PerDiemRate As Integer, ByVal StartDate As Date, ByVal EndDate As Date)
        ' The customer's rate is an Integer and goes to the report as given.
        Dim Report As New rptPerDiemResidents With {.Customer = Customer, .PerDiemRate = PerDiemRate, .StartDate = StartDate, .EndDate = EndDate}
        ' The entries come from PerDiemEntries, which the details report shares.
        Report.PerDiemEntries = PerDiemEntries(Customer, StartDate, EndDate)
        ShowTitled(Destination, Report, "Per Diem Residents", Customer.DisplayName & vbCrLf & TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>
    ''' The details layout, with federal IDs when IncludeFedID is set.
    ''' </summary>
    Public Sub RunPerDiemResidentReportDetails(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customer As FinancialEntity, ByVal PerDiemRate As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal IncludeFedID As Boolean)
        ' The details layout also takes the federal ID flag; the rest matches
        ' RunPerDiemResidentReport.
        Dim Report As New rptPerDiemResidentsDetails With {.Customer = Customer, .PerDiemRate = PerDiemRate, .StartDate = StartDate, .EndDate = EndDate, .bIncludeFedId = IncludeFedID}
        ' The same entries as the summary report.
        Report.PerDiemEntries = PerDiemEntries(Customer, StartDate, EndDate)
        ShowTitled(Destination, Report, "Per Diem Resident Details", Customer.DisplayName & vbCrLf & TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>
    ''' The per diem entries of one customer in the period.
    ''' </summary>
    Private Function PerDiemEntries(ByVal Customer As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date) As PerDiemList
        Dim Entries As New PerDiemList
        ' TRI_ByPerDiemEntityIDStartDateEndDate with the customer's ID and both dates; Nothing is
        ' the last argument.
        Entries.DBFind(True, PerDiemList.DBFindEnum.TRI_ByPerDiemEntityIDStartDateEndDate, Customer.EntityID, StartDate, EndDate, Nothing)
        Return Entries
    End Function

#End Region


#Region "Resident forms"

    ''' <summary>The residents merged into this one, and the one it was merged into.</summary>
    Public Sub RunResidentMergeHistoryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity)
        ' The residents merged into this one (MergeEntityID lookup).
        Dim Merged As New FinancialEntityList
        ' Finds the residents whose merge target is this resident.
        Merged.DBFind(True, FinancialEntityList.DBFindEnum.MergeEntityID, Resident.EntityID)
        Dim Report As New rptResidentMergeHistory With {.CurrentResident = Resident, .ShowIDColumn = True}
        ' A MergeEntityID above 0 means this resident was itself merged into another.
        If Resident.MergeEntityID > 0 Then
            Dim Into As New FinancialEntityList
            Into.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.MergeEntityID)
            ' If that resident cannot be found, ResidentMergedInto stays unset.
            If Into.Count > 0 Then Report.ResidentMergedInto = Into(0)
        End If
        Report.MergeResidents = Merged
        ' The subtitle is only the resident's name and ID.
        ShowTitled(Destination, Report, "Resident Merge History", Resident.DisplayNameID)
    End Sub

    ''' <summary>The form a resident signs to let a contact act on the account.</summary>
    Public Sub RunAccountAuthorizationReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ResidentID As Long, ByVal AuthorizedContact As Contact)
        ' The resident is looked up by ID rather than passed in.
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, ResidentID)
        ' An ID that finds no resident leaves the method without any report or message.
        If Residents.Count = 0 Then Exit Sub
        Dim Report As New rptAuthorizeForm With {.Resident = Residents(0), .AuthorizedContact = AuthorizedContact}
        Report.Title = "Account Authorization"
        ' No subtitle is set; this form shows only its title.
        ShowReport(Destination, Report, "", 1)
    End Sub

#End Region


#Region "One cash drawer"

    ''' <summary>
    ''' The transactions of one cash drawer in the period, for every bank account.
    ''' </summary>
    Public Sub RunCashDrawerTransactionsByDrawerReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal CashDrawerID As Integer)
        Dim Transactions As New TransactionList
        ' CashDrawerTransactionsByDrawer with the drawer ID in the lookup's ID argument.
        Transactions.DBFind(True, TransactionList.DBFindEnum.CashDrawerTransactionsByDrawer, CashDrawerID, 0, StartDate, EndDate, -1, -1, Nothing)
        Dim Report As New rptCashDrawer
        Report.Transactions = Transactions
        ' The subtitle is only the period, without the drawer or the bank account.
        ShowTitled(Destination, Report, "Cash Drawer Transactions", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>
    ''' Petty cash counts of one drawer in the period.
    ''' </summary>
    Public Sub RunPettyCashCountReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal CashDrawerID As Integer)
        Dim Counts As New TransactionList
        ' PettyCashCounts with the drawer ID in the lookup's ID argument.
        Counts.DBFind(True, TransactionList.DBFindEnum.PettyCashCounts, CashDrawerID, 0, StartDate, EndDate, -1, -1, Nothing)
        ' The same layout as the money counts reports, with totals on.
        Dim Report As New rptMoneyCounts With {.ShowTotals = True}
        Report.Transactions = Counts
        ShowTitled(Destination, Report, "Petty Cash Counts", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>The cash drawer transactions one bank deposit carried.</summary>
    Public Sub RunCashDrawerTransForDepositReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal DepositTransactionID As Long)
        ' The same TransBankDeposit lookup as RunDepositReport's one-deposit form.
        Dim Transactions As New TransactionList
        Transactions.DBFind(True, TransactionList.DBFindEnum.TransBankDeposit, DepositTransactionID)
        ' Shown on the cash drawer layout, not the deposit details one.
        Dim Report As New rptCashDrawer
        Report.Transactions = Transactions
        ' Marked as money receipts, so the layout shows their item counts.
        Report.MoneyRecepts = True
        ShowTitled(Destination, Report, "Deposit Cash Drawer Transactions", "Deposit " & DepositTransactionID)
    End Sub

#End Region


#Region "Property inventory"

    ''' <summary>Each item of a resident's property on its own line, with its item number.</summary>
    Public Sub RunIndividualPropertyReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, Optional ByVal Group As PropertyGroup = Nothing, Optional ByVal StartDate As Date = Nothing, Optional ByVal EndDate As Date = Nothing, Optional ByVal InventoryEntityID As Integer = 0)
        ' ByEntityID lists every item of the resident, active or not; with no resident,
        ' RunPropertyList falls back to the group's or all active items.
        RunPropertyList(Destination, ResidentPropertyList.DBFindEnum.ByEntityID, "Individual Property", Resident, Group, StartDate, EndDate, InventoryEntityID)
    End Sub

    ''' <summary>
    ''' ActiveOnly chooses active items or all items of the resident. ShowValue has no effect here.
    ''' </summary>
    Public Sub RunPropertyReportByInmate(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal Group As PropertyGroup, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ShowValue As Boolean, ByVal ActiveOnly As Boolean, ByVal InventoryEntityID As Integer)
        ' The same branching as RunReceivedPropertyReport, with a fixed title.
        RunPropertyList(Destination, If(ActiveOnly, ResidentPropertyList.DBFindEnum.ByEntityIDActive, ResidentPropertyList.DBFindEnum.ByEntityID), "Property By Resident", Resident, Group, StartDate, EndDate, InventoryEntityID)
    End Sub

    ''' <summary>Where each item of a resident's (or a group's) property is kept.</summary>
    Public Sub RunPropertyLocationReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, Optional ByVal Group As PropertyGroup = Nothing, Optional ByVal StartDate As Date = Nothing, Optional ByVal EndDate As Date = Nothing, Optional ByVal InventoryEntityID As Integer = 0)
        ' Lookups by posting date, as in RunPropertyList.
        Dim Items As New ResidentPropertyList
        ' A group is used only when no resident is given.
        If Resident Is Nothing AndAlso Group IsNot Nothing Then
            Items.DBFindByDatePosted(True, ResidentPropertyList.DBFindEnum.ByGroupID, Group.PropertyGroupID, Nothing, StartDate, EndDate, InventoryEntityID)
        Else
            ' With no resident and no group, Resident.EntityID is read from Nothing. Callers must
            ' give one or the other.
            Items.DBFindByDatePosted(True, ResidentPropertyList.DBFindEnum.ByEntityID, Resident.EntityID, Nothing, StartDate, EndDate, InventoryEntityID)
        End If
        ' No title or subtitle is set; the report gets the resident (which may be Nothing) and the
        ' items.
        ShowReport(Destination, New rptPropertyLocations With {.Resident = Resident, .ResidentPropertyList = Items}, "", 1)
    End Sub

    ''' <summary>Where each item held now is kept, for a resident or a group.</summary>
    Public Sub RunActivePropertyLocationsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal Group As PropertyGroup, ByVal InventoryEntityID As Integer)
        ' What is held now: a DBFind with no dates, unlike RunPropertyLocationReport.
        Dim Items As New ResidentPropertyList
        If Resident Is Nothing AndAlso Group IsNot Nothing Then
            ' ByGroupIDAssigned: the group's items that are assigned to someone.
            Items.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupIDAssigned, Group.PropertyGroupID, Nothing, InventoryEntityID)
        Else
            ' As in RunPropertyLocationReport, a resident or a group must be given.
            Items.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDActive, Resident.EntityID, Nothing, InventoryEntityID)
        End If
        ShowReport(Destination, New rptPropertyLocations With {.Resident = Resident, .ResidentPropertyList = Items}, "", 1)
    End Sub

    ''' <summary>An inventory list of property items of one kind, with no period.</summary>
    Private Sub RunPropertyInventory(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Kind As ResidentPropertyList.DBFindEnum, ByVal Value As Object, ByVal Title As String, ByVal InventoryEntityID As Integer, Optional ByVal ShowResidentInfo As Boolean = False)
        ' Value is Object because it carries a group ID or a resident's entity ID, or 0 for all.
        Dim Items As New ResidentPropertyList
        ' No period: DBFind, not DBFindByDatePosted, with InventoryEntityID as the last argument.
        Items.DBFind(True, Kind, Value, Nothing, InventoryEntityID)
        ' ShowResidentInfo is on only where the caller asks, so the unassigned lists leave it off.
        Dim Report As New rptResidentProperty With {.ShowItemNumber = True, .ShowLocation = True, .ShowValue = True, .ShowResidentInfo = ShowResidentInfo}
        Report.ResidentPropertyList = Items
        Report.Title = Title
        ' Stamped with the current date and time in general short form.
        Report.Subtitle = "Printed " & Date.Now.ToString("g")
        ShowReport(Destination, Report, "", 1)
    End Sub

    ''' <summary>
    ''' Active property of a group, every resident, or one resident; the resident's info is always
    ''' shown.
    ''' </summary>
    Public Sub RunActivePropertyReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal Group As PropertyGroup, ByVal InventoryEntityID As Integer)
        If Resident Is Nothing AndAlso Group IsNot Nothing Then
            ' A group is used only when there is no resident, as in RunPropertyList.
            RunPropertyInventory(Destination, ResidentPropertyList.DBFindEnum.ByGroupIDAssigned, Group.PropertyGroupID, "Active Property", InventoryEntityID, True)
        ElseIf Resident Is Nothing Then
            ' With neither a resident nor a group, every active assigned item.
            RunPropertyInventory(Destination, ResidentPropertyList.DBFindEnum.AllActiveAssigned, 0, "Active Property", InventoryEntityID, True)
        Else
            RunPropertyInventory(Destination, ResidentPropertyList.DBFindEnum.ByEntityIDActive, Resident.EntityID, "Active Property", InventoryEntityID, True)
        End If
    End Sub

    ''' <summary>
    ''' Items not assigned to anyone, for one group or every group.
    ''' </summary>
    Public Sub RunUnassignedPropertyReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Group As PropertyGroup, ByVal IncludeInactive As Boolean, ByVal InventoryEntityID As Integer)
        If Group Is Nothing Then
            ' IncludeInactive picks the lookup that also returns inactive items.
            RunPropertyInventory(Destination, If(IncludeInactive, ResidentPropertyList.DBFindEnum.AllUnassignedIncludeInactive, ResidentPropertyList.DBFindEnum.AllUnassigned), 0, "Unassigned Property", InventoryEntityID)
        Else
            ' The same choice, narrowed to one group's items.
            RunPropertyInventory(Destination, If(IncludeInactive, ResidentPropertyList.DBFindEnum.ByGroupIDUnassignedIncludeInactive, ResidentPropertyList.DBFindEnum.ByGroupIDUnassigned), Group.PropertyGroupID, "Unassigned Property", InventoryEntityID)
        End If
    End Sub

    ''' <summary>
    ''' Every active assigned item, with the resident's info.
    ''' </summary>
    Public Sub RunPropertyAssignedInventoryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal InventoryEntityID As Integer)
        ' The same lookup as RunActivePropertyReport with no resident or group, under its own
        ' title.
        RunPropertyInventory(Destination, ResidentPropertyList.DBFindEnum.AllActiveAssigned, 0, "Assigned Property Inventory", InventoryEntityID, True)
    End Sub

    ''' <summary>
    ''' Every active unassigned item, without resident info.
    ''' </summary>
    Public Sub RunPropertyAvailableInventoryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal InventoryEntityID As Integer)
        ' AllActiveUnassigned with 0; ShowResidentInfo keeps its False default.
        RunPropertyInventory(Destination, ResidentPropertyList.DBFindEnum.AllActiveUnassigned, 0, "Available Property Inventory", InventoryEntityID)
    End Sub

#End Region


End Module
