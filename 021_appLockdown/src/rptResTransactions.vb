' Prints a statement of one resident's transactions with an ActiveReports section report that
' pulls its own rows rather than binding to a data source. ReportStart resets the page counter and
' running total and rebuilds the enumerator. Each FetchData call then advances the enumerator and
' stores the current Transaction, which the following Detail_Format reads to decide visibility,
' fill the columns and alternate the row shading. ReportHeader_Format fills the title, subtitle
' and resident block, including account balances and an optional photo. PageHeader_Format and
' PageFooter_Format share _iPageNumber to choose what repeats on later pages and to write the page
' label, and ReportFooter_Format formats the accumulated total.
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' Prints one resident's transactions. Set Resident and Transactions before running. FetchData
''' walks the transaction list, Detail_Format decides per row whether to show it, and the footers
''' number the pages.
''' </summary>
Public Class rptResTransactions
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Assign through the Transactions property rather than this field. The property setter and
    ''' ReportStart create the enumerator that FetchData walks.
    ''' </summary>
    Public _Transactions As New TransactionList
    ''' <summary>
    ''' The row FetchData fetched most recently, or Nothing once the enumerator is exhausted;
    ''' Detail_Format formats whatever this holds.
    ''' </summary>
    Private _Transaction As Transaction
    ''' <summary>
    ''' Tied to the list it was created from, so ReportStart rebuilds it to pick up the current list
    ''' and start again from the first item.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _Resident As FinancialEntity
    Private _tempTransactions As New TransactionList
    ''' <summary>
    ''' Sums WriteAmount over every fetched row, including rows hidden in Detail_Format.
    ''' </summary>
    Private _TotalAmount As Int64
    ''' <summary>
    ''' Passed with the resident to BuildAccountBalanceList when the report header formats; it stays
    ''' an empty list if the property is never set.
    ''' </summary>
    Private _BankAccounts As New BankAccountList
    ''' <summary>
    ''' Flips after each visible detail row; False means the next visible row is painted white.
    ''' </summary>
    Private _Shade As Boolean = False
    ''' <summary>
    ''' Counts page footers formatted so far. While a page header is being formatted it still holds
    ''' the previous page's count, so 0 means the first page.
    ''' </summary>
    Private _iPageNumber As Long = 0
    ''' <summary>
    ''' Printed in both the report-header title and the per-page title.
    ''' </summary>
    Private _sTitle As String
    Private WithEvents lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private _sSubTitle As String


    Public Property Resident As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(value As FinancialEntity)
            ' The setter uses value straight away, so assigning Nothing throws here rather than
            ' clearing the resident.
            _Resident = value
            ' Accounts are loaded when the resident is assigned, ahead of ReportHeader_Format
            ' passing this resident to BuildAccountBalanceList.
            _Resident.LoadAccounts()
        End Set
    End Property
    Public Property Transactions As TransactionList
        Get
            Return _Transactions
        End Get
        Set(value As TransactionList)
            ' A Nothing list throws at GetEnumerator below, so this setter cannot be used to clear
            ' the list.
            _Transactions = value
            ' FetchData calls MoveNext on this enumerator with no null check. ReportStart creates
            ' it again for each run.
            _TransactionEnumerator = _Transactions.GetEnumerator()
        End Set
    End Property
    Public Property BankAccounts As BankAccountList
        Get
            Return _BankAccounts
        End Get
        Set(value As BankAccountList)
            _BankAccounts = value
        End Set
    End Property
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Also names the generated document after the title.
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
    ''' Only sets the text fields and builds the layout; the Format and FetchData handlers below run
    ''' later, when the report itself is run.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Both strings start empty so the Length test in ReportHeader_Format has a string to read
        ' unless a caller assigns Nothing through the property.
        _sTitle = ""
        _sSubTitle = ""

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' The sections are declared WithEvents so the Handles clauses below can attach to their Format
    ''' events; InitializeComponent adds them in the order report header, page header, detail, page
    ''' footer, report footer.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtResName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtResLocation As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtAcct As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private picResident As GrapeCity.ActiveReports.SectionReportModel.Picture = Nothing
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResTransactions))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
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
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtResName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtResLocation = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.picResident = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picResident, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblReceipt, Me.lblAmount, Me.lblType, Me.txtComment, Me.lblDate})
        Me.Detail.Height = 0.2388889!
        Me.Detail.Name = "Detail"
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0.0625!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0.0!
        Me.lblReceipt.Width = 0.813!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.4375!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.9375!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 1.625!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0.0!
        Me.lblType.Width = 0.75!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 2.375!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "vertical-align: top"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0.0!
        Me.txtComment.Width = 3.0625!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.875!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.75!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.8958333!
        Me.ReportHeader.Name = "ReportHeader"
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
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.313!
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.562!
        Me.lblSubTitle.Width = 5.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount})
        Me.ReportFooter.Name = "ReportFooter"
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
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label11, Me.lblTitlePerPage, Me.Label6, Me.Label8, Me.Label9, Me.Line2, Me.Line3, Me.Label13, Me.txtResName, Me.txtResLocation, Me.txtBalance, Me.txtAcct, Me.picResident})
        Me.PageHeader.Height = 1.59375!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 1.375!
        Me.Shape14.Width = 6.458!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 1.625!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-weight: bold; text-align: center"
        Me.Label11.Text = "Type"
        Me.Label11.Top = 1.375!
        Me.Label11.Width = 0.75!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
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
        Me.Label6.Left = 0.0!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-weight: bold; text-align: left"
        Me.Label6.Text = "Receipt"
        Me.Label6.Top = 1.375!
        Me.Label6.Width = 0.6875001!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 2.375!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-weight: bold"
        Me.Label8.Text = "Comment"
        Me.Label8.Top = 1.375!
        Me.Label8.Width = 1.4375!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.812!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-weight: bold; text-align: right"
        Me.Label9.Text = "Amount"
        Me.Label9.Top = 1.375!
        Me.Label9.Width = 0.5625!
        '
        'Line2
        '
        Me.Line2.Height = 0.0004999638!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.575!
        Me.Line2.Width = 6.458!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.458!
        Me.Line2.Y1 = 1.575!
        Me.Line2.Y2 = 1.5755!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.375!
        Me.Line3.Width = 6.458!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 6.458!
        Me.Line3.Y1 = 1.375!
        Me.Line3.Y2 = 1.375!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.875!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 1.375!
        Me.Label13.Width = 0.75!
        '
        'txtResName
        '
        Me.txtResName.Height = 0.3125!
        Me.txtResName.Left = 0.125!
        Me.txtResName.Name = "txtResName"
        Me.txtResName.Style = "font-size: 16pt; text-align: center; ddo-char-set: 1"
        Me.txtResName.Text = "198712312:  JOHN DOE"
        Me.txtResName.Top = 0.0625!
        Me.txtResName.Width = 6.1875!
        '
        'txtResLocation
        '
        Me.txtResLocation.Height = 0.25!
        Me.txtResLocation.Left = 0.125!
        Me.txtResLocation.Name = "txtResLocation"
        Me.txtResLocation.Style = "font-size: 12pt; text-align: center; ddo-char-set: 1"
        Me.txtResLocation.Text = "BLDG A  WING B ROOM C BUNK 3"
        Me.txtResLocation.Top = 0.375!
        Me.txtResLocation.Width = 6.1875!
        '
        'txtBalance
        '
        Me.txtBalance.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBalance.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBalance.Height = 0.25!
        Me.txtBalance.Left = 4.166667!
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
        Me.txtAcct.Left = 1.416667!
        Me.txtAcct.Name = "txtAcct"
        Me.txtAcct.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtAcct.Text = "Account Name"
        Me.txtAcct.Top = 0.6875!
        Me.txtAcct.Width = 2.75!
        '
        'picResident
        '
        Me.picResident.Height = 0.75!
        Me.picResident.ImageData = Nothing
        Me.picResident.Left = 5.375!
        Me.picResident.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picResident.Name = "picResident"
        Me.picResident.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picResident.Top = 0.3125!
        Me.picResident.Width = 0.90625!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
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
        Me.txtPageCount.Text = Nothing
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
        'rptResTransactions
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bol" &
            "d; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picResident, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Incremented here, after the page header has already formatted, so PageHeader_Format on
        ' page 2 sees 1.
        _iPageNumber += 1
        ' Hands lblSiteName to ReportFooterSettings; the designer text "Site Name" stays unless
        ' that call replaces it.
        ReportFooterSettings(lblSiteName)
        ' txtPageCount holds the total page count and sits right of this label, so page 2 of 5
        ' reads "Page 2 of 5".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Read each time a footer formats, in the current culture's short date format, so all
        ' pages of one run show the same date unless the run crosses midnight.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub
    ''' <summary>
    ''' Fires once per run before the first FetchData, so the counters, the enumerator and the
    ''' section setup are all ready for the first row.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Reset at start so running the report again numbers pages from 1.
        _iPageNumber = 0
        _TotalAmount = 0
        ' Rebuilding here means a second run, or a list assigned through the public field, starts
        ' at the first transaction.
        _TransactionEnumerator = _Transactions.GetEnumerator()
        ' Applies the shared section setup to the report header, page footer and page header
        ' before any of their Format events fire.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' Refreshed on every page, even on pages where lblTitlePerPage stays hidden.
        lblTitlePerPage.Text = _sTitle

        ' Each page starts with an unshaded first visible row.
        _Shade = False
        ' The first page always shows the resident header. Later pages follow the user option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            ' Read on every page after the first, so turning this option off hides the whole page
            ' header, including the Receipt, Date, Type, Comment and Amount captions.
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        ' On the first page neither branch runs, so lblTitlePerPage keeps its designer setting of
        ' hidden.
        If _iPageNumber > 0 AndAlso GlobalSettings.UserOptions.ShowSubheaderOnPage2PlusOfReports Then
            ' With the subheader option on, pages 2 onward repeat the resident block under the
            ' per-page title.
            lblTitlePerPage.Visible = True
            txtResName.Visible = True
            txtResLocation.Visible = True
            txtAcct.Visible = True
            txtBalance.Visible = True
            picResident.Visible = True
        ElseIf _iPageNumber > 0 AndAlso Not GlobalSettings.UserOptions.ShowSubheaderOnPage2PlusOfReports Then
            ' The per-page title still shows here; only the resident details are hidden.
            lblTitlePerPage.Visible = True
            txtResName.Visible = False
            txtResLocation.Visible = False
            txtAcct.Visible = False
            txtBalance.Visible = False
            picResident.Visible = False
            ' Collapses the header when the resident details are hidden. Nothing here sets the
            ' height back, so later pages keep this height.
            PageHeader.Height = 0.03
        End If
    End Sub
    ''' <summary>
    ''' The resident controls it fills sit in PageHeader rather than ReportHeader, so the values set
    ''' here are what every page header prints.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        ' An empty subtitle hides the box instead of printing its designer text.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

        ' With no resident the header keeps its designer text. Detail_Format reads _Resident for
        ' every row, so a resident is still needed whenever transactions are printed.
        If _Resident IsNot Nothing Then

            txtResName.Text = _Resident.DisplayName
            ' Parts are joined with single spaces, so empty parts leave extra spaces.
            txtResLocation.Text = _Resident.Location1 & " " & _Resident.Location2 & " " & _Resident.Location3 & " " & _Resident.Location4
            ' The helper fills both builders from the resident's accounts and _BankAccounts; the
            ' results go into txtAcct and txtBalance, which sit side by side in the page header.
            Dim strBalance As New Text.StringBuilder
            Dim strAcct As New Text.StringBuilder
            Call ReportFunctions.BuildAccountBalanceList(_Resident, strAcct, strBalance, _BankAccounts)
            txtAcct.Text = strAcct.ToString
            txtBalance.Text = strBalance.ToString
            ' Any failure to load the photo is swallowed, and the header prints without a picture.
            Try
                If GlobalSettings.UserOptions.ResidentPhotosEnabled Then
                    ' With shared folders allowed, the photo is read from PhotoFolder on disk.
                    ' Otherwise it comes from SharedDocument as JPEG data.
                    If GlobalSettings.StationConfig.AllowSharedFolders Then
                        ' An empty PhotoFile falls back to the booking ID plus ".jpg".
                        If _Resident.PhotoFile.Length > 0 Then
                            ' The loaded image is copied into a new Bitmap before the Using block
                            ' disposes the original, so the picture control keeps its own copy and
                            ' the file is not held open.
                            Using bmp As New Bitmap(IO.Path.Combine(GlobalSettings.UserOptions.PhotoFolder, _Resident.PhotoFile))
                                picResident.Image = New Bitmap(bmp)
                            End Using

                        Else
                            Using bmp As New Bitmap(IO.Path.Combine(GlobalSettings.UserOptions.PhotoFolder, _Resident.BookingID & ".jpg"))
                                picResident.Image = New Bitmap(bmp)
                            End Using
                        End If
                    Else
                        ' The stored document is looked up with the same name rule as the disk
                        ' branch: PhotoFile, or BookingID plus ".jpg" when PhotoFile is empty.
                        If _Resident.PhotoFile.Length > 0 Then
                            picResident.Image = New Bitmap(SharedDocument.GetDataByNameAndType(_Resident.PhotoFile, SharedDocument.FileTypes.PhotoFolder))
                        Else
                            picResident.Image = New Bitmap(SharedDocument.GetDataByNameAndType(_Resident.BookingID & ".jpg", SharedDocument.FileTypes.PhotoFolder))
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Fires once for each row FetchData supplies. Visibility is decided first and the text is
    ''' filled afterwards, so hidden rows still have their controls set and still add to the total.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' No current row after FetchData reports EOF.
        If _Transaction Is Nothing Then Exit Sub
        Select Case _Transaction.Type
            Case Transaction.TransactionType.DebitCardOrdered
                ' And binds tighter than Or. The row is hidden when a debit card order belongs to
                ' another primary entity and has bill type Bill or FreewaysFromAmtnt, or when any
                ' debit card order has one of the four Commissary bill types.
                If _Transaction.PrimaryEntityID <> _Resident.EntityID And _Transaction.Type = Transaction.TransactionType.DebitCardOrdered And (_Transaction.BillType = Transaction.BillTypeEnum.Bill Or _Transaction.BillType = Transaction.BillTypeEnum.FreewaysFromAmtnt) Or (_Transaction.Type = Transaction.TransactionType.DebitCardOrdered AndAlso (_Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromWork Or _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromPhotobook Or _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromSanction Or _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromDiscipline)) Then   'dont show intra facility debits
                    Detail.Visible = False
                Else
                    Detail.Visible = True
                End If
            ' WatchFund rows are never shown.
            Case Transaction.TransactionType.WatchFund
                Detail.Visible = False
            ' AddFunds and DebitAdjustment rows entered on the resident's behalf are hidden; all
            ' other add types are shown.
            Case Transaction.TransactionType.AddFunds
                If _Transaction.AddType = Transaction.AddTypeEnum.EnterFundsOnBehalfOfResident Then
                    Detail.Visible = False
                Else
                    Detail.Visible = True
                End If
            Case Transaction.TransactionType.DebitAdjustment
                If _Transaction.AddType = Transaction.AddTypeEnum.EnterFundsOnBehalfOfResident Then
                    Detail.Visible = False
                Else
                    Detail.Visible = True
                End If
            ' CreditBoxCheck, CreditECheck and, under Case Else, CreditDebitCard share one rule:
            ' any of the four Commissary bill types hides the row.
            Case Transaction.TransactionType.CreditBoxCheck
                If _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromWork Or _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromPhotobook Or _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromSanction Or _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromDiscipline Then
                    Detail.Visible = False
                Else
                    Detail.Visible = True
                End If
            Case Transaction.TransactionType.CreditECheck
                If _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromWork Or _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromPhotobook Or _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromSanction Or _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromDiscipline Then
                    Detail.Visible = False
                Else
                    Detail.Visible = True
                End If
            Case Else
                ' Only CreditDebitCard is tested here. Every other type reaching Case Else is
                ' shown.
                If _Transaction.Type = Transaction.TransactionType.CreditDebitCard AndAlso (_Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromWork Or _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromPhotobook Or _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromSanction Or _Transaction.BillType = Transaction.BillTypeEnum.CommissaryFromDiscipline) Then
                    Detail.Visible = False
                Else
                    Detail.Visible = True
                End If
        End Select

        lblReceipt.Text = _Transaction.TransactionID
        ' The detail controls are reused for every row, so the colour is reset here; without this
        ' a DebitCardBalance row's red would carry into the rows after it.
        lblAmount.ForeColor = Color.Black
        lblType.Text = _Transaction.DisplayType(_Resident)

        ' Default amount text. The cases below blank it for card, bill and marker types.
        lblAmount.Text = _Transaction.DisplayAdjustAmount(_Resident)
        Select Case _Transaction.Type
            ' DebitCardBalance keeps its default amount text and only changes colour.
            Case Transaction.TransactionType.DebitCardBalance
                lblAmount.ForeColor = Color.Red
            ' For example, a BillPaid row with ComboType ResidentSettlementReceipt prints its
            ' amount, while a BillPaid row with any other ComboType, or any card-event row, prints
            ' a blank amount.
            Case Transaction.TransactionType.DebitCardOrdered, Transaction.TransactionType.CreditECheck, Transaction.TransactionType.BillAdded, Transaction.TransactionType.BillPaid, Transaction.TransactionType.CreditCardOrdered, Transaction.TransactionType.CreditCardCancelled, Transaction.TransactionType.DebitCardLoaded, Transaction.TransactionType.DebitCardUnloaded, Transaction.TransactionType.GenericDebitCardOrdered, Transaction.TransactionType.GenericDebitCardCancelled, Transaction.TransactionType.PrimaryCardSwapped, Transaction.TransactionType.AdditionalCardSwapped
                ' BillAdded and BillPaid keep their amount only for ComboType 6 or 7.
                If (_Transaction.Type = Transaction.TransactionType.BillAdded Or _Transaction.Type = Transaction.TransactionType.BillPaid) AndAlso (_Transaction.ComboType = Transaction.ComboTypeEnum.ResidentSettlementSweep Or _Transaction.ComboType = Transaction.ComboTypeEnum.ResidentSettlementReceipt) Then
                    ' Sets the same text already assigned as the default, so these two combo types
                    ' keep their amount.
                    lblAmount.Text = _Transaction.DisplayAdjustAmount(_Resident)
                Else
                    lblAmount.Text = ""
                End If
            ' VoidMarquee, RFIDTagAdded and SanctionSkipped rows always print a blank amount.
            Case Transaction.TransactionType.VoidMarquee
                lblAmount.Text = ""
            Case Transaction.TransactionType.RFIDTagAdded
                lblAmount.Text = ""
            Case Transaction.TransactionType.SanctionSkipped
                lblAmount.Text = ""
        End Select


        ' The comment is built from the resident's EntityID, while the type and amount are built
        ' from the resident object itself.
        txtComment.Text = _Transaction.DisplayComment(_Resident.EntityID)
        ' Only the date part prints, in the current culture's short format.
        lblDate.Text = _Transaction.DatePosted.ToShortDateString
        ' Added before the visibility check, so hidden rows count toward the total too.
        _TotalAmount += _Transaction.WriteAmount
        ' Shading advances only on visible rows, so hidden rows do not break the pattern. For
        ' example, shown, hidden, shown prints white, then gainsboro.
        If Detail.Visible = True Then
            If _Shade Then
                Detail.BackColor = Color.Gainsboro
            Else
                Detail.BackColor = Color.White
            End If
            _Shade = Not _Shade
        End If
    End Sub


    ''' <summary>
    ''' Fires before each detail row. An empty list sets EOF on the first call, so no detail row
    ''' formats and the footer total stays 0.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' The report keeps requesting rows until MoveNext returns False. Clearing _Transaction
        ' then makes Detail_Format do nothing.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            ' Stored for Detail_Format, which fires next and formats this same row.
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Formats after the last row, so _TotalAmount by then holds the sum of WriteAmount over every
    ''' fetched transaction.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' lblTotalAmount is hidden in the designer, so this text prints only if something makes it
        ' visible.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub


End Class
