' Lists transactions one per detail row in an ActiveReports section report, showing date, receipt,
' add number, resident name, DOC number, user and comment for each positive adjusted amount. The
' caller sets Title, SubTitle, Transactions and the entity lists before running; the Transactions
' setter prepares the enumerator that FetchData walks. Each FetchData call moves to the next
' transaction and looks up its detail row, then Detail_Format resolves the entity and user and
' fills the row. The page counter is shared by the header and footer events and is advanced only
' by the footer.
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class rptMOChecks
    Inherits SectionReport

    Private _Transactions As New TransactionList
    Private _Transaction As Transaction
    ''' <summary>
    ''' Created by the Transactions setter and advanced by FetchData, so one pass over the list
    ''' yields one detail row per transaction.
    ''' </summary>
    Private _TransactionEnum As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Holds a copy of the transaction details, sorted by AddItemNumber, used only for the
    ''' per-transaction lookup in FetchData.
    ''' </summary>
    Private _TransactionDetails As New TransactionDetailList
    ''' <summary>
    ''' Set by FetchData for the current record, or Nothing when no transaction is current.
    ''' </summary>
    Private _TransactionDetail As TransactionDetail
    Private _TransactionDetailEnumerator As TransactionDetailList.TransactionDetailEnumerator
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Optional second entity list searched by RedirectEntityId. When it is Nothing or empty, every
    ''' row takes its name from Residents.
    ''' </summary>
    Private _Residents2 As New FinancialEntityList
    Private _Resident As FinancialEntity
    Private _Users As New UserList
    Private _User As New User
    ''' <summary>
    ''' Running sum, in whole cents, of the rows that pass the positive-amount check in
    ''' Detail_Format.
    ''' </summary>
    Private Total As Long

    ''' <summary>
    ''' Counts finished pages. The footer increments it, so while a page header formats it holds the
    ''' number of earlier pages.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Also gives the report document the same name as the title.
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

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub


