' Builds a paged report that lists, for each resident, every active plan with its payments and a
' subtotal per plan, and ends with grand totals. The Residents setter loads the active plans and
' primes the resident cursor. FetchData then walks residents, plans and payments and leaves one
' pending item in shared fields (_AutoTransaction, _Transaction, _SubTotalItems), which
' Detail_Format prints and then consumes. With FutureView set, payments are projected from each
' plan's installment schedule between StartDate and EndDate instead of read from stored
' transactions. Each plan's ID goes into the FundFinalized field so that each plan forms its own
' group, and three layout properties switch the shared Detail controls between header, payment and
' subtotal rows. Residents must be set before the run, and FutureView, StartDate and EndDate must
' be set before FetchData reads them.
Imports GrapeCity
Imports GrapeCity.ActiveReports
Imports libLockdown

''' <summary>
''' Lists each resident's active plans as report groups. Each plan prints a header row, one row per
''' payment (collected or projected), then a subtotal row.
''' </summary>
Public Class rptScheduledPayments
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Holds the current plan's rows, either stored payments or projected ones. FetchData rebuilds
    ''' or refilters it for each plan.
    ''' </summary>
    Private _Transactions As New TransactionList
    ''' <summary>
    ''' The next payment waiting to print. Nothing means no payment is pending for the current plan.
    ''' </summary>
    Private _Transaction As Transaction
    ''' <summary>
    ''' Advanced by Detail_Format after each payment row and replaced by FetchData for each new
    ''' plan.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator

    ''' <summary>
    ''' Supplied through the Residents property and walked once, in list order.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Set when FetchData moves to a resident, and cleared after that resident's first plan row so
    ''' that later plans hide the group header.
    ''' </summary>
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Created in the Residents setter, so a rerun needs Residents to be assigned again to start
    ''' from the first resident.
    ''' </summary>
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator

    Private _AutoTransactions As New AutoTransactionList  'used when we are determining the current position of a transaction
    ''' <summary>
    ''' Non-Nothing only between the fetch that finds a plan and the header row that prints it.
    ''' Detail_Format clears it there.
    ''' </summary>
    Private _AutoTransaction As AutoTransaction
    ''' <summary>
    ''' Nothing between residents. FetchData sets it to this resident's filtered plans and clears it
    ''' once they run out.
    ''' </summary>
    Private _AutoTransactionEnumerator As AutoTransactionList.AutoTransactionEnumerator

    ''' <summary>
    ''' The current plan's installment schedule, used only in the future view.
    ''' </summary>
    Private _Installments As ArrayList

    ''' <summary>
    ''' Kept in the units of ClrAmount. The SubTotal pair is cleared after each plan's subtotal row,
    ''' and it doubles as the signal that a subtotal row is still owed.
    ''' </summary>
    Private _TotalCollected As Long = 0
    Private _SubTotalCollected As Long = 0
    ''' <summary>
    ''' Counts every payment row printed, projected ones included, for the report footer.
    ''' </summary>
    Private _TotalItems As Long = 0
    Private _SubTotalItems As Long = 0
    Private _ShowGroup As Boolean = True
    ''' <summary>
    ''' Chooses between projecting installments and reading stored payments. It also hides the
    ''' Receipt column in the row layouts.
    ''' </summary>
    Private _FutureView As Boolean = False
    ''' <summary>
    ''' Both dates are read only in the future view, where an installment due on either bound is
    ''' included.
    ''' </summary>
    Private _StartDate As DateTime
    Private _EndDate As DateTime

    ''' <summary>
    ''' Counts page footers formatted so far. PageHeader_Format reads 0 as "first page".
    ''' </summary>
    Private _iPageNumber As Long = 0
    Public Property StartDate() As DateTime
        Get
            Return _StartDate
        End Get
        Set(ByVal Value As DateTime)
            _StartDate = Value
        End Set
    End Property
    Public Property EndDate() As DateTime
        Get
            Return _EndDate
        End Get
        Set(ByVal Value As DateTime)
            _EndDate = Value
        End Set
    End Property
    Public Property FutureView As Boolean
        Get
            Return _FutureView
        End Get
        Set(value As Boolean)
            _FutureView = value
        End Set
    End Property
    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal Value As FinancialEntityList)
            ' Must be set before the report runs: FetchData calls MoveNext on this enumerator
            ' without a null check.
            _Residents = Value
            ' Takes the enumerator now, so swapping the list later without going through this
            ' setter would leave FetchData walking the old one.
            _ResidentEnumerator = _Residents.GetEnumerator
            ' Loads every plan once, ordered by entity. FetchData then narrows this same list per
            ' resident instead of querying again.
            _AutoTransactions.DBFind(AutoTransactionList.DBFindEnum.All, 0)
            _AutoTransactions.ActivateFilter("IsActive=1", "", DataViewRowState.CurrentRows)
        End Set
    End Property
    ''' <summary>
    ''' Plan header row: fund and comment shown, the column captions written, subtotal labels
    ''' hidden. Receipt stays hidden in the future view because projected rows have no receipt.
    ''' </summary>
    Public Property Scheduled_PaymentHDR() As Boolean
        Get
            Return Me.lblFund.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.lblFund.Visible = Value
            Me.lblComment.Visible = Value
            Me.lblReceipt.Visible = Value
            ' The caption must be rewritten on each header row because payment rows overwrite this
            ' label with a transaction ID.
            Me.lblReceipt.Text = "Receipt"

            ' Overrides the visibility set just above. Receipt shows only in the collected view.
            If Not _FutureView Then
                Me.lblReceipt.Visible = Value
                Me.lblReceipt.Text = "Receipt"
            Else
                Me.lblReceipt.Visible = False
            End If

            Me.lblDate.Visible = Value
            ' Payment rows overwrite the Date and Amount labels with values, so each header
            ' restores the captions.
            Me.lblDate.Text = "Date"
            Me.lblBillClrAmount.Visible = Value
            Me.lblBillClrAmount.Text = "Amount"

            Me.lblSubTotalFTR.Visible = Not Value
            Me.lblSubTotal.Visible = Not Value
            Me.lblInstallmentsFTR.Visible = Not Value
            Me.lblInstallments.Visible = Not Value
            Me.lineDetailBtm.Visible = Not Value
        End Set
    End Property
    ''' <summary>
    ''' Payment row: one collected or projected payment, with fund and comment hidden.
    ''' </summary>
    Public Property Scheduled_Payment() As Boolean
        Get
            ' True for both payment and subtotal rows, since both hide the fund label. It returns
            ' the same value as the Scheduled_PaymentFTR getter.
            Return Not Me.lblFund.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.lblFund.Visible = Not Value
            Me.lblComment.Visible = Not Value
            Me.lblReceipt.Visible = Value
            ' Same override as in the header setter: projected rows carry no receipt.
            If Not _FutureView Then
                Me.lblReceipt.Visible = Value
            Else
                Me.lblReceipt.Visible = False
            End If
            Me.lblDate.Visible = Value
            Me.lblBillClrAmount.Visible = Value

            Me.lblSubTotalFTR.Visible = Not Value
            Me.lblSubTotal.Visible = Not Value
            Me.lblInstallmentsFTR.Visible = Not Value
            Me.lblInstallments.Visible = Not Value
            Me.lineDetailBtm.Visible = Not Value
        End Set
    End Property
    ''' <summary>
    ''' Subtotal row: only the subtotal and installment labels and the rule above them are shown.
    ''' Each of these setters rewrites every label it toggles, so it clears whatever the previous
    ''' row left.
    ''' </summary>
    Public Property Scheduled_PaymentFTR() As Boolean
        Get
            ' Reads the same label as Scheduled_Payment, so the two getters cannot tell a payment
            ' row from a subtotal row.
            Return Not Me.lblFund.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.lblFund.Visible = Not Value
            Me.lblComment.Visible = Not Value
            Me.lblReceipt.Visible = Not Value
            Me.lblDate.Visible = Not Value
            Me.lblBillClrAmount.Visible = Not Value

            ' The subtotal pieces share the Detail section with the payment columns and are shown
            ' only on this row kind.
            Me.lblSubTotalFTR.Visible = Value
            Me.lblSubTotal.Visible = Value
            Me.lblInstallmentsFTR.Visible = Value
            Me.lblInstallments.Visible = Value
            Me.lineDetailBtm.Visible = Value
        End Set
    End Property

    Private _sTitle As String = ""
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Also names the generated document, so the title carries over to the viewer and
            ' exported output.
            Me.Document.Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Left empty, it keeps the subtitle label hidden (see ReportHeader_Format).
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

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Controls placed on the report sections by InitializeComponent and toggled at format time.
    ''' </summary>
    Private lblSubTitle As ActiveReports.SectionReportModel.Label
    Private lblTitle As ActiveReports.SectionReportModel.Label
    Private Shape2 As ActiveReports.SectionReportModel.Shape
    Private Shape3 As ActiveReports.SectionReportModel.Shape
    Private Shape4 As ActiveReports.SectionReportModel.Shape
    Private Shape5 As ActiveReports.SectionReportModel.Shape
    Private Shape8 As ActiveReports.SectionReportModel.Shape
    Private Shape11 As ActiveReports.SectionReportModel.Shape
    Private Shape12 As ActiveReports.SectionReportModel.Shape
    Private Shape13 As ActiveReports.SectionReportModel.Shape
    Private Shape1 As ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As ActiveReports.SectionReportModel.Label
    Private Line3 As ActiveReports.SectionReportModel.Line
    Private lblId As ActiveReports.SectionReportModel.Label
    Private Line4 As ActiveReports.SectionReportModel.Line
    Private lblResident As ActiveReports.SectionReportModel.Label
    Private lblReceipt As ActiveReports.SectionReportModel.Label
    Private lblDate As ActiveReports.SectionReportModel.Label
    Private lblBillClrAmount As ActiveReports.SectionReportModel.Label
    Private lblFund As ActiveReports.SectionReportModel.Label
    Private lblSubTotalFTR As ActiveReports.SectionReportModel.Label
    Private lblSubTotal As ActiveReports.SectionReportModel.Label
    Private lblInstallments As ActiveReports.SectionReportModel.Label
    Private lblInstallmentsFTR As ActiveReports.SectionReportModel.Label
    Private lineDetailBtm As ActiveReports.SectionReportModel.Line
    Private lblComment As ActiveReports.SectionReportModel.TextBox
    Private Line6 As ActiveReports.SectionReportModel.Line

