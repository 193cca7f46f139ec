' Builds a printable list of money counts by pulling one transaction at a time into _Transaction
' and formatting it as a Detail row. ReportStart clears the running totals and page counter and
' loads every cash drawer. Each Detail row adds to the totals, and the report footer prints them
' last. The page footer increments the page counter, and the next page header reads it to tell the
' first page from later ones. The Transactions and ShowCountedBy properties must be set before the
' report runs, because FetchData and Detail_Format read what their setters prepare.
Imports System.ComponentModel
Imports libLockdown
Imports appLockdown.modGeneral
Imports appLockdown.modReports
Imports libLockdown.Globals
Imports GrapeCity.ActiveReports

''' <summary>
''' Section report that lists money counts one transaction per row and totals the entered and
''' counted amounts of rows that are not voided. Rows are pulled from Transactions through FetchData
''' rather than a bound data source.
''' </summary>
Public Class rptMoneyCounts
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Assigning this public field directly does not create the enumerator that FetchData walks;
    ''' only the Transactions property setter does that.
    ''' </summary>
    Public _Transactions As New TransactionList
    ''' <summary>
    ''' Holds the row being printed. FetchData sets it and Detail_Format reads it, and it is Nothing
    ''' once the enumerator has no more items.
    ''' </summary>
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _Drawers As New CashDrawerList
    Private _tempTransactions As New TransactionList
    ''' <summary>
    ''' Running sums of the raw ClrAmount and WriteAmount values. They are reset in ReportStart, and
    ''' only rows that print and are not voided add to them.
    ''' </summary>
    Private _TotalCountAmount As Long
    Private _TotalEnteredAmount As Long
    ''' <summary>
    ''' Empty unless ShowCountedBy is set to True, which fills it with all users.
    ''' </summary>
    Private _Users As New UserList
    Private _ShowCountedBy As Boolean
    ''' <summary>
    ''' Totals print unless a caller turns this off.
    ''' </summary>
    Private _ShowTotals As Boolean = True

    ''' <summary>
    ''' Counts formatted page footers. It is 0 while the first page header formats and 1 or more on
    ''' every later page.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property ShowTotals As Boolean
        Get
            ShowTotals = _ShowTotals
        End Get
        Set(value As Boolean)
            _ShowTotals = value
        End Set
    End Property

    ''' <summary>
    ''' Untyped, so any value is converted with CBool. Set it before the report runs, since setting
    ''' it to True is what loads the user list that Detail_Format reads names from.
    ''' </summary>
    Public Property ShowCountedBy
        Get
            ShowCountedBy = _ShowCountedBy
        End Get
        Set(value)
            _ShowCountedBy = CBool(value)
            ' Setting the flag back to False leaves the loaded user list in place; only the flag
            ' changes.
            If value = True Then
                _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
            End If
        End Set
    End Property

    Public Property Transactions() As TransactionList
        Get
            Transactions = _Transactions
        End Get
        Set(value As TransactionList)
            _Transactions = value
            ' FetchData walks this enumerator, so Transactions must be assigned before the report
            ' runs. Assigning it again restarts the walk at the first transaction.
            _TransactionEnumerator = _Transactions.GetEnumerator
        End Set
    End Property

    Public Property Title() As String
        Get
            Title = _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Also names the generated document.
            Document.Name = value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            SubTitle = _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Add any initialization after the InitializeComponent() call.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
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
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCounted As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDrawer As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEntered As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCountedBy As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblVoid As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCounted As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalEntered As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptMoneyCounts))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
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
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCounted = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDrawer = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEntered = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCountedBy = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVoid = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCounted = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalEntered = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCounted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDrawer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEntered, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCounted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalEntered, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCounted, Me.lblDrawer, Me.lblDate, Me.lblEntered, Me.lblCountedBy, Me.lblVoid})
        Me.Detail.Height = 0.2388889!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.8625!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalCounted, Me.lblTotalEntered})
        Me.ReportFooter.Height = 0.2618056!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label11, Me.lblTitlePerPage, Me.Label9, Me.Line2, Me.Line3, Me.Label13, Me.Label16})
        Me.PageHeader.Height = 0.6131945!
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
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "font-size: 10pt; text-align: center; vertical-align: top"
        Me.lblSubTitle.Text = "SubTitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Width = 5.5!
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
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.9375!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: left"
        Me.Label11.Text = "Drawer"
        Me.Label11.Top = 0.375!
        Me.Label11.Width = 3.0625!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.8125!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = "Counted"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.5625!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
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
        Me.Line3.Height = 0.0!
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
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.09375!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 0.375!
        Me.Label13.Width = 0.75!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 4.6875!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: right"
        Me.Label16.Text = "Entered"
        Me.Label16.Top = 0.375!
        Me.Label16.Width = 0.8125!
        '
        'lblCounted
        '
        Me.lblCounted.Height = 0.2!
        Me.lblCounted.HyperLink = Nothing
        Me.lblCounted.Left = 5.5625!
        Me.lblCounted.Name = "lblCounted"
        Me.lblCounted.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblCounted.Text = "Amount"
        Me.lblCounted.Top = 0.0!
        Me.lblCounted.Width = 0.8125!
        '
        'lblDrawer
        '
        Me.lblDrawer.Height = 0.2!
        Me.lblDrawer.HyperLink = Nothing
        Me.lblDrawer.Left = 0.9375!
        Me.lblDrawer.Name = "lblDrawer"
        Me.lblDrawer.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblDrawer.Text = "Drawer"
        Me.lblDrawer.Top = 0.0!
        Me.lblDrawer.Width = 3.0625!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.09375!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.75!
        '
        'lblEntered
        '
        Me.lblEntered.Height = 0.2!
        Me.lblEntered.HyperLink = Nothing
        Me.lblEntered.Left = 4.328125!
        Me.lblEntered.Name = "lblEntered"
        Me.lblEntered.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblEntered.Text = "Amount"
        Me.lblEntered.Top = 0.0!
        Me.lblEntered.Width = 1.171875!
        '
        'lblCountedBy
        '
        Me.lblCountedBy.Height = 0.2!
        Me.lblCountedBy.HyperLink = Nothing
        Me.lblCountedBy.Left = 0.9375!
        Me.lblCountedBy.Name = "lblCountedBy"
        Me.lblCountedBy.Style = "font-family: Arial; font-size: 9pt; font-style: italic; text-align: left; vertica" &
    "l-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblCountedBy.Text = "User"
        Me.lblCountedBy.Top = 0.1875!
        Me.lblCountedBy.Width = 2.1875!
        '
        'lblVoid
        '
        Me.lblVoid.Height = 0.2!
        Me.lblVoid.HyperLink = Nothing
        Me.lblVoid.Left = 3.979167!
        Me.lblVoid.Name = "lblVoid"
        Me.lblVoid.Style = "font-size: 8.25pt; font-weight: bold; text-align: right; vertical-align: top; whit" &
    "e-space: nowrap; ddo-char-set: 1"
        Me.lblVoid.Text = "VOID"
        Me.lblVoid.Top = 0.0!
        Me.lblVoid.Visible = False
        Me.lblVoid.Width = 0.3333335!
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
        'lblTotalCounted
        '
        Me.lblTotalCounted.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCounted.Height = 0.2!
        Me.lblTotalCounted.HyperLink = Nothing
        Me.lblTotalCounted.Left = 5.5!
        Me.lblTotalCounted.Name = "lblTotalCounted"
        Me.lblTotalCounted.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCounted.Text = "Total"
        Me.lblTotalCounted.Top = 0.0625!
        Me.lblTotalCounted.Width = 0.875!
        '
        'lblTotalEntered
        '
        Me.lblTotalEntered.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalEntered.Height = 0.2!
        Me.lblTotalEntered.HyperLink = Nothing
        Me.lblTotalEntered.Left = 4.6875!
        Me.lblTotalEntered.Name = "lblTotalEntered"
        Me.lblTotalEntered.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalEntered.Text = "Total"
        Me.lblTotalEntered.Top = 0.0625!
        Me.lblTotalEntered.Width = 0.8125!
        '
        'rptMoneyCounts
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" &
            "t-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
            "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size" &
            ": 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCounted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDrawer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEntered, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCounted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalEntered, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Runs once per page, so the counter matches the page being finished.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        _iPageNumber += 1

        modPrinting.ReportFooterSettings(lblSiteName)
        ' The trailing "of " is completed by txtPageCount, a PageCount summary box, so page 2 of 5
        ' reads "Page 2 of " followed by "5".
        lblPage.Text = "Page " & _iPageNumber & " of "

        ' Replaces the fixed designer text with the date on which the page is formatted.
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString

    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' Resets the counter so a second run numbers its pages from 1 again.
        _iPageNumber = 0
        ' Cleared so that a second run of the same instance does not add to the sums from the
        ' first.
        _TotalCountAmount = 0
        _TotalEnteredAmount = 0

        ' Applies the shared section formatting on every run, before any section is formatted.
        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)

        ' Inactive drawers are loaded too, so counts made on drawers that were later deactivated
        ' still print.
        _Drawers.DBFind(CashDrawerList.DBFindEnum.All, 0)

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

        ' Set on every page, even while the label is hidden, so it is ready when shown.
        lblTitlePerPage.Text = _sTitle

        ' The page number only rises in the page footer, so it is still 0 while the first page
        ' header is formatted. The first header always shows, and later ones follow the user
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' The report header carries the title on page 1, so the smaller per-page title appears
        ' only from page 2 on.
        If _iPageNumber > 0 Then
            ' The designer starts this label hidden, and nothing here hides it again, so it stays
            ' visible on every later page of the run.
            lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

        lblTitle.Text = _sTitle

        ' Hidden when empty so no placeholder text prints under the title.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim drawer As CashDrawer
        Dim user As User

        ' FetchData sets this to Nothing once the list is exhausted.
        If _Transaction Is Nothing Then
            Exit Sub
        End If

        ' Looks the drawer up in the list loaded at ReportStart, which runs before any Detail row
        ' is formatted.
        drawer = _Drawers.Find(CashDrawerList.FindEnum.ByID, _Transaction.CashDrawerID)
        If drawer IsNot Nothing Then
            Detail.Visible = True
        Else
            ' A transaction whose drawer is not found prints nothing and adds nothing to the
            ' totals, because this exit comes before the totals are updated.
            Detail.Visible = False
            Exit Sub
        End If

        lblVoid.Visible = _Transaction.IsVoided

        ' The labels show the display strings, while the totals below sum the numeric ClrAmount
        ' and WriteAmount.
        lblCounted.Text = _Transaction.DisplayClrAmount
        lblEntered.Text = _Transaction.DisplayWriteAmount

        lblDate.Text = _Transaction.DatePosted.ToShortDateString

        If drawer IsNot Nothing Then
            lblDrawer.Text = drawer.Name
        Else
            lblDrawer.Text = "UNKNOWN"
        End If

        ' Voided counts still print with the VOID mark but stay out of the totals. The entered
        ' amount's alignment is what sets them apart in the column.
        If _Transaction.IsVoided = False Then
            ' Only rows that passed the drawer check and are not voided reach these sums. For
            ' example, counts of 100 and 250 with a voided 40 total 350.
            _TotalCountAmount += _Transaction.ClrAmount
            _TotalEnteredAmount += _Transaction.WriteAmount
            lblEntered.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center
        Else
            lblEntered.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Left
        End If

        If ShowCountedBy Then
            ' Finds the user in the list the ShowCountedBy setter loaded, using the transaction's
            ' UserID converted to Integer.
            user = _Users.Find(CInt(_Transaction.UserID))

            lblCountedBy.Text = "Counted By " & user.FirstName & " " & user.LastName
            lblCountedBy.Visible = True

            ' Stretches the row so the second line fits. With the designer values this is 0.1875 +
            ' 0.2 = 0.3875 inches, against a design height of about 0.2389.
            Detail.Height = lblCountedBy.Top + lblCountedBy.Height
        Else
            lblCountedBy.Visible = False
        End If

    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData

        ' With an empty list the first call returns EOF True, so no Detail rows print and the
        ' footer shows totals of zero.
        If _TransactionEnumerator.MoveNext Then
            ' EOF False tells the report another Detail row follows. The current transaction is
            ' kept for Detail_Format to read.
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            ' Clearing _Transaction makes any further Detail_Format call exit without printing or
            ' adding to the totals.
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format

        ' The totals are read here, after every Detail row has formatted, so they cover the whole
        ' list. When totals are off, the footer section keeps its height but shows nothing.
        If _ShowTotals = True Then
            lblTotalCounted.Visible = True
            lblTotalEntered.Visible = True

            ' MoneyFormat turns the Long sums into display text for the totals.
            lblTotalCounted.Text = modGeneral.MoneyFormat(_TotalCountAmount)
            lblTotalEntered.Text = modGeneral.MoneyFormat(_TotalEnteredAmount)
        Else
            lblTotalCounted.Visible = False
            lblTotalEntered.Visible = False
        End If

    End Sub

End Class
