' Builds a landscape report of the transactions covered by one check, grouped by resident, then by
' each resident's debt, with that debt's payments as detail rows and the resident's other payments
' after the debts. The caller supplies the resident, debt, bill and payment lists and the check
' before the report runs. FetchData advances four cursors (resident, debt, bill payment, extra
' payment) and yields one record per call, setting the bound fields the group headers break on.
' Each Format handler reads those cursors to fill or hide its section and adds signed amounts into
' running totals. Footers roll each total into the next level up and reset it, and the page footer
' counts pages for the page header.
Imports libLockdown
Imports GrapeCity.ActiveReports

''' <summary>
''' Section report fed by hand through FetchData. It walks residents, then each resident's debts
''' (AutoTransactions) with their bill payments as detail rows, then the resident's extra payments.
''' The bound fields EntityID, AutoTransID and ExtraTransID drive the three group breaks.
''' </summary>
Public Class rptTagSweep
    Inherits SectionReport

#Region "  Public Properties  "
	''' <summary>
	''' Shared debt list that FetchData re-filters each time it takes a new resident and then
	''' enumerates through _AutoTransactionEnumerator.
	''' </summary>
	Private _AutoTransactions As New AutoTransactionList
	''' <summary>
	''' Cursor over the filtered debts, recreated per resident in FetchData; _AutoTransaction holds
	''' its current item, or Nothing once the resident's debts are exhausted.
	''' </summary>
	Private _AutoTransactionEnumerator As AutoTransactionList.AutoTransactionEnumerator
	Private _AutoTransaction As AutoTransaction
	Private _Residents As New FinancialEntityList
	Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
	''' <summary>
	''' Current resident; Nothing only before the first record and after the resident enumerator
	''' runs out, which is when FetchData exits early.
	''' </summary>
	Private _Resident As FinancialEntity

	Property AutoTransactions() As AutoTransactionList
		Get
			Return _AutoTransactions
		End Get
		Set(Value As AutoTransactionList)
			_AutoTransactions = Value
			' Registers the field that GroupHeader2.DataField groups on. Without this setter being
			' called, the debt group has no field to break on.
			Me.Fields.Add("AutoTransID")
		End Set
	End Property

	''' <summary>
	''' The check the report is about; the report header prints it and GroupHeader2 uses its posting
	''' date for the remaining-debt figure.
	''' </summary>
	Private _CheckTrans As Transaction

	''' <summary>
	''' Filtered per debt to the payments whose OrigTransactionID is one of that debt's bills, then
	''' walked by _BillPaymentEnumerator into _BillPayment.
	''' </summary>
	Private _BillPayments As New TransactionList
	Private _BillPaymentEnumerator As TransactionList.TransactionsEnumerator
	Private _BillPayment As Transaction

	''' <summary>
	''' Filtered per debt by AutoTransactionID; used both to build the bill ID list for the payment
	''' filter and to look up each payment's original bill.
	''' </summary>
	Private _Bills As New TransactionList
	Private _Bill As Transaction

	''' <summary>
	''' Filtered per resident to payments where the resident is on either side, and walked after the
	''' resident's debts are done.
	''' </summary>
	Private _ExtraBillPayments As New TransactionList
	Private _ExtraBillPaymentEnumerator As TransactionList.TransactionsEnumerator
	Private _ExtraBillPayment As Transaction

	Private _ExtraBills As New TransactionList
	Private _ExtraBill As Transaction

	''' <summary>
	''' Resident subtotal, fed by GroupFooter2 (per-debt totals) and GroupHeader3 (extra payments),
	''' printed and cleared in GroupFooter1.
	''' </summary>
	Private _ResidentTotal As Integer
	''' <summary>
	''' Signed sum of the current debt's detail rows, printed and cleared in GroupFooter2.
	''' </summary>
	Private _PaymentAmount As Integer
	Private _TotalAmount As Int64 'sum of all resident totals
	Private _CurrentGroup As CurrentGroupEnum

	Private Enum CurrentGroupEnum As Integer
		AutoTrans
		ExtraTrans
	End Enum

	''' <summary>
	''' Pages whose footer has been formatted so far; PageHeader_Format reads it, so on page n it
	''' still holds n - 1.
	''' </summary>
	Private _iPageNumber As Int64 = 0

	Private _sTitle As String = ""
	Private _sSubTitle As String = ""

	''' <summary>
	''' Must contain every bill of every debt, because FetchData filters it by AutoTransactionID and
	''' looks up each payment's original bill in it.
	''' </summary>
	Property Bills() As TransactionList
		Get
			Return _Bills
		End Get
		Set(Value As TransactionList)
			_Bills = Value
		End Set
	End Property

	''' <summary>
	''' Must contain the payments to match against each debt's bill IDs; payments whose original
	''' bill is not in Bills leave _Bill as whatever Find returns.
	''' </summary>
	Property BillPayments() As TransactionList
		Get
			Return _BillPayments
		End Get
		Set(Value As TransactionList)
			_BillPayments = Value
		End Set
	End Property

	Property Residents() As FinancialEntityList
		Get
			Return _Residents
		End Get
		Set(Value As FinancialEntityList)
			_Residents = Value

			' The enumerator is created only here, so Residents must be assigned before the report
			' runs, or FetchData has no enumerator to move.
			_ResidentEnumerator = _Residents.GetEnumerator
			' Registers the field that GroupHeader1.DataField groups on. The value is set per
			' resident in FetchData.
			Me.Fields.Add("EntityID")
		End Set
	End Property

	''' <summary>
	''' Must be assigned before the report runs; both ReportHeader_Format and GroupHeader2_Format
	''' read it without a Nothing check.
	''' </summary>
	Property CheckTrans() As Transaction
		Get
			Return _CheckTrans
		End Get
		Set(Value As Transaction)
			_CheckTrans = Value
		End Set
	End Property

	Property ExtraBillPayments() As TransactionList
		Get
			Return _ExtraBillPayments
		End Get
		Set(Value As TransactionList)
			_ExtraBillPayments = Value
			' Registers the field that GroupHeader3.DataField groups on, so each extra payment
			' opens its own group section.
			Me.Fields.Add("ExtraTransID")
		End Set
	End Property

	''' <summary>
	''' Source for looking up the original bill of each extra payment by its OrigTransactionID.
	''' </summary>
	Property ExtraBills() As TransactionList
		Get
			Return _ExtraBills
		End Get
		Set(Value As TransactionList)
			_ExtraBills = Value
		End Set
	End Property

	Property Title() As String
		Get
			Return _sTitle
		End Get
		Set(sValue As String)
			' The document name is also what the viewer or print job shows.
			_sTitle = sValue
			' set page heading
			Me.Document.Name = sValue
		End Set
	End Property

	''' <summary>
	''' Shown under the title in the report header only when it is not empty.
	''' </summary>
	Property SubTitle() As String
		Get
			Return _sSubTitle
		End Get
		Set(sValue As String)
			_sSubTitle = sValue
		End Set
	End Property
#End Region

