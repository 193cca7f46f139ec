''' <summary>
''' Unbound report listing one resident's transactions, with billed and collected totals and the
''' unpaid difference.
''' </summary>
Public Class rptResFundDebt
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Variables"

#Region "Properties"
    ''' <summary>
    ''' Set only through Resident, which loads the accounts. Until then it is Nothing, and
    ''' ReportHeader_Format then skips the name.
    ''' </summary>
    Private _Resident As libLockdown.FinancialEntity
    ''' <summary>Gets or sets value for Resident</summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Get or sets the value for</remarks>
    Public Property Resident() As libLockdown.FinancialEntity
        Get
            Resident = _Resident
        End Get
        Set(ByVal Value As libLockdown.FinancialEntity)
            _Resident = Value
            ' The accounts are loaded as soon as a resident is assigned, so assigning Nothing
            ' throws.
            _Resident.LoadAccounts()
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty list, so ReportStart can build an enumerator even if Transactions is
    ''' never assigned; such a run prints no detail rows and totals of zero.
    ''' </summary>
    Private _Transactions As New libLockdown.TransactionList
    ''' <summary>
    ''' The row being laid out. FetchData sets it and Detail_Format reads it. It is Nothing once the
    ''' enumerator has run past the last transaction.
    ''' </summary>
    Private _Transaction As libLockdown.Transaction
    ''' <summary>
    ''' Assigned both in the Transactions setter and in ReportStart. The ReportStart copy is the one
    ''' FetchData walks, so a list swapped in mid-run still restarts cleanly on the next run.
    ''' </summary>
    Private _TransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' These sums only grow as shown rows are formatted. They are read once, in the report
    ''' footer.
    ''' </summary>
    Private _TotalBilled As Long
    Private _TotalCollected As Long
    ''' <summary></summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Set the value for Transactions</remarks>
    Public Property Transactions() As libLockdown.TransactionList
        Get
            Transactions = _Transactions
        End Get
        Set(ByVal Value As libLockdown.TransactionList)
            _Transactions = Value
            ' FetchData reads this enumerator. It is created again when each run starts, so
            ' every run begins at the first transaction.
            _TransactionEnumerator = _Transactions.GetEnumerator()
        End Set
    End Property

    ''' <summary>
    ''' Detail_Format compares this against each transaction's SecEntityID. For example, with 7, a
    ''' row whose SecEntityID is 3 is hidden and not counted, while a row with 7 is shown and
    ''' counted.
    ''' </summary>
    Private _SaleEntityID As Integer = 0
    ''' <summary></summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Set the value for SaleEntityID</remarks>
    Public Property SaleEntityID() As Integer
        Get
            SaleEntityID = _SaleEntityID
        End Get
        Set(ByVal Value As Integer)
            _SaleEntityID = Value
        End Set
    End Property

    ''' <summary>
    ''' Counts page footers formatted so far in this run. PageHeader_Format treats 0 as the first
    ''' page, and PageFooter_Format turns it into the printed page number.
    ''' </summary>
    Private _iPageNumber As Long = 0
    ''' <summary>
    ''' Copied into lblTitle by both ReportHeader_Format and PageHeader_Format, so changing Title
    ''' before a run changes both.
    ''' </summary>
    Private _sTitle As String = ""
    ''' <summary>Gets or sets value for Title</summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Get or sets the value for</remarks>
    Public Property Title() As String
        Get
            Title = _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The document name follows the title.
            Me.Document.Name = Value
        End Set
    End Property
#End Region

#End Region

    ''' <summary>
    ''' InitializeComponent must run here. It assigns the WithEvents section fields, and that
    ''' assignment is what attaches the Format handlers below.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' WithEvents is needed for the Handles clauses on the Format handlers. Removing it, or
    ''' replacing a section object after construction without WithEvents, would stop those handlers
    ''' from running.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private txtResName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCurrentDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblBillAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblBillClrAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblTotalCollected As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalBilled As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblUnpaidDebt As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResFundDebt))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtResName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCurrentDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillClrAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTotalCollected = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalBilled = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnpaidDebt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtResName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCurrentDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalBilled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnpaidDebt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtComment, Me.lblReceipt, Me.lblDate, Me.lblBillAmount, Me.lblBillClrAmount})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtResName, Me.lblCurrentDate, Me.lblTitle})
        Me.ReportHeader.Height = 0.96875!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label17, Me.Line4, Me.lblTotalCollected, Me.lblTotalBilled, Me.lblUnpaidDebt})
        Me.ReportFooter.Height = 1.114583!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label8, Me.Label13, Me.Label14, Me.Label15, Me.Line3, Me.Line2})
        Me.PageHeader.Height = 0.4270833!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.Line1})
        Me.PageFooter.Height = 0.2618056!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtResName
        '
        Me.txtResName.Height = 0.3125!
        Me.txtResName.Left = 0.0625!
        Me.txtResName.Name = "txtResName"
        Me.txtResName.Style = "font-size: 16pt; text-align: left; ddo-char-set: 1"
        Me.txtResName.Text = "198712312:  JOHN DOE"
        Me.txtResName.Top = 0.125!
        Me.txtResName.Width = 4.1875!
        '
        'lblCurrentDate
        '
        Me.lblCurrentDate.Height = 0.2!
        Me.lblCurrentDate.HyperLink = Nothing
        Me.lblCurrentDate.Left = 0.0625!
        Me.lblCurrentDate.Name = "lblCurrentDate"
        Me.lblCurrentDate.Style = "text-align: left; white-space: nowrap"
        Me.lblCurrentDate.Text = "12/31/2005"
        Me.lblCurrentDate.Top = 0.4375!
        Me.lblCurrentDate.Width = 1.4375!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.1875!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.0625!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 12pt; text-align: left; ddo-char-set: 1"
        Me.lblTitle.Text = "Housing Debt:"
        Me.lblTitle.Top = 0.75!
        Me.lblTitle.Width = 2.625!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 0!
        Me.Shape14.Width = 6.3125!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: left"
        Me.Label6.Text = "Receipt"
        Me.Label6.Top = 0!
        Me.Label6.Width = 0.5!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 3.0625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Comment"
        Me.Label8.Top = 0!
        Me.Label8.Width = 3.3125!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.875!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center"
        Me.Label13.Text = "Date"
        Me.Label13.Top = 0!
        Me.Label13.Width = 0.6875!
        '
        'Label14
        '
        Me.Label14.Height = 0.375!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 1.75!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: center"
        Me.Label14.Text = "Bill Amount"
        Me.Label14.Top = 0!
        Me.Label14.Width = 0.5625!
        '
        'Label15
        '
        Me.Label15.Height = 0.375!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 2.5!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: center"
        Me.Label15.Text = "Bill Collect"
        Me.Label15.Top = 0!
        Me.Label15.Width = 0.5!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 0!
        Me.Line3.Y2 = 0!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.375!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.375!
        Me.Line2.Y2 = 0.375!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 3.0625!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0!
        Me.txtComment.Width = 3.3125!
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0.0625!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: left; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0!
        Me.lblReceipt.Width = 0.813!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.875!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; white-space: nowrap"
        Me.lblDate.Text = "12/31/2005"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 0.75!
        '
        'lblBillAmount
        '
        Me.lblBillAmount.Height = 0.2!
        Me.lblBillAmount.HyperLink = Nothing
        Me.lblBillAmount.Left = 1.625!
        Me.lblBillAmount.Name = "lblBillAmount"
        Me.lblBillAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblBillAmount.Text = "Amount"
        Me.lblBillAmount.Top = 0!
        Me.lblBillAmount.Width = 0.6875!
        '
        'lblBillClrAmount
        '
        Me.lblBillClrAmount.Height = 0.2!
        Me.lblBillClrAmount.HyperLink = Nothing
        Me.lblBillClrAmount.Left = 2.3125!
        Me.lblBillClrAmount.Name = "lblBillClrAmount"
        Me.lblBillClrAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblBillClrAmount.Text = "Amount"
        Me.lblBillClrAmount.Top = 0!
        Me.lblBillClrAmount.Width = 0.6875!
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
        Me.Line1.LineWeight = 1!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.375!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'Label17
        '
        Me.Label17.Height = 0.1875!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 2.25!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 12pt; text-align: left; ddo-char-set: 1"
        Me.Label17.Text = "Signature:"
        Me.Label17.Top = 0.875!
        Me.Label17.Width = 0.875!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 3.0625!
        Me.Line4.LineWeight = 1!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.0625!
        Me.Line4.Width = 3.3125!
        Me.Line4.X1 = 3.0625!
        Me.Line4.X2 = 6.375!
        Me.Line4.Y1 = 1.0625!
        Me.Line4.Y2 = 1.0625!
        '
        'lblTotalCollected
        '
        Me.lblTotalCollected.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCollected.Height = 0.2!
        Me.lblTotalCollected.HyperLink = Nothing
        Me.lblTotalCollected.Left = 2.3125!
        Me.lblTotalCollected.Name = "lblTotalCollected"
        Me.lblTotalCollected.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCollected.Text = "Total"
        Me.lblTotalCollected.Top = 0.0625!
        Me.lblTotalCollected.Width = 0.6875!
        '
        'lblTotalBilled
        '
        Me.lblTotalBilled.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalBilled.Height = 0.2!
        Me.lblTotalBilled.HyperLink = Nothing
        Me.lblTotalBilled.Left = 0.0625!
        Me.lblTotalBilled.Name = "lblTotalBilled"
        Me.lblTotalBilled.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalBilled.Text = "Total"
        Me.lblTotalBilled.Top = 0.0625!
        Me.lblTotalBilled.Width = 2.25!
        '
        'lblUnpaidDebt
        '
        Me.lblUnpaidDebt.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblUnpaidDebt.Height = 0.2!
        Me.lblUnpaidDebt.HyperLink = Nothing
        Me.lblUnpaidDebt.Left = 3.0!
        Me.lblUnpaidDebt.Name = "lblUnpaidDebt"
        Me.lblUnpaidDebt.Style = "text-align: right; white-space: nowrap"
        Me.lblUnpaidDebt.Text = "Total"
        Me.lblUnpaidDebt.Top = 0.0625!
        Me.lblUnpaidDebt.Width = 3.375!
        '
        'rptResFundDebt
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" & _
                "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " & _
                "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" & _
                "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtResName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCurrentDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCollected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalBilled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnpaidDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region "Routines"
    ''' <summary>
    ''' ReportStart fires before the first FetchData. Resetting the sums and the enumerator here
    ''' keeps a second run of the same instance from adding onto the first run's totals or starting
    ''' past the end of the list.
    ''' </summary>
    Private Sub rptResHousingDebt_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' The counter is reset so page numbers start at 1 on every run of this instance.
        _iPageNumber = 0
        _TotalBilled = 0
        _TotalCollected = 0
        _TransactionEnumerator = _Transactions.GetEnumerator()
        ' Shared section formatting is left to modReports. It is applied on every run, after the
        ' state above has been reset.
        modReports.FormatHeader(Me.ReportHeader)
        modReports.FormatPageFooter(Me.PageFooter)
        modReports.FormatPageHeader(Me.PageHeader)

    End Sub
    ''' <summary>
    ''' The title is reapplied for every page header.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        Me.lblTitle.Text = _sTitle
        ' The first page header is always shown. Later ones follow the user's
        ' ShowReportHeaderFooter option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        ' Later pages make lblTitle visible. Nothing in this class hides it again.
        If _iPageNumber > 0 Then
            Me.lblTitle.Visible = True
        End If
    End Sub
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' The counter is raised in the footer, after that page's header has been formatted.
        ' The header therefore still sees 0 on the first page. txtPageCount fills in the total
        ' after "of".
        _iPageNumber += 1
        ' The site name text comes from modPrinting and is set each time a footer is formatted.
        modPrinting.ReportFooterSettings(Me.lblSiteName)
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses today's date at the moment each footer is formatted, not a value captured at report
        ' start.
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        ' With no resident set, the design-time text stays in place.
        If Not _Resident Is Nothing Then Me.txtResName.Text = _Resident.DisplayName
        Me.lblCurrentDate.Text = Date.Now.ToShortDateString
    End Sub
    ''' <summary>
    ''' FetchData has already run for this row, so _Transaction is the transaction being laid out. A
    ''' hidden row still uses up one fetch, and its values stay out of the totals.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        If Not _Transaction Is Nothing Then
            ' A SaleEntityID of 0 means no filter. Rows from other entities are hidden and
            ' left out of both totals.
            If _SaleEntityID = 0 Or _Transaction.SecEntityID = _SaleEntityID Then
                Me.Detail.Visible = True
                ' Every shown row gets its receipt, comment and date, whatever the transaction
                ' type.
                Me.lblReceipt.Text = _Transaction.TransactionID
                ' Only Bill rows write their amounts into the two labels. The totals below
                ' still add every shown row, whatever its type.
                If _Transaction.Type = libLockdown.Transaction.TransactionType.Bill Then
                    Me.lblBillAmount.Text = modGeneral.MoneyFormat(_Transaction.WriteAmount)
                    Me.lblBillClrAmount.Text = modGeneral.MoneyFormat(_Transaction.ClrAmount)
                Else
                    Me.lblBillAmount.Text = ""
                    Me.lblBillClrAmount.Text = ""
                End If
                Me.txtComment.Text = _Transaction.DisplayComment
                Me.lblDate.Text = _Transaction.DateWritten.ToShortDateString

                ' Totals add WriteAmount and ClrAmount for every shown row. For example, a shown
                ' Bill of 200 with 50 cleared plus a shown non-Bill row with WriteAmount 0 and
                ' ClrAmount 100 gives totals of 200 and 150, even though the second row prints no
                ' amounts.
                _TotalBilled += _Transaction.WriteAmount
                _TotalCollected += _Transaction.ClrAmount
            Else
                Me.Detail.Visible = False
            End If

        End If
    End Sub
    ''' <summary>
    ''' Its results drive Detail_Format, and once EOF is set the report moves on to the report
    ''' footer.
    ''' </summary>
    Private Sub rptResHousingDebt_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' The report is unbound, so each MoveNext supplies one Detail row. When the list runs
        ' out, EOF ends the data and _Transaction becomes Nothing. An empty list prints no
        ' rows and zero totals.
        If _TransactionEnumerator.MoveNext() Then
            eArgs.EOF = False
            ' Current is read only after MoveNext has returned True, so it never refers to a
            ' position before the start or past the end.
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            ' Clearing the row makes Detail_Format skip filling any controls if it runs again
            ' after the end of the data.
            _Transaction = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The report footer is formatted after the last Detail row. The two sums are therefore
    ''' complete here and are read exactly once.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        ' Both totals are Long, so MoneyFormat receives the accumulated whole values with nothing
        ' re-summed here.
        Me.lblTotalBilled.Text = modGeneral.MoneyFormat(_TotalBilled)
        Me.lblTotalCollected.Text = modGeneral.MoneyFormat(_TotalCollected)
        ' Worked example: billed 500 and collected 350 prints 150. The result is negative when
        ' more was collected than billed.
        Me.lblUnpaidDebt.Text = "Total Unpaid Debt: " & modGeneral.MoneyFormat(_TotalBilled - _TotalCollected)
    End Sub
#End Region

End Class
