' Builds an ActiveReports section report with one row per invoice detail, showing the date,
' account ID, name, location, quantity and amount, followed by a footer with the quantity and
' sales totals. Before the report runs, the caller assigns InvoiceDetails, which also creates the
' enumerator, along with Residents, Title and SubTitle. For each row, FetchData loads the next
' detail into _InvDetail, and Detail_Format fills the row's labels from it and adds to the running
' totals that ReportFooter_Format prints at the end. ReportStart clears those totals and the page
' counter. PageFooter_Format increments the page counter, and both the page header and the page
' footer read it.
Imports libLockdown

Public Class rptItemSales
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Account list that Detail_Format searches with each detail's OrderEntityID to get the ID,
    ''' name and location shown on the row.
    ''' </summary>
    Public _Residents As New FinancialEntityList
    Private _Resident As FinancialEntity
    Private _InvoiceDetails As New InvoiceDetailList
    Private _InvDetailEnumerator As InvoiceDetailList.InvoiceDetailsEnumerator
    ''' <summary>
    ''' Current row shared between the two event handlers: FetchData sets it, Detail_Format reads
    ''' it, and it becomes Nothing once the enumerator is exhausted.
    ''' </summary>
    Private _InvDetail As InvoiceDetail
    Private _TotalAmount As Long
    ''' <summary>
    ''' Running sum of each detail's TotalAmount, which the report footer prints through
    ''' MoneyFormat.
    ''' </summary>
    Private _TotalSales As Long
    Private _NumOrders As Long
    ''' <summary>
    ''' Alternation flag passed to GetReportRowColor for every printed row; PageHeader_Format sets
    ''' it back to False at the top of each page.
    ''' </summary>
    Private _Shade As Boolean = False
    ''' <summary>
    ''' Holds 0 while the first page header formats; after that it equals the number of page footers
    ''' formatted so far.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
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
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQtySold As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalSales As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' The getter returns the stored list itself, so changes the caller makes to it after
    ''' assignment are seen by the report.
    ''' </summary>
    Public Property InvoiceDetails() As InvoiceDetailList
        Get
            Return _InvoiceDetails
        End Get
        Set(ByVal value As InvoiceDetailList)
            _InvoiceDetails = value
            ' The enumerator is created only here, so InvoiceDetails must be assigned before the
            ' report runs or FetchData has nothing to move through.
            _InvDetailEnumerator = DirectCast(_InvoiceDetails.GetEnumerator(), libLockdown.InvoiceDetailList.InvoiceDetailsEnumerator)
        End Set
    End Property

    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The document name follows the title too, so it matches what the report header shows.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' InitializeComponent builds the five sections and their controls. The placeholder texts it
    ''' sets, such as "$XXX.XX" and "Printed 12/31/2018", are replaced in the Format handlers when
    ''' the report runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptItemSales))
    Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
    Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblQtySold = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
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
    Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
    Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTotalSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
    Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
    Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
    CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblQtySold, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTotalSales, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Detail
    '
    Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblID, Me.lblDate, Me.lblQtySold, Me.lblLocation, Me.lblSales})
    Me.Detail.Height = 0.21875!
    Me.Detail.Name = "Detail"
    '
    'lblName
    '
    Me.lblName.Height = 0.2!
    Me.lblName.HyperLink = Nothing
    Me.lblName.Left = 1.75!
    Me.lblName.Name = "lblName"
    Me.lblName.Style = "vertical-align: top; white-space: nowrap"
    Me.lblName.Text = "Name"
    Me.lblName.Top = 0!
    Me.lblName.Width = 2.3125!
    '
    'lblID
    '
    Me.lblID.Height = 0.2!
    Me.lblID.HyperLink = Nothing
    Me.lblID.Left = 0.875!
    Me.lblID.Name = "lblID"
    Me.lblID.Style = "text-align: right; vertical-align: top; white-space: nowrap"
    Me.lblID.Text = "ID"
    Me.lblID.Top = 0!
    Me.lblID.Width = 0.8125!
    '
    'lblDate
    '
    Me.lblDate.Height = 0.2!
    Me.lblDate.HyperLink = Nothing
    Me.lblDate.Left = 0.0625!
    Me.lblDate.Name = "lblDate"
    Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
    Me.lblDate.Text = "Date"
    Me.lblDate.Top = 0!
    Me.lblDate.Width = 0.8125!
    '
    'lblQtySold
    '
    Me.lblQtySold.Height = 0.2!
    Me.lblQtySold.HyperLink = Nothing
    Me.lblQtySold.Left = 5.375!
    Me.lblQtySold.Name = "lblQtySold"
    Me.lblQtySold.Style = "text-align: right; vertical-align: top; white-space: nowrap"
    Me.lblQtySold.Text = "Qty"
    Me.lblQtySold.Top = 0!
    Me.lblQtySold.Width = 0.3125!
    '
    'lblLocation
    '
    Me.lblLocation.Height = 0.2!
    Me.lblLocation.HyperLink = Nothing
    Me.lblLocation.Left = 4.0625!
    Me.lblLocation.Name = "lblLocation"
    Me.lblLocation.Style = "vertical-align: top; white-space: nowrap"
    Me.lblLocation.Text = "Location"
    Me.lblLocation.Top = 0!
    Me.lblLocation.Width = 1.3125!
    '
    'lblSales
    '
    Me.lblSales.Height = 0.2!
    Me.lblSales.HyperLink = Nothing
    Me.lblSales.Left = 5.6875!
    Me.lblSales.Name = "lblSales"
    Me.lblSales.Style = "text-align: right; vertical-align: top; white-space: nowrap"
    Me.lblSales.Text = "$XXX.XX"
    Me.lblSales.Top = 0!
    Me.lblSales.Width = 0.78125!
    '
    'ReportHeader
    '
    Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
    Me.ReportHeader.Height = 0.96875!
    Me.ReportHeader.Name = "ReportHeader"
    '
    'lblSubTitle
    '
    Me.lblSubTitle.Height = 0.3125!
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
    Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblTotalSales})
    Me.ReportFooter.Height = 0.3020833!
    Me.ReportFooter.Name = "ReportFooter"
    '
    'lblTotalAmount
    '
    Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblTotalAmount.Height = 0.2!
    Me.lblTotalAmount.HyperLink = Nothing
    Me.lblTotalAmount.Left = 0.0625!
    Me.lblTotalAmount.Name = "lblTotalAmount"
    Me.lblTotalAmount.Style = "text-align: right"
    Me.lblTotalAmount.Text = "Total"
    Me.lblTotalAmount.Top = 0.0625!
    Me.lblTotalAmount.Width = 5.625!
    '
    'lblTotalSales
    '
    Me.lblTotalSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblTotalSales.Height = 0.2!
    Me.lblTotalSales.HyperLink = Nothing
    Me.lblTotalSales.Left = 5.6875!
    Me.lblTotalSales.Name = "lblTotalSales"
    Me.lblTotalSales.Style = "text-align: right"
    Me.lblTotalSales.Text = "$XXXX.XX"
    Me.lblTotalSales.Top = 0.0625!
    Me.lblTotalSales.Width = 0.78125!
    '
    'PageHeader
    '
    Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.Label6, Me.Label8, Me.Label9, Me.Label12, Me.Line2, Me.Label13, Me.Label14, Me.Line3})
    Me.PageHeader.Height = 0.5826389!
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
    'Shape14
    '
    Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
    Me.Shape14.Height = 0.188!
    Me.Shape14.Left = 0!
    Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
    Me.Shape14.Name = "Shape14"
    Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Shape14.Top = 0.375!
    Me.Shape14.Width = 6.479!
    '
    'Label6
    '
    Me.Label6.Height = 0.2!
    Me.Label6.HyperLink = Nothing
    Me.Label6.Left = 0.9375!
    Me.Label6.Name = "Label6"
    Me.Label6.Style = "font-weight: bold; text-align: right"
    Me.Label6.Text = "ID"
    Me.Label6.Top = 0.375!
    Me.Label6.Width = 0.75!
    '
    'Label8
    '
    Me.Label8.Height = 0.2!
    Me.Label8.HyperLink = Nothing
    Me.Label8.Left = 1.75!
    Me.Label8.Name = "Label8"
    Me.Label8.Style = "font-weight: bold"
    Me.Label8.Text = "Name"
    Me.Label8.Top = 0.375!
    Me.Label8.Width = 2.625!
    '
    'Label9
    '
    Me.Label9.Height = 0.2!
    Me.Label9.HyperLink = Nothing
    Me.Label9.Left = 0.125!
    Me.Label9.Name = "Label9"
    Me.Label9.Style = "font-weight: bold; text-align: center"
    Me.Label9.Text = "Date"
    Me.Label9.Top = 0.375!
    Me.Label9.Width = 0.75!
    '
    'Label12
    '
    Me.Label12.Height = 0.2!
    Me.Label12.HyperLink = Nothing
    Me.Label12.Left = 5.3125!
    Me.Label12.Name = "Label12"
    Me.Label12.Style = "font-weight: bold; text-align: right"
    Me.Label12.Text = "Sold"
    Me.Label12.Top = 0.375!
    Me.Label12.Width = 0.375!
    '
    'Line2
    '
    Me.Line2.Height = 0!
    Me.Line2.Left = 0!
    Me.Line2.LineWeight = 1.0!
    Me.Line2.Name = "Line2"
    Me.Line2.Top = 0.5625!
    Me.Line2.Width = 6.479!
    Me.Line2.X1 = 0!
    Me.Line2.X2 = 6.479!
    Me.Line2.Y1 = 0.5625!
    Me.Line2.Y2 = 0.5625!
    '
    'Label13
    '
    Me.Label13.Height = 0.2!
    Me.Label13.HyperLink = Nothing
    Me.Label13.Left = 4.0625!
    Me.Label13.Name = "Label13"
    Me.Label13.Style = "font-weight: bold; text-align: left"
    Me.Label13.Text = "Location"
    Me.Label13.Top = 0.375!
    Me.Label13.Width = 0.75!
    '
    'Label14
    '
    Me.Label14.Height = 0.2!
    Me.Label14.HyperLink = Nothing
    Me.Label14.Left = 5.875!
    Me.Label14.Name = "Label14"
    Me.Label14.Style = "font-weight: bold; text-align: right"
    Me.Label14.Text = "Amount"
    Me.Label14.Top = 0.375!
    Me.Label14.Width = 0.5625!
    '
    'Line3
    '
    Me.Line3.Height = 0!
    Me.Line3.Left = 0!
    Me.Line3.LineWeight = 1.0!
    Me.Line3.Name = "Line3"
    Me.Line3.Top = 0.375!
    Me.Line3.Width = 6.479!
    Me.Line3.X1 = 0!
    Me.Line3.X2 = 6.479!
    Me.Line3.Y1 = 0.375!
    Me.Line3.Y2 = 0.375!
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
    Me.lblSiteName.Width = 4!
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
    'rptItemSales
    '
    Me.MasterReport = False
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 6.479167!
    Me.Sections.Add(Me.ReportHeader)
    Me.Sections.Add(Me.PageHeader)
    Me.Sections.Add(Me.Detail)
    Me.Sections.Add(Me.PageFooter)
    Me.Sections.Add(Me.ReportFooter)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" & _
            "t-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" & _
            " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" & _
            "t-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
    CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblQtySold, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTotalSales, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The page number is counted here, after the page header has already formatted, so while
        ' the header of page n formats _iPageNumber is still n-1.
        _iPageNumber += 1


        ' The site name label is not set here; it is handed to ReportFooterSettings to fill or
        ' style.
        Call ReportFooterSettings(Me.lblSiteName)
        ' txtPageCount is a PageCount summary placed right after this label, completing "Page 2 of
        ' 5".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the date on which the page is formatted, not any date taken from the invoice data.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Fires once before any section formats. That is why the totals are zeroed here and not in the
    ''' constructor, so a second run does not add onto the first run's sums.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Page numbering restarts on each run so the header visibility test on page 1 holds.
        _NumOrders = 0
        _TotalAmount = 0
        _TotalSales = 0
        _iPageNumber = 0
        ' These helpers run before the first Format event, so whatever they apply to the sections
        ' is already in place when page 1 is laid out.
        Call FormatHeader(ReportHeader)
        Call FormatPageFooter(PageFooter)
        Call FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        ' Cleared at the top of every page so row shading starts the same way on each page.
        _Shade = False
        lblTitlePerPage.Text = _sTitle
        ' The first page's header always shows; on later pages the user option decides.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            ' Example: the header of page 3 formats while _iPageNumber is 2, so this branch runs
            ' and the user option alone decides whether that header prints.
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' The report header already shows the title on page 1, so the per-page title appears only
        ' from page 2 on and stays visible once set.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    ''' <summary>
    ''' The report header formats only once, at the top of the first page, so lblTitle and
    ''' lblSubTitle appear only there.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' The subtitle line stays hidden when no subtitle was set.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Nothing is filled and nothing is counted when _InvDetail is Nothing, which is how FetchData
    ''' leaves it once the list is exhausted.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        If _InvDetail IsNot Nothing Then
            ' A detail whose OrderEntityID has no match in _Residents still prints and still
            ' counts toward the totals, shown as UNKNOWN ACCOUNT with blank ID and location.
            _Resident = _Residents.Find(_InvDetail.OrderEntityID)
            If _Resident Is Nothing Then
                lblID.Text = ""
                lblName.Text = "UNKNOWN ACCOUNT"
                lblLocation.Text = ""
            Else
                lblID.Text = _Resident.ResidentIDString
                lblName.Text = _Resident.Name
                lblLocation.Text = _Resident.DisplayLocation
            End If
            ' QtyShipped and DateFinalized are assigned to Text directly, so their text comes from
            ' the language's default conversion to string, not from a chosen format.
            lblQtySold.Text = _InvDetail.QtyShipped
            lblSales.Text = modGeneral.MoneyFormat(_InvDetail.TotalAmount)
            lblDate.Text = _InvDetail.DateFinalized
            ' _TotalAmount sums quantities shipped, not money; the report footer prints it as the
            ' total quantity beside the sales total.
            _TotalAmount += _InvDetail.QtyShipped
            _TotalSales += _InvDetail.TotalAmount
            _NumOrders += 1
            ' The row background is taken from GetReportRowColor using the current _Shade value;
            ' _Shade is reset at each page header, so the shading pattern restarts on every page.
            Me.Detail.BackColor = GetReportRowColor(Me.Detail, _Shade)
        End If
    End Sub

    ''' <summary>
    ''' Each call advances to the next invoice detail; once the list is exhausted EOF ends the
    ''' Detail section and _InvDetail is cleared so Detail_Format fills nothing.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' The enumerator is never reset here. It advances from wherever it stopped, so it starts
        ' fresh only when the InvoiceDetails setter has created a new one.
        If _InvDetailEnumerator.MoveNext() Then
            eArgs.EOF = False
            _InvDetail = _InvDetailEnumerator.Current
        Else
            eArgs.EOF = True
            _InvDetail = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Example: two details with quantities 2 and 3 and amounts 150 and 250 give a footer of 5
        ' beside MoneyFormat(400). The quantity is printed as a plain number with no money
        ' formatting.
        lblTotalAmount.Text = _TotalAmount
        lblTotalSales.Text = modGeneral.MoneyFormat(_TotalSales)
    End Sub
End Class