#Region "  Report Definition  "
	''' <summary>
	''' InitializeComponent builds the sections and binds each group header to its DataField name,
	''' so the properties can be set any time after construction.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'
		' Required for Windows Form Designer support
		'
		InitializeComponent()

	End Sub
#End Region

#Region "Report Sections"
  'Report Header
  Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
  'Page Header
  Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
  'Group Header1
  Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
  'Group Header2
  Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
  'Group Header3
  Private WithEvents GroupHeader3 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
  'Detail
  Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
  'Group Footer3
  Private WithEvents GroupFooter3 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
  'Group Footer2
  Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
  'Group Footer1
  Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
  'Page Footer
  Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
  'Report Footer
  Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
#End Region

#Region "Setup Format Events"
  ''' <summary>
  ''' Setup Page Footer
  ''' </summary>
  ''' <param name="sender">Object that triggered the event</param>
  ''' <param name="e">Parameters specific to the event</param>
  Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
    ' increment total number of pages
    _iPageNumber += 1
    ' Passes the site-name label to the shared footer setup on every page.
    modPrinting.ReportFooterSettings(Me.lblSiteName)

    ' The total page count is appended by txtPageCount, which uses SummaryType.PageCount.
    lblPage.Text = "Page " & _iPageNumber & " of "
    ' Uses the date at render time, so every page of one run shows the same day unless rendering
    ' crosses midnight.
    lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
  End Sub

  ''' <summary>
  ''' Reset so that running the report again numbers pages from 1.
  ''' </summary>
  Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
    ' initialize page number
    _iPageNumber = 0
  End Sub

  ''' <summary>
  ''' Page 1 sees _iPageNumber = 0 and page 2 sees 1, because each page's header formats before its
  ''' own footer increments the counter.
  ''' </summary>
  Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
    ' Show Page Grouping Title instead of Checks Covered
    If _iPageNumber > 0 Then
      Me.lblTitlePerPage.Text = _sTitle
    Else
      Me.lblTitlePerPage.Text = "Transactions Covered by Check"
    End If

    ' _iPageNumber is still 0 on the first page because PageFooter increments it after this runs.
    ' The first page relies on the report header for the title.
    If _iPageNumber = 0 Then
      PageHeader.Visible = False
    Else
      ' From page 2 on, a user option decides whether page headers print at all.
      PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
    End If
  End Sub

  Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
    ' Title is read at format time, so it must be set before the report runs to appear here.
    Me.lblTitle.Text = _sTitle

    ' An empty subtitle hides the label rather than leaving a blank line.
    If _sSubTitle.Length > 0 Then
      Me.lblSubTitle.Text = _sSubTitle
      Me.lblSubTitle.Visible = True
    Else
      Me.lblSubTitle.Visible = False
    End If

    ' CheckTrans must be set before the report runs, because the report header reads it
    ' unconditionally.
    Me.lblCheckNumber.Text = _CheckTrans.CheckNumber
    Me.lblCheckDate.Text = _CheckTrans.DatePosted
    Me.lblCheckPayTo.Text = _CheckTrans.PayableTo
    Me.lblCheckMemo.Text = _CheckTrans.CommentOrig
    ' Shows the check's full written amount; the payments listed below are summed separately, so
    ' the two figures need not agree.
    Me.lblCheckAmount.Text = MoneyFormat(_CheckTrans.WriteAmount)
  End Sub

  ''' <summary>
  ''' Runs once per FetchData record; records where no bill payment is current (debt finished, or
  ''' extra-payment and empty records) are hidden.
  ''' </summary>
  Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
    If _BillPayment Is Nothing = False Then
      Me.Detail.Visible = True
      ' The 24-hour clock keeps several payments on the same day in a distinguishable order.
      Me.lblTransDate.Text = _BillPayment.DatePosted.ToString("MM/dd/yyyy HH:mm")
      Me.lblTransType.Text = _BillPayment.DisplayType
      Me.lblTransID.Text = _BillPayment.TransactionID
      ' _Bill comes from Bills.Find in FetchData, so the row shows the payment's comment followed
      ' by its original bill's comment.
      Me.lblTransComment.Text = _BillPayment.CommentOrig & " - " & _Bill.CommentOrig
      Me.lblTransAmount.Text = MoneyFormat(_BillPayment.WriteAmount)

      ' Positive when the resident is the primary entity and negated when the resident is on the
      ' secondary side. Only the signed value goes into the debt total.
      If _BillPayment.PrimaryEntityID = _Resident.EntityID Then
        lblTransAmount.Text = MoneyFormat(_BillPayment.WriteAmount)
        ' Example: payments of 300 with the resident primary and 200 with the resident secondary
        ' print as 300 and -200 and leave _PaymentAmount at 100.
        _PaymentAmount += _BillPayment.WriteAmount
      Else
        lblTransAmount.Text = MoneyFormat(-_BillPayment.WriteAmount)
        _PaymentAmount += -_BillPayment.WriteAmount
      End If
    Else
      Me.Detail.Visible = False
    End If
  End Sub

  ''' <summary>
  ''' Trace for a resident with one debt holding one payment and one extra payment: call 1 yields
  ''' resident/debt/payment; call 2 finds no more payments and yields the debt with Detail hidden;
  ''' call 3 finds no more debts and yields the extra payment; call 4 finds no more extra payments
  ''' and yields an all-empty record; call 5 moves to the next resident.
  ''' </summary>
  Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
    ' A record is produced on every call until the resident enumerator runs out, including "empty"
    ' records where every cursor is Nothing and the sections hide themselves.
    eArgs.EOF = False

    '---------------------------------------
    'get new resident 
    '---------------------------------------
    If _ExtraBillPayment Is Nothing Then
      If _AutoTransaction Is Nothing Then
        If _BillPayment Is Nothing Then
          ' A new resident is taken only when the extra payment, debt and bill payment cursors are
          ' all Nothing, meaning the previous resident's debts and extra payments are finished.
          If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current

            'get all of resident's active tagsweep AutoTrans and order them by start date
            _AutoTransactions.ActivateFilter("EntityID = " & _Resident.EntityID, "DateStart ASC")
            _AutoTransactionEnumerator = _AutoTransactions.GetEnumerator()

            '#40651 - Display Additional Transactions (Tag Sweep)
            _ExtraBillPayments.ActivateFilter("PrimaryEntityID = " & _Resident.EntityID & " OR SecEntityID = " & _Resident.EntityID, "DatePosted ASC")
            _ExtraBillPaymentEnumerator = _ExtraBillPayments.GetEnumerator()

            'bind new resident to columns
            Me.Fields("EntityID").Value = _Resident.EntityID

          Else
            ' Ending the data here lets the last open groups close, so their footers and the
            ' report footer format afterwards.
            eArgs.EOF = True
            _Resident = Nothing
          End If
        End If
      End If
    End If

    'exit if out of residents
    If _Resident Is Nothing Then Exit Sub

    '---------------------------------------
    '  get new billpayment
    '---------------------------------------
    If _BillPayment Is Nothing Then
      Dim sFilter As String
      Dim billIds As String

      ' With no debts for the resident, the branch below clears the debt cursors so control goes
      ' straight to the extra payments.
      If _AutoTransactions.Count > 0 Then
        If _AutoTransactionEnumerator.MoveNext() Then
          eArgs.EOF = False
          _AutoTransaction = _AutoTransactionEnumerator.Current
          ' A new value here differs from the previous record, which starts a new GroupHeader2
          ' section for this debt.
          Me.Fields("AutoTransID").Value = _AutoTransaction.AutoTransactionID

          'get all the bills under that autotrans, sorting by date posted ascending
          _Bills.ActivateFilter("AutoTransactionID = " & _AutoTransaction.AutoTransactionID, "DatePosted ASC")

          'PKey#46553- Resident AutoTrans Report / Tag Sweep - Total of Payments less than Check Amount
          '   Use the transaction's origtransactionId to determine if a transaction is a payment (paypayments by the same entityid used in autotrans escaping the condition "TransTypeGroup = 8 AND Source = 3", i.e. the only bill transaction type that can increments from daily debt processing
          billIds = _Bills.BuildTransactionIDList()
          ' Bill payments are tied to the debt through OrigTransactionID pointing at one of this
          ' debt's bills, not through the entity.
          sFilter = "OrigTransactionID IN " & billIds

          ' Both the bill filter and the payment filter are replaced for every debt, so only the
          ' current debt's bills and payments are visible to the cursors below.
          _BillPayments.ActivateFilter(sFilter, "DatePosted ASC")
          _BillPaymentEnumerator = _BillPayments.GetEnumerator
        Else
          ' This debt list is finished, so the code falls through to the extra payments below.
          _AutoTransaction = Nothing
        End If
      Else
        ' Clearing all three keeps the resident-level checks at the top of FetchData consistent
        ' for the next call.
        _AutoTransaction = Nothing
        _BillPayment = Nothing
        _Bill = Nothing
      End If

      ' Extra payments start only after every debt of the resident is done, so they always print
      ' after the debt groups.
      If _AutoTransaction Is Nothing Then
        '#40651 - Display Additional Transactions (Tag Sweep)
        If _ExtraBillPayments.Count > 0 Then
          ' The extra-payment enumerator was created when the resident was taken, so it starts
          ' from the first extra payment for each resident.
          If _ExtraBillPaymentEnumerator.MoveNext() Then
            eArgs.EOF = False
            _ExtraBillPayment = _ExtraBillPaymentEnumerator.Current
            ' ExtraBills must hold the original of every extra payment, because
            ' GroupHeader3_Format reads its comment.
            _ExtraBill = _ExtraBills.Find(_ExtraBillPayment.OrigTransactionID)
            ' A distinct value per extra payment forces a group break, which makes each one print
            ' as its own header row.
            Me.Fields("ExtraTransID").Value = _ExtraBillPayment.TransactionID
          Else
            ' Clearing the cursor here makes the next call see every cursor as Nothing and take
            ' the next resident.
            _ExtraBillPayment = Nothing
            _ExtraBill = Nothing
          End If
        Else
          _ExtraBillPayment = Nothing
          _ExtraBill = Nothing
        End If
      End If

    End If

    ' Only runs when a debt is current, so extra-payment records never touch the bill-payment
    ' cursor.
    If _AutoTransaction Is Nothing = False Then
      If _BillPaymentEnumerator.MoveNext Then
        eArgs.EOF = False
        _BillPayment = _BillPaymentEnumerator.Current
        ' Bills must hold the original of every payment, because Detail_Format reads its comment.
        _Bill = _Bills.Find(_BillPayment.OrigTransactionID)
      Else
        ' When a debt's payments run out, one more record is emitted with Detail hidden. This is
        ' also what lets a debt with no payments still print its header and a zero footer.
        _BillPayment = Nothing
        _Bill = Nothing
      End If
    End If
  End Sub

  ''' <summary>
  ''' _TotalAmount is filled by GroupFooter1 as each resident group closes, which happens before the
  ''' report footer formats.
  ''' </summary>
  Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
    Me.lblTotalAmount.Text = MoneyFormat(_TotalAmount)
  End Sub

  Private Sub GroupHeader2_Format(sender As Object, e As EventArgs) Handles GroupHeader2.Format
    Dim sStatus As String
    Dim bIsFullIndefinite As Boolean = False

    ' Hidden for records that carry no debt, such as a resident's extra payments or the all-empty
    ' record.
    If _AutoTransaction Is Nothing = False Then
      Me.GroupHeader2.Visible = True
      Me.lblAutoTransNumber.Text = _AutoTransaction.AutoTransactionID
      Me.lblTagName.Text = _AutoTransaction.Comment

      ' Cancelled takes precedence over Paid, so an inactive debt with nothing remaining still
      ' shows Cancelled.
      If _AutoTransaction.IsActive = False Then
        sStatus = "Cancelled"
      ElseIf _AutoTransaction.GetAmountRemaining() = 0 Then
        sStatus = "Paid"
      Else
        sStatus = "Active"
      End If
      Me.lblDebtStatus.Text = sStatus

      'ensure date logic is not case duplication, not meaningful anymore for full indefinite(2017/09/25 also for daily debt so no check on RuleID)
      If DateDiff(DateInterval.Year, _AutoTransaction.DateStart, _AutoTransaction.DateEnd) >= 49 AndAlso _AutoTransaction.ProcessingMethod = AutoTransaction.ProcessingMethods.ByEndDate Then
        bIsFullIndefinite = True
      End If

      ' One-time debts use the stored TotalAmount. Other methods use GetTotalAmount.
      If _AutoTransaction.ProcessingMethod = AutoTransaction.ProcessingMethods.ByTotalAmount Then
        Me.lblTotalDebt.Text = MoneyFormat(_AutoTransaction.TotalAmount)
      Else
        If bIsFullIndefinite = True Then
          Me.lblTotalDebt.Text = "Indefinite"
        Else
          Me.lblTotalDebt.Text = MoneyFormat(_AutoTransaction.GetTotalAmount)
        End If
      End If

      If bIsFullIndefinite = True Then
        ' Indefinite applies regardless of method, so a ByEndDate debt spanning 49 or more
        ' calendar years shows Indefinite here.
        Me.lblRemainingDebt.Text = "Indefinite"
      Else
        ' Remaining debt is taken as of the check's posting date, not the print date, so a reprint
        ' shows the same figure.
        Me.lblRemainingDebt.Text = MoneyFormat(_AutoTransaction.GetAmountRemainingOnDate(MaxMinuteDate(_CheckTrans.DatePosted)))
      End If
    Else
      Me.GroupHeader2.Visible = False
    End If
  End Sub

  Private Sub GroupFooter2_Format(sender As Object, e As EventArgs) Handles GroupFooter2.Format

    ' The footer follows the debt header. When no debt is current, _PaymentAmount stays 0 because
    ' Detail adds nothing.
    Me.GroupFooter2.Visible = Me.GroupHeader2.Visible
    ' Example: after rows of 300 and -200 this prints 100, then the resident total grows by 100
    ' and the debt total returns to 0 for the next debt.
    Me.lblPayment.Text = MoneyFormat(_PaymentAmount)
    ' Roll the debt total into the resident total before resetting it. Swapping these lines loses
    ' each debt's payments.
    _ResidentTotal += _PaymentAmount
    _PaymentAmount = 0
  End Sub

  Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
    Me.GroupFooter1.Visible = Me.GroupHeader1.Visible
    ' Prints the sum of the resident's per-debt totals plus signed extra payments, then rolls it
    ' into the grand total and clears it.
    Me.lblResidentTotal.Text = MoneyFormat(_ResidentTotal)
    ' The overall total is Int64 while each resident total is Integer, so only the grand sum is
    ' widened.
    _TotalAmount += _ResidentTotal
    _ResidentTotal = 0
  End Sub

  ''' <summary>
  ''' Formats once per change of the EntityID field, which FetchData sets when it takes a new
  ''' resident.
  ''' </summary>
  Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
    Dim sStatus As String

    If _Resident Is Nothing = False Then
      Me.GroupHeader1.Visible = True
      Me.lblResidentName.Text = _Resident.DisplayNameID

      ' Residents that are not active print as Released.
      If _Resident.IsActive = False Then
        sStatus = "Released"
      Else
        sStatus = "Active"
      End If
      Me.lblResidentStatus.Text = sStatus

      '34760: Set tag sweep headers to hidden when no autotransactions are found
      'If no autotrans then hide heading fields
      If _AutoTransactions.Count <= 0 Then
        ' The PAGE labels sit on the page header, so their visibility set here for one resident
        ' carries over to the following pages until another resident changes it.
        Me.lblTagNameHDR.Visible = False
        Me.lblTagNamePAGE.Visible = False
        Me.lblTotalDebtHDR.Visible = False
        Me.lblTotalDebtPAGE.Visible = False
        Me.lblRemainingHDR.Visible = False
        Me.lblRemainingPAGE.Visible = False
        Me.lblDebtStatusHDR.Visible = False
        Me.lblDebtStatusPAGE.Visible = False
      Else
        ' Restored for every resident with debts, since the labels keep whatever visibility the
        ' previous resident left.
        Me.lblTagNameHDR.Visible = True
        Me.lblTagNamePAGE.Visible = True
        Me.lblTotalDebtHDR.Visible = True
        Me.lblTotalDebtPAGE.Visible = True
        Me.lblRemainingHDR.Visible = True
        Me.lblRemainingPAGE.Visible = True
        Me.lblDebtStatusHDR.Visible = True
        Me.lblDebtStatusPAGE.Visible = True
      End If

    Else
      Me.GroupHeader1.Visible = False
    End If
  End Sub

  ''' <summary>
  ''' Formats when the ExtraTransID field changes, which FetchData sets to each extra payment's own
  ''' transaction ID.
  ''' </summary>
  Private Sub GroupHeader3_Format(sender As Object, e As EventArgs) Handles GroupHeader3.Format
    If _ExtraBillPayment Is Nothing = False Then
      Me.GroupHeader3.Visible = True
      Me.lblExtraTransID.Text = _ExtraBillPayment.TransactionID
      Me.lblExtraTransDate.Text = _ExtraBillPayment.DatePosted.ToString("MM/dd/yyyy HH:mm")
      ' Unlike Detail, passes the resident so the displayed type can reflect which side of the
      ' payment the resident is on.
      Me.lblExtraTransType.Text = _ExtraBillPayment.DisplayType(_Resident)
      ' _ExtraBill comes from ExtraBills.Find on the payment's OrigTransactionID in FetchData.
      Me.lblExtraTransComment.Text = _ExtraBillPayment.CommentOrig & " - " & _ExtraBill.CommentOrig

      ' Extra payments go straight into the resident total and bypass _PaymentAmount, so they
      ' never appear in a debt footer.
      If _ExtraBillPayment.PrimaryEntityID = _Resident.EntityID Then
        lblExtraTransAmount.Text = MoneyFormat(_ExtraBillPayment.WriteAmount)
        ' Example: an extra payment of 50 with the resident as primary adds 50; with the resident
        ' on the secondary side it prints -50 and subtracts 50.
        _ResidentTotal += _ExtraBillPayment.WriteAmount
      Else
        lblExtraTransAmount.Text = MoneyFormat(-_ExtraBillPayment.WriteAmount)
        _ResidentTotal += -_ExtraBillPayment.WriteAmount
      End If
    Else
      GroupHeader3.Visible = False
    End If
  End Sub
#End Region

#Region "  Report Section Properties  "
    Private Shape16 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    ''' <summary>
    ''' Filled from Title in ReportHeader_Format; its designer text is only a placeholder.
    ''' </summary>
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Starts hidden and is shown only when SubTitle is not empty.
    ''' </summary>
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    ''' <summary>
    ''' The check labels below are filled from CheckTrans in ReportHeader_Format; the numbered
    ''' labels beside them are fixed column captions.
    ''' </summary>
    Private lblCheckMemo As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblCheckAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCheckPayTo As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCheckDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCheckNumber As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Starts hidden in the designer; PageHeader_Format sets its text but does not change its
    ''' visibility.
    ''' </summary>
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape19 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Line17 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line18 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblDebtNumberPAGE As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' The PAGE heading labels repeat the group header's column captions on each page header and
    ''' are toggled with them in GroupHeader1_Format.
    ''' </summary>
    Private lblTagNamePAGE As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalDebtPAGE As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPaymentPAGE As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDebtStatusPAGE As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblRemainingPAGE As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblResidentName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape18 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Line11 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line12 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblDebtNumberHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' The HDR heading labels are the column captions shown under each resident's name.
    ''' </summary>
    Private lblTagNameHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalDebtHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPaymentHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDebtStatusHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblRemainingHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblResidentStatus As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' The debt-row labels below are filled from the current debt in GroupHeader2_Format.
    ''' </summary>
    Private lblAutoTransNumber As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTagName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalDebt As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDebtStatus As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblRemainingDebt As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line13 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line14 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    ''' <summary>
    ''' The extra-payment labels below are filled in GroupHeader3_Format, one header section per
    ''' extra payment.
    ''' </summary>
    Private lblExtraTransID As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblExtraTransType As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblExtraTransAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line15 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line16 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblExtraTransDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' A TextBox rather than a Label, like lblTransComment, for the joined payment and bill
    ''' comment.
    ''' </summary>
    Private lblExtraTransComment As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    ''' <summary>
    ''' The detail-row labels below are filled from the current bill payment in Detail_Format.
    ''' </summary>
    Private lblTransDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTransType As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTransID As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTransAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTransComment As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Label50 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Shows each debt's signed payment total in GroupFooter2.
    ''' </summary>
    Private lblPayment As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblResidentTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label62 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    ''' <summary>
    ''' Shows "Page n of ", and txtPageCount next to it supplies the total.
    ''' </summary>
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Uses SummaryType.PageCount, so the engine fills in the total number of pages.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Shows the grand total of all resident totals in the report footer; its designer text is only
    ''' a placeholder.
    ''' </summary>
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
#End Region

