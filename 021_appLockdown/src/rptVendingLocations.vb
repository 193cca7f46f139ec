' Prints a paged list of vending slots, one row per location, showing the matched product's order
' code and short description and the slot as row plus column. ReportStart resets the page count,
' the row shading and the enumerator over VendLocations. Each FetchData call then moves that
' enumerator one location on and looks up its product in Products, and Detail_Format writes the
' pair into the row labels. The page footer counts pages, and the page header reads that count to
' decide what to show. Both lists are read only while the report runs, so callers fill them first.
Imports libLockdown

''' <summary>
''' Lists vending locations with product code, name and slot. Rows come from VendLocations, and
''' product details come from Products.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptVendingLocations
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Starts as an empty list, so ReportStart can always take an enumerator even when
    ''' VendLocations is never assigned; the report then prints no rows.
    ''' </summary>
    Private _VendLocations As New VendingLocationDetailList
    ''' <summary>
    ''' The cursor shared by ReportStart, the VendLocations setter and FetchData; each MoveNext
    ''' consumes one location.
    ''' </summary>
    Private _LocationEnumerator As libLockdown.VendingLocationDetailList.VendingLocationDetailEnumerator = Nothing
    ''' <summary>
    ''' Set by FetchData and read by the Detail_Format that follows it; Nothing after the data ends.
    ''' </summary>
    Private _VendLocation As libLockdown.VendingLocationDetail = Nothing
    ''' <summary>
    ''' The product found for the current location, or Nothing when the lookup finds none.
    ''' </summary>
    Private _VendProduct As libLockdown.Product = Nothing

    ''' <summary>
    ''' Alternating flag for the detail row colour; False means the next visible row is white.
    ''' </summary>
    Private _Shade As Boolean = False
    Public Property VendLocations() As libLockdown.VendingLocationDetailList
        Get
            Return _VendLocations
        End Get
        Set(value As libLockdown.VendingLocationDetailList)
            _VendLocations = value
            ' FetchData reads only this enumerator, so VendLocations must be assigned before the
            ' report runs. Each assignment starts the walk again from the first location.
            _LocationEnumerator = _VendLocations.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Lookup table for FetchData, searched by ProductID once per location.
    ''' </summary>
    Public Property Products() As New libLockdown.ProductList
    ''' <summary>
    ''' Incremented only in PageFooter_Format, so it holds the number of footers formatted so far.
    ''' </summary>
    Private _iPageNumber As Long = 0
    ''' <summary>
    ''' Both texts default to empty, so an unset title prints blank heading labels and an unset
    ''' subtitle hides its line.
    ''' </summary>
    Private _sTitle As String = ""

    Private _sSubTitle As String = ""

    '==========================================================================================
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value

            ' The document name follows the title.
            Me.Document.Name = value
        End Set
    End Property
    '==========================================================================================
    Public Property SubTitle() As String
        Get
            Return _sSubTitle

        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property
    '==========================================================================================
    Public Sub New()
        InitializeComponent()
    End Sub
    '==========================================================================================
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The page number is counted here, so the page header reads the count from the previous
        ' footer.
        _iPageNumber += 1I

        ' Runs on every page footer, before the page and date labels are filled.
        ReportFooterSettings(Me.lblSiteName)

        ' The total comes from txtPageCount, which is a PageCount summary placed after this label.
        ' Page 2 of 5 shows as "Page 2 of " followed by 5.
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses today's date in the current culture's short format, replacing the designer's
        ' placeholder text.
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub
    '==========================================================================================
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' The page count is reset so that running the report again starts numbering at page one.
        _iPageNumber = 0
        ' The walk is restarted here as well as in the VendLocations setter, so a report run a
        ' second time starts again from the first location.
        _LocationEnumerator = _VendLocations.GetEnumerator
        ' Resetting the flag makes the first row of every run white.
        _Shade = False
        ' PageHeader_Format leaves this label on after page one, so it is hidden again for a new
        ' run.
        Me.lblTitlePerPage.Visible = False

        ' These three helpers run once per run, before any section is formatted.
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub
    '==========================================================================================
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' Filled on every page so the label never shows the designer's placeholder text.
        Me.lblTitlePerPage.Text = _sTitle

        ' The footer counts pages, so this header still sees 0 on the first page, before the first
        ' footer has been formatted.
        If _iPageNumber = 0 Then
            'First page shows the Page header.
            Me.PageHeader.Visible = True
        Else
            ' From page two on, the page header shows only when ShowReportHeaderFooter returns
            ' True.
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        ' The report header already shows the title on page one, so the per-page title is turned
        ' on only from page two. It stays on for the rest of the run.
        If _iPageNumber > 0 Then Me.lblTitlePerPage.Visible = True
    End Sub
    '==========================================================================================
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        ' The report header's title is filled from the same field as the per-page title, so both
        ' always match.
        Me.lblTitle.Text = _sTitle

        ' An empty subtitle hides its line in the report header.
        If _sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If

    End Sub
    '==========================================================================================
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' With no current location, the section is hidden so no empty or stale row prints.
        If IsNothing(_VendLocation) Then
            Me.Detail.Visible = False
        Else
            Me.Detail.Visible = True

            If _Shade Then
                Me.Detail.BackColor = Color.Gainsboro
            Else
                Me.Detail.BackColor = Color.White
            End If
            ' The shade flips on every visible row, so the first row is white and the second is
            ' Gainsboro.
            _Shade = Not _Shade

            If IsNothing(_VendProduct) Then
                ' Placeholder text marks a slot whose ProductID has no match in Products.
                Me.lblProductCode.Text = "????"
                Me.lblProductName.Text = "UNKNOWN PRODUCT"
            Else
                Me.lblProductCode.Text = _VendProduct.OrderCode
                Me.lblProductName.Text = _VendProduct.ShortDescription
            End If

            ' Row and column are joined with no separator, so row B and column 4 print as B4.
            Me.lblProductLocation.Text = String.Format("{0}{1}", _VendLocation.VendingRow, _VendLocation.VendingColumn)

        End If

    End Sub
    '==========================================================================================
    Private Sub rptVendingLocations_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' The first call moves onto the first location; on an empty list it returns False at once,
        ' so no visible row prints.
        If _LocationEnumerator.MoveNext() Then
            ' EOF False tells ActiveReports a record is ready, so Detail is formatted for this
            ' location.
            eArgs.EOF = False

            _VendLocation = _LocationEnumerator.Current
            ' When no product matches the ProductID, _VendProduct is Nothing and the row prints as
            ' UNKNOWN PRODUCT. Products must be filled before the report runs.
            _VendProduct = Me.Products.Find(ProductList.FindEnum.ByProductID, _VendLocation.ProductID)
        Else
            ' EOF True ends the detail loop, after which the page and report footers finish the
            ' run.
            eArgs.EOF = True
            ' Clearing the location makes Detail_Format hide the row that ActiveReports formats
            ' after the data ends.
            _VendLocation = Nothing
            Exit Sub
        End If
    End Sub
    '==========================================================================================

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        ' Disposal is passed on to SectionReport so the report's own resources are released.
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' Repeats once per fetched record; its three labels are filled in Detail_Format and its back
    ''' colour alternates.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptVendingLocations))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblProductCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProductName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProductLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.lblDateHeader, Me.Line2, Me.Line3, Me.Label1, Me.Label2})
        Me.PageHeader.Height = 0.575!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.5!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.53125!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'lblDateHeader
        '
        Me.lblDateHeader.Height = 0.2!
        Me.lblDateHeader.HyperLink = Nothing
        Me.lblDateHeader.Left = 0.09375!
        Me.lblDateHeader.Name = "lblDateHeader"
        Me.lblDateHeader.Style = "text-align: left"
        Me.lblDateHeader.Text = "Code"
        Me.lblDateHeader.Top = 0.375!
        Me.lblDateHeader.Width = 0.8642501!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.562!
        Me.Line2.Width = 6.5!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.5!
        Me.Line2.Y1 = 0.562!
        Me.Line2.Y2 = 0.562!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 6.5!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 6.5!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.9580001!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: left"
        Me.Label1.Text = "Product"
        Me.Label1.Top = 0.375!
        Me.Label1.Width = 3.073!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.479!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = ""
        Me.Label2.Text = "Location"
        Me.Label2.Top = 0.375!
        Me.Label2.Width = 0.9272507!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblProductCode, Me.lblProductName, Me.lblProductLocation})
        Me.Detail.Height = 0.1875!
        Me.Detail.Name = "Detail"
        '
        'lblProductCode
        '
        Me.lblProductCode.Height = 0.2!
        Me.lblProductCode.HyperLink = Nothing
        Me.lblProductCode.Left = 0.0940001!
        Me.lblProductCode.Name = "lblProductCode"
        Me.lblProductCode.Style = ""
        Me.lblProductCode.Text = "Amount"
        Me.lblProductCode.Top = 0.0!
        Me.lblProductCode.Width = 0.864!
        '
        'lblProductName
        '
        Me.lblProductName.Height = 0.2!
        Me.lblProductName.HyperLink = Nothing
        Me.lblProductName.Left = 0.9580001!
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Style = ""
        Me.lblProductName.Text = "Amount"
        Me.lblProductName.Top = 0.0!
        Me.lblProductName.Width = 3.594!
        '
        'lblProductLocation
        '
        Me.lblProductLocation.Height = 0.2!
        Me.lblProductLocation.HyperLink = Nothing
        Me.lblProductLocation.Left = 5.479!
        Me.lblProductLocation.Name = "lblProductLocation"
        Me.lblProductLocation.Style = ""
        Me.lblProductLocation.Text = "Amount"
        Me.lblProductLocation.Top = 0.0!
        Me.lblProductLocation.Width = 0.9272509!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.28125!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.02500001!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.09375!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.02500001!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.09375!
        Me.Line1.X2 = 6.40625!
        Me.Line1.Y1 = 0.02500001!
        Me.Line1.Y2 = 0.02500001!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.40625!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.02500001!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.09375!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.02500001!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.09375!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.02500001!
        Me.lblPrintDate.Width = 1.125!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.73125!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.53125!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.15625!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.0625!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.15625!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.1875!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.28125!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.1875!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.15625!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3125!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.28125!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3125!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.28125!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.1875!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.15625!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.1875!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.28125!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.09375!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 0.53125!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "font-size: 10pt; text-align: center; vertical-align: top"
        Me.lblSubTitle.Text = "SubTitle"
        Me.lblSubTitle.Top = 0.5!
        Me.lblSubTitle.Width = 5.5!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Name = "ReportFooter1"
        Me.ReportFooter1.Visible = False
        '
        'rptVendingLocations
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size" &
            ": 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The designer sets this section invisible, so the report ends with no footer block of its
    ''' own.
    ''' </summary>
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    ''' <summary>
    ''' The designer starts this label hidden; PageHeader_Format shows it from page two on.
    ''' </summary>
    Private WithEvents lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblDateHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblProductCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblProductName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblProductLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
