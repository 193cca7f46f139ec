' Builds a one-page-per-run sales summary grouped by sale location from a caller-supplied set of
' transactions. The caller must set InvoiceTransactions before running; that loads the detail
' lines of non-voided transactions and prepares the sorted location enumerator. ReportStart then
' decides from the lines' price lists whether tax columns show. FetchData and Detail_Format
' alternate once per location, sharing _Location, and the report footer prints the accumulated
' grand totals and nets. PageFooter_Format and PageHeader_Format share _iPageNumber to tell the
' first page from later ones.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Controls

''' <summary>
''' Unbound report: FetchData supplies one detail row per distinct SaleLocation1, and Detail_Format
''' computes that location's figures and adds them to the running totals.
''' </summary>
Public Class rptInvoiceSalesByLoc
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Member Variables"

    Private _InvoiceTransactions As New TransactionList
    ''' <summary>
    ''' Location for the row being formatted, handed from FetchData to Detail_Format; Nothing means
    ''' there are no more rows.
    ''' </summary>
    Private _Location As String
    ''' <summary>
    ''' Used as an ordered set of distinct locations: only the keys are read, through
    ''' _SalesLocationEnumerator in FetchData.
    ''' </summary>
    Private _SalesLocations As New SortedList
    Private _SalesLocationEnumerator As IEnumerator
    ''' <summary>
    ''' Detail lines of every non-voided transaction. It feeds the location list, the price-list
    ''' lookup in ReportStart and the per-location totals in Detail_Format.
    ''' </summary>
    Private _InvoiceDetails As New InvoiceDetailList

    ''' <summary>
    ''' Grand totals, added to once per location in Detail_Format and read only in
    ''' ReportFooter_Format. They start at zero with the instance, and nothing shown here sets them
    ''' back.
    ''' </summary>
    Private _TTLOrderSubtotal As Integer
    Private _TTLOrderTax As Integer
    Private _TTLOrderTotal As Integer
    Private _TTLCreditSubtotal As Integer
    Private _TTLCreditTax As Integer
    Private _TTLCreditTotal As Integer

    ''' <summary>
    ''' Starts False and is only ever switched on in ReportStart, before any detail or footer reads
    ''' it.
    ''' </summary>
    Private _ShowTax As Boolean = False

    ''' <summary>
    ''' Counts page footers formatted so far, so during a page header it holds the number of the
    ''' previous page.
    ''' </summary>
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""

#End Region

#Region "Properties"

    Public Property InvoiceTransactions() As TransactionList
        Get
            Return _InvoiceTransactions
        End Get
        Set(ByVal pTransactions As TransactionList)
            ' Starts as Nothing, so the first sorted row always adds its location.
            Dim oLastItemDesc As String
            Dim oInvoiceDetail As InvoiceDetail
            Dim oTransaction As Transaction

            ' Setting this property rebuilds the detail rows, the location list and the
            ' enumerator, so it must be set before the report runs.
            _InvoiceTransactions = pTransactions

            ' Clearing first keeps lines from an earlier assignment out of the new report.
            _InvoiceDetails.Clear()
            For Each oTransaction In _InvoiceTransactions
                ' Voided transactions add no detail rows, so they count in no location, total or
                ' tax check.
                If Not oTransaction.IsVoided Then _InvoiceDetails.DBFind(False, InvoiceDetailList.DBFindEnum.ByInvoiceID, oTransaction.InvoiceID)
            Next

            ' Sorting by location puts equal locations next to each other, so the loop below only
            ' needs to compare each row with the previous one.
            _InvoiceDetails.ActivateFilter("", "SaleLocation1 ASC", DataViewRowState.CurrentRows)
            _SalesLocations.Clear()
            For Each oInvoiceDetail In _InvoiceDetails
                With oInvoiceDetail
                    ' SortedList.Add throws on a duplicate key, so a location is added only when
                    ' it differs from the previous row's location.
                    If oLastItemDesc Is Nothing OrElse .SaleLocation1 <> oLastItemDesc Then
                        _SalesLocations.Add(oInvoiceDetail.SaleLocation1, 1)
                        oLastItemDesc = .SaleLocation1
                    End If
                End With
            Next
            ' The sorted view is only needed for building the location list.
            _InvoiceDetails.DeactivateFilter()

            ' The enumerator is taken only after the list is filled. FetchData moves it forward
            ' and never resets it, so running the report again needs this property set again.
            _SalesLocationEnumerator = _SalesLocations.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Besides the title text, the setter also names the document.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Title As String)
            _sTitle = Title
            Me.Document.Name = Title
        End Set
    End Property

    ''' <summary>
    ''' ReportHeader_Format reads its Length, so it must hold a string, even an empty one, before
    ''' the report runs.
    ''' </summary>
    Public Property SubTitle As String

#End Region

#Region "Constructor"

    ''' <summary>
    ''' The control fields are set to Nothing and then created by InitializeComponent; the order
    ''' matters.
    ''' </summary>
    Public Sub New()
        MyBase.new()

        ReportHeader = Nothing
        PageHeader = Nothing
        Detail = Nothing
        PageFooter = Nothing
        ReportFooter = Nothing
        lblSubTitle = Nothing
        lblTitle = Nothing
        Shape2 = Nothing
        Shape3 = Nothing
        Shape4 = Nothing
        Shape5 = Nothing
        Shape8 = Nothing
        Shape11 = Nothing
        Shape12 = Nothing
        Shape13 = Nothing
        Shape1 = Nothing
        Shape14 = Nothing
        lblTitlePerPage = Nothing
        Line2 = Nothing
        Line3 = Nothing
        Label13 = Nothing
        Label15 = Nothing
        Label16 = Nothing
        Label17 = Nothing
        Label18 = Nothing
        Label19 = Nothing
        Label20 = Nothing
        Label21 = Nothing
        Label22 = Nothing
        Label23 = Nothing
        Label24 = Nothing
        Label25 = Nothing
        Label26 = Nothing
        lblOrderSubtotal = Nothing
        lblLocation = Nothing
        lblOrderTax = Nothing
        lblOrderTotal = Nothing
        lblCreditSubtotal = Nothing
        lblCreditTax = Nothing
        lblCreditTotal = Nothing
        lblSiteName = Nothing
        Line1 = Nothing
        lblPage = Nothing
        txtPageCount = Nothing
        lblPrintDate = Nothing
        lblTTLOrderSubtotal = Nothing
        lblTTLOrderTax = Nothing
        lblTTLOrderTotal = Nothing
        lblTTLCreditSubtotal = Nothing
        lblTTLCreditTax = Nothing
        lblTTLCreditTotal = Nothing
        lblTTLNetSubtotal = Nothing
        Label28 = Nothing
        Label29 = Nothing
        lblTTLNetTax = Nothing
        Label31 = Nothing
        lblTTLNetTotal = Nothing

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "ActiveReports Designer Code"

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

    ''' <summary>
    ''' Detail holds lblLocation and the six per-location amount labels, ReportFooter holds the
    ''' grand and net totals, and Label17, Label18, Label23 and Label24 are the order and credit tax
    ''' column captions.
    ''' </summary>
    Private lblSubTitle As Label
    Private lblTitle As Label
    Private Shape2 As Shape
    Private Shape3 As Shape
    Private Shape4 As Shape
    Private Shape5 As Shape
    Private Shape8 As Shape
    Private Shape11 As Shape
    Private Shape12 As Shape
    Private Shape13 As Shape
    Private Shape1 As Shape
    Private Shape14 As Shape
    Private lblTitlePerPage As Label
    Private Line2 As Line
    Private Line3 As Line
    Private Label13 As Label
    Private Label15 As Label
    Private Label16 As Label
    Private Label17 As Label
    Private Label18 As Label
    Private Label19 As Label
    Private Label20 As Label
    Private Label21 As Label
    Private Label22 As Label
    Private Label23 As Label
    Private Label24 As Label
    Private Label25 As Label
    Private Label26 As Label
    Private lblOrderSubtotal As Label
    Private lblLocation As Label
    Private lblOrderTax As Label
    Private lblOrderTotal As Label
    Private lblCreditSubtotal As Label
    Private lblCreditTax As Label
    Private lblCreditTotal As Label
    Private lblSiteName As Label
    Private Line1 As Line
    Private lblPage As Label
    Private txtPageCount As TextBox
    Private lblPrintDate As Label
    Private lblTTLOrderSubtotal As Label
    Private lblTTLOrderTax As Label
    Private lblTTLOrderTotal As Label
    Private lblTTLCreditSubtotal As Label
    Private lblTTLCreditTax As Label
    Private lblTTLCreditTotal As Label
    Private lblTTLNetSubtotal As Label
    Private Label28 As Label
    Private Label29 As Label
    Private lblTTLNetTax As Label
    Private Label31 As Label
    Private lblTTLNetTotal As Label

    ' NOTE: The following procedure is required by the ActiveReports Designer
    ' It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptInvoiceSalesByLoc))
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
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOrderSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOrderTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOrderTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCreditSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCreditTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCreditTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLOrderSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLOrderTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLOrderTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLCreditSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLCreditTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLCreditTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLNetSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLNetTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLNetTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrderSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrderTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrderTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLOrderSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLOrderTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLOrderTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLCreditSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLCreditTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLCreditTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLNetSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLNetTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLNetTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblOrderSubtotal, Me.lblLocation, Me.lblOrderTax, Me.lblOrderTotal, Me.lblCreditSubtotal, Me.lblCreditTax, Me.lblCreditTotal})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.7916667!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTTLOrderSubtotal, Me.lblTTLOrderTax, Me.lblTTLOrderTotal, Me.lblTTLCreditSubtotal, Me.lblTTLCreditTax, Me.lblTTLCreditTotal, Me.lblTTLNetSubtotal, Me.Label28, Me.Label29, Me.lblTTLNetTax, Me.Label31, Me.lblTTLNetTotal})
        Me.ReportFooter.Height = 1.103472!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Line2, Me.Line3, Me.Label13, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.Label19, Me.Label20, Me.Label21, Me.Label22, Me.Label23, Me.Label24, Me.Label25, Me.Label26})
        Me.PageHeader.Height = 0.78125!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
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
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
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
        Me.Line2.Top = 0.75!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.75!
        Me.Line2.Y2 = 0.75!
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
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.0625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: left"
        Me.Label13.Text = "Location"
        Me.Label13.Top = 0.4375!
        Me.Label13.Width = 0.875!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 0.9375!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: right"
        Me.Label15.Text = "Order"
        Me.Label15.Top = 0.375!
        Me.Label15.Width = 0.875!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 0.9375!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: right"
        Me.Label16.Text = "Subtotal"
        Me.Label16.Top = 0.5625!
        Me.Label16.Width = 0.875!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 1.8125!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: right"
        Me.Label17.Text = "Order"
        Me.Label17.Top = 0.375!
        Me.Label17.Width = 0.875!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 1.8125!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: right"
        Me.Label18.Text = "Tax"
        Me.Label18.Top = 0.5625!
        Me.Label18.Width = 0.875!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 2.6875!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: right"
        Me.Label19.Text = "Order"
        Me.Label19.Top = 0.375!
        Me.Label19.Width = 0.875!
        '
        'Label20
        '
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 2.6875!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "text-align: right"
        Me.Label20.Text = "Total"
        Me.Label20.Top = 0.5625!
        Me.Label20.Width = 0.875!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 3.75!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "text-align: right"
        Me.Label21.Text = "Credit"
        Me.Label21.Top = 0.375!
        Me.Label21.Width = 0.875!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 3.75!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "text-align: right"
        Me.Label22.Text = "Subtotal"
        Me.Label22.Top = 0.5625!
        Me.Label22.Width = 0.875!
        '
        'Label23
        '
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 4.625!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "text-align: right"
        Me.Label23.Text = "Credit"
        Me.Label23.Top = 0.375!
        Me.Label23.Width = 0.875!
        '
        'Label24
        '
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 4.625!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "text-align: right"
        Me.Label24.Text = "Tax"
        Me.Label24.Top = 0.5625!
        Me.Label24.Width = 0.875!
        '
        'Label25
        '
        Me.Label25.Height = 0.2!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 5.5!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "text-align: right"
        Me.Label25.Text = "Credit"
        Me.Label25.Top = 0.375!
        Me.Label25.Width = 0.875!
        '
        'Label26
        '
        Me.Label26.Height = 0.2!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 5.5!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "text-align: right"
        Me.Label26.Text = "Total"
        Me.Label26.Top = 0.5625!
        Me.Label26.Width = 0.875!
        '
        'lblOrderSubtotal
        '
        Me.lblOrderSubtotal.Height = 0.2!
        Me.lblOrderSubtotal.HyperLink = Nothing
        Me.lblOrderSubtotal.Left = 0.9375!
        Me.lblOrderSubtotal.Name = "lblOrderSubtotal"
        Me.lblOrderSubtotal.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblOrderSubtotal.Text = "Amount"
        Me.lblOrderSubtotal.Top = 0!
        Me.lblOrderSubtotal.Width = 0.875!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.2!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.0625!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "font-size: 9pt; text-align: left; vertical-align: top; white-space: nowrap; ddo-c" &
    "har-set: 1"
        Me.lblLocation.Text = "Location"
        Me.lblLocation.Top = 0!
        Me.lblLocation.Width = 0.875!
        '
        'lblOrderTax
        '
        Me.lblOrderTax.Height = 0.2!
        Me.lblOrderTax.HyperLink = Nothing
        Me.lblOrderTax.Left = 1.8125!
        Me.lblOrderTax.Name = "lblOrderTax"
        Me.lblOrderTax.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblOrderTax.Text = "Amount"
        Me.lblOrderTax.Top = 0!
        Me.lblOrderTax.Width = 0.875!
        '
        'lblOrderTotal
        '
        Me.lblOrderTotal.Height = 0.2!
        Me.lblOrderTotal.HyperLink = Nothing
        Me.lblOrderTotal.Left = 2.6875!
        Me.lblOrderTotal.Name = "lblOrderTotal"
        Me.lblOrderTotal.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblOrderTotal.Text = "Amount"
        Me.lblOrderTotal.Top = 0!
        Me.lblOrderTotal.Width = 0.875!
        '
        'lblCreditSubtotal
        '
        Me.lblCreditSubtotal.Height = 0.2!
        Me.lblCreditSubtotal.HyperLink = Nothing
        Me.lblCreditSubtotal.Left = 3.75!
        Me.lblCreditSubtotal.Name = "lblCreditSubtotal"
        Me.lblCreditSubtotal.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblCreditSubtotal.Text = "Amount"
        Me.lblCreditSubtotal.Top = 0!
        Me.lblCreditSubtotal.Width = 0.875!
        '
        'lblCreditTax
        '
        Me.lblCreditTax.Height = 0.2!
        Me.lblCreditTax.HyperLink = Nothing
        Me.lblCreditTax.Left = 4.625!
        Me.lblCreditTax.Name = "lblCreditTax"
        Me.lblCreditTax.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblCreditTax.Text = "Amount"
        Me.lblCreditTax.Top = 0!
        Me.lblCreditTax.Width = 0.875!
        '
        'lblCreditTotal
        '
        Me.lblCreditTotal.Height = 0.2!
        Me.lblCreditTotal.HyperLink = Nothing
        Me.lblCreditTotal.Left = 5.5!
        Me.lblCreditTotal.Name = "lblCreditTotal"
        Me.lblCreditTotal.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblCreditTotal.Text = "Amount"
        Me.lblCreditTotal.Top = 0!
        Me.lblCreditTotal.Width = 0.875!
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
        'lblTTLOrderSubtotal
        '
        Me.lblTTLOrderSubtotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLOrderSubtotal.Height = 0.2!
        Me.lblTTLOrderSubtotal.HyperLink = Nothing
        Me.lblTTLOrderSubtotal.Left = 0.0625!
        Me.lblTTLOrderSubtotal.Name = "lblTTLOrderSubtotal"
        Me.lblTTLOrderSubtotal.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblTTLOrderSubtotal.Text = "Amount"
        Me.lblTTLOrderSubtotal.Top = 0.0625!
        Me.lblTTLOrderSubtotal.Width = 1.75!
        '
        'lblTTLOrderTax
        '
        Me.lblTTLOrderTax.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLOrderTax.Height = 0.2!
        Me.lblTTLOrderTax.HyperLink = Nothing
        Me.lblTTLOrderTax.Left = 1.8125!
        Me.lblTTLOrderTax.Name = "lblTTLOrderTax"
        Me.lblTTLOrderTax.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblTTLOrderTax.Text = "Amount"
        Me.lblTTLOrderTax.Top = 0.0625!
        Me.lblTTLOrderTax.Width = 0.875!
        '
        'lblTTLOrderTotal
        '
        Me.lblTTLOrderTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLOrderTotal.Height = 0.2!
        Me.lblTTLOrderTotal.HyperLink = Nothing
        Me.lblTTLOrderTotal.Left = 2.6875!
        Me.lblTTLOrderTotal.Name = "lblTTLOrderTotal"
        Me.lblTTLOrderTotal.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblTTLOrderTotal.Text = "Amount"
        Me.lblTTLOrderTotal.Top = 0.0625!
        Me.lblTTLOrderTotal.Width = 0.875!
        '
        'lblTTLCreditSubtotal
        '
        Me.lblTTLCreditSubtotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLCreditSubtotal.Height = 0.2!
        Me.lblTTLCreditSubtotal.HyperLink = Nothing
        Me.lblTTLCreditSubtotal.Left = 3.5625!
        Me.lblTTLCreditSubtotal.Name = "lblTTLCreditSubtotal"
        Me.lblTTLCreditSubtotal.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblTTLCreditSubtotal.Text = "Amount"
        Me.lblTTLCreditSubtotal.Top = 0.0625!
        Me.lblTTLCreditSubtotal.Width = 1.0625!
        '
        'lblTTLCreditTax
        '
        Me.lblTTLCreditTax.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLCreditTax.Height = 0.2!
        Me.lblTTLCreditTax.HyperLink = Nothing
        Me.lblTTLCreditTax.Left = 4.625!
        Me.lblTTLCreditTax.Name = "lblTTLCreditTax"
        Me.lblTTLCreditTax.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblTTLCreditTax.Text = "Amount"
        Me.lblTTLCreditTax.Top = 0.0625!
        Me.lblTTLCreditTax.Width = 0.875!
        '
        'lblTTLCreditTotal
        '
        Me.lblTTLCreditTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLCreditTotal.Height = 0.2!
        Me.lblTTLCreditTotal.HyperLink = Nothing
        Me.lblTTLCreditTotal.Left = 5.5!
        Me.lblTTLCreditTotal.Name = "lblTTLCreditTotal"
        Me.lblTTLCreditTotal.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblTTLCreditTotal.Text = "Amount"
        Me.lblTTLCreditTotal.Top = 0.0625!
        Me.lblTTLCreditTotal.Width = 0.875!
        '
        'lblTTLNetSubtotal
        '
        Me.lblTTLNetSubtotal.Height = 0.2!
        Me.lblTTLNetSubtotal.HyperLink = Nothing
        Me.lblTTLNetSubtotal.Left = 1.0!
        Me.lblTTLNetSubtotal.Name = "lblTTLNetSubtotal"
        Me.lblTTLNetSubtotal.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblTTLNetSubtotal.Text = "Amount"
        Me.lblTTLNetSubtotal.Top = 0.5!
        Me.lblTTLNetSubtotal.Width = 0.875!
        '
        'Label28
        '
        Me.Label28.Height = 0.2!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 0.0625!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "font-size: 9pt; text-align: left; vertical-align: top; white-space: nowrap; ddo-c" &
    "har-set: 1"
        Me.Label28.Text = "Net Subtotal:"
        Me.Label28.Top = 0.5!
        Me.Label28.Width = 0.875!
        '
        'Label29
        '
        Me.Label29.Height = 0.2!
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 0.0625!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "font-size: 9pt; text-align: left; vertical-align: top; white-space: nowrap; ddo-c" &
    "har-set: 1"
        Me.Label29.Text = "Net Tax:"
        Me.Label29.Top = 0.6875!
        Me.Label29.Width = 0.875!
        '
        'lblTTLNetTax
        '
        Me.lblTTLNetTax.Height = 0.2!
        Me.lblTTLNetTax.HyperLink = Nothing
        Me.lblTTLNetTax.Left = 1.0!
        Me.lblTTLNetTax.Name = "lblTTLNetTax"
        Me.lblTTLNetTax.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblTTLNetTax.Text = "Amount"
        Me.lblTTLNetTax.Top = 0.6875!
        Me.lblTTLNetTax.Width = 0.875!
        '
        'Label31
        '
        Me.Label31.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label31.Height = 0.2!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 0.0625!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "font-size: 9pt; text-align: left; vertical-align: top; white-space: nowrap; ddo-c" &
    "har-set: 1"
        Me.Label31.Text = "Net Total:"
        Me.Label31.Top = 0.875!
        Me.Label31.Width = 0.875!
        '
        'lblTTLNetTotal
        '
        Me.lblTTLNetTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTTLNetTotal.Height = 0.2!
        Me.lblTTLNetTotal.HyperLink = Nothing
        Me.lblTTLNetTotal.Left = 0.9375!
        Me.lblTTLNetTotal.Name = "lblTTLNetTotal"
        Me.lblTTLNetTotal.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.lblTTLNetTotal.Text = "Amount"
        Me.lblTTLNetTotal.Top = 0.875!
        Me.lblTTLNetTotal.Width = 0.9375!
        '
        'rptInvoiceSalesByLoc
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: b" &
            "old; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrderSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrderTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrderTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLOrderSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLOrderTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLOrderTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLCreditSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLCreditTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLCreditTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLNetSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLNetTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLNetTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

