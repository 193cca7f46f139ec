' Builds a printable report of one resident's transactions, with one detail row for each entry in
' Transactions, columns for original bill, pre-TRIP collection, TRIP amount and TRIP collected,
' and grand totals in the report footer. The caller assigns Resident, Transactions,
' BridgeTransactions, TripTransactions and TransDetails before the report runs. For each row,
' FetchData advances the transaction enumerator and filters the other three lists to find the
' matching bridge, TRIP and detail records. Detail_Format then reads those per-row fields, fills
' the labels and adds to the running totals, which ReportStart resets and ReportFooter_Format
' prints.
Option Explicit On

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Export
Imports libLockdown
Imports libLockdown.Globals.GlobalSettings
Imports GrapeCity.ActiveReports.Controls
Imports GrapeCity.ActiveReports.Export.Pdf
Imports libDebitCards
Imports GrapeCity.ActiveReports.SectionReportModel
Imports DDCssLib

Public Class rptResDebtTrip
	Inherits GrapeCity.ActiveReports.SectionReport

	''' <summary>
	''' Transactions must still be assigned through its property before running, because the
	''' enumerator that FetchData walks is only created in that setter.
	''' </summary>
	Private _Transactions As New TransactionList
	Private _TripTransactions As New TransactionList
	Private _BridgeTransactions As New TransactionList
	Private _TransDetails As New TransactionDetailList

	''' <summary>
	''' Per-row state: FetchData sets these for the current transaction and Detail_Format reads
	''' them; the TRIP, bridge and detail fields stay Nothing when no match was found.
	''' </summary>
	Private _Transaction As Transaction
	Private _TransDetail As TransactionDetail
	Private _TripTrans As Transaction
	Private _BridgeTrans As Transaction
	Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
	Private _Resident As FinancialEntity
	''' <summary>
	''' Running totals added to in Detail_Format, printed by ReportFooter_Format and zeroed in
	''' ReportStart.
	''' </summary>
	Private _TotalTripCollected As Long
	Private _TotalOrigBilled As Long
	Private _TotalTripped As Long
	Private _TotalPreTrip As Long



	''' <summary>
	''' Incremented in the page footer, so it is still 0 while the first page header is formatted.
	''' </summary>
	Private _iPageNumber As Long = 0
	Private _sTitle As String = ""
	Private _sSubTitle As String = ""

	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
	Private lblSubTitle As SectionReportModel.Label
	Private lblTitle As SectionReportModel.Label
	Private Shape2 As SectionReportModel.Shape
	Private Shape3 As SectionReportModel.Shape
	Private Shape4 As SectionReportModel.Shape
	Private Shape5 As SectionReportModel.Shape
	Private Shape8 As SectionReportModel.Shape
	Private Shape11 As SectionReportModel.Shape
	Private Shape12 As SectionReportModel.Shape
	Private Shape13 As SectionReportModel.Shape
	Private txtResName As SectionReportModel.TextBox
	Private Shape1 As SectionReportModel.Shape
	Private Shape14 As SectionReportModel.Shape
	Private lblTitlePerPage As SectionReportModel.Label
	Private Label6 As SectionReportModel.Label
	Private Label13 As SectionReportModel.Label
	Private Label14 As SectionReportModel.Label
	Private Line3 As SectionReportModel.Line
	Private Line2 As SectionReportModel.Line
	Private Label17 As SectionReportModel.Label
	Private Label19 As SectionReportModel.Label
	Private Label20 As SectionReportModel.Label
	Private txtComment As SectionReportModel.TextBox
	Private lblReceipt As SectionReportModel.Label
	Private lblDate As SectionReportModel.Label
	Private lblTripAmount As SectionReportModel.Label
	Private lblIsTripped As SectionReportModel.Label
	Private lblPreTripCollection As SectionReportModel.Label
	Private lblOrigBillAmount As SectionReportModel.Label
	Private lblTripClrAmount As SectionReportModel.Label
	Private lblSiteName As SectionReportModel.Label
	Private lblPage As SectionReportModel.Label
	Private txtPageCount As SectionReportModel.TextBox
	Private lblPrintDate As SectionReportModel.Label
	Private Line1 As SectionReportModel.Line
	Private lblTotalTripped As SectionReportModel.Label
	Private lblTotalOriginalBillAmount As SectionReportModel.Label
	Private lblTotalPreTripCollections As SectionReportModel.Label
	Private lblTOtalTripCollected As SectionReportModel.Label

	Public Property Resident As FinancialEntity
		Get
			Return _Resident
		End Get
		Set(Value As FinancialEntity)
			_Resident = Value
			' Loads the entity's accounts as soon as it is assigned.
			_Resident.LoadAccounts()
		End Set
	End Property

	Public Property Transactions As TransactionList
		Get
			Return _Transactions
		End Get
		Set(value As TransactionList)
			_Transactions = value

			' Captures a fresh enumerator, so assigning the list again restarts iteration from the
			' first transaction.
			_TransactionEnumerator = _Transactions.GetEnumerator
		End Set
	End Property

	Public Property TripTransactions As TransactionList
		Get
			Return _TripTransactions
		End Get
		Set(value As TransactionList)
			_TripTransactions = value
		End Set
	End Property

	Public Property BridgeTransactions As TransactionList
		Get
			Return _BridgeTransactions
		End Get
		Set(value As TransactionList)
			_BridgeTransactions = value
		End Set
	End Property

	Public Property TransDetails As TransactionDetailList
		Get
			Return _TransDetails
		End Get
		Set(value As TransactionDetailList)
			_TransDetails = value
		End Set
	End Property

	Public Property Title As String
		Get
			Return _sTitle
		End Get
		Set(value As String)
			_sTitle = value
			' Keeps the document name in step with the title shown in the header.
			Me.Document.Name = value
		End Set
	End Property

	Public Property SubTitle As String
		Get
			Return _sSubTitle
		End Get
		Set(value As String)
			_sSubTitle = value
		End Set
	End Property

	''' <summary>
	''' Under the SDC export format, the TRIP column headings are relabelled to SDC.
	''' </summary>
	Public Sub New()

		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
		If GlobalSettings.UserOptions.DebtExportFormat = DebtExportFormat.SDC Then
			Me.Label17.Text = "Pre-SDC Collection"
			Me.Label14.Text = "SDC Amount"
			Me.Label20.Text = "SDC Collected"
		End If
	End Sub

	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResDebtTrip))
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
		Me.txtResName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
		Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
		Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTripAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblIsTripped = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblPreTripCollection = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblOrigBillAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTripClrAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.lblTotalTripped = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTotalOriginalBillAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTotalPreTripCollections = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTOtalTripCollected = New GrapeCity.ActiveReports.SectionReportModel.Label()
		CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtResName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTripAmount, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblIsTripped, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPreTripCollection, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblOrigBillAmount, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTripClrAmount, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotalTripped, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotalOriginalBillAmount, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotalPreTripCollections, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTOtalTripCollected, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.ColumnSpacing = 0!
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtComment, Me.lblReceipt, Me.lblDate, Me.lblTripAmount, Me.lblIsTripped, Me.lblPreTripCollection, Me.lblOrigBillAmount, Me.lblTripClrAmount})
		Me.Detail.Height = 0.40625!
		Me.Detail.Name = "Detail"
		'
		'ReportHeader
		'
		Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.txtResName, Me.Shape1})
		Me.ReportHeader.Height = 1.290972!
		Me.ReportHeader.Name = "ReportHeader"
		'
		'ReportFooter
		'
		Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalTripped, Me.lblTotalOriginalBillAmount, Me.lblTotalPreTripCollections, Me.lblTOtalTripCollected})
		Me.ReportFooter.Height = 0.28125!
		Me.ReportFooter.Name = "ReportFooter"
		'
		'PageHeader
		'
		Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label6, Me.Label13, Me.Label14, Me.Line3, Me.Line2, Me.Label17, Me.Label19, Me.Label20})
		Me.PageHeader.Height = 0.8125!
		Me.PageHeader.Name = "PageHeader"
		'
		'PageFooter
		'
		Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.Line1})
		Me.PageFooter.Height = 0.3020833!
		Me.PageFooter.Name = "PageFooter"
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
		Me.lblTitle.Left = 0.5052083!
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
		Me.lblTitle.Text = "Title"
		Me.lblTitle.Top = 0.0625!
		Me.lblTitle.Width = 5.5!
		'
		'Shape2
		'
		Me.Shape2.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape2.Height = 0.075!
		Me.Shape2.Left = 0.1302083!
		Me.Shape2.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape2.Name = "Shape2"
		Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape2.Top = 0.125!
		Me.Shape2.Width = 0.0625!
		'
		'Shape3
		'
		Me.Shape3.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape3.Height = 0.075!
		Me.Shape3.Left = 0.1302083!
		Me.Shape3.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape3.Name = "Shape3"
		Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape3.Top = 0.25!
		Me.Shape3.Width = 0.0625!
		'
		'Shape4
		'
		Me.Shape4.Height = 0.075!
		Me.Shape4.Left = 0.2552083!
		Me.Shape4.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape4.Name = "Shape4"
		Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape4.Top = 0.25!
		Me.Shape4.Width = 0.0625!
		'
		'Shape5
		'
		Me.Shape5.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape5.Height = 0.075!
		Me.Shape5.Left = 0.1302083!
		Me.Shape5.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape5.Name = "Shape5"
		Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape5.Top = 0.375!
		Me.Shape5.Width = 0.0625!
		'
		'Shape8
		'
		Me.Shape8.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape8.Height = 0.075!
		Me.Shape8.Left = 6.255208!
		Me.Shape8.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape8.Name = "Shape8"
		Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape8.Top = 0.375!
		Me.Shape8.Width = 0.075!
		'
		'Shape11
		'
		Me.Shape11.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape11.Height = 0.075!
		Me.Shape11.Left = 6.255208!
		Me.Shape11.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape11.Name = "Shape11"
		Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape11.Top = 0.25!
		Me.Shape11.Width = 0.0625!
		'
		'Shape12
		'
		Me.Shape12.Height = 0.075!
		Me.Shape12.Left = 6.130208!
		Me.Shape12.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape12.Name = "Shape12"
		Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape12.Top = 0.25!
		Me.Shape12.Width = 0.0625!
		'
		'Shape13
		'
		Me.Shape13.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape13.Height = 0.075!
		Me.Shape13.Left = 6.255208!
		Me.Shape13.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
		Me.Shape13.Name = "Shape13"
		Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape13.Top = 0.125!
		Me.Shape13.Width = 0.0625!
		'
		'txtResName
		'
		Me.txtResName.Height = 0.3125!
		Me.txtResName.Left = 0.1302083!
		Me.txtResName.Name = "txtResName"
		Me.txtResName.Style = "font-size: 16pt; text-align: center; ddo-char-set: 1"
		Me.txtResName.Text = "198712312:  JOHN DOE"
		Me.txtResName.Top = 0.9375!
		Me.txtResName.Width = 6.1875!
		'
		'Shape1
		'
		Me.Shape1.Height = 0.5!
		Me.Shape1.Left = 0.06770826!
		Me.Shape1.Name = "Shape1"
		Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape1.Top = 0.0625!
		Me.Shape1.Width = 6.3125!
		'
		'Shape14
		'
		Me.Shape14.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
		Me.Shape14.Height = 0.375!
		Me.Shape14.Left = 0.0625!
		Me.Shape14.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
		Me.Shape14.Name = "Shape14"
		Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape14.Top = 0.375!
		Me.Shape14.Width = 6.3125!
		'
		'lblTitlePerPage
		'
		Me.lblTitlePerPage.Height = 0.25!
		Me.lblTitlePerPage.HyperLink = Nothing
		Me.lblTitlePerPage.Left = 0.5!
		Me.lblTitlePerPage.Name = "lblTitlePerPage"
		Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
		Me.lblTitlePerPage.Text = "Title"
		Me.lblTitlePerPage.Top = 0!
		Me.lblTitlePerPage.Visible = False
		Me.lblTitlePerPage.Width = 5.5!
		'
		'Label6
		'
		Me.Label6.Height = 0.2!
		Me.Label6.HyperLink = Nothing
		Me.Label6.Left = 0.1875!
		Me.Label6.Name = "Label6"
		Me.Label6.Style = "text-align: left"
		Me.Label6.Text = "Receipt"
		Me.Label6.Top = 0.375!
		Me.Label6.Width = 1.0625!
		'
		'Label13
		'
		Me.Label13.Height = 0.2!
		Me.Label13.HyperLink = Nothing
		Me.Label13.Left = 1.25!
		Me.Label13.Name = "Label13"
		Me.Label13.Style = "text-align: center"
		Me.Label13.Text = "Date"
		Me.Label13.Top = 0.375!
		Me.Label13.Width = 0.6875!
		'
		'Label14
		'
		Me.Label14.Height = 0.375!
		Me.Label14.HyperLink = Nothing
		Me.Label14.Left = 4.9375!
		Me.Label14.Name = "Label14"
		Me.Label14.Style = "text-align: right"
		Me.Label14.Text = "TRIP Amount"
		Me.Label14.Top = 0.375!
		Me.Label14.Width = 0.546875!
		'
		'Line3
		'
		Me.Line3.Height = 0!
		Me.Line3.Left = 0.0625!
		Me.Line3.LineWeight = 1.0!
		Me.Line3.Name = "Line3"
		Me.Line3.Top = 0.375!
		Me.Line3.Width = 6.3125!
		Me.Line3.X1 = 0.0625!
		Me.Line3.X2 = 6.375!
		Me.Line3.Y1 = 0.375!
		Me.Line3.Y2 = 0.375!
		'
		'Line2
		'
		Me.Line2.Height = 0!
		Me.Line2.Left = 0.0625!
		Me.Line2.LineWeight = 1.0!
		Me.Line2.Name = "Line2"
		Me.Line2.Top = 0.75!
		Me.Line2.Width = 6.3125!
		Me.Line2.X1 = 0.0625!
		Me.Line2.X2 = 6.375!
		Me.Line2.Y1 = 0.75!
		Me.Line2.Y2 = 0.75!
		'
		'Label17
		'
		Me.Label17.Height = 0.375!
		Me.Label17.HyperLink = Nothing
		Me.Label17.Left = 3.9375!
		Me.Label17.Name = "Label17"
		Me.Label17.Style = "text-align: right"
		Me.Label17.Text = "Pre-TRIP Collection"
		Me.Label17.Top = 0.375!
		Me.Label17.Width = 0.671875!
		'
		'Label19
		'
		Me.Label19.Height = 0.375!
		Me.Label19.HyperLink = Nothing
		Me.Label19.Left = 3.0!
		Me.Label19.Name = "Label19"
		Me.Label19.Style = "text-align: right; white-space: inherit"
		Me.Label19.Text = "Original Bill Amount"
		Me.Label19.Top = 0.375!
		Me.Label19.Width = 0.734375!
		'
		'Label20
		'
		Me.Label20.Height = 0.375!
		Me.Label20.HyperLink = Nothing
		Me.Label20.Left = 5.75!
		Me.Label20.Name = "Label20"
		Me.Label20.Style = "text-align: right"
		Me.Label20.Text = "TRIP Collected"
		Me.Label20.Top = 0.375!
		Me.Label20.Width = 0.609375!
		'
		'txtComment
		'
		Me.txtComment.Height = 0.1875!
		Me.txtComment.Left = 1.0!
		Me.txtComment.Name = "txtComment"
		Me.txtComment.Text = "Comment"
		Me.txtComment.Top = 0.1875!
		Me.txtComment.Width = 5.0!
		'
		'lblReceipt
		'
		Me.lblReceipt.Height = 0.1875!
		Me.lblReceipt.HyperLink = Nothing
		Me.lblReceipt.Left = 0.1875!
		Me.lblReceipt.Name = "lblReceipt"
		Me.lblReceipt.Style = "text-align: left; white-space: nowrap"
		Me.lblReceipt.Text = "Receipt"
		Me.lblReceipt.Top = 0!
		Me.lblReceipt.Width = 1.0625!
		'
		'lblDate
		'
		Me.lblDate.Height = 0.1875!
		Me.lblDate.HyperLink = Nothing
		Me.lblDate.Left = 1.25!
		Me.lblDate.Name = "lblDate"
		Me.lblDate.Style = "text-align: center; white-space: nowrap"
		Me.lblDate.Text = "12/31/2005"
		Me.lblDate.Top = 0!
		Me.lblDate.Width = 0.75!
		'
		'lblTripAmount
		'
		Me.lblTripAmount.Height = 0.1875!
		Me.lblTripAmount.HyperLink = Nothing
		Me.lblTripAmount.Left = 4.608333!
		Me.lblTripAmount.Name = "lblTripAmount"
		Me.lblTripAmount.Style = "text-align: right; white-space: nowrap"
		Me.lblTripAmount.Text = "Amount"
		Me.lblTripAmount.Top = 0!
		Me.lblTripAmount.Width = 0.875!
		'
		'lblIsTripped
		'
		Me.lblIsTripped.Height = 0.125!
		Me.lblIsTripped.HyperLink = Nothing
		Me.lblIsTripped.Left = 0.0625!
		Me.lblIsTripped.Name = "lblIsTripped"
		Me.lblIsTripped.Style = "text-align: center; white-space: nowrap"
		Me.lblIsTripped.Text = "*"
		Me.lblIsTripped.Top = 0!
		Me.lblIsTripped.Visible = False
		Me.lblIsTripped.Width = 0.125!
		'
		'lblPreTripCollection
		'
		Me.lblPreTripCollection.Height = 0.1875!
		Me.lblPreTripCollection.HyperLink = Nothing
		Me.lblPreTripCollection.Left = 3.741667!
		Me.lblPreTripCollection.Name = "lblPreTripCollection"
		Me.lblPreTripCollection.Style = "text-align: right; white-space: nowrap"
		Me.lblPreTripCollection.Text = "Amount"
		Me.lblPreTripCollection.Top = 0!
		Me.lblPreTripCollection.Width = 0.875!
		'
		'lblOrigBillAmount
		'
		Me.lblOrigBillAmount.Height = 0.1875!
		Me.lblOrigBillAmount.HyperLink = Nothing
		Me.lblOrigBillAmount.Left = 2.875!
		Me.lblOrigBillAmount.Name = "lblOrigBillAmount"
		Me.lblOrigBillAmount.Style = "text-align: right; white-space: nowrap"
		Me.lblOrigBillAmount.Text = "Amount"
		Me.lblOrigBillAmount.Top = 0!
		Me.lblOrigBillAmount.Width = 0.875!
		'
		'lblTripClrAmount
		'
		Me.lblTripClrAmount.Height = 0.1875!
		Me.lblTripClrAmount.HyperLink = Nothing
		Me.lblTripClrAmount.Left = 5.483333!
		Me.lblTripClrAmount.Name = "lblTripClrAmount"
		Me.lblTripClrAmount.Style = "text-align: right; white-space: nowrap"
		Me.lblTripClrAmount.Text = "Amount"
		Me.lblTripClrAmount.Top = 0!
		Me.lblTripClrAmount.Width = 0.875!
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
		Me.lblSiteName.Width = 4.0625!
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
		'Line1
		'
		Me.Line1.Height = 0!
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
		'lblTotalTripped
		'
		Me.lblTotalTripped.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblTotalTripped.Height = 0.2!
		Me.lblTotalTripped.HyperLink = Nothing
		Me.lblTotalTripped.Left = 4.625!
		Me.lblTotalTripped.Name = "lblTotalTripped"
		Me.lblTotalTripped.Style = "text-align: right; white-space: nowrap"
		Me.lblTotalTripped.Text = "Total"
		Me.lblTotalTripped.Top = 0.0625!
		Me.lblTotalTripped.Width = 0.875!
		'
		'lblTotalOriginalBillAmount
		'
		Me.lblTotalOriginalBillAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblTotalOriginalBillAmount.Height = 0.2!
		Me.lblTotalOriginalBillAmount.HyperLink = Nothing
		Me.lblTotalOriginalBillAmount.Left = 2.875!
		Me.lblTotalOriginalBillAmount.Name = "lblTotalOriginalBillAmount"
		Me.lblTotalOriginalBillAmount.Style = "text-align: right; white-space: nowrap"
		Me.lblTotalOriginalBillAmount.Text = "Total"
		Me.lblTotalOriginalBillAmount.Top = 0.0625!
		Me.lblTotalOriginalBillAmount.Width = 0.875!
		'
		'lblTotalPreTripCollections
		'
		Me.lblTotalPreTripCollections.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblTotalPreTripCollections.Height = 0.2!
		Me.lblTotalPreTripCollections.HyperLink = Nothing
		Me.lblTotalPreTripCollections.Left = 3.75!
		Me.lblTotalPreTripCollections.Name = "lblTotalPreTripCollections"
		Me.lblTotalPreTripCollections.Style = "text-align: right; white-space: nowrap"
		Me.lblTotalPreTripCollections.Text = "Total"
		Me.lblTotalPreTripCollections.Top = 0.0625!
		Me.lblTotalPreTripCollections.Width = 0.875!
		'
		'lblTOtalTripCollected
		'
		Me.lblTOtalTripCollected.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.lblTOtalTripCollected.Height = 0.2!
		Me.lblTOtalTripCollected.HyperLink = Nothing
		Me.lblTOtalTripCollected.Left = 5.5!
		Me.lblTOtalTripCollected.Name = "lblTOtalTripCollected"
		Me.lblTOtalTripCollected.Style = "text-align: right; white-space: nowrap"
		Me.lblTOtalTripCollected.Text = "Total"
		Me.lblTOtalTripCollected.Top = 0.0625!
		Me.lblTOtalTripCollected.Width = 0.875!
		'
		'rptResDebtTrip
		'
		Me.MasterReport = False
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 6.4375!
		Me.Sections.Add(Me.ReportHeader)
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		Me.Sections.Add(Me.ReportFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtResName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTripAmount, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblIsTripped, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPreTripCollection, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblOrigBillAmount, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTripClrAmount, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotalTripped, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotalOriginalBillAmount, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotalPreTripCollections, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTOtalTripCollected, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub

	Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
		_iPageNumber += 1
		ReportFooterSettings(Me.lblSiteName)
		' The total page count is filled in by txtPageCount, a PageCount summary field placed just
		' after this label.
		Me.lblPage.Text = "Page " & _iPageNumber & " of "
		Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
	End Sub

	Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
		' Resetting here keeps totals and page numbers from carrying over if the same report
		' instance is run again.
		_iPageNumber = 0
		_TotalTripCollected = 0
		_TotalOrigBilled = 0
		_TotalTripped = 0
		_TotalPreTrip = 0
		FormatHeader(Me.ReportHeader)
		FormatPageFooter(Me.PageFooter)
		FormatPageHeader(Me.PageHeader)
	End Sub

	Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
		Me.lblTitlePerPage.Text = _sTitle
		' The first page's header always shows; later pages follow the user's
		' ShowReportHeaderFooter option and also show the per-page title, since the report header
		' already carries the title on page one.
		If _iPageNumber = 0 Then
			Me.PageHeader.Visible = True
		Else
			Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
		End If
		If _iPageNumber > 0 Then Me.lblTitlePerPage.Visible = True

	End Sub

	Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
		Me.lblTitle.Text = _sTitle
		' The subtitle is shown only when it is non-empty.
		If Me._sSubTitle.Length > 0 Then
			Me.lblSubTitle.Text = _sSubTitle
			Me.lblSubTitle.Visible = True
		Else
			Me.lblSubTitle.Visible = False
		End If
		If Me._Resident IsNot Nothing Then
			Me.txtResName.Text = _Resident.DisplayName
		End If

	End Sub

	Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
		' At end of data _Transaction is Nothing, so the detail band is hidden rather than
		' printing stale values.
		If _Transaction IsNot Nothing Then
			Me.Detail.Visible = True
			Me.lblIsTripped.Visible = False
			Me.lblTripAmount.Visible = False
			Me.lblTripClrAmount.Visible = False

			Me.lblReceipt.Text = _Transaction.TransactionID
			' This date is overwritten with DateWritten at the end of the block, so DateWritten is
			' what prints.
			Me.lblDate.Text = _Transaction.DatePosted
			Me.lblOrigBillAmount.Text = MoneyFormat(_Transaction.WriteAmount)
			_TotalOrigBilled += _Transaction.WriteAmount
			' FetchData sets _TripTrans and _BridgeTrans together, so _BridgeTrans is set whenever
			' this branch runs. Pre-TRIP collection is the original amount minus the bridge
			' amount, e.g. 100 billed and 60 bridged gives 40.
			If _TripTrans IsNot Nothing Then
				Me.lblPreTripCollection.Text = MoneyFormat(_Transaction.WriteAmount - _BridgeTrans.WriteAmount)
				Me.lblTripAmount.Text = MoneyFormat(_TripTrans.WriteAmount)
				Me.lblTripClrAmount.Text = MoneyFormat(_TripTrans.ClrAmount)
				Me.txtComment.Text = _TripTrans.CommentOrig
				Me.lblTripAmount.Visible = True
				Me.lblTripClrAmount.Visible = True

				If _TransDetail IsNot Nothing Then
					' An asterisk marks rows whose detail record has a positive DebtNumber.
					If _TransDetail.DebtNumber > 0 Then
						Me.lblIsTripped.Text = "*"
						Me.lblIsTripped.Visible = True
					End If
				End If
				_TotalTripped += _TripTrans.WriteAmount
				_TotalTripCollected += _TripTrans.ClrAmount
				_TotalPreTrip += _Transaction.WriteAmount - _BridgeTrans.WriteAmount
			Else
				' Without a TRIP match, the pre-TRIP column shows what was cleared on the original
				' transaction and the TRIP columns stay hidden.
				Me.lblPreTripCollection.Text = MoneyFormat(_Transaction.ClrAmount)
				Me.txtComment.Text = _Transaction.CommentOrig
				_TotalPreTrip += _Transaction.ClrAmount
			End If
			Me.lblDate.Text = _Transaction.DateWritten.ToShortDateString
		Else
			Me.Detail.Visible = False
		End If
	End Sub

	Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
		' Cleared first so that a previous row's matches cannot leak into a row that has none.
		_TripTrans = Nothing
		_BridgeTrans = Nothing
		_TransDetail = Nothing
		If Me._TransactionEnumerator.MoveNext = True Then
			eArgs.EOF = False
			Me._Transaction = Me._TransactionEnumerator.Current

			' Each ActivateFilter narrows a list in place to rows linked to the current
			' transaction, building the filter by string concatenation of the ID. Only the first
			' bridge record is followed, and only the first TRIP and detail rows under it are
			' used.
			_BridgeTransactions.ActivateFilter("OrigTransactionID = " & Me._Transaction.TransactionID, "", DataViewRowState.CurrentRows)
			If _BridgeTransactions.Count > 0 Then
				_TripTransactions.ActivateFilter("ParentTransactionID = " & _BridgeTransactions(0).TransactionID, "", DataViewRowState.CurrentRows)
				_TransDetails.ActivateFilter("TransactionID = " & _BridgeTransactions(0).TransactionID, "", DataViewRowState.CurrentRows)
				' A bridge record without a TRIP child leaves every match Nothing, so the row
				' prints as not sent to TRIP.
				If _TripTransactions.Count > 0 Then
					_BridgeTrans = _BridgeTransactions(0)
					_TripTrans = _TripTransactions(0)
					If _TransDetails.Count > 0 Then _TransDetail = _TransDetails(0)
				End If
			End If
		Else
			' Setting EOF ends the detail loop; clearing _Transaction makes any further
			' Detail_Format call hide the band.
			eArgs.EOF = True
			Me._Transaction = Nothing
		End If
	End Sub

	Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
		' Runs after all detail rows, so the totals cover every formatted transaction.
		lblTotalPreTripCollections.Text = MoneyFormat(_TotalPreTrip)
		lblTotalTripped.Text = MoneyFormat(_TotalTripped)
		lblTOtalTripCollected.Text = MoneyFormat(_TotalTripCollected)
		lblTotalOriginalBillAmount.Text = MoneyFormat(_TotalOrigBilled)
	End Sub
End Class