#Region " ActiveReport Designer generated code "
    ''' <summary>
    ''' WithEvents lets the Format handlers below attach to these sections through Handles clauses.
    ''' </summary>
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
    Private lblPageHeaderBackground As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblPageName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPageNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPageUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPageReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPageAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPageLine5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPageLine6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPageDOCNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPageDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUserName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblAdd As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDOC As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrintedByUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptMOChecks))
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
        Me.lblPageHeaderBackground = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblPageName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageLine5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPageLine6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPageDOCNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUserName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAdd = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDOC = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintedByUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageDOCNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDOC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblReceipt, Me.lblAmount, Me.lblUserName, Me.txtComment, Me.lblAdd, Me.txtDOC, Me.lblDate})
        Me.Detail.Height = 0.40625!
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
        Me.ReportFooter.Height = 0.3534722!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPageHeaderBackground, Me.lblPageName, Me.lblPageNumber, Me.lblPageUser, Me.lblPageReceipt, Me.lblPageAmount, Me.lblPageLine5, Me.lblPageLine6, Me.lblPageDOCNumber, Me.lblPageDate, Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.5111111!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintedByUser})
        Me.PageFooter.Height = 0.4583333!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        'lblPageHeaderBackground
        '
        Me.lblPageHeaderBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblPageHeaderBackground.Height = 0.1875!
        Me.lblPageHeaderBackground.Left = 0.0625!
        Me.lblPageHeaderBackground.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.lblPageHeaderBackground.Name = "lblPageHeaderBackground"
        Me.lblPageHeaderBackground.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.lblPageHeaderBackground.Top = 0.3125!
        Me.lblPageHeaderBackground.Width = 6.3125!
        '
        'lblPageName
        '
        Me.lblPageName.Height = 0.2!
        Me.lblPageName.HyperLink = Nothing
        Me.lblPageName.Left = 2.125!
        Me.lblPageName.Name = "lblPageName"
        Me.lblPageName.Style = ""
        Me.lblPageName.Text = "Name"
        Me.lblPageName.Top = 0.3125!
        Me.lblPageName.Width = 2.313!
        '
        'lblPageNumber
        '
        Me.lblPageNumber.Height = 0.2!
        Me.lblPageNumber.HyperLink = Nothing
        Me.lblPageNumber.Left = 0.875!
        Me.lblPageNumber.Name = "lblPageNumber"
        Me.lblPageNumber.Style = "text-align: right"
        Me.lblPageNumber.Text = "Add #"
        Me.lblPageNumber.Top = 0.3125!
        Me.lblPageNumber.Width = 0.5!
        '
        'lblPageUser
        '
        Me.lblPageUser.Height = 0.2!
        Me.lblPageUser.HyperLink = Nothing
        Me.lblPageUser.Left = 4.4375!
        Me.lblPageUser.Name = "lblPageUser"
        Me.lblPageUser.Style = ""
        Me.lblPageUser.Text = "User"
        Me.lblPageUser.Top = 0.3125!
        Me.lblPageUser.Width = 1.0625!
        '
        'lblPageReceipt
        '
        Me.lblPageReceipt.Height = 0.2!
        Me.lblPageReceipt.HyperLink = Nothing
        Me.lblPageReceipt.Left = 0.375!
        Me.lblPageReceipt.Name = "lblPageReceipt"
        Me.lblPageReceipt.Style = "text-align: right"
        Me.lblPageReceipt.Text = "Receipt"
        Me.lblPageReceipt.Top = 0.3125!
        Me.lblPageReceipt.Width = 0.5!
        '
        'lblPageAmount
        '
        Me.lblPageAmount.Height = 0.2!
        Me.lblPageAmount.HyperLink = Nothing
        Me.lblPageAmount.Left = 5.5!
        Me.lblPageAmount.Name = "lblPageAmount"
        Me.lblPageAmount.Style = "text-align: right"
        Me.lblPageAmount.Text = "Amount"
        Me.lblPageAmount.Top = 0.3125!
        Me.lblPageAmount.Width = 0.875!
        '
        'lblPageLine5
        '
        Me.lblPageLine5.Height = 0.0!
        Me.lblPageLine5.Left = 0.0625!
        Me.lblPageLine5.LineWeight = 1.0!
        Me.lblPageLine5.Name = "lblPageLine5"
        Me.lblPageLine5.Top = 0.5!
        Me.lblPageLine5.Width = 6.3125!
        Me.lblPageLine5.X1 = 0.0625!
        Me.lblPageLine5.X2 = 6.375!
        Me.lblPageLine5.Y1 = 0.5!
        Me.lblPageLine5.Y2 = 0.5!
        '
        'lblPageLine6
        '
        Me.lblPageLine6.Height = 0.0!
        Me.lblPageLine6.Left = 0.0625!
        Me.lblPageLine6.LineWeight = 1.0!
        Me.lblPageLine6.Name = "lblPageLine6"
        Me.lblPageLine6.Top = 0.3125!
        Me.lblPageLine6.Width = 6.3125!
        Me.lblPageLine6.X1 = 0.0625!
        Me.lblPageLine6.X2 = 6.375!
        Me.lblPageLine6.Y1 = 0.3125!
        Me.lblPageLine6.Y2 = 0.3125!
        '
        'lblPageDOCNumber
        '
        Me.lblPageDOCNumber.Height = 0.2!
        Me.lblPageDOCNumber.HyperLink = Nothing
        Me.lblPageDOCNumber.Left = 3.375!
        Me.lblPageDOCNumber.Name = "lblPageDOCNumber"
        Me.lblPageDOCNumber.Style = ""
        Me.lblPageDOCNumber.Text = "DOC #"
        Me.lblPageDOCNumber.Top = 0.3125!
        Me.lblPageDOCNumber.Visible = False
        Me.lblPageDOCNumber.Width = 1.0625!
        '
        'lblPageDate
        '
        Me.lblPageDate.Height = 0.2!
        Me.lblPageDate.HyperLink = Nothing
        Me.lblPageDate.Left = 1.375!
        Me.lblPageDate.Name = "lblPageDate"
        Me.lblPageDate.Style = "text-align: center"
        Me.lblPageDate.Text = "Date"
        Me.lblPageDate.Top = 0.3125!
        Me.lblPageDate.Width = 0.75!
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
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 2.125!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.0!
        Me.lblName.Width = 2.3125!
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0.0625!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: right; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0.0!
        Me.lblReceipt.Width = 0.813!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.5!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.875!
        '
        'lblUserName
        '
        Me.lblUserName.Height = 0.2!
        Me.lblUserName.HyperLink = Nothing
        Me.lblUserName.Left = 4.4375!
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Style = "white-space: nowrap"
        Me.lblUserName.Text = "UserName"
        Me.lblUserName.Top = 0.0!
        Me.lblUserName.Width = 1.0625!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 1.3125!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "font-size: 9pt; font-style: italic; vertical-align: top"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0.1875!
        Me.txtComment.Width = 4.166667!
        '
        'lblAdd
        '
        Me.lblAdd.Height = 0.2!
        Me.lblAdd.HyperLink = Nothing
        Me.lblAdd.Left = 0.8125!
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Style = "text-align: right; white-space: nowrap"
        Me.lblAdd.Text = "Add #"
        Me.lblAdd.Top = 0.0!
        Me.lblAdd.Width = 0.5!
        '
        'txtDOC
        '
        Me.txtDOC.Height = 0.2!
        Me.txtDOC.HyperLink = Nothing
        Me.txtDOC.Left = 3.375!
        Me.txtDOC.Name = "txtDOC"
        Me.txtDOC.Style = "white-space: nowrap"
        Me.txtDOC.Text = "DOC"
        Me.txtDOC.Top = 0.0!
        Me.txtDOC.Width = 1.0625!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 1.375!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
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
        'lblPrintedByUser
        '
        Me.lblPrintedByUser.Height = 0.2!
        Me.lblPrintedByUser.HyperLink = Nothing
        Me.lblPrintedByUser.Left = 0.0625!
        Me.lblPrintedByUser.Name = "lblPrintedByUser"
        Me.lblPrintedByUser.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintedByUser.Text = "Printed By: {USER}"
        Me.lblPrintedByUser.Top = 0.25!
        Me.lblPrintedByUser.Width = 2.0625!
        '
        'rptMOChecks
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" &
                    "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageDOCNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDOC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub


#End Region

    ''' <summary>
    ''' Counts pages itself because the page header reads this counter. It is still 0 while the
    ''' first page's header formats, since the footer formats after the header.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ' Passes the site-name label to the shared printing module, which fills it.
        modPrinting.ReportFooterSettings(lblSiteName)
        ' Only the "Page N of " prefix is built here. txtPageCount, a PageCount summary box, sits
        ' just right of it and supplies the total.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' This is the user running the report, not the user who posted any transaction.
        lblPrintedByUser.Text = "Printed By: " & GlobalSettings.CurrentUser.UserName
        ' Uses the date at format time, in the current culture's short date form.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Reset so a rerun of the same report instance numbers its pages from 1 again.
        _iPageNumber = 0
        ' Loads every user into whatever list Users holds, so Detail_Format can resolve UserID to
        ' a name.
        _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)

        ' Shared formatting runs once on each section before any of them formats.
        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' The title is assigned on every page, even when the label stays hidden.
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows its column header. Later pages show it only when the user
        ' option allows.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True

        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()

        End If

        ' On page 1 the report header already shows the title, so the per-page title appears only
        ' from page 2 on.
        If _iPageNumber > 0 Then
            ' Nothing sets this back to False, so once page 2 shows it, every later page shows it
            ' too.
            lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' The title and subtitle are read when the header formats, so Title and SubTitle must be
        ' set before the report runs.
        lblTitle.Text = _sTitle
        ' An empty subtitle hides its box rather than printing a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Must be set before the report runs. FetchData walks the enumerator made here and would fail
    ''' on a Nothing enumerator.
    ''' </summary>
    Public Property Transactions As TransactionList
        Set(value As TransactionList)
            _Transactions = value
            ' The details are copied into a local list and sorted by AddItemNumber ascending for
            ' the per-transaction lookup in FetchData.
            _Transactions.Details.CopyInto(_TransactionDetails.BaseDataset, "", DataViewRowState.CurrentRows)
            ' Taking the enumerator here means a new assignment restarts enumeration from the
            ' first transaction.
            _TransactionEnum = _Transactions.GetEnumerator
            ' The empty filter keeps every current row. Only the sort order is applied.
            _TransactionDetails.ActivateFilter("", "AddItemNumber ASC", DataViewRowState.CurrentRows)
        End Set
        Get
            Return _Transactions
        End Get
    End Property

    ''' <summary>
    ''' ReportStart reloads this list with all users, so whatever a caller puts here is refilled
    ''' before any row formats.
    ''' </summary>
    Public Property Users As UserList
        Get
            Return _Users
        End Get
        Set(value As UserList)
            _Users = value
        End Set
    End Property

    ''' <summary>
    ''' Searched by the transaction's PrimaryEntityID whenever the Residents2 redirect does not
    ''' apply.
    ''' </summary>
    Public Property Residents As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
        End Set
    End Property

    Public Property Residents2 As FinancialEntityList
        Get
            Return _Residents2
        End Get
        Set(value As FinancialEntityList)
            _Residents2 = value
        End Set
    End Property

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' These sections are reused for every record, so visibility is reset first. A row stays
        ' hidden unless it passes the checks below.
        txtDOC.Visible = False
        lblUserName.Visible = False
        Detail.Visible = False
        If _Transaction Is Nothing = False Then
            ' Converts to whole cents, so 12.34 becomes 1234. Zero and negative amounts leave the
            ' row hidden and out of Total.
            Dim IAmount As Long = _Transaction.DisplayAdjustAmount * 100
            If IAmount > 0 Then
                Detail.Visible = True
                Total += IAmount
                ' MoneyFormat receives the whole-cent value, not the original amount.
                lblAmount.Text = MoneyFormat(IAmount)
                lblDate.Text = _Transaction.DatePosted.ToShortDateString
                lblReceipt.Text = _Transaction.TransactionID
                lblAdd.Text = _Transaction.AddNumber
                ' This placeholder is replaced in every branch below by the result of a Find.
                _Resident = New FinancialEntity
                ' The redirect entity in Residents2 wins when a detail row exists and that entity
                ' is found there. Otherwise the transaction's primary entity in Residents is used.
                If _Residents2 Is Nothing = False AndAlso _Residents2.Count > 0 Then
                    If _TransactionDetail Is Nothing = False Then
                        If Not _Residents2.Find(_TransactionDetail.RedirectEntityId) Is Nothing Then
                            _Resident = _Residents2.Find(_TransactionDetail.RedirectEntityId)
                        Else
                            _Resident = _Residents.Find(_Transaction.PrimaryEntityID)
                        End If
                    Else
                        _Resident = _Residents.Find(_Transaction.PrimaryEntityID)
                    End If
                Else
                    _Resident = _Residents.Find(_Transaction.PrimaryEntityID)
                End If

                lblName.Text = _Resident.DisplayName.Trim
                ' An empty DOC number leaves txtDOC hidden, as the reset at the top set it.
                If Not _Resident.DOCNumber.Length = 0 Then
                    txtDOC.Text = _Resident.DOCNumber
                    txtDOC.Visible = True
                    ' The DOC column heading is only ever switched on here. Once one row has a DOC
                    ' number, the heading shows on every later page.
                    lblPageDOCNumber.Visible = True
                End If
                ' The original comment is shown, trimmed. For example, "Refund " on a voided
                ' transaction prints as "Refund -VOIDED-".
                txtComment.Text = _Transaction.CommentOrig.Trim
                ' Voided transactions are still listed. They are only marked in the comment.
                If _Transaction.IsVoided Then
                    txtComment.Text &= " -VOIDED-"
                End If
                _User = New User
                ' Find's result replaces the new User, so _User is Nothing when the ID is not in
                ' the list.
                _User = _Users.Find(_Transaction.UserID)
                ' An unknown UserID leaves the user column blank instead of failing.
                If Not _User Is Nothing Then
                    lblUserName.Visible = True
                    lblUserName.Text = _User.UserName
                End If
            End If
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Each call supplies one transaction. EOF stays False until the enumerator runs out.
        If _TransactionEnum.MoveNext Then
            eArgs.EOF = False
            ' A Nothing entry still returns EOF False. Detail_Format then hides that row instead
            ' of ending the report.
            _Transaction = _TransactionEnum.Current
            If _Transaction Is Nothing = False Then
                ' The matching detail is looked up per transaction so that Detail_Format can check
                ' its RedirectEntityId.
                _TransactionDetail = _TransactionDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _Transaction.TransactionID)
            Else
                ' Cleared so a detail from the previous record is never paired with this one.
                _TransactionDetail = Nothing
            End If
        Else
            ' Setting EOF True ends the data loop. Clearing both fields also means any later
            ' Detail_Format call leaves its row hidden.
            eArgs.EOF = True
            _Transaction = Nothing
            _TransactionDetail = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The report footer has no controls, so it prints only as blank space at the end of the
    ''' report.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
    End Sub
End Class
