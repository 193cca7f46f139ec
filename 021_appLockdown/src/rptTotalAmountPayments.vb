' Prints, for each resident, their automatic payment plans and the payments posted against each
' plan, with totals for each plan. The report is unbound. FetchData walks residents, then each
' resident's plans, then each plan's payments, and writes EntityID and AutoTransID into report
' fields that start the two group levels. The Format handlers read the same shared state
' (_Resident, _AutoTrans and _Transaction) to fill labels and to hide sections that have nothing
' to show. Detail_Format adds each shown payment to running totals, which GroupFooter2_Format
' prints and then clears. Residents, AutoTransactions, Transactions, Title and SubTitle are all
' read during the run, so they have to be set before the report runs.
Imports libLockdown
Imports GrapeCity.ActiveReports

Public Class rptTotalAmountPayments
    Inherits SectionReport

    ''' <summary>
    ''' FetchData narrows this list to one plan's payments at a time by AutoTransactionID, so it has
    ''' to hold the payments of every plan being printed.
    ''' </summary>
    Public Property Transactions() As TransactionList
        Get
            Return _TransactionList
        End Get
        Set(ByVal Value As TransactionList)
            _TransactionList = Value
        End Set
    End Property

    Private _TransactionList As TransactionList
    ''' <summary>
    ''' Replaced for every plan, right after the list is refiltered.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' The payment behind the current row. FetchData sets it and Detail_Format reads it. Nothing
    ''' marks a row that only moves the walk on to the next plan or resident.
    ''' </summary>
    Private _Transaction As Transaction

    ' summary information
    Private _TotalPayments As Integer   ' total number of payments made per autotransaction
    ''' <summary>
    ''' With the payment count above, these totals are only added to in Detail_Format and only
    ''' cleared in GroupFooter2_Format, so each printed total covers one plan.
    ''' </summary>
    Private _TotalAmount As Long        ' total amount of the AutoTransactions
    Private _TotalCollected As Long   ' total amount collected
    Private _TotalRemaining As Long     ' total amount remaining 

    ''' <summary>
    ''' FetchData refilters this list by EntityID for each resident. Its backing field starts as a
    ''' new list, so it is not Nothing even if the property is never set.
    ''' </summary>
    Public Property AutoTransactions() As AutoTransactionList
        Get
            Return _AutoTransList
        End Get
        Set(ByVal Value As AutoTransactionList)
            _AutoTransList = Value
            ' The field has to exist before GroupHeader2 can group on it.
            Fields.Add("AutoTransID")
        End Set
    End Property

    ''' <summary>
    ''' The plan being printed. Nothing hides the plan header and the plan footer.
    ''' </summary>
    Private _AutoTrans As AutoTransaction
    Private _AutoTransList As New AutoTransactionList
    ''' <summary>
    ''' Rebuilt for each resident after the plan list is filtered to that resident.
    ''' </summary>
    Private _AutoTransactionEnumerator As AutoTransactionList.AutoTransactionEnumerator

    Public Property Residents() As FinancialEntityList
        Get
            Return _ResidentList
        End Get
        Set(ByVal Value As FinancialEntityList)
            _ResidentList = Value
            ' The resident enumerator is taken once, here. Residents must therefore be set before
            ' the report runs, and the residents are walked only once.
            _ResidentEnumerator = _ResidentList.GetEnumerator
            ' The field has to exist before GroupHeader1 can group on it.
            Fields.Add("EntityID")
        End Set
    End Property

    ''' <summary>
    ''' Set to Nothing only when the residents run out, and that is how GroupHeader1_Format knows to
    ''' hide itself on the closing row.
    ''' </summary>
    Private _Resident As FinancialEntity
    Private _ResidentList As New FinancialEntityList
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator

    ''' <summary>
    ''' Shared by GroupHeader1_Format, which raises it, and PageHeader_Format, which reads it and
    ''' lowers it.
    ''' </summary>
    Private _HidePageHeader As Boolean = True
    ''' <summary>
    ''' Counts resident headers formatted so far, so a value of 0 marks the first resident.
    ''' </summary>
    Private _ResidentCounter As Integer

    ''' <summary>
    ''' Raised once per page footer. PageHeader_Format also reads it to tell page one from later
    ''' pages.
    ''' </summary>
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    ''' <summary>
    ''' Read by both ReportHeader_Format and PageHeader_Format, so setting it after the run starts
    ''' leaves those sections with the old text.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Document.Name follows the title.
            Document.Name = value
        End Set
    End Property

    Private _sSubTitle As String = ""
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Only builds the layout. Data and titles are supplied through the properties afterwards.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to each section's Format event.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTotalAmountPayments))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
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
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtResName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtResLocation = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalDebtHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalanceDueHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPerMonthHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountPaidHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHDRBackground = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblDateHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lnBottomHDR = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lnTopHDR = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTypeHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollectedHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemainingHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAutoTransNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollected = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblRemaining = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalPayments = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCollected = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalRemaining = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalDebtHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceDueHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPerMonthHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountPaidHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTypeHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollectedHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemainingHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAutoTransNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemaining, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalRemaining, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDate, Me.lblAmount, Me.lblType, Me.lblCollected, Me.lblComment, Me.lblRemaining})
        Me.Detail.Height = 0.4784722!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.8319445!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.2909722!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label1, Me.Label3, Me.Line2, Me.Line3, Me.Label4, Me.Label6, Me.Label16})
        Me.PageHeader.Height = 0.6131945!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtResName, Me.txtResLocation})
        Me.GroupHeader1.DataField = "EntityID"
        Me.GroupHeader1.Height = 0.65625!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.1145833!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label8, Me.Label10, Me.Label12, Me.Label14, Me.lblTotalDebtHDR, Me.lblBalanceDueHDR, Me.lblPerMonthHDR, Me.lblAmountPaidHDR, Me.lblHDRBackground, Me.lblDateHDR, Me.lblAmountHDR, Me.lnBottomHDR, Me.lnTopHDR, Me.lblTypeHDR, Me.lblCollectedHDR, Me.lblRemainingHDR, Me.lblAutoTransNumber})
        Me.GroupHeader2.DataField = "AutoTransID"
        Me.GroupHeader2.Height = 0.8631945!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblTotalPayments, Me.lblTotalCollected, Me.Label7, Me.lblTotalRemaining})
        Me.GroupFooter2.Height = 0.4472222!
        Me.GroupFooter2.Name = "GroupFooter2"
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.25!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.125!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.375!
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
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.125!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.Label1.Text = "Date"
        Me.Label1.Top = 0.375!
        Me.Label1.Width = 0.75!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 4.109375!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.Label3.Text = "Amount"
        Me.Label3.Top = 0.375!
        Me.Label3.Width = 0.75!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 6.375!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.4375!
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
        Me.Line3.Width = 6.375!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.4375!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Label4
        '
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 1.25!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.Label4.Text = "Type"
        Me.Label4.Top = 0.375!
        Me.Label4.Width = 1.0625!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 4.890625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.Label6.Text = "Collected"
        Me.Label6.Top = 0.375!
        Me.Label6.Width = 0.75!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 5.6875!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.Label16.Text = "Remaining"
        Me.Label16.Top = 0.375!
        Me.Label16.Width = 0.75!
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
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 1.75!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.Label8.Text = "Total Debt:"
        Me.Label8.Top = 0.0625!
        Me.Label8.Width = 1.0625!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 4.125!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.Label10.Text = "Per Month:"
        Me.Label10.Top = 0.0625!
        Me.Label10.Width = 1.0625!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 1.75!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.Label12.Text = "Balance Due:"
        Me.Label12.Top = 0.3125!
        Me.Label12.Width = 1.0625!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 4.125!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.Label14.Text = "Amount Paid:"
        Me.Label14.Top = 0.3125!
        Me.Label14.Width = 1.0625!
        '
        'lblTotalDebtHDR
        '
        Me.lblTotalDebtHDR.Height = 0.2!
        Me.lblTotalDebtHDR.HyperLink = Nothing
        Me.lblTotalDebtHDR.Left = 2.875!
        Me.lblTotalDebtHDR.Name = "lblTotalDebtHDR"
        Me.lblTotalDebtHDR.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblTotalDebtHDR.Text = "$1.23"
        Me.lblTotalDebtHDR.Top = 0.0625!
        Me.lblTotalDebtHDR.Width = 1.125!
        '
        'lblBalanceDueHDR
        '
        Me.lblBalanceDueHDR.Height = 0.2!
        Me.lblBalanceDueHDR.HyperLink = Nothing
        Me.lblBalanceDueHDR.Left = 2.875!
        Me.lblBalanceDueHDR.Name = "lblBalanceDueHDR"
        Me.lblBalanceDueHDR.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblBalanceDueHDR.Text = "$1.23"
        Me.lblBalanceDueHDR.Top = 0.3125!
        Me.lblBalanceDueHDR.Width = 1.125!
        '
        'lblPerMonthHDR
        '
        Me.lblPerMonthHDR.Height = 0.2!
        Me.lblPerMonthHDR.HyperLink = Nothing
        Me.lblPerMonthHDR.Left = 5.25!
        Me.lblPerMonthHDR.Name = "lblPerMonthHDR"
        Me.lblPerMonthHDR.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblPerMonthHDR.Text = "$1.23"
        Me.lblPerMonthHDR.Top = 0.0625!
        Me.lblPerMonthHDR.Width = 1.125!
        '
        'lblAmountPaidHDR
        '
        Me.lblAmountPaidHDR.Height = 0.2!
        Me.lblAmountPaidHDR.HyperLink = Nothing
        Me.lblAmountPaidHDR.Left = 5.25!
        Me.lblAmountPaidHDR.Name = "lblAmountPaidHDR"
        Me.lblAmountPaidHDR.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblAmountPaidHDR.Text = "$1.23"
        Me.lblAmountPaidHDR.Top = 0.3125!
        Me.lblAmountPaidHDR.Width = 1.125!
        '
        'lblHDRBackground
        '
        Me.lblHDRBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblHDRBackground.Height = 0.1875!
        Me.lblHDRBackground.Left = 0.0625!
        Me.lblHDRBackground.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.lblHDRBackground.Name = "lblHDRBackground"
        Me.lblHDRBackground.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.lblHDRBackground.Top = 0.625!
        Me.lblHDRBackground.Width = 6.375!
        '
        'lblDateHDR
        '
        Me.lblDateHDR.Height = 0.2!
        Me.lblDateHDR.HyperLink = Nothing
        Me.lblDateHDR.Left = 0.125!
        Me.lblDateHDR.Name = "lblDateHDR"
        Me.lblDateHDR.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.lblDateHDR.Text = "Date"
        Me.lblDateHDR.Top = 0.625!
        Me.lblDateHDR.Width = 0.75!
        '
        'lblAmountHDR
        '
        Me.lblAmountHDR.Height = 0.2!
        Me.lblAmountHDR.HyperLink = Nothing
        Me.lblAmountHDR.Left = 4.109375!
        Me.lblAmountHDR.Name = "lblAmountHDR"
        Me.lblAmountHDR.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblAmountHDR.Text = "Amount"
        Me.lblAmountHDR.Top = 0.625!
        Me.lblAmountHDR.Width = 0.75!
        '
        'lnBottomHDR
        '
        Me.lnBottomHDR.Height = 0!
        Me.lnBottomHDR.Left = 0.0625!
        Me.lnBottomHDR.LineWeight = 1.0!
        Me.lnBottomHDR.Name = "lnBottomHDR"
        Me.lnBottomHDR.Top = 0.8125!
        Me.lnBottomHDR.Width = 6.375!
        Me.lnBottomHDR.X1 = 0.0625!
        Me.lnBottomHDR.X2 = 6.4375!
        Me.lnBottomHDR.Y1 = 0.8125!
        Me.lnBottomHDR.Y2 = 0.8125!
        '
        'lnTopHDR
        '
        Me.lnTopHDR.Height = 0!
        Me.lnTopHDR.Left = 0.0625!
        Me.lnTopHDR.LineWeight = 1.0!
        Me.lnTopHDR.Name = "lnTopHDR"
        Me.lnTopHDR.Top = 0.625!
        Me.lnTopHDR.Width = 6.375!
        Me.lnTopHDR.X1 = 0.0625!
        Me.lnTopHDR.X2 = 6.4375!
        Me.lnTopHDR.Y1 = 0.625!
        Me.lnTopHDR.Y2 = 0.625!
        '
        'lblTypeHDR
        '
        Me.lblTypeHDR.Height = 0.2!
        Me.lblTypeHDR.HyperLink = Nothing
        Me.lblTypeHDR.Left = 1.25!
        Me.lblTypeHDR.Name = "lblTypeHDR"
        Me.lblTypeHDR.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.lblTypeHDR.Text = "Type"
        Me.lblTypeHDR.Top = 0.625!
        Me.lblTypeHDR.Width = 1.0625!
        '
        'lblCollectedHDR
        '
        Me.lblCollectedHDR.Height = 0.2!
        Me.lblCollectedHDR.HyperLink = Nothing
        Me.lblCollectedHDR.Left = 4.890625!
        Me.lblCollectedHDR.Name = "lblCollectedHDR"
        Me.lblCollectedHDR.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblCollectedHDR.Text = "Collected"
        Me.lblCollectedHDR.Top = 0.625!
        Me.lblCollectedHDR.Width = 0.75!
        '
        'lblRemainingHDR
        '
        Me.lblRemainingHDR.Height = 0.2!
        Me.lblRemainingHDR.HyperLink = Nothing
        Me.lblRemainingHDR.Left = 5.6875!
        Me.lblRemainingHDR.Name = "lblRemainingHDR"
        Me.lblRemainingHDR.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblRemainingHDR.Text = "Remaining"
        Me.lblRemainingHDR.Top = 0.625!
        Me.lblRemainingHDR.Width = 0.75!
        '
        'lblAutoTransNumber
        '
        Me.lblAutoTransNumber.Height = 0.2!
        Me.lblAutoTransNumber.HyperLink = Nothing
        Me.lblAutoTransNumber.Left = 0.125!
        Me.lblAutoTransNumber.Name = "lblAutoTransNumber"
        Me.lblAutoTransNumber.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
        Me.lblAutoTransNumber.Text = "Trans#: 123456789"
        Me.lblAutoTransNumber.Top = 0.0625!
        Me.lblAutoTransNumber.Width = 1.5!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.125!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 1.0625!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 4.09375!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblAmount.Text = "$1.23"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.7708333!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 1.25!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0!
        Me.lblType.Width = 1.0625!
        '
        'lblCollected
        '
        Me.lblCollected.Height = 0.2!
        Me.lblCollected.HyperLink = Nothing
        Me.lblCollected.Left = 4.859375!
        Me.lblCollected.Name = "lblCollected"
        Me.lblCollected.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblCollected.Text = "$1.23"
        Me.lblCollected.Top = 0!
        Me.lblCollected.Width = 0.7708333!
        '
        'lblComment
        '
        Me.lblComment.Height = 0.1875!
        Me.lblComment.Left = 0.75!
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Style = "font-size: 9pt; font-style: italic"
        Me.lblComment.Text = "Comment"
        Me.lblComment.Top = 0.25!
        Me.lblComment.Width = 5.25!
        '
        'lblRemaining
        '
        Me.lblRemaining.Height = 0.2!
        Me.lblRemaining.HyperLink = Nothing
        Me.lblRemaining.Left = 5.671875!
        Me.lblRemaining.Name = "lblRemaining"
        Me.lblRemaining.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblRemaining.Text = "$1.23"
        Me.lblRemaining.Top = 0!
        Me.lblRemaining.Width = 0.7708333!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 4.0625!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblTotalAmount.Text = "$1.23"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 0.8125!
        '
        'lblTotalPayments
        '
        Me.lblTotalPayments.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalPayments.Height = 0.2!
        Me.lblTotalPayments.HyperLink = Nothing
        Me.lblTotalPayments.Left = 0.125!
        Me.lblTotalPayments.Name = "lblTotalPayments"
        Me.lblTotalPayments.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblTotalPayments.Text = "Pymt #"
        Me.lblTotalPayments.Top = 0.0625!
        Me.lblTotalPayments.Width = 1.4375!
        '
        'lblTotalCollected
        '
        Me.lblTotalCollected.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCollected.Height = 0.2!
        Me.lblTotalCollected.HyperLink = Nothing
        Me.lblTotalCollected.Left = 4.875!
        Me.lblTotalCollected.Name = "lblTotalCollected"
        Me.lblTotalCollected.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblTotalCollected.Text = "$1.23"
        Me.lblTotalCollected.Top = 0.0625!
        Me.lblTotalCollected.Width = 0.75!
        '
        'Label7
        '
        Me.Label7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 1.5625!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.Label7.Text = ""
        Me.Label7.Top = 0.0625!
        Me.Label7.Width = 2.5!
        '
        'lblTotalRemaining
        '
        Me.lblTotalRemaining.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalRemaining.Height = 0.2!
        Me.lblTotalRemaining.HyperLink = Nothing
        Me.lblTotalRemaining.Left = 5.625!
        Me.lblTotalRemaining.Name = "lblTotalRemaining"
        Me.lblTotalRemaining.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblTotalRemaining.Text = "$1.23"
        Me.lblTotalRemaining.Top = 0.0625!
        Me.lblTotalRemaining.Width = 0.8125!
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
        'rptTotalAmountPayments
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.458333!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalDebtHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceDueHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPerMonthHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountPaidHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTypeHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollectedHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemainingHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAutoTransNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemaining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCollected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalRemaining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub


    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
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
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtResName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtResLocation As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalDebtHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblBalanceDueHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPerMonthHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAmountPaidHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblHDRBackground As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private lblDateHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAmountHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lnBottomHDR As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lnTopHDR As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblTypeHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCollectedHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblRemainingHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAutoTransNumber As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCollected As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblComment As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblRemaining As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalPayments As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalCollected As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalRemaining As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing

    ''' <summary>
    ''' Runs once per page. On the third page footer the counter is 3 and the label reads "Page 3 of
    ''' ", and txtPageCount, a PageCount summary, adds the total.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        ' The total page count is printed next to this by txtPageCount.
        lblPage.Text = "Page " & CStr(_iPageNumber) & " of "
        ' Uses the machine's current date at format time, in its short date format.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Runs before any section formats, so the counter reset and the section formatting are in
    ''' place for the first page.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' Page numbers are counted here rather than taken from the engine, so the count restarts
        ' when the report runs again.
        _iPageNumber = 0
        ' Each section is passed to a shared helper once per run.
        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' When this user option is off, the page header is hidden on every page and the flag is
        ' left as it is.
        If Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("") Then
            PageHeader.Visible = Not _HidePageHeader
            ' The flag is cleared after hiding one header, so continuation pages show the column
            ' titles. It starts True, so page one shows the report header instead.
            If _HidePageHeader Then _HidePageHeader = False
        Else
            PageHeader.Visible = False
        End If
        ' _iPageNumber only rises in the page footer, so on page one it is still 0 and the report
        ' header shows the title there.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    ''' <summary>
    ''' The report header prints once at the start, so the title and subtitle it shows are the
    ''' values set before the run.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle keeps the label hidden.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs after each FetchData row and sees whatever _Transaction that call left behind.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Rows that carry no payment, and voided payments, stay hidden and add nothing to the plan
        ' totals.
        Detail.Visible = False
        If Not _Transaction Is Nothing Then
            If _Transaction.IsVoided Then
                Detail.Visible = False
            Else
                Detail.Visible = True
                ' Money values go through modGeneral.MoneyFormat. The raw values are used only in
                ' the sums below.
                lblDate.Text = _Transaction.DatePosted.ToShortDateString
                lblAmount.Text = modGeneral.MoneyFormat(_Transaction.WriteAmount)
                lblType.Text = _Transaction.DisplayType
                lblCollected.Text = modGeneral.MoneyFormat(_Transaction.ClrAmount)
                lblComment.Text = _Transaction.CommentOrig
                ' For example, written 5000 and cleared 3000 leave 2000 remaining.
                lblRemaining.Text = modGeneral.MoneyFormat(_Transaction.WriteAmount - _Transaction.ClrAmount)
                ' For example, two payments written 5000 and 4000 and cleared 3000 and 4000 leave
                ' the totals at 2 payments, 9000 amount, 7000 collected and 2000 remaining.
                _TotalPayments += 1
                _TotalAmount += _Transaction.WriteAmount
                _TotalCollected += _Transaction.ClrAmount
                _TotalRemaining += (_Transaction.WriteAmount - _Transaction.ClrAmount)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks three nested levels, resident, then plan, then payment, and hands the report one row
    ''' per call. A level advances only when the level below it is spent, so each row carries either
    ''' one payment or an empty step that moves to the next level.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' This block runs only when neither a payment nor a plan is current, which happens on the
        ' first call and after a resident's last plan has been passed.
        If _Transaction Is Nothing Then
            If _AutoTrans Is Nothing Then
                If _ResidentEnumerator.MoveNext Then
                    eArgs.EOF = False
                    _Resident = _ResidentEnumerator.Current
                    ' EntityID and AutoTransID are the group DataFields, so a change in these
                    ' values is what starts a new resident or plan group.
                    Fields("EntityID").Value = _Resident.EntityID
                    ' The filter has to be set before GetEnumerator, or the enumerator would walk
                    ' another resident's plans. The list is shared and refiltered for each
                    ' resident.
                    _AutoTransList.ActivateFilter("EntityID = " & CStr(_Resident.EntityID), "", DataViewRowState.CurrentRows)
                    _AutoTransactionEnumerator = _AutoTransList.GetEnumerator
                Else
                    ' This is the only place the report ends, so a resident with no plans still
                    ' prints its name block.
                    eArgs.EOF = True
                    _Resident = Nothing
                    _AutoTrans = Nothing
                    _Transaction = Nothing
                End If
            End If
        End If

        ' Runs in the same call in which a new resident was found, so that resident's first plan
        ' is picked up without an extra row.
        If Not _Resident Is Nothing AndAlso _Transaction Is Nothing Then
            If _AutoTransactionEnumerator.MoveNext Then
                eArgs.EOF = False
                _AutoTrans = _AutoTransactionEnumerator.Current
                Fields("AutoTransID").Value = _AutoTrans.AutoTransactionID
                ' Transactions must be set before the report runs, since this list has no default
                ' instance.
                _TransactionList.ActivateFilter("AutoTransactionID = " & CStr(_AutoTrans.AutoTransactionID), "", DataViewRowState.CurrentRows)
                _TransactionEnumerator = _TransactionList.GetEnumerator
            Else
                ' EOF stays False after the last plan so the next call can advance to the next
                ' resident. That empty row leaves _AutoTrans Nothing, which hides the plan header,
                ' footer and detail.
                eArgs.EOF = False
                _AutoTrans = Nothing
                _Transaction = Nothing
            End If
        End If

        ' Runs in the same call in which a new plan was chosen. A plan with no payments still
        ' yields one row, carrying its AutoTransID, with its detail hidden.
        If Not _AutoTrans Is Nothing Then
            If _TransactionEnumerator.MoveNext Then
                eArgs.EOF = False
                _Transaction = _TransactionEnumerator.Current
            Else
                ' Same empty step at payment level. The next call then moves to the next plan,
                ' because _Transaction is Nothing.
                eArgs.EOF = False
                _Transaction = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires when EntityID changes. _Resident is Nothing only on the closing row that FetchData
    ''' produces after the last resident.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        If Not _Resident Is Nothing Then
            ' Adds a page break before every resident except the first. Once set, it stays set for
            ' the rest of the run.
            If Not (_ResidentCounter < 1) Then GroupHeader1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
            GroupHeader1.Visible = True
            txtResName.Text = _Resident.DisplayName
            txtResLocation.Text = _Resident.DisplayLocation
            ' Counted after the NewPage check, so the check sees 0 for the first resident and at
            ' least 1 for every later one.
            _ResidentCounter += 1
            ' One-shot flag that hides the page header on the page where a resident starts. Its
            ' plan header already carries the same column titles.
            _HidePageHeader = True
            PageHeader.Visible = False
        Else
            GroupHeader1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fires when AutoTransID changes. The figures come from the plan's own methods, not from the
    ''' payment rows that GroupFooter2 sums.
    ''' </summary>
    Private Sub GroupHeader2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format
        If Not _AutoTrans Is Nothing Then
            GroupHeader2.Visible = True
            lblTotalDebtHDR.Text = modGeneral.MoneyFormat(_AutoTrans.GetTotalAmount())
            lblPerMonthHDR.Text = modGeneral.MoneyFormat(_AutoTrans.Amount)
            lblBalanceDueHDR.Text = modGeneral.MoneyFormat(_AutoTrans.GetAmountRemaining())
            lblAmountPaidHDR.Text = modGeneral.MoneyFormat(_AutoTrans.GetPreviousInstallmentTotal())
            lblAutoTransNumber.Text = "Trans#: " & CStr(_AutoTrans.AutoTransactionID)
        Else
            GroupHeader2.Visible = False
        End If
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' Hidden whenever the resident header was hidden.
        GroupFooter1.Visible = GroupHeader1.Visible
    End Sub

    ''' <summary>
    ''' Formats after its group's detail rows, so the totals it prints are the ones Detail_Format
    ''' gathered for the plan just listed.
    ''' </summary>
    Private Sub GroupFooter2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter2.Format
        ' The footer follows its header, so a row with no plan prints no totals.
        GroupFooter2.Visible = GroupHeader2.Visible
        ' The totals are written even when the footer is hidden. A hidden footer's values are
        ' never printed, and the counters are still cleared below.
        lblTotalAmount.Text = modGeneral.MoneyFormat(_TotalAmount)
        lblTotalCollected.Text = modGeneral.MoneyFormat(_TotalCollected)
        lblTotalRemaining.Text = modGeneral.MoneyFormat(_TotalRemaining)
        lblTotalPayments.Text = CStr(_TotalPayments) & " payments"
        ' Totals are reset after they are printed so the next plan starts from zero. This relies
        ' on the footer formatting once per AutoTransID group.
        _TotalPayments = 0
        _TotalAmount = 0
        _TotalCollected = 0
        _TotalRemaining = 0
    End Sub
End Class
