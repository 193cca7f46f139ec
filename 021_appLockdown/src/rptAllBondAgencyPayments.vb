' Prints bond transactions grouped by check, with one Detail record for each entry the caller puts
' in ChecksArray. ActiveReports raises FetchData for each record. FetchData looks up the check's
' first transaction and the bond transactions linked to that check number, then filters and sums
' them into shared fields. Detail_Format then reads those fields to build the group heading and
' hands the bond list to a new subreport instance. Check and bond totals run across every group
' and are compared in ReportFooter_Format. Pages are counted in the page footer and reset at
' report start.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports System.Collections.Generic


Public Class rptAllBondAgencyPayments
    Inherits SectionReport

    ''' <summary>
    ''' Reused for each check-number lookup in FetchData; only its item 0 is ever read.
    ''' </summary>
    Private _Transactions As New TransactionList
    ''' <summary>
    ''' Set only when the current check number is positive, and GetGroupHeaderInfo reads it only in
    ''' that same case.
    ''' </summary>
    Private _Transaction As Transaction
    Private _ChecksArray As New ArrayList
    ''' <summary>
    ''' Stays Nothing until the ChecksArray setter runs, so the caller must assign ChecksArray
    ''' before the report runs or the first MoveNext in FetchData has no enumerator to call.
    ''' </summary>
    Private _ChecksArrayEnumerator As IEnumerator
    ''' <summary>
    ''' Zero marks the "No Checks" group, a positive value is a real check number, and -1 is set
    ''' once the checks are used up.
    ''' </summary>
    Private _CurrentCheckNum As Integer = -1
    ''' <summary>
    ''' Only the TotalNumberOfChecks property reads or writes this; nothing else in the class uses
    ''' it.
    ''' </summary>
    Private _TotalNumChecks As Integer = 0
    ''' <summary>
    ''' Sum of ClrAmount over the current group's filtered bond list; Detail_Format displays it only
    ''' for a No Checks group that has bonds.
    ''' </summary>
    Private _AmountPerCheck As Int64 = 0
    Private _BondTransactions As New TransactionList
    ''' <summary>
    ''' Example: checks of 500 and 300 whose bonds sum to 500 and 300 leave both totals at 800, so
    ''' the footer stays black. One No Checks bond of 20 raises bonds to 820 but leaves checks at
    ''' 800, which turns the footer red.
    ''' </summary>
    Private _TotalAmountBonds As Int64 = 0
    Private _TotalAmountChecks As Int64 = 0
    ''' <summary>
    ''' Overwritten by GetGroupHeaderInfo before every Detail format, so these starting values are
    ''' never shown.
    ''' </summary>
    Private _GroupHeaderTitle As String = "No Checks"
    Private _GroupHeaderAmount As Integer = 0
    ''' <summary>
    ''' Read only by the No Checks filter, where each date is turned into text and placed in quotes
    ''' inside the filter expression.
    ''' </summary>
    Public _StartDate As Date
    Public _EndDate As Date

    Public Property TotalNumberOfChecks() As Integer
        Get
            Return _TotalNumChecks
        End Get
        Set(ByVal value As Integer)
            _TotalNumChecks = value
        End Set
    End Property

    Public Property ChecksArray() As ArrayList
        Get
            Return _ChecksArray
        End Get
        Set(ByVal value As ArrayList)
            _ChecksArray = value
            ' The enumerator is taken here, so FetchData walks whatever list was last assigned;
            ' the list must not change after this, or MoveNext throws.
            _ChecksArrayEnumerator = _ChecksArray.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Counts pages as their footers format: it is 0 during page 1's header and 1 during page 2's
    ''' header.
    ''' </summary>
    Private _iPageNumber As Int64 = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Title() As String
        Get
            Return Me._sTitle
        End Get
        Set(ByVal value As String)
            Me._sTitle = value
            ' Also names the generated document.
            Document.Name = value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return Me._sSubTitle
        End Get
        Set(ByVal value As String)
            Me._sSubTitle = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The count is raised in the footer, so a page header only sees the pages already
        ' finished.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The total follows in txtPageCount, which holds the page count summary.
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses today's date at the moment each footer formats, in the short form of the current
        ' culture.
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Resetting here makes a second run of the same instance number its pages from 1 again.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' Visible is never set back to False, but the page count only rises, so every later page
        ' keeps the title.
        Me.lblTitlePerPage.Text = _sTitle
        ' Page 1 already shows the title in the report header, so the per-page title appears only
        ' from page 2 on.
        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label, so the designer text "Subtitle" never prints.
        If _sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format
        Detail.Visible = True

        ' This relies on _Transaction from the FetchData call for this same record.
        GetGroupHeaderInfo()

        lblGHName.Text = _GroupHeaderTitle
        lblGHAmount.Text = MoneyFormat(_GroupHeaderAmount)

        ' A No Checks group that has bonds shows their sum in red in place of the 0 from
        ' GetGroupHeaderInfo.
        If _CurrentCheckNum = 0 AndAlso _BondTransactions.Count > 0 Then
            lblGHName.ForeColor = System.Drawing.Color.Red
            lblGHAmount.ForeColor = System.Drawing.Color.Red
            lblGHAmount.Text = MoneyFormat(_AmountPerCheck)
        ElseIf _CurrentCheckNum = 0 Then
            lblGHName.ForeColor = System.Drawing.Color.Black
            lblGHAmount.ForeColor = System.Drawing.Color.Black
            lblGHAmount.Visible = False
            lnGHAmount.Visible = False
        Else
            ' The same controls draw every group, so color and visibility are set again on every
            ' record rather than carried over from the previous one.
            lblGHName.ForeColor = System.Drawing.Color.Black
            lblGHAmount.ForeColor = System.Drawing.Color.Black
            lblGHAmount.Visible = True
            lnGHAmount.Visible = True
        End If

        'The subreport details.
        Dim rptSub As New srptAllBondAgencyPayments
        ' Each group passes a fresh list, because FetchData makes a new one on every call.
        rptSub.BondTransactions = _BondTransactions

        ' A new subreport instance for each record keeps each group's bond list separate from the
        ' others.
        SubReport1.Report = rptSub
    End Sub

    Private _CurrentGroup As Integer
    ''' <summary>
    ''' GroupID numbers the records 1, 2, 3 in the order of ChecksArray, and its value feeds the
    ''' GroupID field added in DataInitialize.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        'We increment when we get a new record.
        Static GroupID As Int64 = 0

        'Initialize
        _BondTransactions = New TransactionList

        ' Each entry in ChecksArray becomes one Detail record, so one group per check.
        If _ChecksArrayEnumerator.MoveNext Then
            'We have data.
            eArgs.EOF = False

            ' Current is untyped and is converted to Integer here. A zero entry selects the No
            ' Checks path, and a positive entry selects a real check.
            _CurrentCheckNum = _ChecksArrayEnumerator.Current

            'If we are not on the No Checks group.
            If _CurrentCheckNum > 0 Then
                ' Reading item 0 on the next line needs this search to return at least one
                ' transaction for the check number.
                _Transactions.DBFind(True, TransactionList.DBFindEnum.CheckByNumber, _CurrentCheckNum)
                ' The group header and the check total both take their values from the first
                ' transaction found for this check.
                _Transaction = _Transactions(0)
                ' Only real checks add to the check total; the No Checks group adds bonds but no
                ' check amount.
                _TotalAmountChecks += _Transaction.ClrAmount
            End If

            ' The same lookup runs for check 0 and for real checks, and the filter below then
            ' narrows the result differently for each.
            _BondTransactions.DBFind(True, TransactionList.DBFindEnum.LedgerAndChecknum, _CurrentCheckNum)

            If _CurrentCheckNum > 0 Then 'For batch group, sort by DateCleared ascending.
                _BondTransactions.ActivateFilter(, "DateCleared ASC")
            Else 'For the No Check group, here we filter out transactions that were not within the selected date range.
                ' Both date ends are inclusive, and only positive ClrAmount rows are kept for this
                ' group.
                _BondTransactions.ActivateFilter("ClrAmount > 0 AND DateCleared >= '" & _StartDate & "' AND DateCleared <= '" & _EndDate & "'", "DateCleared ASC")
            End If

            ' Reset per group, but _TotalAmountBonds keeps running across all groups for the
            ' footer check.
            _AmountPerCheck = 0
            ' Example: bonds of 100 and 250 set _AmountPerCheck to 350 and add 350 to
            ' _TotalAmountBonds.
            For Each tTrans As Transaction In _BondTransactions
                _TotalAmountBonds += tTrans.ClrAmount
                _AmountPerCheck += tTrans.ClrAmount
            Next

            ' Incremented only when a record is produced, never on the EOF pass.
            GroupID += 1
        Else
            'No more data to send to report.
            eArgs.EOF = True
            ' -1 here means no group is current, so neither the 0 tests nor the positive tests in
            ' Detail_Format match.
            _CurrentCheckNum = -1
        End If
        ' This runs on the EOF pass too, so GroupID keeps its last value there.
        Fields("GroupID").Value = GroupID

    End Sub

    ''' <summary>
    ''' The totals are compared exactly as Int64 values. A difference of 1 is enough to color both
    ''' totals and both headings red.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format

        'If the total bond amount does not equal the total check amount then...
        If _TotalAmountBonds <> _TotalAmountChecks Then
            Me.lblTotalAmountBonds.ForeColor = System.Drawing.Color.Red
            Me.lblTotalAmountBondsHDR.ForeColor = System.Drawing.Color.Red
            Me.lblTotalAmountChecks.ForeColor = System.Drawing.Color.Red
            Me.lblTotalAmountChecksHDR.ForeColor = System.Drawing.Color.Red
        End If
        Me.lblTotalAmountBonds.Text = MoneyFormat(_TotalAmountBonds)
        Me.lblTotalAmountChecks.Text = MoneyFormat(_TotalAmountChecks)

    End Sub

    Private Sub rptAllBondAgencyPayments_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        ' GroupID must be added here, before FetchData first writes to it.
        Me.Fields.Add("GroupID")
    End Sub

    ''' <summary>
    ''' For a positive check number, the title is the posted date in short form, then " - Check: ",
    ''' then the check number, and the amount is that first transaction's ClrAmount. Every other
    ''' value gives "No Checks" and 0.
    ''' </summary>
    Private Sub GetGroupHeaderInfo()

        If _CurrentCheckNum > 0 Then
            _GroupHeaderTitle = _Transaction.DatePosted.ToShortDateString & " - Check: " & _Transaction.CheckNumber
            _GroupHeaderAmount = _Transaction.ClrAmount
        Else
            _GroupHeaderTitle = "No Checks"
            _GroupHeaderAmount = 0
        End If

    End Sub

#Region "Active Reports Designer generated code"

    ''' <summary>
    ''' The sections are declared WithEvents so that the Handles clauses above can bind their Format
    ''' events.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Starts with no report; Detail_Format assigns a fresh subreport on every record.
    ''' </summary>
    Private SubReport1 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private lblGHName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGHAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The underline under the group amount, hidden along with the amount for a No Checks group
    ''' that has no bonds.
    ''' </summary>
    Private lnGHAmount As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' A PageCount summary that completes the "Page n of " text written into lblPage.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmountChecks As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmountChecksHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmountBondsHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmountBonds As GrapeCity.ActiveReports.SectionReportModel.Label
    ' NOTE: The following procedure is required by the ActiveReports Designer
    ' It can be modified using the ActiveReports Designer.
    ' Do not modify it using the code editor.
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAllBondAgencyPayments))
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
		Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
		Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
		Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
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
		Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
		Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
		Me.lblGHName = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblGHAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lnGHAmount = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTotalAmountChecks = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTotalAmountChecksHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTotalAmountBondsHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTotalAmountBonds = New GrapeCity.ActiveReports.SectionReportModel.Label()
		CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblGHName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblGHAmount, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotalAmountChecks, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotalAmountChecksHDR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotalAmountBondsHDR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotalAmountBonds, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.ColumnSpacing = 0!
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.SubReport1, Me.lblGHName, Me.lblGHAmount, Me.lnGHAmount, Me.Line8})
		Me.Detail.Height = 0.7291667!
		Me.Detail.Name = "Detail"
		'
		'ReportHeader
		'
		Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblSubTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
		Me.ReportHeader.Height = 0.8319445!
		Me.ReportHeader.Name = "ReportHeader"
		'
		'ReportFooter
		'
		Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmountChecks, Me.lblTotalAmountChecksHDR, Me.lblTotalAmountBondsHDR, Me.lblTotalAmountBonds})
		Me.ReportFooter.Height = 0.4583333!
		Me.ReportFooter.Name = "ReportFooter"
		'
		'PageHeader
		'
		Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.Line2, Me.Line3, Me.Label2, Me.Label3, Me.Label4, Me.Label7, Me.Label5})
		Me.PageHeader.Height = 0.6444445!
		Me.PageHeader.Name = "PageHeader"
		'
		'PageFooter
		'
		Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
		Me.PageFooter.Height = 0.2708333!
		Me.PageFooter.Name = "PageFooter"
		'
		'lblTitle
		'
		Me.lblTitle.Height = 0.5625!
		Me.lblTitle.HyperLink = Nothing
		Me.lblTitle.Left = 1.8125!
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
		Me.lblSubTitle.Left = 1.8125!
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
		Me.Shape2.Left = 1.4375!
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
		Me.Shape3.Left = 1.4375!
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
		Me.Shape4.Left = 1.5625!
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
		Me.Shape5.Left = 1.4375!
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
		Me.Shape8.Left = 7.5625!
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
		Me.Shape11.Left = 7.5625!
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
		Me.Shape12.Left = 7.4375!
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
		Me.Shape13.Left = 7.5625!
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
		Me.Shape1.Left = 1.375!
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
		Me.lblTitlePerPage.Left = 1.8125!
		Me.lblTitlePerPage.Name = "lblTitlePerPage"
		Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
		Me.lblTitlePerPage.Text = "Title"
		Me.lblTitlePerPage.Top = 0!
		Me.lblTitlePerPage.Visible = False
		Me.lblTitlePerPage.Width = 5.5!
		'
		'Shape14
		'
		Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
		Me.Shape14.Height = 0.1875!
		Me.Shape14.Left = 0.3125!
		Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
		Me.Shape14.Name = "Shape14"
		Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
		Me.Shape14.Top = 0.375!
		Me.Shape14.Width = 7.875!
		'
		'Line2
		'
		Me.Line2.Height = 0!
		Me.Line2.Left = 0.3125!
		Me.Line2.LineWeight = 1.0!
		Me.Line2.Name = "Line2"
		Me.Line2.Top = 0.5625!
		Me.Line2.Width = 7.875!
		Me.Line2.X1 = 0.3125!
		Me.Line2.X2 = 8.1875!
		Me.Line2.Y1 = 0.5625!
		Me.Line2.Y2 = 0.5625!
		'
		'Line3
		'
		Me.Line3.Height = 0!
		Me.Line3.Left = 0.3125!
		Me.Line3.LineWeight = 1.0!
		Me.Line3.Name = "Line3"
		Me.Line3.Top = 0.375!
		Me.Line3.Width = 7.875!
		Me.Line3.X1 = 0.3125!
		Me.Line3.X2 = 8.1875!
		Me.Line3.Y1 = 0.375!
		Me.Line3.Y2 = 0.375!
		'
		'Label2
		'
		Me.Label2.Height = 0.2!
		Me.Label2.HyperLink = Nothing
		Me.Label2.Left = 5.5!
		Me.Label2.Name = "Label2"
		Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
		Me.Label2.Text = "Court Case#"
		Me.Label2.Top = 0.375!
		Me.Label2.Width = 1.4375!
		'
		'Label3
		'
		Me.Label3.Height = 0.2!
		Me.Label3.HyperLink = Nothing
		Me.Label3.Left = 7.25!
		Me.Label3.Name = "Label3"
		Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; white-space: nowrap"
		Me.Label3.Text = "Bond Amount"
		Me.Label3.Top = 0.375!
		Me.Label3.Width = 0.9375!
		'
		'Label4
		'
		Me.Label4.Height = 0.2!
		Me.Label4.HyperLink = Nothing
		Me.Label4.Left = 2.6875!
		Me.Label4.Name = "Label4"
		Me.Label4.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap; ddo-" &
    "char-set: 0"
		Me.Label4.Text = "Name"
		Me.Label4.Top = 0.375!
		Me.Label4.Width = 2.8125!
		'
		'Label7
		'
		Me.Label7.Height = 0.2!
		Me.Label7.HyperLink = Nothing
		Me.Label7.Left = 0.3125!
		Me.Label7.Name = "Label7"
		Me.Label7.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap; ddo-" &
    "char-set: 0"
		Me.Label7.Text = "Receipt"
		Me.Label7.Top = 0.375!
		Me.Label7.Width = 0.875!
		'
		'Label5
		'
		Me.Label5.Height = 0.2!
		Me.Label5.HyperLink = Nothing
		Me.Label5.Left = 1.1875!
		Me.Label5.Name = "Label5"
		Me.Label5.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
		Me.Label5.Text = "Date Paid"
		Me.Label5.Top = 0.375!
		Me.Label5.Width = 1.5!
		'
		'SubReport1
		'
		Me.SubReport1.CloseBorder = False
		Me.SubReport1.Height = 0.3125!
		Me.SubReport1.Left = 0.3125!
		Me.SubReport1.Name = "SubReport1"
		Me.SubReport1.Report = Nothing
		Me.SubReport1.Top = 0.25!
		Me.SubReport1.Width = 7.875!
		'
		'lblGHName
		'
		Me.lblGHName.Height = 0.1875!
		Me.lblGHName.HyperLink = Nothing
		Me.lblGHName.Left = 0.0625!
		Me.lblGHName.Name = "lblGHName"
		Me.lblGHName.Style = "font-size: 12pt; text-align: left"
		Me.lblGHName.Text = "GHName"
		Me.lblGHName.Top = 0!
		Me.lblGHName.Width = 3.3125!
		'
		'lblGHAmount
		'
		Me.lblGHAmount.Height = 0.2!
		Me.lblGHAmount.HyperLink = Nothing
		Me.lblGHAmount.Left = 7.75!
		Me.lblGHAmount.Name = "lblGHAmount"
		Me.lblGHAmount.Style = "text-align: right; white-space: nowrap"
		Me.lblGHAmount.Text = "Amount"
		Me.lblGHAmount.Top = 0!
		Me.lblGHAmount.Width = 1.1875!
		'
		'lnGHAmount
		'
		Me.lnGHAmount.Height = 0!
		Me.lnGHAmount.Left = 8.0625!
		Me.lnGHAmount.LineWeight = 1.0!
		Me.lnGHAmount.Name = "lnGHAmount"
		Me.lnGHAmount.Top = 0.1875!
		Me.lnGHAmount.Width = 0.875!
		Me.lnGHAmount.X1 = 8.9375!
		Me.lnGHAmount.X2 = 8.0625!
		Me.lnGHAmount.Y1 = 0.1875!
		Me.lnGHAmount.Y2 = 0.1875!
		'
		'Line8
		'
		Me.Line8.Height = 0!
		Me.Line8.Left = 0.0625!
		Me.Line8.LineWeight = 1.0!
		Me.Line8.Name = "Line8"
		Me.Line8.Top = 0.1875!
		Me.Line8.Width = 3.3125!
		Me.Line8.X1 = 3.375!
		Me.Line8.X2 = 0.0625!
		Me.Line8.Y1 = 0.1875!
		Me.Line8.Y2 = 0.1875!
		'
		'lblSiteName
		'
		Me.lblSiteName.Height = 0.2!
		Me.lblSiteName.HyperLink = Nothing
		Me.lblSiteName.Left = 2.5!
		Me.lblSiteName.Name = "lblSiteName"
		Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
		Me.lblSiteName.Text = "Site Name"
		Me.lblSiteName.Top = 0.0625!
		Me.lblSiteName.Width = 4.0!
		'
		'Line1
		'
		Me.Line1.Height = 0!
		Me.Line1.Left = 0.0625!
		Me.Line1.LineWeight = 1.0!
		Me.Line1.Name = "Line1"
		Me.Line1.Top = 0.0625!
		Me.Line1.Width = 8.3125!
		Me.Line1.X1 = 0.0625!
		Me.Line1.X2 = 8.375!
		Me.Line1.Y1 = 0.0625!
		Me.Line1.Y2 = 0.0625!
		'
		'lblPage
		'
		Me.lblPage.Height = 0.2!
		Me.lblPage.HyperLink = Nothing
		Me.lblPage.Left = 7.9375!
		Me.lblPage.Name = "lblPage"
		Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
		Me.lblPage.Text = "1"
		Me.lblPage.Top = 0.0625!
		Me.lblPage.Width = 0.6875!
		'
		'txtPageCount
		'
		Me.txtPageCount.Height = 0.2!
		Me.txtPageCount.Left = 8.625!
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
		'lblTotalAmountChecks
		'
		Me.lblTotalAmountChecks.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblTotalAmountChecks.Height = 0.2!
		Me.lblTotalAmountChecks.HyperLink = Nothing
		Me.lblTotalAmountChecks.Left = 7.875!
		Me.lblTotalAmountChecks.Name = "lblTotalAmountChecks"
		Me.lblTotalAmountChecks.Style = "text-align: right"
		Me.lblTotalAmountChecks.Text = "Total"
		Me.lblTotalAmountChecks.Top = 0.125!
		Me.lblTotalAmountChecks.Width = 1.0625!
		'
		'lblTotalAmountChecksHDR
		'
		Me.lblTotalAmountChecksHDR.Height = 0.2!
		Me.lblTotalAmountChecksHDR.HyperLink = Nothing
		Me.lblTotalAmountChecksHDR.Left = 6.25!
		Me.lblTotalAmountChecksHDR.Name = "lblTotalAmountChecksHDR"
		Me.lblTotalAmountChecksHDR.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
		Me.lblTotalAmountChecksHDR.Text = "Total Amount (Checks):"
		Me.lblTotalAmountChecksHDR.Top = 0.125!
		Me.lblTotalAmountChecksHDR.Width = 1.625!
		'
		'lblTotalAmountBondsHDR
		'
		Me.lblTotalAmountBondsHDR.Height = 0.2!
		Me.lblTotalAmountBondsHDR.HyperLink = Nothing
		Me.lblTotalAmountBondsHDR.Left = 3.5!
		Me.lblTotalAmountBondsHDR.Name = "lblTotalAmountBondsHDR"
		Me.lblTotalAmountBondsHDR.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
		Me.lblTotalAmountBondsHDR.Text = "Total Amount (Bonds):"
		Me.lblTotalAmountBondsHDR.Top = 0.125!
		Me.lblTotalAmountBondsHDR.Width = 1.625!
		'
		'lblTotalAmountBonds
		'
		Me.lblTotalAmountBonds.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblTotalAmountBonds.Height = 0.2!
		Me.lblTotalAmountBonds.HyperLink = Nothing
		Me.lblTotalAmountBonds.Left = 5.125!
		Me.lblTotalAmountBonds.Name = "lblTotalAmountBonds"
		Me.lblTotalAmountBonds.Style = "text-align: right"
		Me.lblTotalAmountBonds.Text = "Total"
		Me.lblTotalAmountBonds.Top = 0.125!
		Me.lblTotalAmountBonds.Width = 1.0625!
		'
		'rptAllBondAgencyPayments
		'
		Me.MasterReport = False
		Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 9.0!
		Me.Sections.Add(Me.ReportHeader)
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		Me.Sections.Add(Me.ReportFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
    "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" &
    "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
    "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblGHName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblGHAmount, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotalAmountChecks, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotalAmountChecksHDR, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotalAmountBondsHDR, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotalAmountBonds, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region
End Class
