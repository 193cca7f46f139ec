' Produces a deposit report from a transaction list by pulling one transaction at a time through
' an enumerator and writing a group key into the unbound "Type" field, which GroupHeader1 groups
' on. Detail_Format turns each row's displayed amount into cents, adds it to one running per-type
' total and to the grand total, and tallies check and money-order amounts by value in two
' hashtables. GroupFooter1 reads back the running total for the group that just ended through
' _LastGroupType, which FetchData records before it advances. ReportFooter_Format prints the grand
' total and, when the deposit breakdown option is on, passes sorted count-and-amount lines to a
' subreport. The page header and footer share a page counter that is reset at report start.
Imports libLockdown
Imports GrapeCity.ActiveReports


''' <summary>
''' Deposit report grouped by tender type. FetchData feeds one transaction per row, Detail_Format
''' adds each amount in cents to a per-type total and to the grand total, and the footers print
''' those totals. Cash rows are counted but never shown.
''' </summary>
Public Class rptDepositDetails
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Assigning this field directly skips the sort and the enumerator setup that the Transactions
    ''' setter performs.
    ''' </summary>
    Public _Transactions As New libLockdown.TransactionList
    ''' <summary>
    ''' The row being formatted. It is Nothing before the first fetch and again once the enumerator
    ''' runs out.
    ''' </summary>
    Private _Transaction As libLockdown.Transaction
    ''' <summary>
    ''' Nothing until the Transactions setter runs. FetchData advances it once per row.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Reused for every row, because Detail_Format reloads it with DBFind for each transaction's
    ''' ID.
    ''' </summary>
    Private _TransactionDetails As New libLockdown.TransactionDetailList
    Private _TransactionDetail As libLockdown.TransactionDetail
    Private _GroupTotal As Long
    ''' <summary>
    ''' Written by FetchData and read by GroupFooter1, so the footer knows which type's total to
    ''' print.
    ''' </summary>
    Private _LastGroupType As Transaction.AddTypeEnum
    ''' <summary>
    ''' Grand total in cents over every row, including the cash rows that are hidden.
    ''' </summary>
    Private _TotalAmount As Long
    ''' <summary>
    ''' Running totals in cents, one per type. They are not cleared between groups. A footer's
    ''' figure still matches its group only because the sort keeps each AddType in a single group.
    ''' </summary>
    Private _TotalCash As Long
    Private _TotalChecks As Long
    Private _TotalMoneyOrders As Long
    Private _TotalImport As Long
    Private _TotalOther As Long
    Private _TotalSettlement As Long
    Private _TotalPayroll As Long
    ''' <summary>
    ''' Chooses whether the write amount or the adjust amount feeds both the printed label and every
    ''' total.
    ''' </summary>
    Private _DisplayWriteAmount As Boolean
    ''' <summary>
    ''' Flipped on each formatted row and cleared by GroupHeader1_Format.
    ''' </summary>
    Private _Shade As Boolean = False
    ''' <summary>
    ''' Maps an amount in Long cents to the number of check rows with that exact amount.
    ''' </summary>
    Private _DepositBreakdownChecks As New Hashtable
    ''' <summary>
    ''' Despite its name, this maps money-order amounts in Long cents to their counts. Cash rows
    ''' never reach it.
    ''' </summary>
    Private _DepositBreakdownCash As New Hashtable
    ''' <summary>
    ''' Raised by PageFooter_Format and read by PageHeader_Format, so it holds the number of footers
    ''' formatted so far.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""

    Private WithEvents txtSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtPrintedBy As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSiteName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents subDepositBreakdown As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents lblGrpType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGrpNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGrpAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents shGrpBackground As GrapeCity.ActiveReports.SectionReportModel.Shape

    ''' <summary>
    ''' Read by Detail_Format on every row, so it has to be set before the report runs.
    ''' </summary>
    Public Property DisplayWriteAmount() As Boolean
        Get
            Return _DisplayWriteAmount
        End Get
        Set(ByVal Value As Boolean)
            _DisplayWriteAmount = Value
        End Set
    End Property

    Public Property Transactions() As libLockdown.TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal Value As libLockdown.TransactionList)
            _Transactions = Value

            ' Sorting by AddType keeps each type's rows together. GroupHeader1 breaks whenever
            ' "Type" changes, so an unsorted list would split one type into several groups.
            ' Transactions must be set before the report runs, because the enumerator is only
            ' created here.
            _Transactions.ActivateFilter("", "AddType ASC", DataViewRowState.CurrentRows)
            _TransactionEnumerator = _Transactions.GetEnumerator()

        End Set
    End Property

    ''' <summary>
    ''' Also sets Document.Name, so the generated document carries the same title.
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

    Private _sSubTitle As String = ""
    ''' <summary>
    ''' When empty, ReportHeader_Format hides the subtitle box.
    ''' </summary>
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' Only builds the layout. The data source comes later, through the Transactions property.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' Groups on the "Type" field, which FetchData fills for each row and DataInitialize creates.
    ''' </summary>
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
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
    Private lblGroupHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGroupTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalText As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCashHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCashDrawerTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptDepositDetails))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.txtSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashDrawerTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.subDepositBreakdown = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPrintedBy = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSiteName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblGroupHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblGroupTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalText = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrpType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrpNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrpAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.shGrpBackground = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        CType(Me.lblNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashDrawerTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrpType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrpNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrpAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblNumber, Me.lblAmount, Me.lblType})
        Me.Detail.Height = 0.219!
        Me.Detail.Name = "Detail"
        '
        'lblNumber
        '
        Me.lblNumber.Height = 0.2!
        Me.lblNumber.HyperLink = Nothing
        Me.lblNumber.Left = 2.646!
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Style = "text-align: left; white-space: nowrap"
        Me.lblNumber.Text = "Number"
        Me.lblNumber.Top = 0.019!
        Me.lblNumber.Width = 1.75!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 4.5!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 1.25!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 1.822917!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: left; white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0!
        Me.lblType.Width = 0.75!
        '
        'ReportHeader
        '
        Me.ReportHeader.CanShrink = True
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.9379168!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'txtSubTitle
        '
        Me.txtSubTitle.Height = 0.219!
        Me.txtSubTitle.Left = 0.5!
        Me.txtSubTitle.Name = "txtSubTitle"
        Me.txtSubTitle.Style = "text-align: center"
        Me.txtSubTitle.Text = "Subtitle"
        Me.txtSubTitle.Top = 0.562!
        Me.txtSubTitle.Width = 5.5!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblCashDrawerTotalLabel, Me.subDepositBreakdown})
        Me.ReportFooter.Height = 1.4375!
        Me.ReportFooter.KeepTogether = True
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.3125!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 4.875!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "font-size: 14pt; font-weight: bold; text-align: right; vertical-align: middle; dd" &
    "o-char-set: 1"
        Me.lblTotalAmount.Text = "TOTAL"
        Me.lblTotalAmount.Top = 0.125!
        Me.lblTotalAmount.Width = 1.5!
        '
        'lblCashDrawerTotalLabel
        '
        Me.lblCashDrawerTotalLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblCashDrawerTotalLabel.Height = 0.3125!
        Me.lblCashDrawerTotalLabel.HyperLink = Nothing
        Me.lblCashDrawerTotalLabel.Left = 3.5!
        Me.lblCashDrawerTotalLabel.Name = "lblCashDrawerTotalLabel"
        Me.lblCashDrawerTotalLabel.Style = "font-size: 14pt; font-weight: bold; vertical-align: middle; ddo-char-set: 1"
        Me.lblCashDrawerTotalLabel.Text = "Deposit Total:"
        Me.lblCashDrawerTotalLabel.Top = 0.125!
        Me.lblCashDrawerTotalLabel.Width = 1.375!
        '
        'subDepositBreakdown
        '
        Me.subDepositBreakdown.CloseBorder = False
        Me.subDepositBreakdown.Height = 1.0!
        Me.subDepositBreakdown.Left = 0.125!
        Me.subDepositBreakdown.Name = "subDepositBreakdown"
        Me.subDepositBreakdown.Report = Nothing
        Me.subDepositBreakdown.ReportName = "subDepositBreakdown"
        Me.subDepositBreakdown.Top = 0.125!
        Me.subDepositBreakdown.Width = 2.875!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.4159722!
        Me.PageHeader.Name = "PageHeader"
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
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.txtPrintedBy, Me.txtSiteName, Me.Line1})
        Me.PageFooter.Height = 0.3645833!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.365!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.062!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.0625!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.0625!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.062!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 11/11/1111 11:11 AM "
        Me.lblPrintDate.Top = 0.063!
        Me.lblPrintDate.Width = 1.625!
        '
        'txtPrintedBy
        '
        Me.txtPrintedBy.Height = 0.169!
        Me.txtPrintedBy.Left = 0.062!
        Me.txtPrintedBy.Name = "txtPrintedBy"
        Me.txtPrintedBy.Style = "font-size: 8.25pt; ddo-char-set: 1"
        Me.txtPrintedBy.Text = "Printed By: "
        Me.txtPrintedBy.Top = 0.188!
        Me.txtPrintedBy.Width = 1.605!
        '
        'txtSiteName
        '
        Me.txtSiteName.Height = 0.16875!
        Me.txtSiteName.Left = 1.687!
        Me.txtSiteName.Name = "txtSiteName"
        Me.txtSiteName.Style = "font-size: 8.25pt; text-align: center; ddo-char-set: 1"
        Me.txtSiteName.Text = "Confidential Property of Site Name Here"
        Me.txtSiteName.Top = 0.063!
        Me.txtSiteName.Width = 3.636!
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
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.shGrpBackground, Me.lblGroupHeader, Me.lblGrpType, Me.lblGrpNumber, Me.lblGrpAmount})
        Me.GroupHeader1.DataField = "Type"
        Me.GroupHeader1.Height = 0.51075!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblGroupHeader
        '
        Me.lblGroupHeader.Height = 0.2!
        Me.lblGroupHeader.HyperLink = Nothing
        Me.lblGroupHeader.Left = 0.3125!
        Me.lblGroupHeader.Name = "lblGroupHeader"
        Me.lblGroupHeader.Style = "font-size: 11.25pt; font-weight: bold; white-space: nowrap; ddo-char-set: 0"
        Me.lblGroupHeader.Text = "Name"
        Me.lblGroupHeader.Top = 0.0625!
        Me.lblGroupHeader.Width = 3.0!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGroupTotal, Me.lblTotalText, Me.lblCashHeader})
        Me.GroupFooter1.Height = 0.3222222!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblGroupTotal
        '
        Me.lblGroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblGroupTotal.Height = 0.2!
        Me.lblGroupTotal.HyperLink = Nothing
        Me.lblGroupTotal.Left = 5.1875!
        Me.lblGroupTotal.Name = "lblGroupTotal"
        Me.lblGroupTotal.Style = "text-align: right"
        Me.lblGroupTotal.Text = "Amount"
        Me.lblGroupTotal.Top = 0.0625!
        Me.lblGroupTotal.Width = 1.1875!
        '
        'lblTotalText
        '
        Me.lblTotalText.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalText.Height = 0.2!
        Me.lblTotalText.HyperLink = Nothing
        Me.lblTotalText.Left = 4.1875!
        Me.lblTotalText.Name = "lblTotalText"
        Me.lblTotalText.Style = ""
        Me.lblTotalText.Text = "Total:"
        Me.lblTotalText.Top = 0.0625!
        Me.lblTotalText.Width = 1.0!
        '
        'lblCashHeader
        '
        Me.lblCashHeader.Height = 0.2!
        Me.lblCashHeader.HyperLink = Nothing
        Me.lblCashHeader.Left = 0.3125!
        Me.lblCashHeader.Name = "lblCashHeader"
        Me.lblCashHeader.Style = "font-size: 11.25pt; font-weight: bold; white-space: nowrap; ddo-char-set: 0"
        Me.lblCashHeader.Text = "Cash"
        Me.lblCashHeader.Top = 0.0625!
        Me.lblCashHeader.Visible = False
        Me.lblCashHeader.Width = 3.0!
        '
        'lblGrpType
        '
        Me.lblGrpType.Height = 0.2!
        Me.lblGrpType.HyperLink = Nothing
        Me.lblGrpType.Left = 1.823!
        Me.lblGrpType.Name = "lblGrpType"
        Me.lblGrpType.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
        Me.lblGrpType.Text = "Type"
        Me.lblGrpType.Top = 0.279!
        Me.lblGrpType.Width = 0.75!
        '
        'lblGrpNumber
        '
        Me.lblGrpNumber.Height = 0.2!
        Me.lblGrpNumber.HyperLink = Nothing
        Me.lblGrpNumber.Left = 2.646!
        Me.lblGrpNumber.Name = "lblGrpNumber"
        Me.lblGrpNumber.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
        Me.lblGrpNumber.Text = "Number"
        Me.lblGrpNumber.Top = 0.279!
        Me.lblGrpNumber.Width = 1.75!
        '
        'lblGrpAmount
        '
        Me.lblGrpAmount.Height = 0.2!
        Me.lblGrpAmount.HyperLink = Nothing
        Me.lblGrpAmount.Left = 4.5!
        Me.lblGrpAmount.Name = "lblGrpAmount"
        Me.lblGrpAmount.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; white-space: nowrap"
        Me.lblGrpAmount.Text = "Amount"
        Me.lblGrpAmount.Top = 0.279!
        Me.lblGrpAmount.Width = 1.25!
        '
        'shGrpBackground
        '
        Me.shGrpBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.shGrpBackground.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.shGrpBackground.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.shGrpBackground.Height = 0.2!
        Me.shGrpBackground.Left = 0!
        Me.shGrpBackground.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.shGrpBackground.Name = "shGrpBackground"
        Me.shGrpBackground.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.shGrpBackground.Top = 0.292!
        Me.shGrpBackground.Width = 6.479!
        '
        'rptDepositDetails
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.479167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Norm" &
            "al"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
            "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "N" &
            "ormal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Norm" &
            "al"))
        CType(Me.lblNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashDrawerTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrpType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrpNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrpAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' The counter is raised here rather than in the header. The first page's header therefore
    ''' still sees 0.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        Me._iPageNumber += 1

        modPrinting.ReportFooterSettings(txtSiteName)
        ' The total page count is printed by txtPageCount, which sits right after this label.
        lblPage.Text = "Page " & Me._iPageNumber & " of "
        ' Overwrites the designer placeholder text on every page.
        txtSiteName.Text = "Confidential Property of " & libLockdown.Globals.GlobalSettings.ReceiptNameForSite
        ' Month first and a 12-hour clock with an AM/PM marker, taken when each page footer
        ' formats.
        lblPrintDate.Text = "Printed " & DateTime.Now.ToString("MM/dd/yyyy hh:mm tt")
        txtPrintedBy.Text = "Printed By: " & libLockdown.Globals.GlobalSettings.CurrentUser.UserName

    End Sub

    ''' <summary>
    ''' Handles this report's own ReportStart event despite its name. It runs once per run, before
    ''' any section formats.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' The counter restarts so a rerun starts again at page 1. PageFooter_Format raises it once
        ' per page.
        _iPageNumber = 0
        modReports.FormatHeader(Me.ReportHeader)
        modReports.FormatPageFooter(Me.PageFooter)
        modReports.FormatPageHeader(Me.PageHeader)

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' Set on every page, even when the header ends up hidden.
        Me.lblTitlePerPage.Text = _sTitle

        ' The counter is still 0 while the first page header formats, because the footer raises it
        ' later. The first page relies on the report header's title, and later pages follow the
        ' user option.
        If Me._iPageNumber = 0 Then
            Me.PageHeader.Visible = False
        Else
            Me.PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' lblTitlePerPage starts hidden in the designer. From the second page on it is switched on
        ' and never switched off again.
        If Me._iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Runs once, at the top of the first page.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle

        ' Hiding an empty subtitle keeps the designer placeholder "Subtitle" from printing.
        If _sSubTitle.Length > 0 Then
            Me.txtSubTitle.Text = _sSubTitle
            Me.txtSubTitle.Visible = True
        Else
            Me.txtSubTitle.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Runs once for each row FetchData supplies. Besides drawing the line, it updates all running
    ''' totals and the breakdown tables.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format


        ' Without a current transaction, nothing is drawn or counted.
        If Not _Transaction Is Nothing Then

            'Set the detail section to visible
            Me.Detail.Visible = True

            'Shade every second detail
            If _Shade Then
                ' Alternate rows get a grey background. Hidden cash rows still flip _Shade, so the
                ' visible pattern can skip a beat.
                Me.Detail.BackColor = System.Drawing.Color.Gainsboro
            Else
                Me.Detail.BackColor = System.Drawing.Color.White
            End If

            'This is for handling shading
            _Shade = Not _Shade


            ' Amount in cents, so all totals are whole numbers.
            Dim lsAmount As Long

            'Build Text for the line
            '----------------------
            If _DisplayWriteAmount Then
                ' The same string fills the label and the cents value, so the printed amount and
                ' the totals always agree.
                Me.lblAmount.Text = _Transaction.DisplayWriteAmount
                ' Storing the Double in a Long rounds rather than truncates, so "12.34" * 100 =
                ' 1233.999… is stored as 1234 and no cent is lost.
                lsAmount = CDbl(_Transaction.DisplayWriteAmount) * 100
            Else
                ' Same conversion as above, applied to the adjust amount.
                Me.lblAmount.Text = _Transaction.DisplayAdjustAmount
                lsAmount = CDbl(_Transaction.DisplayAdjustAmount) * 100
            End If


            ' Each branch below adds lsAmount to exactly one per-type total, so those totals
            ' always sum to _TotalAmount. For example, a 12.50 check adds 1250 to both
            ' _TotalChecks and _TotalAmount.
            Select Case _Transaction.Type

                Case libLockdown.Transaction.TransactionType.Add
                    Select Case _Transaction.AddType
                        ' Cash rows still add to _TotalCash and _TotalAmount. Only the line is
                        ' hidden.
                        Case Transaction.AddTypeEnum.Cash
                            Me.lblType.Text = "Cash"
                            _TotalCash += lsAmount
                            Me.Detail.Visible = False
                        Case Transaction.AddTypeEnum.Check
                            Me.lblType.Text = "Check"
                            _TotalChecks += lsAmount
                        Case Transaction.AddTypeEnum.MoneyOrder
                            Me.lblType.Text = "M.O."
                            _TotalMoneyOrders += lsAmount
                        Case Transaction.AddTypeEnum.Import
                            Me.lblType.Text = "Import"
                            _TotalImport += lsAmount
                        ' Settlement and payroll print as "Check" but keep their own totals,
                        ' matching their own groups and footers.
                        Case Transaction.AddTypeEnum.SettlementCheck
                            Me.lblType.Text = "Check"
                            _TotalSettlement += lsAmount
                        Case Transaction.AddTypeEnum.Payroll
                            Me.lblType.Text = "Check"
                            _TotalPayroll += lsAmount
                        Case Else
                            Me.lblType.Text = "Other"
                            _TotalOther += lsAmount
                    End Select
                ' Voids are added as they are, not subtracted. Whether a void lowers a total
                ' depends on the sign carried in the display string.
                Case libLockdown.Transaction.TransactionType.AddVoid
                    Select Case _Transaction.AddType
                        Case Transaction.AddTypeEnum.Check
                            Me.lblType.Text = "CheckVoid"
                            _TotalChecks += lsAmount
                        Case Transaction.AddTypeEnum.MoneyOrder
                            Me.lblType.Text = "MOVoid"
                            _TotalMoneyOrders += lsAmount
                        Case Transaction.AddTypeEnum.Import
                            Me.lblType.Text = "ImportVoid"
                            _TotalImport += lsAmount
                        Case Transaction.AddTypeEnum.Cash
                            Me.lblType.Text = "CashVoid"
                            _TotalCash += lsAmount
                            Me.Detail.Visible = False
                        Case Transaction.AddTypeEnum.SettlementCheck
                            Me.lblType.Text = "CheckVoid"
                            _TotalSettlement += lsAmount
                        Case Transaction.AddTypeEnum.Payroll
                            Me.lblType.Text = "CheckVoid"
                            _TotalPayroll += lsAmount
                        Case Else
                            Me.lblType.Text = _Transaction.DisplayType
                            _TotalOther += lsAmount
                    End Select


                ' Disbursements and their voids always add to _TotalCash and are hidden, whatever
                ' their AddType.
                Case libLockdown.Transaction.TransactionType.CashDisbursement
                    Me.lblType.Text = "CashDisb"
                    _TotalCash += lsAmount
                    Me.Detail.Visible = False
                Case libLockdown.Transaction.TransactionType.CashDisbursementVoid
                    Me.lblType.Text = "CashDisbV"
                    _TotalCash += lsAmount
                    Me.Detail.Visible = False

                ' Transaction types not handled above are labelled with their own DisplayType and
                ' collected in _TotalOther.
                Case Else
                    Me.lblType.Text = _Transaction.DisplayType
                    _TotalOther += lsAmount
            End Select


            'Need to get the number
            '-----------------   
            _TransactionDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, CObj(_Transaction.TransactionID))
            ' Only the first detail's item number is shown. With no details the column is blank.
            If _TransactionDetails.Count > 0 Then
                ' AddItemNumber of the first detail row returned by the lookup.
                Me.lblNumber.Text = _TransactionDetails.Item(0).AddItemNumber
            Else
                Me.lblNumber.Text = ""
            End If

            ' Keep track of the total amount 
            _TotalAmount += lsAmount

            ' This branch tests only AddType, so voided checks and money orders are counted here
            ' too. Settlement and payroll items are not counted here, even though they print as
            ' "Check".
            If _Transaction.AddType = Transaction.AddTypeEnum.MoneyOrder Or _Transaction.AddType = Transaction.AddTypeEnum.Check Then

                ' Starting at 0 makes the first occurrence of an amount store a count of 1. For
                ' example, two checks of 25.00 give key 2500 with count 2.
                Dim Value As Object = 0

                ' Only AddType is tested here. A check or money order reached through any Type
                ' branch, including a cash disbursement, is tallied.
                If _Transaction.AddType = Transaction.AddTypeEnum.MoneyOrder Then

                    ' Money orders are counted in _DepositBreakdownCash and checks in
                    ' _DepositBreakdownChecks. Keys are Long cents, so a lookup with an Integer of
                    ' the same value would not find the entry.
                    If _DepositBreakdownCash.Contains(lsAmount) Then

                        ' The stored count comes back as Object. Value + 1 then adds to it
                        ' late-bound.
                        Value = _DepositBreakdownCash.Item(lsAmount)
                        ' The Hashtable item is replaced by removing it and adding it back with
                        ' the count plus one.
                        _DepositBreakdownCash.Remove(lsAmount)

                    End If

                    ' Hashtable.Add throws on a key that already exists, so the Remove above has
                    ' to come first.
                    _DepositBreakdownCash.Add(lsAmount, Value + 1)

                Else

                    ' Same count-by-amount logic as for money orders, kept in the checks table.
                    If _DepositBreakdownChecks.Contains(lsAmount) Then

                        Value = _DepositBreakdownChecks.Item(lsAmount)
                        _DepositBreakdownChecks.Remove(lsAmount)

                    End If

                    ' Example: a third check of 25.00 finds count 2 under key 2500, removes it,
                    ' and adds 2500 with count 3.
                    _DepositBreakdownChecks.Add(lsAmount, Value + 1)

                End If

            End If

        End If
    End Sub


    ''' <summary>
    ''' Called once per row until it sets EOF. Each call also writes the group key that GroupHeader1
    ''' compares.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Record the type of the row just printed before moving on. ActiveReports reads the next
        ' row to find a group break, so by the time GroupFooter1 formats, _Transaction already
        ' belongs to the next group (or is Nothing at the end). The footer must therefore use
        ' _LastGroupType.
        If Not _Transaction Is Nothing Then
            _LastGroupType = _Transaction.AddType
        End If

        ' A False here means every row has been supplied.
        If Me._TransactionEnumerator.MoveNext() Then
            eArgs.EOF = False
            Me._Transaction = Me._TransactionEnumerator.Current

            ' This mapping has to stay in step with Detail_Format and GroupFooter1, or a footer
            ' would show another type's total.
            Select Case _Transaction.AddType
                Case libLockdown.Transaction.AddTypeEnum.Cash
                    ' The text set here is the group key and also the group heading. Two AddTypes
                    ' given the same text would merge into one group.
                    Me.Fields.Item("Type").Value = "Cash"

                Case libLockdown.Transaction.AddTypeEnum.Check
                    Me.Fields.Item("Type").Value = "Check"

                Case libLockdown.Transaction.AddTypeEnum.MoneyOrder
                    Me.Fields.Item("Type").Value = "Money Order"

                Case libLockdown.Transaction.AddTypeEnum.Import
                    Me.Fields.Item("Type").Value = "Import"

                Case libLockdown.Transaction.AddTypeEnum.SettlementCheck
                    Me.Fields.Item("Type").Value = "Settlement Check"

                Case libLockdown.Transaction.AddTypeEnum.Payroll
                    Me.Fields.Item("Type").Value = "Payroll"

                Case Else
                    ' Every AddType not listed above shares the text "Other", so such rows form
                    ' one group while they are adjacent.
                    Me.Fields.Item("Type").Value = "Other"

            End Select

        Else
            ' With _Transaction set to Nothing, the guard in Detail_Format adds nothing, and the
            ' next FetchData leaves _LastGroupType at the final group's type.
            eArgs.EOF = True
            Me._Transaction = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs once, after the last group footer, when every running total is final.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' An empty table gives a zero-length array, so both loops below simply run zero times.
        Dim ksKey(_DepositBreakdownCash.Count - 1) As Object
        ' Each array is sized to its table's count, so CopyTo below fills it exactly.
        Dim ksKey_Checki(_DepositBreakdownChecks.Count - 1) As Object
        ' For Each converts each Long key to this String, and CLng converts it back for the
        ' lookup.
        Dim sKey As String

        'Fill the Group Total
        Dim ksKeys As ICollection = _DepositBreakdownCash.Keys
        Dim ksKeysChecks As ICollection = _DepositBreakdownChecks.Keys

        ' This total includes the hidden cash rows.
        Me.lblTotalAmount.Text = MoneyFormat(_TotalAmount)

        ' A user option decides whether the count-by-amount breakdown is built at all.
        If libLockdown.Globals.GlobalSettings.UserOptions.DepositBreakdown Then

            'Copy the keys into an array for sorting
            ksKeys.CopyTo(ksKey, 0)
            ' Keys are Long, so the sort is numeric. The reverse then lists the largest amount
            ' first.
            System.Array.Sort(ksKey)
            ' Example: money-order keys 5000, 2000 and 10000 come out in the order 10000, 5000,
            ' 2000.
            System.Array.Reverse(ksKey)

            ' Checks get the same sort and reverse, into their own array.
            ksKeysChecks.CopyTo(ksKey_Checki, 0)
            System.Array.Sort(ksKey_Checki)
            System.Array.Reverse(ksKey_Checki)
            ' A new subreport instance is made on each run and receives only the two string lists.
            Dim rptDepositBreakdownReport As New srptDepositBreakdown

            Dim slistMOdeposit As New List(Of String)
            Dim slistChecksdeposit As New List(Of String)

            'Build the Money Order Deposit Detail
            For Each sKey In ksKey
                ' Each line is the count, a dash, then the amount in cents passed to MoneyFormat.
                ' Going through the String sKey and back with CLng restores the Long key needed
                ' for the lookup.
                slistMOdeposit.Add(_DepositBreakdownCash(CLng(sKey)) & " - " & MoneyFormat(CLng(sKey)))
            Next

            ' Example: key 2500 with count 2 gives "2 - " followed by MoneyFormat of 2500.
            For Each sKey In ksKey_Checki
                slistChecksdeposit.Add(_DepositBreakdownChecks(CLng(sKey)) & " - " & MoneyFormat(CLng(sKey)))
            Next


            ' Money-order lines come from the table named for cash.
            rptDepositBreakdownReport.MODepositDetails = slistMOdeposit
            rptDepositBreakdownReport.CheckDepositDetails = slistChecksdeposit

            ' Attaching the report here makes the subreport control render it inside this footer.
            subDepositBreakdown.Report = rptDepositBreakdownReport
        Else
            ' With the breakdown option off, the subreport is hidden and its Report stays Nothing.
            subDepositBreakdown.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Runs at each change of the "Type" value, before that group's first detail row.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' The heading is the same text FetchData stored as the group key.
        Me.lblGroupHeader.Text = Me.Fields.Item("Type").Value


        ' This must match the "Cash" text set in FetchData. The cash group shows no header.
        ' Instead, its footer shows the "Cash" label next to its total, with no rule above.
        If Me.Fields.Item("Type").Value = "Cash" Then
            lblGroupHeader.Visible = False
            lblGrpType.Visible = False
            lblGrpNumber.Visible = False
            lblGrpAmount.Visible = False
            shGrpBackground.Visible = False
        Else
            lblGroupHeader.Visible = True
            lblGrpType.Visible = True
            lblGrpNumber.Visible = True
            lblGrpAmount.Visible = True
            shGrpBackground.Visible = True
        End If
        ' Each group starts with an unshaded first row.
        _Shade = False

    End Sub

    ''' <summary>
    ''' Runs after a group's last detail row. By then FetchData has already moved on to the next
    ''' row.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format

        ' This uses the saved type of the group that just ended, not _Transaction. Each case must
        ' show the total that Detail_Format fed for that AddType.
        Select Case _LastGroupType
            ' Cash rows are hidden, so this footer stands alone, showing only the "Cash" label and
            ' its total without top rules.
            Case libLockdown.Transaction.AddTypeEnum.Cash
                lblGroupTotal.Text = MoneyFormat(_TotalCash)
                lblCashHeader.Visible = True
                lblTotalText.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
                lblGroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None

            ' The footer labels are shared by every group, so each non-cash case has to re-hide
            ' lblCashHeader and restore the solid rules the cash case removed.
            Case libLockdown.Transaction.AddTypeEnum.Check
                lblGroupTotal.Text = MoneyFormat(_TotalChecks)
                lblCashHeader.Visible = False
                lblTotalText.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
                lblGroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid

            Case libLockdown.Transaction.AddTypeEnum.MoneyOrder
                lblGroupTotal.Text = MoneyFormat(_TotalMoneyOrders)
                lblCashHeader.Visible = False
                lblTotalText.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
                lblGroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid

            Case libLockdown.Transaction.AddTypeEnum.Import
                lblGroupTotal.Text = MoneyFormat(_TotalImport)
                lblCashHeader.Visible = False
                lblTotalText.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
                lblGroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid

            Case libLockdown.Transaction.AddTypeEnum.SettlementCheck
                lblGroupTotal.Text = MoneyFormat(_TotalSettlement)
                lblCashHeader.Visible = False
                lblTotalText.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
                lblGroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid

            Case libLockdown.Transaction.AddTypeEnum.Payroll
                lblGroupTotal.Text = MoneyFormat(_TotalPayroll)
                lblCashHeader.Visible = False
                lblTotalText.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
                lblGroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid

            ' Covers every AddType not listed, including all rows grouped as "Other".
            Case Else
                lblGroupTotal.Text = MoneyFormat(_TotalOther)
                lblCashHeader.Visible = False
                lblTotalText.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
                lblGroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid

        End Select

    End Sub

    ''' <summary>
    ''' Runs before the first FetchData.
    ''' </summary>
    Private Sub rptDepositDetails_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        ' The unbound field must exist before FetchData fills it and before GroupHeader1 groups on
        ' it.
        Me.Fields.Add("Type")

    End Sub
End Class
