' Builds a section report of outstanding transactions: the Transactions setter filters and sorts
' the list and keeps an enumerator, FetchData advances it one row per call, and Detail_Format
' prints the current row and adds its amount to a running total that ReportFooter_Format prints at
' the end. _Transaction is shared between FetchData and Detail_Format. _iPageNumber is shared
' between the page footer, which counts pages, and the page header, which decides what to show.
' Title, SubTitle and Transactions must be set before the report runs, because FetchData calls
' MoveNext on an enumerator that only the Transactions setter assigns.
Imports libLockdown

''' <summary>
''' Prints one row per transaction that is neither voided nor cleared, then a grand total in the
''' report footer. Rows come from the enumerator built when Transactions is assigned.
''' </summary>
Public Class rptOutStandingItems

    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' Starts as an empty list, so the getter returns a list even before Transactions is assigned.
    ''' </summary>
    Public _Transactions As New libLockdown.TransactionList
    ''' <summary>
    ''' Holds the row for the current detail pass. FetchData sets it, and it becomes Nothing after
    ''' the last row.
    ''' </summary>
    Private _Transaction As libLockdown.Transaction
    Private _TransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Sum of WriteAmount over every formatted detail row. ReportStart resets it to 0.
    ''' </summary>
    Private _TotalAmount As Long
    Public Property StartDate As Date
    Public Property EndDate As Date
    ''' <summary>
    ''' Starts as a new object rather than Nothing, so the first deposit row passes the IsNot
    ''' Nothing test and looks up its fund whenever the EntityIDs differ.
    ''' </summary>
    Private siteFund As New libLockdown.FinancialEntity
    ''' <summary>
    ''' Reused for database lookups. Only its first item is read after a search.
    ''' </summary>
    Private siteFunds As New libLockdown.FinancialEntityList
    ''' <summary>
    ''' Number of page footers formatted so far in this run.
    ''' </summary>
    Private _iPageNumber As Long = 0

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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblNumberTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDateTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCommentHeader As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblAmountTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label

    Public Property Transactions() As libLockdown.TransactionList
        Get
            Return _Transactions
        End Get

        Set(ByVal value As libLockdown.TransactionList)

            ' FetchData reads only _TransactionEnumerator, so rows come from a list assigned
            ' through this setter. Writing the public _Transactions field directly does not
            ' rebuild the enumerator.
            _Transactions = value
            ' Keeps only outstanding rows, ordered by TransactionID, then DatePosted, then
            ' ReissueNumber.
            _Transactions.ActivateFilter("(IsVoided = 0 And IsCleared = 0)",
                "TransactionID ASC, DatePosted ASC, ReissueNumber ASC", DataViewRowState.CurrentRows)
            _TransactionEnumerator = _Transactions.GetEnumerator()

        End Set
    End Property

    Private _sTitle As String = ""
    Public Property Title() As String
        Get
            Return _sTitle
        End Get

        Set(ByVal Value As String)

            _sTitle = Value

            ' Sets the document name to the title as well.
            Me.Document.Name = Value

        End Set
    End Property

    ''' <summary>
    ''' Defaults to an empty string, so ReportHeader_Format can test Length without a Nothing check
    ''' and hides the subtitle when it was never set.
    ''' </summary>
    Private _sSubTitle As String = ""
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get

        Set(ByVal Value As String)

            _sSubTitle = Value

        End Set
    End Property

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptOutStandingItems))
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
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblNumberTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommentHeader = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAmountTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumberTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommentHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblNumber, Me.lblAmount, Me.txtComment, Me.lblDate})
        Me.Detail.Height = 0.2076389!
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
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount})
        Me.ReportFooter.Height = 0.25!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Line2, Me.Line3, Me.lblNumberTitle, Me.lblDateTitle, Me.lblCommentHeader, Me.lblAmountTitle})
        Me.PageHeader.Height = 0.5819445!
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
        Me.lblTitle.Left = 0.5!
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
        Me.lblSubTitle.Left = 0.5!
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
        Me.Shape2.Left = 0.125!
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
        Me.Shape3.Left = 0.125!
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
        Me.Shape4.Left = 0.25!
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
        Me.Shape5.Left = 0.125!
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
        Me.Shape8.Left = 6.25!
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
        Me.Shape11.Left = 6.25!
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
        Me.Shape12.Left = 6.125!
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
        Me.Shape13.Left = 6.25!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5625!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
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
        'lblNumberTitle
        '
        Me.lblNumberTitle.Height = 0.2!
        Me.lblNumberTitle.HyperLink = Nothing
        Me.lblNumberTitle.Left = 0.0625!
        Me.lblNumberTitle.Name = "lblNumberTitle"
        Me.lblNumberTitle.Style = "text-align: left; white-space: nowrap"
        Me.lblNumberTitle.Text = "Number"
        Me.lblNumberTitle.Top = 0.375!
        Me.lblNumberTitle.Width = 0.75!
        '
        'lblDateTitle
        '
        Me.lblDateTitle.Height = 0.2!
        Me.lblDateTitle.HyperLink = Nothing
        Me.lblDateTitle.Left = 0.813!
        Me.lblDateTitle.Name = "lblDateTitle"
        Me.lblDateTitle.Style = "text-align: center; white-space: nowrap"
        Me.lblDateTitle.Text = "Date"
        Me.lblDateTitle.Top = 0.375!
        Me.lblDateTitle.Width = 0.75!
        '
        'lblCommentHeader
        '
        Me.lblCommentHeader.Height = 0.2!
        Me.lblCommentHeader.Left = 1.5625!
        Me.lblCommentHeader.Name = "lblCommentHeader"
        Me.lblCommentHeader.Text = "Comment"
        Me.lblCommentHeader.Top = 0.375!
        Me.lblCommentHeader.Width = 3.813!
        '
        'lblAmountTitle
        '
        Me.lblAmountTitle.Height = 0.2!
        Me.lblAmountTitle.HyperLink = Nothing
        Me.lblAmountTitle.Left = 5.375!
        Me.lblAmountTitle.Name = "lblAmountTitle"
        Me.lblAmountTitle.Style = "text-align: right; white-space: nowrap"
        Me.lblAmountTitle.Text = "Amount"
        Me.lblAmountTitle.Top = 0.375!
        Me.lblAmountTitle.Width = 0.6875!
        '
        'lblNumber
        '
        Me.lblNumber.Height = 0.2!
        Me.lblNumber.HyperLink = Nothing
        Me.lblNumber.Left = 0.05208333!
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Style = "text-align: left; white-space: nowrap"
        Me.lblNumber.Text = "Number"
        Me.lblNumber.Top = 0!
        Me.lblNumber.Width = 0.7604167!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.375!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.6875!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 1.5625!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0!
        Me.txtComment.Width = 3.8125!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.8125!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 0.75!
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
        Me.lblSiteName.Width = 4.0!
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
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.1875!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 0.875!
        '
        'rptOutStandingItems
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.458333!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
                    "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" &
                    " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
                    "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumberTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommentHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub


    ''' <summary>
    ''' Builds every section and control through InitializeComponent, so the labels that the Format
    ''' handlers write to exist before any event fires.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format

        ' The counter rises only when a footer is formatted. On the first page, the page header
        ' therefore still sees 0.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The total page count comes from the txtPageCount box that follows this label, whose
        ' SummaryType is PageCount.
        lblPage.Text = "Page " & Me._iPageNumber & " of "
        ' Uses the current culture's short date pattern.
        lblPrintDate.Text = "Printed " & Today.ToShortDateString

    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart

        ' Restarts page numbering each time the report runs.
        _iPageNumber = 0
        ' Without this reset, running the same instance again would add the new rows to the
        ' previous run's total.
        _TotalAmount = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format

        ' Set on every page, but hidden until the check below makes it visible.
        lblTitlePerPage.Text = _sTitle

        ' The first page always shows the column headings. Later pages show them only if the user
        ' option allows it.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            ' Pages after the first hide the whole header, column headings included, when this
            ' option is False.
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' The report header carries the title on page one, so the smaller per-page title appears
        ' only on later pages.
        If _iPageNumber > 0 Then
            ' lblTitlePerPage starts hidden from the layout and nothing here hides it again, so it
            ' stays visible from page two onward. Page two's header sees _iPageNumber = 1 because
            ' page one's footer has already run.
            lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format

        lblTitle.Text = _sTitle

        ' An empty subtitle hides the line instead of printing blank space.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

        Dim Amount As Long

        ' No current transaction means there is nothing to print for this pass.
        If _Transaction Is Nothing Then
            Exit Sub
        End If

        Select Case _Transaction.Type

            Case Is = Transaction.TransactionType.Deposit

                ' siteFund caches the fund of the previous deposit. A lookup runs only when
                ' PrimaryEntityID changes. The global SiteFunds list is tried first, then the
                ' database.
                If siteFund IsNot Nothing And Not siteFund.EntityID = _Transaction.PrimaryEntityID Then

                    siteFund = Globals.GlobalSettings.SiteFunds.Find(_Transaction.PrimaryEntityID)

                    If siteFund Is Nothing Then
                        siteFunds.DBFind(True,
                            FinancialEntityList.DBFindEnum.EntityID,
                            _Transaction.PrimaryEntityID)
                        ' Takes the first result of the search by EntityID.
                        siteFund = siteFunds(0)
                    End If

                End If

                ' vbCrLf puts the fund line above the original comment, so the comment box shows
                ' two lines.
                txtComment.Text = "Fund : " & siteFund.Name & vbCrLf & _Transaction.CommentOrig
                lblNumber.Text = _Transaction.TransactionID

            Case Is = Transaction.TransactionType.ACHDeposit

                txtComment.Text = "ACH Deposit : " & _Transaction.CommentOrig
                lblNumber.Text = _Transaction.TransactionID

            Case Is = Transaction.TransactionType.Check

                txtComment.Text = _Transaction.PayableTo
                ' Checks show their display check number. The other handled types show
                ' TransactionID.
                lblNumber.Text = _Transaction.DisplayCheckNumber

            Case Is = Transaction.TransactionType.tgCash

                txtComment.Text = _Transaction.CommentOrig
                lblNumber.Text = _Transaction.TransactionID

        End Select

        ' Posting date in the current culture's short date format.
        lblDate.Text = _Transaction.DatePosted.ToShortDateString
        lblNumber.Visible = True

        ' Read into a Long so that the same value is both added to the total and printed.
        Amount = _Transaction.WriteAmount

        ' The running total grows once per formatted detail row. ReportFooter_Format prints it
        ' after the last row.
        _TotalAmount += Amount

        lblAmount.Text = MoneyFormat(Amount)

    End Sub

    ''' <summary>
    ''' Each successful MoveNext feeds one detail row. At the end, _Transaction is cleared so that
    ''' Detail_Format skips its work.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Each FetchData call advances exactly one position, and the filter and sort were already
        ' applied by the setter.
        If _TransactionEnumerator.MoveNext() Then

            ' EOF False tells the engine to format one more Detail section for this row.
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current

        Else

            ' EOF True ends the detail loop, after which the report footer is formatted.
            eArgs.EOF = True
            _Transaction = Nothing

        End If

    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format

        ' Uses the same MoneyFormat as the detail rows, so the footer total is laid out the same
        ' way as the amounts above it.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)

    End Sub

End Class