#Region "ActiveReports Designer generated code"
    ''' <summary>
    ''' WithEvents lets the Format handlers below bind to these sections.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblSiteName As ActiveReports.SectionReportModel.Label
    Private Line1 As ActiveReports.SectionReportModel.Line
    Private lblPage As ActiveReports.SectionReportModel.Label
    Private txtPageCount As ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As ActiveReports.SectionReportModel.Label
    Private lblTotalCollect As ActiveReports.SectionReportModel.Label
    Private lblItems As ActiveReports.SectionReportModel.Label
#End Region

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptScheduledPayments))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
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
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblId = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblResident = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillClrAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFund = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubTotalFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInstallments = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInstallmentsFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lineDetailBtm = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCollect = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResident, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTotalFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInstallments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInstallmentsFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCollect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblReceipt, Me.lblDate, Me.lblBillClrAmount, Me.lblFund, Me.lblSubTotalFTR, Me.lblSubTotal, Me.lblInstallments, Me.lblInstallmentsFTR, Me.lineDetailBtm, Me.lblComment})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.259722!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalCollect, Me.lblItems})
        Me.ReportFooter.Height = 0.3222222!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Line3})
        Me.PageHeader.Height = 0.3847222!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader
        '
        Me.GroupHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblId, Me.Line4, Me.lblResident})
        Me.GroupHeader.DataField = "FundFinalized"
        Me.GroupHeader.Height = 0.2708333!
        Me.GroupHeader.Name = "GroupHeader"
        '
        'GroupFooter
        '
        Me.GroupFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line6})
        Me.GroupFooter.Height = 0.2909722!
        Me.GroupFooter.Name = "GroupFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.625!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.692708!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.557292!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.723958!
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
        Me.Shape2.Left = 1.348958!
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
        Me.Shape3.Left = 1.348958!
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
        Me.Shape4.Left = 1.473958!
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
        Me.Shape5.Left = 1.348958!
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
        Me.Shape8.Left = 7.473958!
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
        Me.Shape11.Left = 7.473958!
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
        Me.Shape12.Left = 7.348958!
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
        Me.Shape13.Left = 7.473958!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.286458!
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
        Me.lblTitlePerPage.Left = 1.693!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0625!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 8.75!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 8.8125!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'lblId
        '
        Me.lblId.Height = 0.2!
        Me.lblId.HyperLink = Nothing
        Me.lblId.Left = 0.0625!
        Me.lblId.Name = "lblId"
        Me.lblId.Style = "font-size: 11.25pt; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblId.Text = "ID"
        Me.lblId.Top = 0.0625!
        Me.lblId.Width = 0.5625!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.25!
        Me.Line4.Width = 8.75!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 8.8125!
        Me.Line4.Y1 = 0.25!
        Me.Line4.Y2 = 0.25!
        '
        'lblResident
        '
        Me.lblResident.Height = 0.2!
        Me.lblResident.HyperLink = Nothing
        Me.lblResident.Left = 0.625!
        Me.lblResident.Name = "lblResident"
        Me.lblResident.Style = "font-size: 11.25pt; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblResident.Text = "Resident"
        Me.lblResident.Top = 0.0625!
        Me.lblResident.Width = 1.6875!
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 5.0!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0.0!
        Me.lblReceipt.Width = 0.813!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 5.8125!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.8125!
        '
        'lblBillClrAmount
        '
        Me.lblBillClrAmount.Height = 0.2!
        Me.lblBillClrAmount.HyperLink = Nothing
        Me.lblBillClrAmount.Left = 6.5625!
        Me.lblBillClrAmount.Name = "lblBillClrAmount"
        Me.lblBillClrAmount.Style = "font-size: 9.75pt; text-align: right; white-space: nowrap; ddo-char-set: 1"
        Me.lblBillClrAmount.Text = "Amount"
        Me.lblBillClrAmount.Top = 0.0!
        Me.lblBillClrAmount.Width = 0.8125!
        '
        'lblFund
        '
        Me.lblFund.Height = 0.2!
        Me.lblFund.HyperLink = Nothing
        Me.lblFund.Left = 0.0625!
        Me.lblFund.Name = "lblFund"
        Me.lblFund.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap; ddo-char-set: 0"
        Me.lblFund.Text = "Fund"
        Me.lblFund.Top = 0.0!
        Me.lblFund.Width = 2.125!
        '
        'lblSubTotalFTR
        '
        Me.lblSubTotalFTR.Height = 0.2!
        Me.lblSubTotalFTR.HyperLink = Nothing
        Me.lblSubTotalFTR.Left = 7.5625!
        Me.lblSubTotalFTR.Name = "lblSubTotalFTR"
        Me.lblSubTotalFTR.Style = "text-align: right"
        Me.lblSubTotalFTR.Text = "Sub Total:"
        Me.lblSubTotalFTR.Top = 0.0!
        Me.lblSubTotalFTR.Width = 0.75!
        '
        'lblSubTotal
        '
        Me.lblSubTotal.Height = 0.2!
        Me.lblSubTotal.HyperLink = Nothing
        Me.lblSubTotal.Left = 8.3125!
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblSubTotal.Text = "Amount"
        Me.lblSubTotal.Top = 0.0!
        Me.lblSubTotal.Width = 0.489583!
        '
        'lblInstallments
        '
        Me.lblInstallments.Height = 0.2!
        Me.lblInstallments.HyperLink = Nothing
        Me.lblInstallments.Left = 6.9375!
        Me.lblInstallments.Name = "lblInstallments"
        Me.lblInstallments.Style = "text-align: left; white-space: nowrap"
        Me.lblInstallments.Text = "Items"
        Me.lblInstallments.Top = 0.0!
        Me.lblInstallments.Width = 0.5!
        '
        'lblInstallmentsFTR
        '
        Me.lblInstallmentsFTR.Height = 0.2!
        Me.lblInstallmentsFTR.HyperLink = Nothing
        Me.lblInstallmentsFTR.Left = 6.0!
        Me.lblInstallmentsFTR.Name = "lblInstallmentsFTR"
        Me.lblInstallmentsFTR.Style = "text-align: left"
        Me.lblInstallmentsFTR.Text = "Installments:"
        Me.lblInstallmentsFTR.Top = 0.0!
        Me.lblInstallmentsFTR.Width = 0.875!
        '
        'lineDetailBtm
        '
        Me.lineDetailBtm.Height = 0.0!
        Me.lineDetailBtm.Left = 5.0!
        Me.lineDetailBtm.LineWeight = 1.0!
        Me.lineDetailBtm.Name = "lineDetailBtm"
        Me.lineDetailBtm.Top = 0.0!
        Me.lineDetailBtm.Width = 3.822917!
        Me.lineDetailBtm.X1 = 5.0!
        Me.lineDetailBtm.X2 = 8.822917!
        Me.lineDetailBtm.Y1 = 0.0!
        Me.lineDetailBtm.Y2 = 0.0!
        '
        'lblComment
        '
        Me.lblComment.Height = 0.1875!
        Me.lblComment.Left = 2.1875!
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Text = "Comment"
        Me.lblComment.Top = 0.0!
        Me.lblComment.Width = 2.8125!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.0625!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.375!
        Me.Line6.Width = 8.75!
        Me.Line6.X1 = 0.0625!
        Me.Line6.X2 = 8.8125!
        Me.Line6.Y1 = 0.375!
        Me.Line6.Y2 = 0.375!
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
        Me.lblSiteName.Width = 6.5625!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.75!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 8.8125!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.8125!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.5!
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
        'lblTotalCollect
        '
        Me.lblTotalCollect.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCollect.Height = 0.2!
        Me.lblTotalCollect.HyperLink = Nothing
        Me.lblTotalCollect.Left = 7.3125!
        Me.lblTotalCollect.Name = "lblTotalCollect"
        Me.lblTotalCollect.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalCollect.Text = "Total"
        Me.lblTotalCollect.Top = 0.0625!
        Me.lblTotalCollect.Width = 1.5!
        '
        'lblItems
        '
        Me.lblItems.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblItems.Height = 0.2!
        Me.lblItems.HyperLink = Nothing
        Me.lblItems.Left = 0.0625!
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Style = "text-align: left; white-space: nowrap"
        Me.lblItems.Text = "Total Items"
        Me.lblItems.Top = 0.0625!
        Me.lblItems.Width = 7.25!
        '
        'rptScheduledPayments
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.885417!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResident, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillClrAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTotalFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInstallments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInstallmentsFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCollect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' Counted per footer and cleared in ReportStart, so a rerun starts again at page 1. The
        ' total after "of " comes from the txtPageCount summary.
        _iPageNumber += 1
        ' Fills the page-footer site name label through the shared ReportFooterSettings helper.
        ReportFooterSettings(Me.lblSiteName)
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the day the report is rendered, in the current culture's short date format.
        Me.lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub


    ''' <summary>
    ''' Runs before the first fetch. The enumerator primed here is replaced by FetchData as soon as
    ''' it reaches a plan.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        _TransactionEnumerator = _Transactions.GetEnumerator
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        ' Set on every page, but shown only from page 2 on.
        Me.lblTitlePerPage.Text = _sTitle
        ' Still 0 while page 1's header formats, so page 1 always shows it. Later pages follow the
        ' user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        ' Only from page 2 on, since page 1 already shows the title in the report header.
        If _iPageNumber > 0 Then Me.lblTitlePerPage.Visible = True
    End Sub

    ''' <summary>
    ''' Runs once, on the first page only.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        ' An empty subtitle hides the label instead of printing the placeholder text.
        If _sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Formats once per group, which means once per plan, because FetchData writes each plan's ID
    ''' into the group field.
    ''' </summary>
    Private Sub GroupHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupHeader.Format
        ' FetchData clears _Resident after a plan's first row. So only the first plan of each
        ' resident gets the ID and name; later plans of the same resident hide this header.
        If _Resident IsNot Nothing Then
            Me.lblId.Text = _Resident.ResidentIDString
            Me.lblResident.Text = _Resident.Name
            GroupHeader.Visible = True
            _ShowGroup = True
        Else
            GroupHeader.Visible = False
            _ShowGroup = False
        End If
    End Sub

    Private Sub GroupFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupFooter.Format
    End Sub

    ''' <summary>
    ''' One fetched row becomes a header, payment or subtotal row, decided by which state FetchData
    ''' left set.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' A fresh list per row. It is filled only for header rows.
        Dim Fund As New FinancialEntityList
        ' Hidden by default, so the row prints only when one of the three pending states below
        ' holds.
        Me.Detail.Visible = False
        If _Transaction IsNot Nothing Or _SubTotalItems > 0 Then
            Me.Detail.Visible = True
            ' Checked first because _Transaction is also set on a header row. The header does not
            ' consume that payment, so it prints on the next row.
            If _AutoTransaction IsNot Nothing Then
                ' FetchData only stops on a plan with a first payment, so _Transaction is set
                ' here. The fund list is assumed to be non-empty.
                Fund.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.SecEntityID)
                ' Takes the first entity that matches the plan's SecEntityID as the fund shown on
                ' the header.
                Dim thisFund As FinancialEntity = Fund.Item(0)
                Me.Scheduled_PaymentHDR = True
                Me.lblFund.Text = thisFund.DisplayName
                ' Prints the plan comment followed by its start and end dates in short date
                ' format.
                Me.lblComment.Text = _AutoTransaction.Comment & " " & _AutoTransaction.DateStart.ToShortDateString & " to " _
                    & _AutoTransaction.DateEnd.ToShortDateString
                ' Clearing this makes the next row a payment row and lets FetchData clear
                ' _Resident on its next pass.
                _AutoTransaction = Nothing
            ElseIf _Transaction IsNot Nothing Then
                Me.Scheduled_Payment = True 'this resets the visibility options. Must be called 1st
                Me.lblReceipt.Text = _Transaction.TransactionID
                Me.lblDate.Text = _Transaction.DateCleared.ToShortDateString
                ' Shows the display form while the raw ClrAmount feeds the totals. Example: two
                ' payments of 2500 raise both totals by 5000, in ClrAmount units.
                Me.lblBillClrAmount.Text = _Transaction.DisplayClrAmount
                _TotalCollected += _Transaction.ClrAmount
                _SubTotalCollected += _Transaction.ClrAmount
                _TotalItems += 1
                _SubTotalItems += 1
                ' Advancing here is what lets FetchData skip its loop and return the next row.
                If _TransactionEnumerator.MoveNext Then
                    ' The next payment becomes pending, so FetchData returns at once and this
                    ' handler prints it on the next row.
                    _Transaction = _TransactionEnumerator.Current
                Else
                    ' With no payment left but _SubTotalItems above 0, the next row becomes the
                    ' subtotal.
                    _Transaction = Nothing
                End If

            Else
                ' Reached once the plan's payments are exhausted and _SubTotalItems > 0. Clearing
                ' the counters releases FetchData to move to the next plan.
                Scheduled_PaymentFTR = True
                ' Converted by MoneyFormat from ClrAmount units, the same helper used for the
                ' grand total.
                Me.lblSubTotal.Text = MoneyFormat(_SubTotalCollected)
                ' The Long count is converted to text on assignment.
                Me.lblInstallments.Text = _SubTotalItems
                _SubTotalItems = 0
                _SubTotalCollected = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Advances the resident/plan/payment cursors only when nothing is pending. With a payment or
    ''' subtotal still owed, it returns at once so Detail_Format can print it.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' Reset on every call, since each call either finds a pending row or ends the report.
        eArgs.EOF = False
        ' Runs only when nothing is pending. Each pass either moves to a resident, moves to a
        ' plan, or finishes a resident, until a plan yields a payment or residents run out.
        Do While Not eArgs.EOF And _Transaction Is Nothing And _SubTotalItems = 0
            ' A Nothing enumerator means the previous resident's plans are used up.
            If _AutoTransactionEnumerator Is Nothing Then
                ' Residents with no active plans just take one more pass and print nothing.
                If _ResidentEnumerator.MoveNext Then
                    _Resident = _ResidentEnumerator.Current
                    ' Replaces the filter set in the Residents setter with this resident's active
                    ' plans.
                    _AutoTransactions.ActivateFilter("EntityID = " & _Resident.EntityID & " and IsActive = 1", "AutoTransactionID ASC", DataViewRowState.CurrentRows)
                    ' Starts before the first plan, so the next pass's MoveNext returns the first
                    ' one.
                    _AutoTransactionEnumerator = _AutoTransactions.GetEnumerator
                Else
                    ' Ends the report, and the report footer then shows the totals.
                    eArgs.EOF = True
                End If
            Else
                ' Plans come in ascending AutoTransactionID order because of the filter set on the
                ' resident step.
                If _AutoTransactionEnumerator.MoveNext Then
                    _AutoTransaction = _AutoTransactionEnumerator.Current
                    If _FutureView Then
                        ' Projection runs only when EndDate is strictly after StartDate.
                        If EndDate > StartDate Then
                            _Installments = _AutoTransaction.GetInstallmentSchedule
                            Dim iInstallment As AutoTransactionInstallment
                            ' One enumerator is shared by the skip loop and the projection loop,
                            ' so projection resumes at the first installment the skip loop kept.
                            Dim ThisEnumerator As IEnumerator = _Installments.GetEnumerator
                            ' Skips installments due before StartDate. Example: range Jan 1–Mar 31
                            ' with monthly dues Dec 15 … Apr 15 skips Dec 15, projects Jan 15, Feb
                            ' 15 and Mar 15, and stops at Apr 15.
                            Do
                                If ThisEnumerator.MoveNext Then
                                    iInstallment = ThisEnumerator.Current
                                Else
                                    ' Sentinel dated EndDate+1 ends both loops when the schedule
                                    ' runs out, so neither loop needs its own end check.
                                    iInstallment = New AutoTransactionInstallment
                                    ' EndDate+1 meets the skip loop's DueDate >= StartDate and
                                    ' also ends the projection loop below.
                                    iInstallment.DueDate = EndDate.AddDays(1)
                                End If
                            Loop Until iInstallment.DueDate >= StartDate

                            ' The list is reused per plan, so the previous plan's rows are dropped
                            ' first.
                            _Transactions.Clear()
                            ' EndDate is inclusive: an installment due on EndDate is projected,
                            ' and one due the day after stops the loop.
                            Do Until iInstallment.DueDate > EndDate
                                ' Processed installments are not projected but still advance the
                                ' schedule.
                                If Not iInstallment.IsProcessed Then
                                    ' Each projected row takes its plan and fund IDs from the plan
                                    ' and its date and amount from the installment, with no
                                    ' receipt.
                                    Dim NewTransaction As Transaction = _Transactions.NewTransaction
                                    NewTransaction.AutoTransactionID = _AutoTransaction.AutoTransactionID
                                    NewTransaction.SecEntityID = _AutoTransaction.SecEntityID
                                    NewTransaction.DateCleared = iInstallment.DueDate
                                    NewTransaction.ClrAmount = iInstallment.Amount
                                End If
                                If ThisEnumerator.MoveNext Then
                                    iInstallment = ThisEnumerator.Current
                                Else
                                    iInstallment = New AutoTransactionInstallment
                                    iInstallment.DueDate = EndDate.AddDays(1)
                                End If
                            Loop
                            ' Sets the order the enumerator below walks the projected rows in.
                            _Transactions.ActivateFilter("", "TransactionID DESC", DataViewRowState.CurrentRows)
                        End If
                    Else
                        ' Collected view: reads stored transactions from the database, then the
                        ' filter below narrows them to this plan.
                        _Transactions.DBFind(True, TransactionList.DBFindEnum.dbTransactionID, _AutoTransaction.EntityID)
                        ' Keeps only this plan's payments, oldest transaction ID first.
                        _Transactions.ActivateFilter("AutoTransactionID = " & _AutoTransaction.AutoTransactionID, "TransactionID ASC", DataViewRowState.CurrentRows)
                    End If
                    ' Both views leave their rows in _Transactions, so a single enumerator serves
                    ' either one.
                    _TransactionEnumerator = _Transactions.GetEnumerator
                    ' A plan with no rows leaves _Transaction Nothing, so the loop goes on and
                    ' that plan prints no header or subtotal.
                    If _TransactionEnumerator.MoveNext Then
                        ' The first row stays pending. It prints only after the header, because
                        ' the header row does not consume it.
                        _Transaction = _TransactionEnumerator.Current
                    End If
                Else
                    ' Sends the next pass on to the next resident.
                    _AutoTransactionEnumerator = Nothing
                End If
            End If
        Loop

        ' _AutoTransaction is set only on the fetch that found a new plan, so later fetches for
        ' that plan keep the group field unchanged.
        If Not eArgs.EOF And _AutoTransaction IsNot Nothing Then
            ' A new plan ID changes the group field, which starts a new group.
            Fields("FundFinalized").Value = _AutoTransaction.AutoTransactionID
        Else
            ' Also hides any group header after the last plan.
            _Resident = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Formats after the last fetch, once all rows have added to the totals.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        Me.lblTotalCollect.Text = MoneyFormat(_TotalCollected)
        ' The Long total is turned into text by concatenation.
        Me.lblItems.Text = _TotalItems & " item(s)"

    End Sub

    ''' <summary>
    ''' Runs before the first FetchData, so the field exists when FetchData assigns it.
    ''' </summary>
    Private Sub rptCollectionsByFund_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize
        ' The field GroupHeader.DataField binds to. FetchData fills it with each plan's ID.
        Fields.Add("FundFinalized")
    End Sub

End Class
