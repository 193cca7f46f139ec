' Builds a section report that lists, for each resident, every transaction grouped under that
' resident's distinct debt numbers, and ends with a count and two money totals. The caller assigns
' Residents and Transactions, and optionally Title and SubTitle, before the report runs. FetchData
' walks residents, then debt numbers, then transactions, and leaves the current record in shared
' fields. Detail_Format reads those fields to fill a row and add to the totals, and
' ReportFooter_Format prints the totals. The page header and footer use their own page counter,
' which ReportStart resets.
Imports libLockdown
Imports appLockdown.modReports

Public Class rptAllTRIPDebts
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' _CurrentResident stays Nothing until the first fetch. FetchData sets it back to Nothing when
    ''' the residents run out, and the other levels test it before they advance.
    ''' </summary>
    Private _Residents As New FinancialEntityList, _CurrentResident As FinancialEntity
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    Private _CurrentTransaction As Transaction, _CurrentDetail As TransactionDetail
    ''' <summary>
    ''' _Transactions holds every resident's transactions. Each resident's rows are copied out of it
    ''' into _CurrentResTransactions, so the full list is never filtered in place.
    ''' </summary>
    Private _Transactions As New TransactionList, _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _CurrentResTransactions As New TransactionList, _CurrentResDetails As New TransactionDetailList
    ''' <summary>
    ''' _DORHash maps a running integer key (0, 1, 2, ...) to a debt number. _CurrentDOR being
    ''' non-Nothing means a debt number is still in progress. _DORHashEnumerator walks a key-sorted
    ''' copy of the hash.
    ''' </summary>
    Private _DORHash As New Hashtable, _CurrentDOR As DORNumber, _DORHashEnumerator As IDictionaryEnumerator
    ''' <summary>
    ''' These counters start at zero, and Detail_Format is the only code that adds to them.
    ''' </summary>
    Private _CertificationTotal As Integer = 0, _DebtRemainingTotal As Integer = 0, _TransactionTotal As Integer = 0
    ''' <summary>
    ''' _iPageNumber is raised in PageFooter_Format. PageHeader_Format reads it to tell the first
    ''' page from later ones.
    ''' </summary>
    Private _iPageNumber As Long = 0, _sTitle As String = "", _sSubTitle As String = ""

    ''' <summary>
    ''' Holds the debt number currently being walked. Nothing means no debt number is in progress
    ''' for the resident.
    ''' </summary>
    Private Class DORNumber
        Public Property DebtNumber As String
        Public Sub New(Number As String)
            DebtNumber = Number
        End Sub
    End Class

    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal value As FinancialEntityList)
            _Residents = value
            ' FetchData walks this enumerator, so Residents must be assigned before the report
            ' runs. Assigning it again restarts the walk from the first resident.
            _ResidentEnumerator = _Residents.GetEnumerator()
        End Set
    End Property
    Public Property Transactions As TransactionList
        Get
            Return _Transactions
        End Get
        Set(value As TransactionList)
            _Transactions = value
            ' Details are loaded up front.
            _Transactions.LoadDetailList()
        End Set
    End Property

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The document name follows the title.
            Document.Name = value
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
    ''' The layout is built here. The data properties are set by the caller afterwards and are read
    ''' only when the report runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' The sections are declared WithEvents so the Format handlers below can attach through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    ''' <summary>
    ''' lblSubTitle starts hidden. ReportHeader_Format shows it only when a subtitle is set.
    ''' </summary>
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
    ''' <summary>
    ''' lblTitlePerPage starts hidden, and PageHeader_Format turns it on from the second page.
    ''' </summary>
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDLN As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDORNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRemainingAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCertifiedAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSSN As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' lblClosed holds an asterisk that Detail_Format shows only for residents who are not active.
    ''' </summary>
    Private lblClosed As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' txtPageCount uses the PageCount summary type, so the report engine fills in the total page
    ''' count after lblPage's "of ".
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The three footer labels show the totals that build up in Detail_Format.
    ''' </summary>
    Private lblTotalRemaining As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalBilled As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAllTRIPDebts))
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
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDLN = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDORNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemainingAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCertifiedAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSSN = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblClosed = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalRemaining = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalBilled = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDLN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDORNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemainingAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCertifiedAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalRemaining, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalBilled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblResidentName, Me.lblDLN, Me.lblDORNumber, Me.lblRemainingAmount, Me.lblCertifiedAmount, Me.lblSSN, Me.lblResidentID, Me.txtComment, Me.lblClosed})
        Me.Detail.Height = 0.5506945!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.8236111!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalRemaining, Me.lblTotalBilled, Me.lblItems})
        Me.ReportFooter.Height = 0.2597222!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.Line3, Me.Line2, Me.Label28, Me.Label29, Me.Label30, Me.Label31, Me.Label32, Me.Label33, Me.Label34})
        Me.PageHeader.Height = 0.625!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.3534722!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.6875!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.6875!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.125!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.3125!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.1875!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.3125!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.3125!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.4375!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.3125!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.3125!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.4375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.4375!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.4375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.4375!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.3125!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.3125!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.3125!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.4375!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.1875!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.25!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.125!
        Me.Shape1.Width = 6.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.6875!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.203125!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 8.75!
        '
        'Line3
        '
        Me.Line3.Height = 0!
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
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.578125!
        Me.Line2.Width = 8.75!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 8.8125!
        Me.Line2.Y1 = 0.578125!
        Me.Line2.Y2 = 0.578125!
        '
        'Label28
        '
        Me.Label28.Height = 0.2!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 1.0625!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "text-align: left"
        Me.Label28.Text = "Resident Name"
        Me.Label28.Top = 0.375!
        Me.Label28.Width = 2.6875!
        '
        'Label29
        '
        Me.Label29.Height = 0.2!
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 4.625!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "text-align: left"
        Me.Label29.Text = "DLN"
        Me.Label29.Top = 0.375!
        Me.Label29.Width = 1.3125!
        '
        'Label30
        '
        Me.Label30.Height = 0.2!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 5.9375!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "text-align: left"
        Me.Label30.Text = "DOR Number"
        Me.Label30.Top = 0.375!
        Me.Label30.Width = 0.875!
        '
        'Label31
        '
        Me.Label31.Height = 0.2!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 7.9375!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "text-align: right"
        Me.Label31.Text = "Remaining"
        Me.Label31.Top = 0.375!
        Me.Label31.Width = 0.8854167!
        '
        'Label32
        '
        Me.Label32.Height = 0.2!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 6.9375!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "text-align: right"
        Me.Label32.Text = "Certified"
        Me.Label32.Top = 0.375!
        Me.Label32.Width = 0.9479167!
        '
        'Label33
        '
        Me.Label33.Height = 0.2!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 3.75!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "text-align: left"
        Me.Label33.Text = "SSN"
        Me.Label33.Top = 0.375!
        Me.Label33.Width = 0.875!
        '
        'Label34
        '
        Me.Label34.Height = 0.2!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 0.171875!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "text-align: right"
        Me.Label34.Text = "Resident ID"
        Me.Label34.Top = 0.375!
        Me.Label34.Width = 0.875!
        '
        'lblResidentName
        '
        Me.lblResidentName.Height = 0.2!
        Me.lblResidentName.HyperLink = Nothing
        Me.lblResidentName.Left = 1.0625!
        Me.lblResidentName.Name = "lblResidentName"
        Me.lblResidentName.Style = "text-align: left"
        Me.lblResidentName.Text = "Resident Name"
        Me.lblResidentName.Top = 0.0625!
        Me.lblResidentName.Width = 2.6875!
        '
        'lblDLN
        '
        Me.lblDLN.Height = 0.2!
        Me.lblDLN.HyperLink = Nothing
        Me.lblDLN.Left = 4.625!
        Me.lblDLN.Name = "lblDLN"
        Me.lblDLN.Style = "text-align: left"
        Me.lblDLN.Text = "DLN"
        Me.lblDLN.Top = 0.0625!
        Me.lblDLN.Width = 1.3125!
        '
        'lblDORNumber
        '
        Me.lblDORNumber.Height = 0.2!
        Me.lblDORNumber.HyperLink = Nothing
        Me.lblDORNumber.Left = 5.9375!
        Me.lblDORNumber.Name = "lblDORNumber"
        Me.lblDORNumber.Style = "text-align: left"
        Me.lblDORNumber.Text = "DOR Number"
        Me.lblDORNumber.Top = 0.0625!
        Me.lblDORNumber.Width = 0.875!
        '
        'lblRemainingAmount
        '
        Me.lblRemainingAmount.Height = 0.2!
        Me.lblRemainingAmount.HyperLink = Nothing
        Me.lblRemainingAmount.Left = 7.9375!
        Me.lblRemainingAmount.Name = "lblRemainingAmount"
        Me.lblRemainingAmount.Style = "text-align: right"
        Me.lblRemainingAmount.Text = "Remaining"
        Me.lblRemainingAmount.Top = 0.0625!
        Me.lblRemainingAmount.Width = 0.8854167!
        '
        'lblCertifiedAmount
        '
        Me.lblCertifiedAmount.Height = 0.2!
        Me.lblCertifiedAmount.HyperLink = Nothing
        Me.lblCertifiedAmount.Left = 6.9375!
        Me.lblCertifiedAmount.Name = "lblCertifiedAmount"
        Me.lblCertifiedAmount.Style = "text-align: right"
        Me.lblCertifiedAmount.Text = "Certified"
        Me.lblCertifiedAmount.Top = 0.0625!
        Me.lblCertifiedAmount.Width = 0.9479167!
        '
        'lblSSN
        '
        Me.lblSSN.Height = 0.2!
        Me.lblSSN.HyperLink = Nothing
        Me.lblSSN.Left = 3.75!
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Style = "text-align: left"
        Me.lblSSN.Text = "SSN"
        Me.lblSSN.Top = 0.0625!
        Me.lblSSN.Width = 0.875!
        '
        'lblResidentID
        '
        Me.lblResidentID.Height = 0.2!
        Me.lblResidentID.HyperLink = Nothing
        Me.lblResidentID.Left = 0.171875!
        Me.lblResidentID.Name = "lblResidentID"
        Me.lblResidentID.Style = "text-align: right"
        Me.lblResidentID.Text = "Resident ID"
        Me.lblResidentID.Top = 0.0625!
        Me.lblResidentID.Width = 0.875!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 0.3125!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "font-style: italic; text-align: left"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0.3125!
        Me.txtComment.Width = 8.5!
        '
        'lblClosed
        '
        Me.lblClosed.Height = 0.125!
        Me.lblClosed.HyperLink = Nothing
        Me.lblClosed.Left = 0.09375!
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Style = "text-align: right"
        Me.lblClosed.Text = "*"
        Me.lblClosed.Top = 0.0625!
        Me.lblClosed.Visible = False
        Me.lblClosed.Width = 0.0625!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.1875!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 6.625!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.8125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 8.875!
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
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'lblTotalRemaining
        '
        Me.lblTotalRemaining.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalRemaining.Height = 0.2!
        Me.lblTotalRemaining.HyperLink = Nothing
        Me.lblTotalRemaining.Left = 7.938!
        Me.lblTotalRemaining.Name = "lblTotalRemaining"
        Me.lblTotalRemaining.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalRemaining.Text = "Total"
        Me.lblTotalRemaining.Top = 0.0625!
        Me.lblTotalRemaining.Width = 0.885!
        '
        'lblTotalBilled
        '
        Me.lblTotalBilled.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalBilled.Height = 0.2!
        Me.lblTotalBilled.HyperLink = Nothing
        Me.lblTotalBilled.Left = 6.938001!
        Me.lblTotalBilled.Name = "lblTotalBilled"
        Me.lblTotalBilled.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalBilled.Text = "Total"
        Me.lblTotalBilled.Top = 0.0625!
        Me.lblTotalBilled.Width = 0.948!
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
        Me.lblItems.Width = 6.875!
        '
        'rptAllTRIPDebts
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.927083!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size" &
            ": 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDLN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDORNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemainingAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCertifiedAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalRemaining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalBilled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private Sub PageFooter_Format(sender As Object, e As System.EventArgs) Handles PageFooter.Format
        ' The page count is kept by hand in the footer and reset in ReportStart. txtPageCount
        ' supplies the total that follows "of ".
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' The print date is rewritten on every page from today's date, replacing the designer's
        ' placeholder text.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub
    ''' <summary>
    ''' Runs before any section formats. Resetting the counter here makes a re-run of the same
    ''' instance count pages from 1 again.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' The title is copied on every page, even while the label is still hidden on page one.
        lblTitlePerPage.Text = _sTitle
        ' The counter is raised in the page footer, so it is still 0 while the first page header
        ' formats. The first header is always shown, and later ones follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        ' The per-page title appears from the second page on, because the report header carries
        ' the title on page one.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label instead of printing a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' This handler depends on FetchData setting _CurrentResident and _CurrentDetail whenever it
    ''' sets _CurrentTransaction.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Rows fetched while moving between levels have no current transaction, so they stay
        ' hidden and add nothing to the totals.
        Detail.Visible = False
        If _CurrentTransaction IsNot Nothing Then
            Detail.Visible = True
            lblClosed.Visible = Not _CurrentResident.IsActive
            lblResidentID.Text = _CurrentResident.ResidentIDString
            lblResidentName.Text = _CurrentResident.Name
            lblDLN.Text = _CurrentResident.DriversLicense
            lblSSN.Text = _CurrentResident.SocialSecurityID
            ' A debt number of "-1" prints as a blank column.
            If _CurrentDetail.DebtNumber = "-1" Then
                lblDORNumber.Text = ""
            Else
                lblDORNumber.Text = _CurrentDetail.DebtNumber
            End If
            lblCertifiedAmount.Text = MoneyFormat(_CurrentTransaction.WriteAmount)
            ' Remaining is the certified amount less the cleared amount. For example, 150.00
            ' certified with 40.00 cleared shows 110.00.
            lblRemainingAmount.Text = MoneyFormat(_CurrentTransaction.WriteAmount - _CurrentTransaction.ClrAmount)
            txtComment.Text = _CurrentTransaction.CommentOrig
            ' Totals build up only here, once per visible row, and ReportFooter_Format reads them.
            _TransactionTotal += 1
            _CertificationTotal += _CurrentTransaction.WriteAmount
            _DebtRemainingTotal += _CurrentTransaction.WriteAmount - _CurrentTransaction.ClrAmount
        End If
    End Sub

    ''' <summary>
    ''' Each call supplies one record from a three-level walk: resident, then each distinct debt
    ''' number, then each certification under that number. When a level runs out, the call still
    ''' sets EOF to False with no current transaction. That yields a hidden detail row, and the next
    ''' call advances the level above. EOF becomes True only when the residents run out.
    ''' </summary>
    Private Sub rptAllTRIPDebts_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData
        ' iIndex supplies the sequential hash keys used while collecting debt numbers.
        Dim dsCertifications As TransactionList, DetailsCollection As TransactionDetailList, DetailEntry As TransactionDetail
        Dim iIndex As Integer

        ' A new resident is taken only when both the debt number and the certification levels are
        ' exhausted.
        If _CurrentTransaction Is Nothing Then 'Get Resident
            If _CurrentDOR Is Nothing Then
                If _ResidentEnumerator.MoveNext Then
                    eArgs.EOF = False
                    _CurrentResident = _ResidentEnumerator.Current
                    _DORHash.Clear()
                    _CurrentResTransactions.Clear()
                    ' The per-resident list is cleared first, so no rows carry over from the
                    ' previous resident. Only rows whose PrimaryEntityID matches this resident are
                    ' copied in.
                    _Transactions.CopyInto(_CurrentResTransactions.BaseDataset, "PrimaryEntityID = " & _
                                           _CurrentResident.EntityID, DataViewRowState.CurrentRows)
                    _CurrentResTransactions.LoadDetailList()
                    ' This resident's full detail list is kept so the certification level can look
                    ' up each transaction's detail row.
                    _CurrentResDetails = _CurrentResTransactions.Details
                    'Find unique DOR numbers for this resident
                    DetailsCollection = New TransactionDetailList
                    DetailsCollection = _CurrentResTransactions.Details
                    ' The details are sorted by debt number first, so the hash keys 0, 1, 2 are
                    ' handed out in ascending debt-number order.
                    DetailsCollection.ActivateFilter(, "DebtNumber ASC")
                    iIndex = 0
                    For Each DetailEntry In DetailsCollection
                        ' The debt number is the hash value, not the key, so ContainsValue is what
                        ' drops repeats. Each number is kept once however many details carry it.
                        If Not _DORHash.ContainsValue(DetailEntry.DebtNumber) Then
                            _DORHash.Add(iIndex, DetailEntry.DebtNumber)
                            iIndex += 1
                        End If
                    Next
                    ' A Hashtable does not enumerate in key order. Copying it into a SortedList
                    ' makes the walk follow keys 0, 1, 2, which is ascending debt number. For
                    ' example, details carrying B, A, B sort to A, B, B and give the hash {0: A,
                    ' 1: B}.
                    _DORHashEnumerator = New SortedList(_DORHash).GetEnumerator()
                Else
                    eArgs.EOF = True
                    _CurrentResident = Nothing
                    _CurrentDOR = Nothing
                    _CurrentTransaction = Nothing
                End If
            End If
        End If
        ' This block also runs in the same call that just loaded a new resident. A single fetch
        ' can therefore go resident, then first debt number, then first transaction, and return a
        ' visible row.
        If Not _CurrentResident Is Nothing Then 'Get DOR Number
            If _CurrentTransaction Is Nothing Then
                ' A resident with no details has an empty hash. MoveNext fails at once, a hidden
                ' row is returned, and the next fetch moves to the next resident.
                If _DORHashEnumerator.MoveNext Then
                    eArgs.EOF = False
                    _CurrentDOR = New DORNumber(_DORHashEnumerator.Value)
                    dsCertifications = New TransactionList
                    DetailsCollection = New TransactionDetailList
                    _CurrentResTransactions.LoadDetailList()
                    DetailsCollection = _CurrentResTransactions.Details
                    ' The filter narrows the details to the current debt number. The IN clause
                    ' then copies only the transactions that have such a detail into
                    ' dsCertifications.
                    DetailsCollection.ActivateFilter("DebtNumber = '" & _CurrentDOR.DebtNumber & "'")
                    _CurrentResTransactions.CopyInto(dsCertifications.BaseDataset, "TransactionID IN " & DetailsCollection.BuildTransactionIDList)
                    ' Certifications under one debt number print in posting order.
                    dsCertifications.ActivateFilter(, "DatePosted ASC")
                    _TransactionEnumerator = dsCertifications.GetEnumerator()
                Else
                    ' This resident has no more debt numbers. Clearing both fields makes the next
                    ' fetch move to the next resident.
                    eArgs.EOF = False
                    _CurrentDOR = Nothing
                    _CurrentTransaction = Nothing
                End If
            End If
        End If
        ' This block also runs when _CurrentDOR was set earlier in the same call, so the first
        ' transaction of a new debt number is fetched at once.
        If _CurrentDOR IsNot Nothing Then 'Get Certification
            ' Trace for one resident with debt numbers A (two transactions) and B (one). Fetches
            ' return A1, A2, a hidden row, B1, a hidden row, and then a hidden row that ends the
            ' resident. The next fetch starts the next resident.
            If _TransactionEnumerator.MoveNext Then
                eArgs.EOF = False
                _CurrentTransaction = _TransactionEnumerator.Current
                ' The detail row is matched by transaction ID among this resident's details, not
                ' only among those filtered to the current debt number.
                _CurrentDetail = _CurrentResDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _CurrentTransaction.TransactionID)
            Else
                ' This debt number has no more certifications. The next fetch picks up the
                ' resident's next debt number.
                eArgs.EOF = False
                _CurrentTransaction = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' The report footer formats after the last detail row, so the totals cover every visible row.
    ''' Example: rows certified at 150.00 and 50.00 with 40.00 cleared show a billed total of
    ''' 200.00, 160.00 remaining, and "2 item(s)".
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblTotalBilled.Text = MoneyFormat(_CertificationTotal)
        lblTotalRemaining.Text = MoneyFormat(_DebtRemainingTotal)
        lblItems.Text = _TransactionTotal & " item(s)"
    End Sub
End Class
