' Builds a landscape money-receipts report from a list of transactions, printing one detail row
' per transaction, optional per-day subtotals, and a grand total. The caller sets the title,
' subtitle, detail and subtotal options, and the transaction list before the report runs.
' ReportStart resets the counters. Then, for each row, FetchData advances the enumerator and loads
' the transaction's entity and user into shared fields. Detail Format reads those fields to fill
' the row and add to the totals. The group footer prints and clears the daily total, and the
' report footer prints the grand total.
Imports DDCssLib
Public Class rptMoneyReceiptsPRITANIX
	Inherits GrapeCity.ActiveReports.SectionReport

	''' <summary>
	''' The list itself is read only through the enumerator taken in the Transactions setter.
	''' </summary>
	Private _Transactions As libLockdown.TransactionList
	''' <summary>
	''' The current row, set by FetchData and read by the Detail and group footer handlers that
	''' follow it. It stays Nothing if no row was ever fetched.
	''' </summary>
	Private _Transaction As libLockdown.Transaction
	Private _TransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator
	''' <summary>
	''' One list is reused for every row, and each DBFind reloads it for the current transaction's
	''' primary entity.
	''' </summary>
	Private _Entities As New libLockdown.FinancialEntityList
	Private _Entity As libLockdown.FinancialEntity
	''' <summary>
	''' The first user found for the current transaction's UserID; its UserName fills the "By"
	''' column.
	''' </summary>
	Private _User As libLockdown.User
	Private _Users As New libLockdown.UserList
	''' <summary>
	''' Sums of AdjustAmount(_Entity). For example, rows of 500 and -200 on one day leave 300 for
	''' that day's footer and add 300 to the grand total.
	''' </summary>
	Private _DailyTotal As Long = 0
	Private _GrandTotal As Long = 0
	''' <summary>
	''' The short date of the last detail row formatted, printed beside the daily subtotal.
	''' </summary>
	Private _DailyDate As String = ""
	Private _IncludeDailySubtotals As Boolean = False
	''' <summary>
	''' Controls both whether FetchData sets the Date grouping field and whether the group footer
	''' prints. It must be set before the report runs.
	''' </summary>
	Public Property IncludeDailySubtotals() As Boolean
		Get
			Return _IncludeDailySubtotals
		End Get
		Set(ByVal Value As Boolean)
			_IncludeDailySubtotals = Value
		End Set
	End Property
	Public Property Transactions() As libLockdown.TransactionList
		Get
			Return _Transactions
		End Get
		Set(ByVal Value As libLockdown.TransactionList)

			_Transactions = Value
			' The enumerator is taken when the list is assigned. Reassigning the list restarts
			' iteration from the new list.
			_TransactionEnumerator = _Transactions.GetLockedEnumerator
		End Set
	End Property


	''' <summary>
	''' Counts page footers formatted so far. The page header reads it to tell the first page from
	''' later ones.
	''' </summary>
	Private _iPageNumber As Long = 0
	Private _sTitle As String = ""
	Private _sSubTitle As String = ""
	''' <summary>
	''' True prints full transaction rows; False switches to the summary-only layout in
	''' PageHeader_Format and Detail Format.
	''' </summary>
	Private _bIncludeDetails As Boolean = True
	Public Property Title() As String
		Get
			Return _sTitle
		End Get
		Set(ByVal Value As String)
			_sTitle = Value
			' Also names the generated document, not just the header label.
			Document.Name = Value
		End Set
	End Property
    ''' <summary>
    ''' Option of including only the Summary
    ''' </summary>
    Public Property IncludeDetails() As String
        Get
            Return _bIncludeDetails
        End Get
        Set(ByVal Value As String)
            ' Visual Basic converts the assigned string to Boolean here, so a value such as
            ' "False" turns detail rows off. The getter returns the Boolean converted back to a
            ' string.
            _bIncludeDetails = Value
        End Set
    End Property
    ''' <summary>
    ''' Optional subtitle to print on the report
    ''' </summary>
    Public Property SubTitle() As String
		Get
			Return _sSubTitle
		End Get
		Set(ByVal Value As String)
			_sSubTitle = Value
		End Set
	End Property

	Public Sub New()
		MyBase.New()
		' Builds the sections and controls before the Date field is added to Fields.
		Me.InitializeComponent()

		' The group header's DataField is "Date", so this unbound field must exist before any
		' grouping happens.
		Me.Fields.Add("Date")
	End Sub

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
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
	Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblComments As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTrans As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblAcctNo As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblResidentID As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblUser As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDailyTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDailyDate As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblGrandTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptMoneyReceiptsPRITANIX))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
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
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblComments = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTrans = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAcctNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUser = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrandTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblComments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblComments, Me.lblAmount, Me.lblDate, Me.lblTrans, Me.lblAcctNo, Me.lblResidentID, Me.lblName, Me.lblUser})
        Me.Detail.Height = 0.3222222!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.125!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label30, Me.lblGrandTotal, Me.Line5})
        Me.ReportFooter.Height = 0.25!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label12, Me.Label19, Me.Label18, Me.Label17, Me.Label15, Me.Label13, Me.Label16, Me.Label11, Me.Line3, Me.Line4, Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.7604167!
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
        Me.GroupHeader1.DataField = "Date"
        Me.GroupHeader1.Height = 0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label29, Me.lblDailyTotal, Me.lblDailyDate})
        Me.GroupFooter1.Height = 0.4493056!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.375!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.8125!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 6.0625!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 2.125!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.75!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.0625!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.75!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.1875!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.875!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.1875!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.75!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3125!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.875!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3125!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.875!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.1875!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.75!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.1875!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.875!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.6875!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0!
        Me.Shape1.Width = 6.3125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.5625!
        Me.Shape14.Width = 9.4375!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 8.8125!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: left"
        Me.Label12.Text = "Amount"
        Me.Label12.Top = 0.5625!
        Me.Label12.Width = 0.6875!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 8.0!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: left"
        Me.Label19.Text = "By"
        Me.Label19.Top = 0.5625!
        Me.Label19.Width = 0.75!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 6.5!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: left"
        Me.Label18.Text = "Date"
        Me.Label18.Top = 0.5625!
        Me.Label18.Width = 1.4375!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 5.6875!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: left"
        Me.Label17.Text = "Trans Type"
        Me.Label17.Top = 0.5625!
        Me.Label17.Width = 0.75!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 4.375!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: left"
        Me.Label15.Text = "Reason"
        Me.Label15.Top = 0.5625!
        Me.Label15.Width = 1.25!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 3.5!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: left"
        Me.Label13.Text = "Account#"
        Me.Label13.Top = 0.5625!
        Me.Label13.Width = 0.8125!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 2.625!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: left"
        Me.Label16.Text = "Offender#"
        Me.Label16.Top = 0.5625!
        Me.Label16.Width = 0.8125!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.0625!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: left"
        Me.Label11.Text = "Inmate Name"
        Me.Label11.Top = 0.5625!
        Me.Label11.Width = 2.4375!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.5625!
        Me.Line3.Width = 9.4375!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 9.5!
        Me.Line3.Y1 = 0.5625!
        Me.Line3.Y2 = 0.5625!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.75!
        Me.Line4.Width = 9.4375!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 9.5!
        Me.Line4.Y1 = 0.75!
        Me.Line4.Y2 = 0.75!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 2.1875!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'lblComments
        '
        Me.lblComments.Height = 0.3125!
        Me.lblComments.HyperLink = Nothing
        Me.lblComments.Left = 4.375!
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Style = "text-align: left"
        Me.lblComments.Text = "Reason"
        Me.lblComments.Top = 0!
        Me.lblComments.Width = 1.25!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 8.8125!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.6875!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.3125!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 6.5!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: left"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 1.4375!
        '
        'lblTrans
        '
        Me.lblTrans.Height = 0.3125!
        Me.lblTrans.HyperLink = Nothing
        Me.lblTrans.Left = 5.6875!
        Me.lblTrans.Name = "lblTrans"
        Me.lblTrans.Style = "text-align: left"
        Me.lblTrans.Text = "Trans Type"
        Me.lblTrans.Top = 0!
        Me.lblTrans.Width = 0.7708333!
        '
        'lblAcctNo
        '
        Me.lblAcctNo.Height = 0.3125!
        Me.lblAcctNo.HyperLink = Nothing
        Me.lblAcctNo.Left = 3.5!
        Me.lblAcctNo.Name = "lblAcctNo"
        Me.lblAcctNo.Style = "text-align: left"
        Me.lblAcctNo.Text = "Account#"
        Me.lblAcctNo.Top = 0!
        Me.lblAcctNo.Width = 0.8125!
        '
        'lblResidentID
        '
        Me.lblResidentID.Height = 0.3125!
        Me.lblResidentID.HyperLink = Nothing
        Me.lblResidentID.Left = 2.625!
        Me.lblResidentID.Name = "lblResidentID"
        Me.lblResidentID.Style = "text-align: left"
        Me.lblResidentID.Text = "Offender#"
        Me.lblResidentID.Top = 0!
        Me.lblResidentID.Width = 0.8125!
        '
        'lblName
        '
        Me.lblName.Height = 0.3125!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.0625!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "text-align: left"
        Me.lblName.Text = "Jonathan Samuel Placeholder Jr"
        Me.lblName.Top = 0!
        Me.lblName.Width = 2.4375!
        '
        'lblUser
        '
        Me.lblUser.Height = 0.3125!
        Me.lblUser.Left = 8.0!
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Text = "Officer"
        Me.lblUser.Top = 0!
        Me.lblUser.Width = 0.75!
        '
        'Label29
        '
        Me.Label29.Height = 0.2!
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 7.760417!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "font-weight: bold; text-align: left"
        Me.Label29.Text = "Total:"
        Me.Label29.Top = 0!
        Me.Label29.Width = 0.5!
        '
        'lblDailyTotal
        '
        Me.lblDailyTotal.Height = 0.2!
        Me.lblDailyTotal.HyperLink = Nothing
        Me.lblDailyTotal.Left = 8.25!
        Me.lblDailyTotal.Name = "lblDailyTotal"
        Me.lblDailyTotal.Style = "font-weight: bold; text-align: right"
        Me.lblDailyTotal.Text = ""
        Me.lblDailyTotal.Top = 0!
        Me.lblDailyTotal.Width = 1.25!
        '
        'lblDailyDate
        '
        Me.lblDailyDate.Height = 0.2!
        Me.lblDailyDate.HyperLink = Nothing
        Me.lblDailyDate.Left = 0.0625!
        Me.lblDailyDate.Name = "lblDailyDate"
        Me.lblDailyDate.Style = "font-weight: bold; text-align: left"
        Me.lblDailyDate.Text = ""
        Me.lblDailyDate.Top = 0!
        Me.lblDailyDate.Visible = False
        Me.lblDailyDate.Width = 2.3125!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.9375!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.5625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.3125!
        Me.Line1.X1 = 0.5625!
        Me.Line1.X2 = 8.875!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.875!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.5625!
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
        Me.lblPrintDate.Left = 0.5625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.8125!
        '
        'Label30
        '
        Me.Label30.Height = 0.2!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 7.3125!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "font-weight: bold; text-align: left"
        Me.Label30.Text = "Grand Total:"
        Me.Label30.Top = 0!
        Me.Label30.Width = 0.9479167!
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.Height = 0.2!
        Me.lblGrandTotal.HyperLink = Nothing
        Me.lblGrandTotal.Left = 8.25!
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Style = "font-weight: bold; text-align: right"
        Me.lblGrandTotal.Text = ""
        Me.lblGrandTotal.Top = 0!
        Me.lblGrandTotal.Width = 1.25!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0!
        Me.Line5.Width = 9.4375!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 9.5!
        Me.Line5.Y1 = 0!
        Me.Line5.Y2 = 0!
        '
        'rptMoneyReceiptsPRITANIX
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.625!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
                    "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
                    "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblComments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTrans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub

    ''' <summary>
    ''' Sets the page number, and prints the page footer.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
		' The counter is incremented in the footer, so the page header of page n still sees n-1. A
		' value of 0 therefore marks the first page.
		_iPageNumber += 1
		Call ReportFooterSettings(lblSiteName)
        ' The PageCount summary box sits right after this label to complete "Page n of m".
        lblPage.Text = "Page " & _iPageNumber.ToString & " of "
        ' Stamped with the time each footer is formatted, so pages of a long run can differ by
        ' seconds.
        lblPrintDate.Text = "Printed " & System.DateTime.Now
	End Sub

	Private Sub CashReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
		' Reset so that running the report again numbers its pages from 1.
		_iPageNumber = 0
		_DailyTotal = 0
		_GrandTotal = 0
		' These helpers run once per run, before any section is formatted.
		Call FormatHeader(ReportHeader)
		Call FormatPageFooter(PageFooter)
		Call FormatPageHeader(PageHeader)
	End Sub


	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
		' Copied on every page but shown only from page two on, by the check at the end of this
		' handler.
		lblTitlePerPage.Text = _sTitle


		' In summary-only mode, only the Date and Amount headings remain. Date moves to the Inmate
		' Name slot, and the footer's date label is shown so each subtotal line names its day.
		If _bIncludeDetails = False Then
			Label11.Visible = False
			Label16.Visible = False
			Label13.Visible = False
			Label15.Visible = False
			Label17.Visible = False
			' These values are close to the Inmate Name heading's designer position (0.0625,
			' 0.5625), which puts Date in the leftmost column.
			Label18.Left = 0.063
			Label18.Top = 0.563
			Label19.Visible = False
			lblDailyDate.Visible = True
		End If

		' The first page always shows the column headers. Later pages follow the user's
		' header/footer option.
		If _iPageNumber = 0 Then
			PageHeader.Visible = True
		Else
			' A global user option, read each time the header is formatted.
			PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
		End If

		' The report header appears on the first page only, so later pages repeat the title here.
		If _iPageNumber > 0 Then
			lblTitlePerPage.Visible = True
		End If

	End Sub
    ''' <summary>
    ''' Sets the title, and optional subtitle in the report header.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
		lblTitle.Text = _sTitle
		' An empty subtitle hides the label, so the reserved space shows blank rather than the
		' designer text.
		If _sSubTitle.Length > 0 Then
			lblSubTitle.Text = _sSubTitle
			lblSubTitle.Visible = True
		Else
			lblSubTitle.Visible = False
		End If
	End Sub
    ''' <summary>
    ''' Prints the grand total on the report footer.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Includes every fetched row, whether or not detail rows or daily subtotals were printed.
        lblGrandTotal.Text = modGeneral.MoneyFormat(_GrandTotal)
    End Sub
    ''' <summary>
    ''' Dynamic formatting of the group footer.
    ''' </summary>
    Private Sub gpDate_Footer(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
		' With no fetched transaction or subtotals turned off, the footer is hidden instead of
		' printing an empty total.
		If _IncludeDailySubtotals And _Transaction IsNot Nothing Then
			lblDailyTotal.Text = modGeneral.MoneyFormat(_DailyTotal)
			' Rows in one group share one short date, so the last row's date names the whole
			' group.
			lblDailyDate.Text = _DailyDate
			' The daily total is cleared after it is printed, so the next day's group starts from
			' zero. The grand total is never cleared.
			_DailyTotal = 0
		Else
			GroupFooter1.Visible = False
		End If
    End Sub
    ''' <summary>
    ''' Print the report details prior to section completion.
    ''' </summary>
    Private Sub MoneyReceipts_Detail(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
		' Nothing here means FetchData supplied no row, so the section is hidden and no totals
		' change.
		If _Transaction IsNot Nothing Then
			If _bIncludeDetails Then
				Dim cdActivity As New libLockdown.CashDrawerList
				' Looks up the cash drawer for each printed row. Its name goes in the Reason
				' column.
				cdActivity.DBFind(libLockdown.CashDrawerList.DBFindEnum.ByID, _Transaction.CashDrawerID)
				lblName.Text = _Entity.Name
				lblTrans.Text = _Transaction.DisplayAddType
				lblDate.Text = _Transaction.DatePosted
				' Resident entities show their booking and resident IDs. Any other entity group
				' shows a blank account and "Fund".
				If _Entity.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Resident Then
					lblAcctNo.Text = _Entity.BookingID
					lblResidentID.Text = _Entity.ResidentIDString
				Else
					lblAcctNo.Text = ""
					lblResidentID.Text = "Fund"
				End If
				' An unmatched cash drawer ID leaves the list empty, so Item(0) throws and the
				' column shows "UNKNOWN" instead.
				Try
					lblComments.Text = cdActivity.Item(0).Name
				Catch ex As Exception
					lblComments.Text = "UNKNOWN"
				End Try

				lblUser.Text = _User.UserName
				' The printed amount comes from DisplayAdjustAmount, while the totals below add
				' AdjustAmount(_Entity).
				lblAmount.Text = _Transaction.DisplayAdjustAmount
			Else
				Detail.Visible = False
			End If

            ' Totals accumulate even when the detail row is hidden, so the summary-only layout
            ' still prints correct daily and grand totals.
            _DailyTotal += _Transaction.AdjustAmount(_Entity)
            _GrandTotal += _Transaction.AdjustAmount(_Entity)
            ' Uses the same short-date form as the grouping field, so the footer text matches the
            ' group value.
            _DailyDate = _Transaction.DatePosted.ToShortDateString
        Else
			Detail.Visible = False
		End If
	End Sub

    ''' <summary>
    ''' Runs once per row. Once the enumerator is exhausted, e.EOF is not set to False, which ends
    ''' the report. Transactions must therefore be assigned before the report runs.
    ''' </summary>
    Private Sub MoneyReceipts_FetchData(ByVal sender As System.Object, ByVal e As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
		' Each call advances one transaction. The order of the list is the order of the printed
		' rows and groups.
		If _TransactionEnumerator.MoveNext Then
			_Transaction = _TransactionEnumerator.Current
			_Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
			' Each transaction's PrimaryEntityID and UserID must resolve to a record. Only the
			' first match from each lookup is used.
			_Entity = _Entities.Item(0)

			' This lookup runs once per transaction, just as the entity lookup does.
			_Users.DBFind(libLockdown.UserList.DBFindEnum.ByUserID, _Transaction.UserID)
			_User = _Users.Item(0)

			' Setting EOF to False tells ActiveReports that a row is available and that FetchData
			' should be called again.
			e.EOF = False
			If _IncludeDailySubtotals Then
				' ToShortDateString drops the time, so postings at different times on the same day
				' share one group value. When subtotals are off the field is never set, and no
				' daily break occurs.
				Fields("Date").Value = _Transaction.DatePosted.ToShortDateString
			End If
		End If
    End Sub

End Class