#Region "Report Events"

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The number goes up in the footer, so the page header of the first page still sees 0.
        _iPageNumber += 1

        ReportFooterSettings(Me.lblSiteName)

        ' The total page count comes from txtPageCount, whose summary type is PageCount.
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        ' The date is taken each time a footer formats, in the current culture's short date form.
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Runs before the first FetchData. It depends on _InvoiceDetails already being loaded by the
    ''' InvoiceTransactions setter; with no lines there are no price lists, and the tax columns stay
    ''' hidden.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim oPriceList As PriceList
        Dim oPriceLists As New PriceListList

        ' Loads only the price lists whose IDs occur in the detail lines, each ID once.
        oPriceLists.DBFind(True, PriceListList.DBFindEnum.ByIDList, _InvoiceDetails.BuildUniqueIDList(InvoiceDetailList.BuildListTypeEnum.PriceListID), True)
        For Each oPriceList In oPriceLists
            ' Any one taxable price list turns on the tax columns for the whole report.
            _ShowTax = _ShowTax OrElse oPriceList.IsTaxable
        Next

        ' Hiding the header captions here matches Detail_Format hiding the tax amounts on every
        ' row.
        Label17.Visible = _ShowTax
        Label18.Visible = _ShowTax
        Label23.Visible = _ShowTax
        Label24.Visible = _ShowTax

        ' Reset here so the first page's header sees page 0 again if the report is run a second
        ' time.
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    ''' <summary>
    ''' _iPageNumber is only incremented in the footer, so a header sees 0 on the first page and n-1
    ''' on page n.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page always shows its header. Later pages follow the user's option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            ' From page 2 on, the whole header, captions included, depends on this user option.
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' The per-page title appears from the second page on, because the report header shows the
        ' title on page 1.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    ''' <summary>
    ''' The subtitle label is reset on both branches, so an empty SubTitle never shows the
    ''' designer's placeholder text.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        If SubTitle.Length > 0 Then
            lblSubTitle.Text = SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills one location row. For a location whose positive-quantity lines give subtotal 5000 and
    ''' negative-quantity lines give -1200, the order columns show 5000, the credit columns show
    ''' -1200, and those amounts are added to the grand totals.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        Dim iSubtotal As Integer
        Dim iTax As Integer
        Dim iTotal As Integer
        Dim iOther As Integer

        ' FetchData sets _Location to Nothing at end of data, and then no row is filled or added.
        If _Location Is Nothing Then Exit Sub

        lblLocation.Text = _Location

        ' Calculate Orders
        _InvoiceDetails.GetTotals("QtyOrdered > 0 AND SaleLocation1 = '" & EscapeQuotes(_Location) & "'", 0, iSubtotal, iTax, iTotal, iOther, True, False)

        ' GetTotals fills iSubtotal, iTax and iTotal for this location's positive-quantity lines.
        ' The location is passed through EscapeQuotes because it sits inside a single-quoted
        ' filter value.
        lblOrderSubtotal.Text = MoneyFormat(iSubtotal)
        lblOrderTax.Text = MoneyFormat(iTax)
        lblOrderTotal.Text = MoneyFormat(iTotal)

        ' The label is hidden rather than cleared, matching the hidden column captions.
        lblOrderTax.Visible = _ShowTax

        ' These must be added before the credit GetTotals call below, which reuses the same
        ' locals.
        _TTLOrderSubtotal += iSubtotal
        _TTLOrderTax += iTax
        _TTLOrderTotal += iTotal

        ' Calculate Credit Memos
        _InvoiceDetails.GetTotals("QtyOrdered < 0 AND SaleLocation1 = '" & EscapeQuotes(_Location) & "'", 0, iSubtotal, iTax, iTotal, iOther, True, False)

        ' The credit amounts are printed exactly as GetTotals returns them; the footer's net
        ' figures depend on their sign.
        lblCreditSubtotal.Text = MoneyFormat(iSubtotal)
        lblCreditTax.Text = MoneyFormat(iTax)
        lblCreditTotal.Text = MoneyFormat(iTotal)

        ' Zero-quantity lines match neither the order filter nor the credit filter, so they appear
        ' in no column.
        lblCreditTax.Visible = _ShowTax

        ' These running totals, like the order ones, include tax only in the figures GetTotals
        ' reports, whether or not the tax column is visible.
        _TTLCreditSubtotal += iSubtotal
        _TTLCreditTax += iTax
        _TTLCreditTotal += iTotal
    End Sub

    ''' <summary>
    ''' The engine calls this before each detail row. EOF = False asks for one more Detail_Format,
    ''' and EOF = True ends the data so the report footer follows.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If _SalesLocationEnumerator.MoveNext Then
            eArgs.EOF = False
            ' Keys come out in SortedList order, so locations print sorted.
            _Location = _SalesLocationEnumerator.Current.Key
        Else
            eArgs.EOF = True
            ' Clearing _Location lets Detail_Format skip a row formatted after the data ends.
            _Location = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs after the last location row, so the grand totals are complete by now.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        Me.lblTTLOrderSubtotal.Text = MoneyFormat(_TTLOrderSubtotal)
        ' Tax totals are left blank rather than shown as zero when no price list is taxable.
        Me.lblTTLOrderTax.Text = If(_ShowTax, MoneyFormat(_TTLOrderTax), String.Empty)
        Me.lblTTLOrderTotal.Text = MoneyFormat(_TTLOrderTotal)

        Me.lblTTLCreditSubtotal.Text = MoneyFormat(_TTLCreditSubtotal)
        Me.lblTTLCreditTax.Text = If(_ShowTax, MoneyFormat(_TTLCreditTax), String.Empty)
        Me.lblTTLCreditTotal.Text = MoneyFormat(_TTLCreditTotal)

        ' Net is the order figure plus the credit figure, so credit totals are expected to carry
        ' their own sign. For example, 10000 plus -2500 gives 7500.
        Me.lblTTLNetSubtotal.Text = MoneyFormat(_TTLOrderSubtotal + _TTLCreditSubtotal)
        ' The net tax is computed even without tax and is then hidden by the lines below.
        Me.lblTTLNetTax.Text = MoneyFormat(_TTLOrderTax + _TTLCreditTax)
        Me.lblTTLNetTotal.Text = MoneyFormat(_TTLOrderTotal + _TTLCreditTotal)

        ' The net tax value and its caption are hidden together, while the order and credit tax
        ' totals above are blanked instead.
        Me.lblTTLNetTax.Visible = _ShowTax
        Me.Label29.Visible = _ShowTax

    End Sub

#End Region

End Class
