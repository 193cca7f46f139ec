' Prints one resident's transaction history as a landscape section report with a running balance
' on each row. The caller sets Resident, Journal and Transactions, plus any display switches,
' before running. Assigning Transactions creates the enumerator that FetchData advances once per
' detail row, and FetchData hands each transaction to Detail_Format through _Transaction.
' Detail_Format decides from the transaction type whether the row prints and which amount columns
' it fills, then calls BalanceAfter, which starts from the resident's current account balances and
' backs out later Journal entries; the page header and footer handlers share _iPageNumber to tell
' page 1 from later pages.
Option Compare Binary

Imports System.IO
Imports libLockdown

Public Class rptResTransextraSimple
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _Transactions As New TransactionList
    ''' <summary>
    ''' BalanceAfter scans this whole list for each account and each row, so its order does not
    ''' matter and entries for other accounts are passed over.
    ''' </summary>
    Private _Journal As New JournalList
    ''' <summary>
    ''' The current row. FetchData sets it, Detail_Format and BalanceAfter read it, and it is
    ''' Nothing after the last fetch.
    ''' </summary>
    Private _Transaction As Transaction

    ''' <summary>
    ''' False by default, which makes BalanceAfter return the release balance. True gives the main
    ''' balance, and Detail_Format sets lblBalanceHdr to match.
    ''' </summary>
    Public Property ShowSpendingBalance As Boolean
        Get
            Return _DisplaySpendingBalance
        End Get
        Set(ByVal value As Boolean)
            _DisplaySpendingBalance = value
        End Set
    End Property

    ''' <summary>
    ''' The resident drives the header text and photo, the DisplayType, DisplayAdjustAmount and
    ''' DisplayComment calls for each row, and the account list that BalanceAfter walks.
    ''' </summary>
    Public Property Resident As FinancialEntity
        Get
            Return (_Resident)
        End Get
        Set(ByVal value As FinancialEntity)
            _Resident = value

            ' Detail_Format and BalanceAfter read _Resident and its accounts without a null check.
            ' Resident must be set whenever there are transactions to print.
            _Resident.LoadAccounts()
        End Set
    End Property

    Public Property Journal As JournalList
        Get
            Return (_Journal)
        End Get
        Set(value As JournalList)
            _Journal = value
        End Set
    End Property

    Public Property Transactions As TransactionList
        Get
            Return (_Transactions)
        End Get
        Set(ByVal value As TransactionList)
            _Transactions = value
            ' The enumerator is only created here, so Transactions must be assigned before the
            ' report runs. FetchData keeps advancing this same enumerator.
            _TransactionEnumerator = _Transactions.GetEnumerator

        End Set
    End Property
    ''' <summary>
    ''' ReportStart does not recreate it, so each run begins wherever the last assignment of
    ''' Transactions left it.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _Resident As FinancialEntity
    Private _tempTransactions As New TransactionList
    ''' <summary>
    ''' Sum of WriteAmount over the fetched transactions. Detail_Format adds to it, and
    ''' ReportFooter_Format prints it after the last row.
    ''' </summary>
    Private _TotalAmount As Long
    Private _DisplaySpendingBalance As Boolean = False
    ''' <summary>
    ''' True by default. When False, PageHeader_Format and Detail_Format both hide the bill amount
    ''' and bill collect columns and slide the comment left into their place, so the header and the
    ''' rows stay aligned.
    ''' </summary>
    Private _ShowDebtColumn As Boolean = True
    Public Property ShowDebtColumn() As Boolean
        Get
            Return _ShowDebtColumn
        End Get
        Set(ByVal value As Boolean)
            _ShowDebtColumn = value
        End Set
    End Property
    ' Accounts to show
    Private _BankAccounts As New BankAccountList

    ''' <summary>
    ''' Read by BalanceAfter only when SpecificBankAccounts is True. It then keeps only accounts
    ''' whose BankAccountID this list finds by ID.
    ''' </summary>
    Public Property BankAccounts() As BankAccountList
        Get
            Return _BankAccounts
        End Get
        Set(ByVal value As BankAccountList)
            _BankAccounts = value

            '' Load the accounts
            For Each BankAcct As BankAccount In BankAccounts
                ' Each assignment appends IDs without clearing, so _BankAccountIDs gathers the IDs
                ' of every list ever assigned.
                _BankAccountIDs.Add(BankAcct.BankAccountID)
            Next
        End Set
    End Property

    Private _BankAccountIDs As New ArrayList

    ''' <summary>
    ''' BankAccounts filters the balances only when this is True.
    ''' </summary>
    Public SpecificBankAccounts As Boolean = False

    ''' <summary>
    ''' Counts completed page footers. PageHeader_Format reads it to tell the first page from the
    ''' rest, and PageFooter_Format turns it into the printed page number.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Also names the generated document, not just the printed title.
            Me.Document.Name = value
        End Set
    End Property

    ''' <summary>
    ''' An empty subtitle makes ReportHeader_Format hide lblSubTitle rather than print a blank line.
    ''' </summary>
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Sections and controls exist only after InitializeComponent, so the properties and Format
    ''' handlers that touch them depend on the constructor having run.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Example: on the third page the counter goes from 2 to 3 and lblPage reads "Page 3 of ".
    ''' ToShortDateString uses the current culture's short date format.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Counted here so the first page header sees 0. The total after "of " comes from
        ' txtPageCount's PageCount summary.
        _iPageNumber = _iPageNumber + 1

        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' FormatHeader, FormatPageFooter and FormatPageHeader receive their sections here, once,
    ''' before the first section formats.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Resets the count so a rerun of the same report starts again at page 1.
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

    End Sub

    ''' <summary>
    ''' Example: with the subheader option on, page 2 hides the per-page title and shows the
    ''' resident fields. With it off, page 2 shows only the title, and the reduced height is never
    ''' restored, so later pages keep the thin strip.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' _iPageNumber is only incremented in PageFooter_Format, so it is still 0 while the first
        ' page header formats. Values above 0 mean page 2 or later.
        If _iPageNumber > 0 Then
            ' Page 1 skips this block and keeps the designer defaults: resident name, location,
            ' accounts, balance and photo visible, lblTitlePerPage hidden.
            If GlobalSettings.UserOptions.ShowSubheaderOnPage2PlusOfReports("") Then
                lblTitlePerPage.Visible = False
                txtResName.Visible = True
                txtResLocation.Visible = True
                txtAcct.Visible = True
                txtBalance.Visible = True
                picResident.Visible = True
            Else
                lblTitlePerPage.Visible = True
                txtResName.Visible = False
                txtResLocation.Visible = False
                txtAcct.Visible = False
                txtBalance.Visible = False
                picResident.Visible = False
                ' Shrinks the header to a thin strip when only the per-page title shows.
                PageHeader.Height = 0.03
            End If
        End If

        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            ' The first page header always prints. Later ones follow the user option.
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        If Not (_ShowDebtColumn) Then
            lblHDRBillCollect.Visible = False
            lblHDRBillAmount.Visible = False
            ' With the bill columns hidden, the comment header takes the bill amount's place so it
            ' lines up with txtComment in the detail row.
            lblHDRComment.Location = lblHDRBillAmount.Location
        End If
    End Sub
    ''' <summary>
    ''' The resident controls filled below sit in PageHeader, not ReportHeader. Nothing else writes
    ''' their text, so each page header that shows them repeats these values.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

        ' Without a resident, the name, location, account and balance controls keep their designer
        ' text and no photo is loaded.
        If _Resident IsNot Nothing Then
            txtResName.Text = _Resident.DisplayName
            ' The four location parts are joined with single spaces, so a blank part leaves a
            ' double space rather than being dropped.
            txtResLocation.Text = _Resident.Location1 & " " & _Resident.Location2 & " " & _Resident.Location3 & " " & _Resident.Location4
            Dim sbBAL As New System.Text.StringBuilder
            Dim sbName As New System.Text.StringBuilder
            ' BuildAccountBalanceList fills sbName and sbBAL, which go into txtAcct and txtBalance
            ' side by side.
            ReportFunctions.BuildAccountBalanceList(_Resident, sbName, sbBAL, Nothing)
            txtAcct.Text = sbName.ToString()
            txtBalance.Text = sbBAL.ToString()
            ' Any failure while loading the photo is swallowed, and the header prints without a
            ' picture.
            Try
                If GlobalSettings.UserOptions.ResidentPhotosEnabled("") Then
                    ' AllowSharedFolders chooses between reading the photo from PhotoFolder on
                    ' disk and fetching the same file name through SharedDocument.
                    If GlobalSettings.StationConfig.AllowSharedFolders Then
                        ' If using shared folders not SQL server, load the tim images if the photo file is known
                        If (_Resident.PhotoFile.Length > 0) Then
                            ' Copying into a new Bitmap and disposing the one read from disk
                            ' releases the file, since a System.Drawing bitmap loaded from a path
                            ' keeps that file locked while it lives.
                            Using bmp As New Bitmap(Path.Combine(GlobalSettings.UserOptions.PhotoFolder(""), _Resident.PhotoFile))
                                picResident.Image = New Bitmap(bmp)
                            End Using
                        Else ' This is for legacy residents that did not have a link to the photoid in the db
                            ' Without a stored photo file name, the photo is looked up as
                            ' BookingID plus ".jpg".
                            Using bmp As New Bitmap(Path.Combine(GlobalSettings.UserOptions.PhotoFolder(""), _Resident.BookingID & ".jpg"))
                                picResident.Image = New Bitmap(bmp)
                            End Using
                        End If
                    Else
                        If (_Resident.PhotoFile.Length > 0) Then
                            ' Both the stored file name and the BookingID fallback go through
                            ' SharedDocument with the photo folder file type.
                            picResident.Image = New Bitmap(SharedDocument.GetDataByNameAndType(_Resident.PhotoFile, SharedDocument.FileTypes.PhotoFolder))
                        Else ' This is for legacy residents that did not have a link to the photoid in the db
                            picResident.Image = New Bitmap(SharedDocument.GetDataByNameAndType(_Resident.BookingID & ".jpg", SharedDocument.FileTypes.PhotoFolder))
                        End If
                    End If
                End If

            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs once per fetched transaction. Hidden rows still go through the whole method, because
    ''' Detail.Visible only decides whether the row is printed.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        ' _Transaction is Nothing once FetchData reports EOF, so no row is formatted then.
        If _Transaction IsNot Nothing Then

            ' The Detail section is reused for every row, so visibility, colour and bill text are
            ' reset before each transaction's rules apply.
            Detail.Visible = True

            lblReceipt.Text = _Transaction.TransactionID
            lblAmount.ForeColor = Color.Black
            lblBillAmount.Text = ""
            lblBillClrAmount.Text = ""

            ' The resident is passed to both display calls, and the second Select below may blank
            ' lblAmount again.
            lblType.Text = _Transaction.DisplayType(_Resident)
            lblAmount.Text = _Transaction.DisplayAdjustAmount(_Resident)

            ' Visibility depends on Type, BillType and AddType, and for bills also on whether this
            ' resident is the primary entity.
            Select Case _Transaction.Type
                Case Transaction.TransactionType.Bill
                    ' For type 4000, bill types 1 and 2 are hidden only when another entity is the
                    ' primary one. Bill types 21, 22, 23 and 30 are always hidden for 4000, 4001,
                    ' 4500 and 4501.
                    If (_Transaction.PrimaryEntityID <> _Resident.EntityID And (_Transaction.Type = Transaction.TransactionType.Bill And (_Transaction.BillType = Transaction.BillTypeEnum.InvoiceXFER Or _Transaction.BillType = Transaction.BillTypeEnum.SalesTaxXFER))) Or
                        (_Transaction.Type = Transaction.TransactionType.Bill And (_Transaction.BillType = Transaction.BillTypeEnum.SavingsMainSettlement Or _Transaction.BillType = Transaction.BillTypeEnum.SavingsSecondSettlement Or _Transaction.BillType = Transaction.BillTypeEnum.SavingsMedicalSettlement Or _Transaction.BillType = Transaction.BillTypeEnum.PrimaryBalanceSettlement)) Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If

                ' Accounting adjustments never print, whatever their other fields hold.
                Case Transaction.TransactionType.AccountingAdjustment
                    Detail.Visible = False
                Case Transaction.TransactionType.Add
                    ' Types 1000 and 1001 are hidden only when AddType is Payment.
                    If _Transaction.AddType = Transaction.AddTypeEnum.Payment Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                ' Voided adds follow the same Payment rule as Add.
                Case Transaction.TransactionType.AddVoid
                    If _Transaction.AddType = Transaction.AddTypeEnum.Payment Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                Case Transaction.TransactionType.BillPaymentVoid
                    If _Transaction.BillType = Transaction.BillTypeEnum.SavingsMainSettlement Or _Transaction.BillType = Transaction.BillTypeEnum.SavingsSecondSettlement Or _Transaction.BillType = Transaction.BillTypeEnum.SavingsMedicalSettlement Or _Transaction.BillType = Transaction.BillTypeEnum.PrimaryBalanceSettlement Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                Case Transaction.TransactionType.BillVoid
                    If _Transaction.BillType = Transaction.BillTypeEnum.SavingsMainSettlement Or _Transaction.BillType = Transaction.BillTypeEnum.SavingsSecondSettlement Or _Transaction.BillType = Transaction.BillTypeEnum.SavingsMedicalSettlement Or _Transaction.BillType = Transaction.BillTypeEnum.PrimaryBalanceSettlement Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                ' These types never print a row.
                Case Transaction.TransactionType.SavingsXFER, Transaction.TransactionType.SavingsXFERVoid, Transaction.TransactionType.SavingsReleaseXFER, Transaction.TransactionType.SavingsReleaseXFERVoid
                    Detail.Visible = False
                ' Any type not named above prints, except a BillPayment whose BillType is one of
                ' the four settlement types.
                Case Else
                    If _Transaction.Type = Transaction.TransactionType.BillPayment And (_Transaction.BillType = Transaction.BillTypeEnum.SavingsMainSettlement Or _Transaction.BillType = Transaction.BillTypeEnum.SavingsSecondSettlement Or _Transaction.BillType = Transaction.BillTypeEnum.SavingsMedicalSettlement Or _Transaction.BillType = Transaction.BillTypeEnum.PrimaryBalanceSettlement) Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
            End Select

            ' A second pass sets the column text. A type not listed here keeps the
            ' DisplayAdjustAmount text and leaves both bill columns empty from the reset above.
            Select Case _Transaction.Type
                Case Transaction.TransactionType.BalanceForward
                    lblAmount.ForeColor = Color.Red
                ' These types show bill and collected amounts in place of the adjust amount.
                Case Transaction.TransactionType.Bill, Transaction.TransactionType.BillVoid, Transaction.TransactionType.ResidentDebtWriteoff, Transaction.TransactionType.ResidentDebtWriteoffVoid
                    lblAmount.Text = ""
                    ' WriteAmount goes to the Bill Amount column and ClrAmount to Bill Collect,
                    ' both through MoneyFormat like the balance.
                    lblBillAmount.Text = MoneyFormat(_Transaction.WriteAmount)
                    lblBillClrAmount.Text = MoneyFormat(_Transaction.ClrAmount)
                ' These types print with an empty adjust column.
                Case Transaction.TransactionType.CloseEntity, Transaction.TransactionType.ComboTransactionVoid, Transaction.TransactionType.FundSweep, Transaction.TransactionType.FundSweepVoid, Transaction.TransactionType.PeriodClose, Transaction.TransactionType.PeriodCloseVoid
                    lblAmount.Text = ""
                Case Transaction.TransactionType.ResidentRelease
                    lblAmount.Text = ""
                Case Transaction.TransactionType.BillGroup
                    lblAmount.Text = ""
            End Select

            txtComment.Text = _Transaction.DisplayComment(_Resident.EntityID)

            ' Only the date part prints, while BalanceAfter compares the full DatePosted value.
            lblDate.Text = _Transaction.DatePosted.ToShortDateString()

            Select Case _Transaction.Type
                Case Transaction.TransactionType.Invoice
                    ' Type 21000 prints no running balance.
                    lblBalance.Text = ""
                Case Transaction.TransactionType.SettlementReceipt, Transaction.TransactionType.ComboTransaction
                    ' AndAlso binds tighter than OrElse, so 29100 always adds its own adjustment
                    ' back. 19100 adds it back only when ComboType is Original.
                    If _Transaction.Type = Transaction.TransactionType.SettlementReceipt OrElse _Transaction.Type = Transaction.TransactionType.ComboTransaction AndAlso _Transaction.ComboType = Transaction.ComboTypeEnum.Original Then
                        ' Example: a BalanceAfter of 3000 and an AdjustAmount of 200 print 3200.
                        lblBalance.Text = MoneyFormat(BalanceAfter(_Transaction) + _Transaction.AdjustAmount(_Resident))
                    Else
                        lblBalance.Text = MoneyFormat(BalanceAfter(_Transaction))
                    End If
                Case Else
                    lblBalance.Text = MoneyFormat(BalanceAfter(_Transaction))
            End Select

            ' The header label follows the same switch that BalanceAfter uses to choose main or
            ' release balance.
            If _DisplaySpendingBalance Then
                lblBalanceHdr.Text = "Main Balance"
            Else
                lblBalanceHdr.Text = "Release Balance"
            End If


            If Not (_ShowDebtColumn) Then
                lblBillAmount.Visible = False
                lblBillClrAmount.Visible = False
                ' Moves the comment into the freed bill columns, matching the header layout.
                txtComment.Location = lblBillAmount.Location
            End If

            ' This runs for every fetched transaction, hidden rows included, so the total covers
            ' rows that do not print.
            _TotalAmount += _Transaction.WriteAmount
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the balance as it stood just after this transaction. It starts from each account's
    ''' current balance and backs out every later journal entry. For example, with a spending
    ''' balance of 5000, a later credit of 2000 and a later debit of 500, AddBalance is 1500 and the
    ''' row shows 3500.
    ''' </summary>
    Private Function BalanceAfter(Transaction As Transaction) As Long
        ' AddSpending and MiscSpending hold the current balances of the two account groups.
        ' AddBalance and MiscBalance hold the effect of journal entries after the row, which is
        ' taken away from them at the end.
        Dim AddSpending As Long = 0
        Dim MiscSpending As Long = 0
        Dim AddBalance As Long = 0
        Dim MiscBalance As Long = 0

        ' Called once per row, so every printed row starts again from the same current balances.
        Dim Accts As AccountList = _Resident.GetAccounts
        Dim Acct As Account
        Dim jEntry As JournalEntry
        Dim sJFilter As String

        For Each Acct In Accts
            ' Only Spending, RegularAccount and JuvenileFund feed the running balance. Other
            ' account numbers are skipped, and so are their journal entries.
            If Acct.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES Or Acct.AccountNumber = AccountList.AccountType.ASSET_RESIDENT_DEBT Or Acct.AccountNumber = AccountList.AccountType.LIAB_FUND_BALANCE Then
                If Acct.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES Or Acct.AccountNumber = AccountList.AccountType.LIAB_FUND_BALANCE Then
                    ' When SpecificBankAccounts is False, every account counts. Otherwise only
                    ' accounts whose bank account is in BankAccounts count.
                    If Not (SpecificBankAccounts) OrElse BankAccounts.Find(BankAccountList.FindEnum.ByID, Acct.BankAccountID) IsNot Nothing Then
                        AddSpending += Acct.Balance
                    End If
                Else
                    If Not (SpecificBankAccounts) OrElse BankAccounts.Find(BankAccountList.FindEnum.ByID, Acct.BankAccountID) IsNot Nothing Then
                        MiscSpending += Acct.Balance
                    End If
                End If

                sJFilter = "AccountID = '" & Acct.AccountID.ToString() & "' AND " &
                "((DatePosted > '" & Transaction.DatePosted.ToString() & "' AND TransactionID <> '" & Transaction.TransactionID & "') OR " &
                "(DatePosted = '" & Transaction.DatePosted.ToString() & "' AND TransactionID > '" & Transaction.TransactionID.ToString() & "'))"
                ' The full journal is scanned once per qualifying account per row, so the work
                ' grows with rows times accounts times entries. Example on equal dates: for a row
                ' with ID 105, an entry with 107 is backed out and one with 103 is kept.
                For Each jEntry In _Journal
                    ' An entry counts as later if it has a later date and a different
                    ' TransactionID, or the same date and a higher TransactionID. Entries that
                    ' share the row's TransactionID on a later date are never backed out.
                    If jEntry.AccountID = Acct.AccountID And
                    ((jEntry.DatePosted > Transaction.DatePosted And jEntry.TransactionID <> Transaction.TransactionID) _
                    Or (jEntry.DatePosted = Transaction.DatePosted And jEntry.TransactionID > Transaction.TransactionID)) Then
                        ' On the accounts that feed AddSpending (2000 and 2100), later credits are
                        ' removed and later debits are added back. The debt account (1200) uses the
                        ' opposite sign, so each Balance keeps its own direction.
                        If Acct.AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES Or Acct.AccountNumber = AccountList.AccountType.LIAB_FUND_BALANCE Then
                            ' This is the same bank account test used for the current balance, so
                            ' an excluded account also has its later entries ignored.
                            If Not (SpecificBankAccounts) OrElse BankAccounts.Find(BankAccountList.FindEnum.ByID, Acct.BankAccountID) IsNot Nothing Then
                                AddBalance -= jEntry.DBAmount
                                AddBalance += jEntry.CRAmount
                            End If
                        Else
                            If Not (SpecificBankAccounts) OrElse BankAccounts.Find(BankAccountList.FindEnum.ByID, Acct.BankAccountID) IsNot Nothing Then
                                MiscBalance -= jEntry.CRAmount
                                MiscBalance += jEntry.DBAmount
                            End If
                        End If
                    End If
                Next
            End If
        Next

        ' Example for the release balance: AddSpending 5000, AddBalance 1500, MiscSpending 800 and
        ' MiscBalance 300 give 3500 minus 500, which is 3000.
        If _DisplaySpendingBalance Then
            Return AddSpending - AddBalance
        Else
            ' The release balance is spending minus the juvenile fund, each taken at this
            ' transaction. Main balance ignores the juvenile fund entirely.
            Return AddSpending - AddBalance - (MiscSpending - MiscBalance)
        End If
    End Function
    ''' <summary>
    ''' An empty Transactions list sets EOF on the first call, so no detail row prints and the
    ''' footer total stays 0.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Runs after the last fetch, so _TotalAmount already holds every transaction.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' ReportFooter and lblTotalAmount start hidden, so this total prints only if a caller
        ' makes them visible.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResTransextraSimple))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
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
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHDRComment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHDRBillAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalanceHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHDRBillCollect = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.picResident = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtResLocation = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtResName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBillClrAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHDRComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHDRBillAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHDRBillCollect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picResident, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtComment, Me.lblReceipt, Me.lblType, Me.lblDate, Me.lblBillAmount, Me.lblBillClrAmount, Me.lblAmount, Me.lblBalance})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.072222!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount})
        Me.ReportFooter.Height = 0.25!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label11, Me.lblTitlePerPage, Me.Label6, Me.lblHDRComment, Me.Label9, Me.Label13, Me.lblHDRBillAmount, Me.lblBalanceHdr, Me.lblHDRBillCollect, Me.Line3, Me.Line2, Me.picResident, Me.txtResLocation, Me.txtResName, Me.txtBalance, Me.txtAcct})
        Me.PageHeader.Height = 1.790972!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.4375!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.692708!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5625!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.723958!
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
        Me.Shape2.Left = 1.348958!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.348958!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.473958!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.348958!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.473958!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.473958!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.348958!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.473958!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.286458!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 1.375!
        Me.Shape14.Width = 8.75!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 1.6875!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: center"
        Me.Label11.Text = "Type"
        Me.Label11.Top = 1.375!
        Me.Label11.Width = 0.75!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.625!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 1.0625!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: left"
        Me.Label6.Text = "Receipt"
        Me.Label6.Top = 1.375!
        Me.Label6.Width = 0.6875!
        '
        'lblHDRComment
        '
        Me.lblHDRComment.Height = 0.2!
        Me.lblHDRComment.HyperLink = Nothing
        Me.lblHDRComment.Left = 3.6875!
        Me.lblHDRComment.Name = "lblHDRComment"
        Me.lblHDRComment.Style = ""
        Me.lblHDRComment.Text = "Comment"
        Me.lblHDRComment.Top = 1.375!
        Me.lblHDRComment.Width = 1.4375!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 7.4375!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = "Adjust"
        Me.Label9.Top = 1.375!
        Me.Label9.Width = 0.6875!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.875!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 1.375!
        Me.Label13.Width = 0.8125!
        '
        'lblHDRBillAmount
        '
        Me.lblHDRBillAmount.Height = 0.375!
        Me.lblHDRBillAmount.HyperLink = Nothing
        Me.lblHDRBillAmount.Left = 2.4375!
        Me.lblHDRBillAmount.Name = "lblHDRBillAmount"
        Me.lblHDRBillAmount.Style = "text-align: center"
        Me.lblHDRBillAmount.Text = "Bill Amount"
        Me.lblHDRBillAmount.Top = 1.375!
        Me.lblHDRBillAmount.Width = 0.5625!
        '
        'lblBalanceHdr
        '
        Me.lblBalanceHdr.Height = 0.375!
        Me.lblBalanceHdr.HyperLink = Nothing
        Me.lblBalanceHdr.Left = 8.25!
        Me.lblBalanceHdr.Name = "lblBalanceHdr"
        Me.lblBalanceHdr.Style = "text-align: right"
        Me.lblBalanceHdr.Text = "Spend Balance"
        Me.lblBalanceHdr.Top = 1.375!
        Me.lblBalanceHdr.Width = 0.5625!
        '
        'lblHDRBillCollect
        '
        Me.lblHDRBillCollect.Height = 0.375!
        Me.lblHDRBillCollect.HyperLink = Nothing
        Me.lblHDRBillCollect.Left = 3.125!
        Me.lblHDRBillCollect.Name = "lblHDRBillCollect"
        Me.lblHDRBillCollect.Style = "text-align: center"
        Me.lblHDRBillCollect.Text = "Bill Collect"
        Me.lblHDRBillCollect.Top = 1.375!
        Me.lblHDRBillCollect.Width = 0.5!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.375!
        Me.Line3.Width = 8.75!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 8.8125!
        Me.Line3.Y1 = 1.375!
        Me.Line3.Y2 = 1.375!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.75!
        Me.Line2.Width = 8.75!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 8.8125!
        Me.Line2.Y1 = 1.75!
        Me.Line2.Y2 = 1.75!
        '
        'picResident
        '
        Me.picResident.Height = 0.8125!
        Me.picResident.ImageData = Nothing
        Me.picResident.Left = 7.651042!
        Me.picResident.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picResident.Name = "picResident"
        Me.picResident.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picResident.Top = 0.4375!
        Me.picResident.Width = 0.90625!
        '
        'txtResLocation
        '
        Me.txtResLocation.Height = 0.25!
        Me.txtResLocation.Left = 1.4375!
        Me.txtResLocation.Name = "txtResLocation"
        Me.txtResLocation.Style = "font-size: 12pt; text-align: center; ddo-char-set: 1"
        Me.txtResLocation.Text = "BLDG A  WING B ROOM C BUNK 3"
        Me.txtResLocation.Top = 0.375!
        Me.txtResLocation.Width = 6.1875!
        '
        'txtResName
        '
        Me.txtResName.Height = 0.3125!
        Me.txtResName.Left = 1.4375!
        Me.txtResName.Name = "txtResName"
        Me.txtResName.Style = "font-size: 16pt; text-align: center; ddo-char-set: 1"
        Me.txtResName.Text = "198712312:  JOHN DOE"
        Me.txtResName.Top = 0.0625!
        Me.txtResName.Width = 6.1875!
        '
        'txtBalance
        '
        Me.txtBalance.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBalance.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBalance.Height = 0.25!
        Me.txtBalance.Left = 5.580729!
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtBalance.Text = "Balance"
        Me.txtBalance.Top = 0.6875!
        Me.txtBalance.Width = 0.875!
        '
        'txtAcct
        '
        Me.txtAcct.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtAcct.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtAcct.Height = 0.25!
        Me.txtAcct.Left = 2.606771!
        Me.txtAcct.Name = "txtAcct"
        Me.txtAcct.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtAcct.Text = "Account Name"
        Me.txtAcct.Top = 0.6875!
        Me.txtAcct.Width = 2.973958!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 3.6875!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "vertical-align: top"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0!
        Me.txtComment.Width = 3.760417!
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0.0625!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0!
        Me.lblReceipt.Width = 0.813!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 1.6875!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0!
        Me.lblType.Width = 0.75!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.875!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 0.8125!
        '
        'lblBillAmount
        '
        Me.lblBillAmount.CanShrink = True
        Me.lblBillAmount.Height = 0.2!
        Me.lblBillAmount.Left = 2.4375!
        Me.lblBillAmount.Name = "lblBillAmount"
        Me.lblBillAmount.Style = "text-align: right"
        Me.lblBillAmount.Text = "Amount"
        Me.lblBillAmount.Top = 0!
        Me.lblBillAmount.Width = 0.563!
        '
        'lblBillClrAmount
        '
        Me.lblBillClrAmount.Height = 0.2!
        Me.lblBillClrAmount.Left = 3.0625!
        Me.lblBillClrAmount.Name = "lblBillClrAmount"
        Me.lblBillClrAmount.Style = "text-align: right"
        Me.lblBillClrAmount.Text = "Amount"
        Me.lblBillClrAmount.Top = 0!
        Me.lblBillClrAmount.Width = 0.5625!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.Left = 7.4375!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.688!
        '
        'lblBalance
        '
        Me.lblBalance.Height = 0.2!
        Me.lblBalance.Left = 8.1875!
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Text = "Balance"
        Me.lblBalance.Top = 0!
        Me.lblBalance.Width = 0.688!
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
        Me.lblSiteName.Width = 6.5625!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.75!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 8.8125!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.8125!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.5!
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
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.5!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Visible = False
        Me.lblTotalAmount.Width = 0.875!
        '
        'rptResTransextraSimple
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.885417!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: " &
            "bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHDRComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHDRBillAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHDRBillCollect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picResident, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' WithEvents is what lets the Handles clauses bind the Format handlers to these five sections.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHDRComment As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its Location is where PageHeader_Format moves lblHDRComment when the debt columns are
    ''' hidden.
    ''' </summary>
    Private lblHDRBillAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBalanceHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHDRBillCollect As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Zoom size mode scales the loaded photo to fit its box while keeping its proportions.
    ''' </summary>
    Private picResident As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private txtResLocation As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtResName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcct As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its Location is where Detail_Format moves txtComment when the debt columns are hidden.
    ''' </summary>
    Private lblBillAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblBillClrAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Receives either an empty string for invoices or the formatted running balance from
    ''' BalanceAfter.
    ''' </summary>
    Private lblBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