#Region "Initialize Component Function"
  ''' <summary>
  ''' Report Initialization
  ''' </summary>
  ''' <remarks>
  ''' Do not change this code, it was re-factored to allow 
  ''' preserving the code through visual studio refactoring.
  ''' </remarks>
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTagSweep))
    Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
    Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
    Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
    Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
    Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
    Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
    Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
    Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
    Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
    Me.GroupHeader3 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
    Me.GroupFooter3 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
    Me.Shape16 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.lblCheckMemo = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblCheckAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCheckPayTo = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCheckDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCheckNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Shape19 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblDebtNumberPAGE = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTagNamePAGE = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTotalDebtPAGE = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblPaymentPAGE = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDebtStatusPAGE = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblRemainingPAGE = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblResidentName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Shape18 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblDebtNumberHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTagNameHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTotalDebtHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblPaymentHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDebtStatusHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblRemainingHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblResidentStatus = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblAutoTransNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTagName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTotalDebt = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDebtStatus = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblRemainingDebt = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblExtraTransID = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblExtraTransType = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblExtraTransAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblExtraTransDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblExtraTransComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblTransDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTransType = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTransID = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTransAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTransComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Label50 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblPayment = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblResidentTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label62 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCheckMemo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCheckAmount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCheckPayTo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCheckDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCheckNumber, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDebtNumberPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTagNamePAGE, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTotalDebtPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPaymentPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDebtStatusPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblRemainingPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDebtNumberHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTagNameHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTotalDebtHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPaymentHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDebtStatusHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblRemainingHDR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblResidentStatus, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblAutoTransNumber, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTagName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTotalDebt, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDebtStatus, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblRemainingDebt, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblExtraTransID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblExtraTransType, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblExtraTransAmount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblExtraTransDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblExtraTransComment, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTransDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTransType, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTransID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTransAmount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTransComment, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label50, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPayment, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblResidentTotal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label62, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Detail
    '
    Me.Detail.ColumnSpacing = 0!
    Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTransDate, Me.lblTransType, Me.lblTransID, Me.lblTransAmount, Me.lblTransComment})
    Me.Detail.Height = 0.3847222!
    Me.Detail.KeepTogether = True
    Me.Detail.Name = "Detail"
    '
    'ReportHeader
    '
    Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape16, Me.Shape15, Me.lblTitle, Me.lblSubTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblCheckMemo, Me.Line7, Me.Line6, Me.lblCheckAmount, Me.Label13, Me.Label12, Me.Label11, Me.lblCheckPayTo, Me.lblCheckDate, Me.Label10, Me.Label9, Me.lblCheckNumber})
    Me.ReportHeader.Height = 1.9375!
    Me.ReportHeader.Name = "ReportHeader"
    '
    'ReportFooter
    '
    Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label8, Me.lblTotalAmount, Me.Line4, Me.Line5})
    Me.ReportFooter.Height = 0.3020833!
    Me.ReportFooter.Name = "ReportFooter"
    '
    'PageHeader
    '
    Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape19, Me.Line17, Me.Line18, Me.lblDebtNumberPAGE, Me.lblTagNamePAGE, Me.lblTotalDebtPAGE, Me.lblPaymentPAGE, Me.lblDebtStatusPAGE, Me.lblRemainingPAGE})
    Me.PageHeader.Height = 0.5416667!
    Me.PageHeader.Name = "PageHeader"
    '
    'PageFooter
    '
    Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
    Me.PageFooter.Height = 0.3020833!
    Me.PageFooter.Name = "PageFooter"
    '
    'GroupHeader1
    '
    Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblResidentName, Me.Shape18, Me.Line11, Me.Line12, Me.lblDebtNumberHDR, Me.lblTagNameHDR, Me.lblTotalDebtHDR, Me.lblPaymentHDR, Me.lblDebtStatusHDR, Me.lblRemainingHDR, Me.lblResidentStatus})
    Me.GroupHeader1.DataField = "EntityID"
    Me.GroupHeader1.Height = 0.5416667!
    Me.GroupHeader1.KeepTogether = True
    Me.GroupHeader1.Name = "GroupHeader1"
    '
    'GroupFooter1
    '
    Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblResidentTotal, Me.Label62})
    Me.GroupFooter1.Height = 0.28125!
    Me.GroupFooter1.Name = "GroupFooter1"
    '
    'GroupHeader2
    '
    Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAutoTransNumber, Me.lblTagName, Me.lblTotalDebt, Me.lblDebtStatus, Me.lblRemainingDebt, Me.Line13, Me.Line14})
    Me.GroupHeader2.DataField = "AutoTransID"
    Me.GroupHeader2.Height = 0.3020833!
    Me.GroupHeader2.KeepTogether = True
    Me.GroupHeader2.Name = "GroupHeader2"
    '
    'GroupFooter2
    '
    Me.GroupFooter2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label50, Me.lblPayment})
    Me.GroupFooter2.Height = 0.2909722!
    Me.GroupFooter2.Name = "GroupFooter2"
    Me.GroupFooter2.Visible = False
    '
    'GroupHeader3
    '
    Me.GroupHeader3.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblExtraTransID, Me.lblExtraTransType, Me.lblExtraTransAmount, Me.Line15, Me.Line16, Me.lblExtraTransDate, Me.lblExtraTransComment})
    Me.GroupHeader3.DataField = "ExtraTransID"
    Me.GroupHeader3.Height = 0.46875!
    Me.GroupHeader3.KeepTogether = True
    Me.GroupHeader3.Name = "GroupHeader3"
    '
    'GroupFooter3
    '
    Me.GroupFooter3.Height = 0.04166667!
    Me.GroupFooter3.Name = "GroupFooter3"
    Me.GroupFooter3.Visible = False
    '
    'Shape16
    '
    Me.Shape16.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
    Me.Shape16.Height = 0.1875!
    Me.Shape16.Left = 1.0!
    Me.Shape16.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
    Me.Shape16.Name = "Shape16"
    Me.Shape16.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
    Me.Shape16.Top = 1.125!
    Me.Shape16.Width = 8.0!
    '
    'Shape15
    '
    Me.Shape15.Height = 0.875!
    Me.Shape15.Left = 1.0!
    Me.Shape15.Name = "Shape15"
    Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
    Me.Shape15.Top = 1.0!
    Me.Shape15.Width = 8.0!
    '
    'lblTitle
    '
    Me.lblTitle.Height = 0.5625!
    Me.lblTitle.HyperLink = Nothing
    Me.lblTitle.Left = 2.25!
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
    Me.lblTitle.Text = "Title"
    Me.lblTitle.Top = 0.0625!
    Me.lblTitle.Width = 5.5!
    '
    'lblSubTitle
    '
    Me.lblSubTitle.Height = 0.2!
    Me.lblSubTitle.HyperLink = Nothing
    Me.lblSubTitle.Left = 2.25!
    Me.lblSubTitle.Name = "lblSubTitle"
    Me.lblSubTitle.Style = "text-align: center"
    Me.lblSubTitle.Text = "Subtitle"
    Me.lblSubTitle.Top = 0.625!
    Me.lblSubTitle.Visible = False
    Me.lblSubTitle.Width = 5.5!
    '
    'Shape2
    '
    Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape2.Height = 0.075!
    Me.Shape2.Left = 1.875!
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
    Me.Shape3.Left = 1.875!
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
    Me.Shape4.Left = 2.0!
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
    Me.Shape5.Left = 1.875!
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
    Me.Shape8.Left = 8.0!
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
    Me.Shape11.Left = 8.0!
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
    Me.Shape12.Left = 7.875!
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
    Me.Shape13.Left = 8.0!
    Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape13.Name = "Shape13"
    Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
    Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape13.Top = 0.125!
    Me.Shape13.Width = 0.0625!
    '
    'Shape1
    '
    Me.Shape1.Height = 0.5625!
    Me.Shape1.Left = 1.8125!
    Me.Shape1.Name = "Shape1"
    Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
    Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape1.Top = 0.0625!
    Me.Shape1.Width = 6.3125!
    '
    'lblCheckMemo
    '
    Me.lblCheckMemo.Height = 0.5!
    Me.lblCheckMemo.HyperLink = Nothing
    Me.lblCheckMemo.Left = 4.6875!
    Me.lblCheckMemo.Name = "lblCheckMemo"
    Me.lblCheckMemo.Style = ""
    Me.lblCheckMemo.Text = "Memo"
    Me.lblCheckMemo.Top = 1.375!
    Me.lblCheckMemo.Width = 3.3125!
    '
    'Line7
    '
    Me.Line7.Height = 0.0!
    Me.Line7.Left = 1.0!
    Me.Line7.LineWeight = 1.0!
    Me.Line7.Name = "Line7"
    Me.Line7.Top = 1.3125!
    Me.Line7.Width = 8.0!
    Me.Line7.X1 = 9.0!
    Me.Line7.X2 = 1.0!
    Me.Line7.Y1 = 1.3125!
    Me.Line7.Y2 = 1.3125!
    '
    'Line6
    '
    Me.Line6.Height = 0.0!
    Me.Line6.Left = 1.0!
    Me.Line6.LineWeight = 1.0!
    Me.Line6.Name = "Line6"
    Me.Line6.Top = 1.125!
    Me.Line6.Width = 8.0!
    Me.Line6.X1 = 9.0!
    Me.Line6.X2 = 1.0!
    Me.Line6.Y1 = 1.125!
    Me.Line6.Y2 = 1.125!
    '
    'lblCheckAmount
    '
    Me.lblCheckAmount.Height = 0.1875!
    Me.lblCheckAmount.HyperLink = Nothing
    Me.lblCheckAmount.Left = 8.0!
    Me.lblCheckAmount.Name = "lblCheckAmount"
    Me.lblCheckAmount.Style = "text-align: right"
    Me.lblCheckAmount.Text = "Amount"
    Me.lblCheckAmount.Top = 1.375!
    Me.lblCheckAmount.Width = 1.0!
    '
    'Label13
    '
    Me.Label13.Height = 0.1875!
    Me.Label13.HyperLink = Nothing
    Me.Label13.Left = 8.0!
    Me.Label13.Name = "Label13"
    Me.Label13.Style = "text-align: right"
    Me.Label13.Text = "Amount"
    Me.Label13.Top = 1.125!
    Me.Label13.Width = 1.0!
    '
    'Label12
    '
    Me.Label12.Height = 0.1875!
    Me.Label12.HyperLink = Nothing
    Me.Label12.Left = 4.6875!
    Me.Label12.Name = "Label12"
    Me.Label12.Style = ""
    Me.Label12.Text = "Memo"
    Me.Label12.Top = 1.125!
    Me.Label12.Width = 2.1875!
    '
    'Label11
    '
    Me.Label11.Height = 0.1875!
    Me.Label11.HyperLink = Nothing
    Me.Label11.Left = 2.875!
    Me.Label11.Name = "Label11"
    Me.Label11.Style = ""
    Me.Label11.Text = "Payable To"
    Me.Label11.Top = 1.125!
    Me.Label11.Width = 1.8125!
    '
    'lblCheckPayTo
    '
    Me.lblCheckPayTo.Height = 0.1875!
    Me.lblCheckPayTo.HyperLink = Nothing
    Me.lblCheckPayTo.Left = 2.875!
    Me.lblCheckPayTo.Name = "lblCheckPayTo"
    Me.lblCheckPayTo.Style = ""
    Me.lblCheckPayTo.Text = "Payable To"
    Me.lblCheckPayTo.Top = 1.375!
    Me.lblCheckPayTo.Width = 1.8125!
    '
    'lblCheckDate
    '
    Me.lblCheckDate.Height = 0.1875!
    Me.lblCheckDate.HyperLink = Nothing
    Me.lblCheckDate.Left = 1.875!
    Me.lblCheckDate.Name = "lblCheckDate"
    Me.lblCheckDate.Style = ""
    Me.lblCheckDate.Text = "Date"
    Me.lblCheckDate.Top = 1.375!
    Me.lblCheckDate.Width = 1.0!
    '
    'Label10
    '
    Me.Label10.Height = 0.1875!
    Me.Label10.HyperLink = Nothing
    Me.Label10.Left = 1.875!
    Me.Label10.Name = "Label10"
    Me.Label10.Style = ""
    Me.Label10.Text = "Date"
    Me.Label10.Top = 1.125!
    Me.Label10.Width = 1.0!
    '
    'Label9
    '
    Me.Label9.Height = 0.1875!
    Me.Label9.HyperLink = Nothing
    Me.Label9.Left = 1.0!
    Me.Label9.Name = "Label9"
    Me.Label9.Style = ""
    Me.Label9.Text = "Check #"
    Me.Label9.Top = 1.125!
    Me.Label9.Width = 0.875!
    '
    'lblCheckNumber
    '
    Me.lblCheckNumber.Height = 0.1875!
    Me.lblCheckNumber.HyperLink = Nothing
    Me.lblCheckNumber.Left = 1.0!
    Me.lblCheckNumber.Name = "lblCheckNumber"
    Me.lblCheckNumber.Style = ""
    Me.lblCheckNumber.Text = "Check #"
    Me.lblCheckNumber.Top = 1.375!
    Me.lblCheckNumber.Width = 0.875!
    '
    'lblTitlePerPage
    '
    Me.lblTitlePerPage.Height = 0.25!
    Me.lblTitlePerPage.HyperLink = Nothing
    Me.lblTitlePerPage.Left = 2.25!
    Me.lblTitlePerPage.Name = "lblTitlePerPage"
    Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
    Me.lblTitlePerPage.Text = "Title"
    Me.lblTitlePerPage.Top = 0.0!
    Me.lblTitlePerPage.Visible = False
    Me.lblTitlePerPage.Width = 5.5!
    '
    'Shape19
    '
    Me.Shape19.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
    Me.Shape19.Height = 0.1875!
    Me.Shape19.Left = 0.5625!
    Me.Shape19.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
    Me.Shape19.Name = "Shape19"
    Me.Shape19.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
    Me.Shape19.Top = 0.3125!
    Me.Shape19.Width = 9.375!
    '
    'Line17
    '
    Me.Line17.Height = 0.0!
    Me.Line17.Left = 0.5625!
    Me.Line17.LineWeight = 1.0!
    Me.Line17.Name = "Line17"
    Me.Line17.Top = 0.5!
    Me.Line17.Width = 9.375!
    Me.Line17.X1 = 0.5625!
    Me.Line17.X2 = 9.9375!
    Me.Line17.Y1 = 0.5!
    Me.Line17.Y2 = 0.5!
    '
    'Line18
    '
    Me.Line18.Height = 0.0!
    Me.Line18.Left = 0.5625!
    Me.Line18.LineWeight = 1.0!
    Me.Line18.Name = "Line18"
    Me.Line18.Top = 0.3125!
    Me.Line18.Width = 9.375!
    Me.Line18.X1 = 0.5625!
    Me.Line18.X2 = 9.9375!
    Me.Line18.Y1 = 0.3125!
    Me.Line18.Y2 = 0.3125!
    '
    'lblDebtNumberPAGE
    '
    Me.lblDebtNumberPAGE.Height = 0.1875!
    Me.lblDebtNumberPAGE.HyperLink = Nothing
    Me.lblDebtNumberPAGE.Left = 0.5625!
    Me.lblDebtNumberPAGE.Name = "lblDebtNumberPAGE"
    Me.lblDebtNumberPAGE.Style = ""
    Me.lblDebtNumberPAGE.Text = "Debt #"
    Me.lblDebtNumberPAGE.Top = 0.3125!
    Me.lblDebtNumberPAGE.Width = 1.1875!
    '
    'lblTagNamePAGE
    '
    Me.lblTagNamePAGE.Height = 0.1875!
    Me.lblTagNamePAGE.HyperLink = Nothing
    Me.lblTagNamePAGE.Left = 1.8125!
    Me.lblTagNamePAGE.Name = "lblTagNamePAGE"
    Me.lblTagNamePAGE.Style = ""
    Me.lblTagNamePAGE.Text = "Tag"
    Me.lblTagNamePAGE.Top = 0.3125!
    Me.lblTagNamePAGE.Width = 2.3125!
    '
    'lblTotalDebtPAGE
    '
    Me.lblTotalDebtPAGE.Height = 0.1875!
    Me.lblTotalDebtPAGE.HyperLink = Nothing
    Me.lblTotalDebtPAGE.Left = 7.1875!
    Me.lblTotalDebtPAGE.Name = "lblTotalDebtPAGE"
    Me.lblTotalDebtPAGE.Style = "text-align: right"
    Me.lblTotalDebtPAGE.Text = "Debt"
    Me.lblTotalDebtPAGE.Top = 0.3125!
    Me.lblTotalDebtPAGE.Width = 0.9375!
    '
    'lblPaymentPAGE
    '
    Me.lblPaymentPAGE.Height = 0.1875!
    Me.lblPaymentPAGE.HyperLink = Nothing
    Me.lblPaymentPAGE.Left = 9.0625!
    Me.lblPaymentPAGE.Name = "lblPaymentPAGE"
    Me.lblPaymentPAGE.Style = "text-align: right"
    Me.lblPaymentPAGE.Text = "Payment"
    Me.lblPaymentPAGE.Top = 0.3125!
    Me.lblPaymentPAGE.Width = 0.875!
    '
    'lblDebtStatusPAGE
    '
    Me.lblDebtStatusPAGE.Height = 0.1875!
    Me.lblDebtStatusPAGE.HyperLink = Nothing
    Me.lblDebtStatusPAGE.Left = 6.0!
    Me.lblDebtStatusPAGE.Name = "lblDebtStatusPAGE"
    Me.lblDebtStatusPAGE.Style = ""
    Me.lblDebtStatusPAGE.Text = "Debt Stat."
    Me.lblDebtStatusPAGE.Top = 0.3125!
    Me.lblDebtStatusPAGE.Width = 1.1875!
    '
    'lblRemainingPAGE
    '
    Me.lblRemainingPAGE.Height = 0.1875!
    Me.lblRemainingPAGE.HyperLink = Nothing
    Me.lblRemainingPAGE.Left = 8.125!
    Me.lblRemainingPAGE.Name = "lblRemainingPAGE"
    Me.lblRemainingPAGE.Style = "text-align: right"
    Me.lblRemainingPAGE.Text = "Remaining"
    Me.lblRemainingPAGE.Top = 0.3125!
    Me.lblRemainingPAGE.Width = 0.9375!
    '
    'lblResidentName
    '
    Me.lblResidentName.Height = 0.1875!
    Me.lblResidentName.HyperLink = Nothing
    Me.lblResidentName.Left = 0.0625!
    Me.lblResidentName.Name = "lblResidentName"
    Me.lblResidentName.Style = ""
    Me.lblResidentName.Text = "Resident"
    Me.lblResidentName.Top = 0.0625!
    Me.lblResidentName.Width = 3.5!
    '
    'Shape18
    '
    Me.Shape18.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
    Me.Shape18.Height = 0.1875!
    Me.Shape18.Left = 0.5625!
    Me.Shape18.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
    Me.Shape18.Name = "Shape18"
    Me.Shape18.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
    Me.Shape18.Top = 0.3125!
    Me.Shape18.Width = 9.375!
    '
    'Line11
    '
    Me.Line11.Height = 0.0!
    Me.Line11.Left = 0.5625!
    Me.Line11.LineWeight = 1.0!
    Me.Line11.Name = "Line11"
    Me.Line11.Top = 0.5!
    Me.Line11.Width = 9.375!
    Me.Line11.X1 = 0.5625!
    Me.Line11.X2 = 9.9375!
    Me.Line11.Y1 = 0.5!
    Me.Line11.Y2 = 0.5!
    '
    'Line12
    '
    Me.Line12.Height = 0.0!
    Me.Line12.Left = 0.5625!
    Me.Line12.LineWeight = 1.0!
    Me.Line12.Name = "Line12"
    Me.Line12.Top = 0.3125!
    Me.Line12.Width = 9.375!
    Me.Line12.X1 = 0.5625!
    Me.Line12.X2 = 9.9375!
    Me.Line12.Y1 = 0.3125!
    Me.Line12.Y2 = 0.3125!
    '
    'lblDebtNumberHDR
    '
    Me.lblDebtNumberHDR.Height = 0.1875!
    Me.lblDebtNumberHDR.HyperLink = Nothing
    Me.lblDebtNumberHDR.Left = 0.5625!
    Me.lblDebtNumberHDR.Name = "lblDebtNumberHDR"
    Me.lblDebtNumberHDR.Style = ""
    Me.lblDebtNumberHDR.Text = "Debt #"
    Me.lblDebtNumberHDR.Top = 0.3125!
    Me.lblDebtNumberHDR.Width = 1.1875!
    '
    'lblTagNameHDR
    '
    Me.lblTagNameHDR.Height = 0.1875!
    Me.lblTagNameHDR.HyperLink = Nothing
    Me.lblTagNameHDR.Left = 1.8125!
    Me.lblTagNameHDR.Name = "lblTagNameHDR"
    Me.lblTagNameHDR.Style = ""
    Me.lblTagNameHDR.Text = "Tag"
    Me.lblTagNameHDR.Top = 0.3125!
    Me.lblTagNameHDR.Width = 2.3125!
    '
    'lblTotalDebtHDR
    '
    Me.lblTotalDebtHDR.Height = 0.1875!
    Me.lblTotalDebtHDR.HyperLink = Nothing
    Me.lblTotalDebtHDR.Left = 7.1875!
    Me.lblTotalDebtHDR.Name = "lblTotalDebtHDR"
    Me.lblTotalDebtHDR.Style = "text-align: right"
    Me.lblTotalDebtHDR.Text = "Debt"
    Me.lblTotalDebtHDR.Top = 0.3125!
    Me.lblTotalDebtHDR.Width = 0.9375!
    '
    'lblPaymentHDR
    '
    Me.lblPaymentHDR.Height = 0.1875!
    Me.lblPaymentHDR.HyperLink = Nothing
    Me.lblPaymentHDR.Left = 9.0625!
    Me.lblPaymentHDR.Name = "lblPaymentHDR"
    Me.lblPaymentHDR.Style = "text-align: right"
    Me.lblPaymentHDR.Text = "Payment"
    Me.lblPaymentHDR.Top = 0.3125!
    Me.lblPaymentHDR.Width = 0.875!
    '
    'lblDebtStatusHDR
    '
    Me.lblDebtStatusHDR.Height = 0.1875!
    Me.lblDebtStatusHDR.HyperLink = Nothing
    Me.lblDebtStatusHDR.Left = 6.0!
    Me.lblDebtStatusHDR.Name = "lblDebtStatusHDR"
    Me.lblDebtStatusHDR.Style = ""
    Me.lblDebtStatusHDR.Text = "Debt Stat."
    Me.lblDebtStatusHDR.Top = 0.3125!
    Me.lblDebtStatusHDR.Width = 1.1875!
    '
    'lblRemainingHDR
    '
    Me.lblRemainingHDR.Height = 0.1875!
    Me.lblRemainingHDR.HyperLink = Nothing
    Me.lblRemainingHDR.Left = 8.125!
    Me.lblRemainingHDR.Name = "lblRemainingHDR"
    Me.lblRemainingHDR.Style = "text-align: right"
    Me.lblRemainingHDR.Text = "Remaining"
    Me.lblRemainingHDR.Top = 0.3125!
    Me.lblRemainingHDR.Width = 0.9375!
    '
    'lblResidentStatus
    '
    Me.lblResidentStatus.Height = 0.1875!
    Me.lblResidentStatus.HyperLink = Nothing
    Me.lblResidentStatus.Left = 3.6875!
    Me.lblResidentStatus.Name = "lblResidentStatus"
    Me.lblResidentStatus.Style = ""
    Me.lblResidentStatus.Text = "Status"
    Me.lblResidentStatus.Top = 0.0625!
    Me.lblResidentStatus.Width = 1.3125!
    '
    'lblAutoTransNumber
    '
    Me.lblAutoTransNumber.Height = 0.1875!
    Me.lblAutoTransNumber.HyperLink = Nothing
    Me.lblAutoTransNumber.Left = 0.5625!
    Me.lblAutoTransNumber.Name = "lblAutoTransNumber"
    Me.lblAutoTransNumber.Style = ""
    Me.lblAutoTransNumber.Text = "Debt #"
    Me.lblAutoTransNumber.Top = 0.0625!
    Me.lblAutoTransNumber.Width = 1.1875!
    '
    'lblTagName
    '
    Me.lblTagName.Height = 0.1875!
    Me.lblTagName.HyperLink = Nothing
    Me.lblTagName.Left = 1.8125!
    Me.lblTagName.Name = "lblTagName"
    Me.lblTagName.Style = ""
    Me.lblTagName.Text = "Tag"
    Me.lblTagName.Top = 0.0625!
    Me.lblTagName.Width = 2.3125!
    '
    'lblTotalDebt
    '
    Me.lblTotalDebt.Height = 0.1875!
    Me.lblTotalDebt.HyperLink = Nothing
    Me.lblTotalDebt.Left = 7.1875!
    Me.lblTotalDebt.Name = "lblTotalDebt"
    Me.lblTotalDebt.Style = "text-align: right"
    Me.lblTotalDebt.Text = "Debt"
    Me.lblTotalDebt.Top = 0.0625!
    Me.lblTotalDebt.Width = 0.9375!
    '
    'lblDebtStatus
    '
    Me.lblDebtStatus.Height = 0.1875!
    Me.lblDebtStatus.HyperLink = Nothing
    Me.lblDebtStatus.Left = 6.0!
    Me.lblDebtStatus.Name = "lblDebtStatus"
    Me.lblDebtStatus.Style = ""
    Me.lblDebtStatus.Text = "Debt Stat."
    Me.lblDebtStatus.Top = 0.0625!
    Me.lblDebtStatus.Width = 1.1875!
    '
    'lblRemainingDebt
    '
    Me.lblRemainingDebt.Height = 0.1875!
    Me.lblRemainingDebt.HyperLink = Nothing
    Me.lblRemainingDebt.Left = 8.125!
    Me.lblRemainingDebt.Name = "lblRemainingDebt"
    Me.lblRemainingDebt.Style = "text-align: right"
    Me.lblRemainingDebt.Text = "Remaining"
    Me.lblRemainingDebt.Top = 0.0625!
    Me.lblRemainingDebt.Width = 0.9375!
    '
    'Line13
    '
    Me.Line13.Height = 0.0!
    Me.Line13.Left = 0.5625!
    Me.Line13.LineWeight = 1.0!
    Me.Line13.Name = "Line13"
    Me.Line13.Top = 0.25!
    Me.Line13.Width = 9.375!
    Me.Line13.X1 = 0.5625!
    Me.Line13.X2 = 9.9375!
    Me.Line13.Y1 = 0.25!
    Me.Line13.Y2 = 0.25!
    '
    'Line14
    '
    Me.Line14.Height = 0.0!
    Me.Line14.Left = 0.5625!
    Me.Line14.LineWeight = 1.0!
    Me.Line14.Name = "Line14"
    Me.Line14.Top = 0.0625!
    Me.Line14.Width = 9.375!
    Me.Line14.X1 = 0.5625!
    Me.Line14.X2 = 9.9375!
    Me.Line14.Y1 = 0.0625!
    Me.Line14.Y2 = 0.0625!
    '
    'lblExtraTransID
    '
    Me.lblExtraTransID.Height = 0.1875!
    Me.lblExtraTransID.HyperLink = Nothing
    Me.lblExtraTransID.Left = 0.5625!
    Me.lblExtraTransID.Name = "lblExtraTransID"
    Me.lblExtraTransID.Style = ""
    Me.lblExtraTransID.Text = "Debt #"
    Me.lblExtraTransID.Top = 0.0625!
    Me.lblExtraTransID.Width = 1.1875!
    '
    'lblExtraTransType
    '
    Me.lblExtraTransType.Height = 0.1875!
    Me.lblExtraTransType.HyperLink = Nothing
    Me.lblExtraTransType.Left = 3.0625!
    Me.lblExtraTransType.Name = "lblExtraTransType"
    Me.lblExtraTransType.Style = ""
    Me.lblExtraTransType.Text = "Trans Type"
    Me.lblExtraTransType.Top = 0.0625!
    Me.lblExtraTransType.Width = 1.125!
    '
    'lblExtraTransAmount
    '
    Me.lblExtraTransAmount.Height = 0.1875!
    Me.lblExtraTransAmount.HyperLink = Nothing
    Me.lblExtraTransAmount.Left = 9.0625!
    Me.lblExtraTransAmount.Name = "lblExtraTransAmount"
    Me.lblExtraTransAmount.Style = "text-align: right"
    Me.lblExtraTransAmount.Text = "Amount"
    Me.lblExtraTransAmount.Top = 0.0625!
    Me.lblExtraTransAmount.Width = 0.875!
    '
    'Line15
    '
    Me.Line15.Height = 0.0!
    Me.Line15.Left = 0.5625!
    Me.Line15.LineWeight = 1.0!
    Me.Line15.Name = "Line15"
    Me.Line15.Top = 0.4375!
    Me.Line15.Width = 9.375!
    Me.Line15.X1 = 0.5625!
    Me.Line15.X2 = 9.9375!
    Me.Line15.Y1 = 0.4375!
    Me.Line15.Y2 = 0.4375!
    '
    'Line16
    '
    Me.Line16.Height = 0.0!
    Me.Line16.Left = 0.5625!
    Me.Line16.LineWeight = 1.0!
    Me.Line16.Name = "Line16"
    Me.Line16.Top = 0.0625!
    Me.Line16.Width = 9.375!
    Me.Line16.X1 = 0.5625!
    Me.Line16.X2 = 9.9375!
    Me.Line16.Y1 = 0.0625!
    Me.Line16.Y2 = 0.0625!
    '
    'lblExtraTransDate
    '
    Me.lblExtraTransDate.Height = 0.1875!
    Me.lblExtraTransDate.HyperLink = Nothing
    Me.lblExtraTransDate.Left = 1.8125!
    Me.lblExtraTransDate.Name = "lblExtraTransDate"
    Me.lblExtraTransDate.Style = ""
    Me.lblExtraTransDate.Text = "Trans Date"
    Me.lblExtraTransDate.Top = 0.0625!
    Me.lblExtraTransDate.Width = 1.1875!
    '
    'lblExtraTransComment
    '
    Me.lblExtraTransComment.Height = 0.1875!
    Me.lblExtraTransComment.Left = 1.0!
    Me.lblExtraTransComment.Name = "lblExtraTransComment"
    Me.lblExtraTransComment.Style = "font-style: italic"
    Me.lblExtraTransComment.Text = "comment"
    Me.lblExtraTransComment.Top = 0.25!
    Me.lblExtraTransComment.Width = 8.0625!
    '
    'lblTransDate
    '
    Me.lblTransDate.Height = 0.140625!
    Me.lblTransDate.HyperLink = Nothing
    Me.lblTransDate.Left = 2.1875!
    Me.lblTransDate.Name = "lblTransDate"
    Me.lblTransDate.Style = "font-size: 8.75pt; ddo-char-set: 1"
    Me.lblTransDate.Text = "date"
    Me.lblTransDate.Top = 0.0625!
    Me.lblTransDate.Width = 1.25!
    '
    'lblTransType
    '
    Me.lblTransType.Height = 0.140625!
    Me.lblTransType.HyperLink = Nothing
    Me.lblTransType.Left = 3.4375!
    Me.lblTransType.Name = "lblTransType"
    Me.lblTransType.Style = "font-size: 8.75pt; ddo-char-set: 1"
    Me.lblTransType.Text = "trans type"
    Me.lblTransType.Top = 0.0625!
    Me.lblTransType.Width = 0.8125!
    '
    'lblTransID
    '
    Me.lblTransID.Height = 0.140625!
    Me.lblTransID.HyperLink = Nothing
    Me.lblTransID.Left = 1.0!
    Me.lblTransID.Name = "lblTransID"
    Me.lblTransID.Style = "font-size: 8.75pt; ddo-char-set: 1"
    Me.lblTransID.Text = "transid"
    Me.lblTransID.Top = 0.0625!
    Me.lblTransID.Width = 1.1875!
    '
    'lblTransAmount
    '
    Me.lblTransAmount.Height = 0.140625!
    Me.lblTransAmount.HyperLink = Nothing
    Me.lblTransAmount.Left = 8.5625!
    Me.lblTransAmount.Name = "lblTransAmount"
    Me.lblTransAmount.Style = "font-size: 8.75pt; text-align: right; ddo-char-set: 1"
    Me.lblTransAmount.Text = "trans amount"
    Me.lblTransAmount.Top = 0.0625!
    Me.lblTransAmount.Width = 0.875!
    '
    'lblTransComment
    '
    Me.lblTransComment.Height = 0.141!
    Me.lblTransComment.Left = 1.25!
    Me.lblTransComment.Name = "lblTransComment"
    Me.lblTransComment.Style = "font-size: 8.75pt; font-style: italic; ddo-char-set: 1"
    Me.lblTransComment.Text = "Comment"
    Me.lblTransComment.Top = 0.203125!
    Me.lblTransComment.Width = 7.3125!
    '
    'Label50
    '
    Me.Label50.Height = 0.1875!
    Me.Label50.HyperLink = Nothing
    Me.Label50.Left = 0.5!
    Me.Label50.Name = "Label50"
    Me.Label50.Style = "font-size: 8.75pt; font-style: italic; ddo-char-set: 1"
    Me.Label50.Text = "Total transaction payment"
    Me.Label50.Top = 0.0625!
    Me.Label50.Width = 4.75!
    '
    'lblPayment
    '
    Me.lblPayment.Height = 0.1875!
    Me.lblPayment.HyperLink = Nothing
    Me.lblPayment.Left = 9.0625!
    Me.lblPayment.Name = "lblPayment"
    Me.lblPayment.Style = "text-align: right"
    Me.lblPayment.Text = "Payment"
    Me.lblPayment.Top = 0.0625!
    Me.lblPayment.Width = 0.875!
    '
    'lblResidentTotal
    '
    Me.lblResidentTotal.Height = 0.1875!
    Me.lblResidentTotal.HyperLink = Nothing
    Me.lblResidentTotal.Left = 1.6875!
    Me.lblResidentTotal.Name = "lblResidentTotal"
    Me.lblResidentTotal.Style = "text-align: right"
    Me.lblResidentTotal.Text = "Payment"
    Me.lblResidentTotal.Top = 0.0625!
    Me.lblResidentTotal.Width = 0.875!
    '
    'Label62
    '
    Me.Label62.Height = 0.1875!
    Me.Label62.HyperLink = Nothing
    Me.Label62.Left = 0.0625!
    Me.Label62.Name = "Label62"
    Me.Label62.Style = "text-align: left"
    Me.Label62.Text = "Resident Total:"
    Me.Label62.Top = 0.0625!
    Me.Label62.Width = 1.625!
    '
    'lblSiteName
    '
    Me.lblSiteName.Height = 0.2!
    Me.lblSiteName.HyperLink = Nothing
    Me.lblSiteName.Left = 3.0!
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
    Me.Line1.Width = 9.875!
    Me.Line1.X1 = 0.0625!
    Me.Line1.X2 = 9.9375!
    Me.Line1.Y1 = 0.0625!
    Me.Line1.Y2 = 0.0625!
    '
    'lblPage
    '
    Me.lblPage.Height = 0.2!
    Me.lblPage.HyperLink = Nothing
    Me.lblPage.Left = 8.9375!
    Me.lblPage.Name = "lblPage"
    Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
    Me.lblPage.Text = "1"
    Me.lblPage.Top = 0.0625!
    Me.lblPage.Width = 0.6875!
    '
    'txtPageCount
    '
    Me.txtPageCount.Height = 0.2!
    Me.txtPageCount.Left = 9.625!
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
    'Label8
    '
    Me.Label8.Height = 0.2!
    Me.Label8.HyperLink = Nothing
    Me.Label8.Left = 0.0625!
    Me.Label8.Name = "Label8"
    Me.Label8.Style = "font-size: 9.75pt; font-weight: normal; text-align: left; white-space: nowrap"
    Me.Label8.Text = "TOTAL TRANSACTIONS"
    Me.Label8.Top = 0.0625!
    Me.Label8.Width = 1.5625!
    '
    'lblTotalAmount
    '
    Me.lblTotalAmount.Height = 0.2!
    Me.lblTotalAmount.HyperLink = Nothing
    Me.lblTotalAmount.Left = 8.375!
    Me.lblTotalAmount.Name = "lblTotalAmount"
    Me.lblTotalAmount.Style = "font-size: 9.75pt; font-weight: normal; text-align: right; white-space: nowrap"
    Me.lblTotalAmount.Text = "$999999999.99"
    Me.lblTotalAmount.Top = 0.0625!
    Me.lblTotalAmount.Width = 1.5625!
    '
    'Line4
    '
    Me.Line4.Height = 0.0!
    Me.Line4.Left = 0.0625!
    Me.Line4.LineWeight = 1.0!
    Me.Line4.Name = "Line4"
    Me.Line4.Top = 0.25!
    Me.Line4.Width = 9.875!
    Me.Line4.X1 = 0.0625!
    Me.Line4.X2 = 9.9375!
    Me.Line4.Y1 = 0.25!
    Me.Line4.Y2 = 0.25!
    '
    'Line5
    '
    Me.Line5.Height = 0.0!
    Me.Line5.Left = 0.0625!
    Me.Line5.LineWeight = 3.0!
    Me.Line5.Name = "Line5"
    Me.Line5.Top = 0.0625!
    Me.Line5.Width = 9.875!
    Me.Line5.X1 = 0.0625!
    Me.Line5.X2 = 9.9375!
    Me.Line5.Y1 = 0.0625!
    Me.Line5.Y2 = 0.0625!
    '
    'rptTagSweep
    '
    Me.MasterReport = False
    Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 10.0!
    Me.Sections.Add(Me.ReportHeader)
    Me.Sections.Add(Me.PageHeader)
    Me.Sections.Add(Me.GroupHeader1)
    Me.Sections.Add(Me.GroupHeader2)
    Me.Sections.Add(Me.GroupHeader3)
    Me.Sections.Add(Me.Detail)
    Me.Sections.Add(Me.GroupFooter3)
    Me.Sections.Add(Me.GroupFooter2)
    Me.Sections.Add(Me.GroupFooter1)
    Me.Sections.Add(Me.PageFooter)
    Me.Sections.Add(Me.ReportFooter)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font" &
            "-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
    CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCheckMemo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCheckAmount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCheckPayTo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCheckDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCheckNumber, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDebtNumberPAGE, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTagNamePAGE, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTotalDebtPAGE, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPaymentPAGE, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDebtStatusPAGE, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblRemainingPAGE, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDebtNumberHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTagNameHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTotalDebtHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPaymentHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDebtStatusHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblRemainingHDR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblResidentStatus, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblAutoTransNumber, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTagName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTotalDebt, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDebtStatus, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblRemainingDebt, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblExtraTransID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblExtraTransType, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblExtraTransAmount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblExtraTransDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblExtraTransComment, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTransDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTransType, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTransID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTransAmount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTransComment, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label50, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPayment, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblResidentTotal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label62, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub
#End Region

End Class
