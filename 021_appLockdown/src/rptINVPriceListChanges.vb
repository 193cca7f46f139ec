' Prints the products whose prices changed after a start date, grouped by price list. The caller
' supplies the price lists, products, prices and users. The PriceLists setter picks out the lists
' updated after StartDate. FetchData then walks those lists, gathers each one's changed prices,
' turns their product IDs into a product enumerator and returns records carrying the list's ID in
' the "PriceList" field. Detail_Format looks up the current product's price row and the user who
' changed it. The page sections share a page counter that PageFooter_Format advances and
' PageHeader_Format reads.
Imports libLockdown

''' <summary>
''' Unbound report: FetchData supplies one record per product, and GroupHeader1 breaks on the
''' "PriceList" field. Before running, set StartDate, then PriceLists, then Products, Prices and
''' Users. Products and Users have no default instance, so they must be set.
''' </summary>
Public Class rptINVPriceListChanges
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Has a default instance, but callers normally replace it. FetchData and Detail_Format each
    ''' apply a filter to it and remove it again once they have read what they need.
    ''' </summary>
    Private _Prices As New ProductPriceList
    Private _Price As ProductPrice
    Private _PriceLists As New PriceListList
    ''' <summary>
    ''' The list whose products are being returned. GroupHeader1_Format shows its Name, FetchData
    ''' writes its PriceListID into the group field, and Detail_Format uses that ID to find price
    ''' rows.
    ''' </summary>
    Private _PriceList As PriceList
    ''' <summary>
    ''' Has no default, so Detail_Format calls Find on whatever the caller assigned.
    ''' </summary>
    Private _Users As UserList
    Private _User As User
    ''' <summary>
    ''' Exclusive lower bound for both the price lists' DateLastUpdated and the prices' DateChanged.
    ''' </summary>
    Private _StartDate As Date
    Private _Products As ProductList
    ''' <summary>
    ''' The product for the current record. It is Nothing on records that only open a new group and
    ''' on the final record, and Detail_Format hides the detail line for those.
    ''' </summary>
    Private _Product As Product
    ''' <summary>
    ''' Stays Nothing until the first price list with changed products is found; FetchData uses this
    ''' to tell its first pass from later ones.
    ''' </summary>
    Private _ProductEnumerator As ProductList.ProductsEnumerator
    ''' <summary>
    ''' Built only by the PriceLists setter. FetchData calls MoveNext on it with no check, so
    ''' PriceLists must be assigned before the report runs.
    ''' </summary>
    Private _PriceListEnumerator As PriceListList.PriceListsEnumerator

    ''' <summary>
    ''' Counts page footers formatted in this run, so it is still 0 while the first page header
    ''' formats.
    ''' </summary>
    Private _iPageNumber As Long = 0
    ''' <summary>
    ''' Read at format time by both ReportHeader_Format and PageHeader_Format, so Title may be set
    ''' at any point before the run.
    ''' </summary>
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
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
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblSiteHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPriceList As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSitePrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxable As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUserName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Setting this also rewrites lblSubTitle, so any text set earlier through SubTitle does not
    ''' reach that label.
    ''' </summary>
    Public Property StartDate As Date
        Get
            Return _StartDate
        End Get
        Set(value As Date)
            _StartDate = value
            ' Shows the day after StartDate because the filters keep only dates strictly greater
            ' than it; a StartDate of 3/1 gives "Changes Since 3/2".
            Me.lblSubTitle.Text = "Changes Since " & _StartDate.AddDays(1).ToShortDateString
        End Set
    End Property

    Public Property PriceLists As PriceListList
        Get
            Return _PriceLists
        End Get
        Set(value As PriceListList)
            _PriceLists = value
            ' This reads _StartDate, so StartDate must be set before this property; otherwise the
            ' filter compares against the default Date. Lists come out sorted by name, which is
            ' the group order on the page.
            _PriceLists.ActivateFilter("DateLastUpdated > '" & _StartDate & "'", "Name ASC", DataViewRowState.CurrentRows)
            ' The enumerator is created while the date filter and the name sort are in effect, and
            ' FetchData walks the lists through it.
            _PriceListEnumerator = _PriceLists.GetLockedEnumerator
            ' Restores the full, unfiltered list once the enumerator exists.
            _PriceLists.DeactivateFilter()
        End Set
    End Property

    ''' <summary>
    ''' The setter only stores the list. FetchData narrows it per price list to the changed product
    ''' IDs, sorted by OrderCode, and builds the product enumerator from that view.
    ''' </summary>
    Public Property Products As ProductList
        Get
            Return _Products
        End Get
        Set(value As ProductList)
            _Products = value
        End Set
    End Property

    ''' <summary>
    ''' Searched twice per product: by price list and date in FetchData, then by product and price
    ''' list in Detail_Format.
    ''' </summary>
    Public Property Prices As ProductPriceList
        Get
            Return _Prices
        End Get
        Set(value As ProductPriceList)
            _Prices = value
        End Set
    End Property

    Public Property Users As UserList
        Get
            Return _Users
        End Get
        Set(value As UserList)
            _Users = value
        End Set
    End Property

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The generated document carries the title as its name.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Every control field is set to Nothing first, and InitializeComponent then creates the
    ''' controls and adds the sections in this order: report header, page header, group header,
    ''' detail, group footer, page footer, report footer.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.ReportHeader = Nothing
        Me.PageHeader = Nothing
        Me.GroupHeader1 = Nothing
        Me.Detail = Nothing
        Me.GroupFooter1 = Nothing
        Me.PageFooter = Nothing
        Me.ReportFooter = Nothing
        Me.lblSubTitle = Nothing
        Me.lblTitle = Nothing
        Me.Shape2 = Nothing
        Me.Shape3 = Nothing
        Me.Shape4 = Nothing
        Me.Shape5 = Nothing
        Me.Shape8 = Nothing
        Me.Shape11 = Nothing
        Me.Shape12 = Nothing
        Me.Shape13 = Nothing
        Me.Shape1 = Nothing
        Me.lblTitlePerPage = Nothing
        Me.Shape14 = Nothing
        Me.Label6 = Nothing
        Me.Label8 = Nothing
        Me.Line2 = Nothing
        Me.Line3 = Nothing
        Me.lblSiteHeader = Nothing
        Me.Label9 = Nothing
        Me.lblPriceList = Nothing
        Me.lblResidentHeader = Nothing
        Me.Label10 = Nothing
        Me.Label11 = Nothing
        Me.Label12 = Nothing
        Me.lblCode = Nothing
        Me.lblProduct = Nothing
        Me.lblSitePrice = Nothing
        Me.lblResidentPrice = Nothing
        Me.lblTaxable = Nothing
        Me.lblUserName = Nothing
        Me.lblDate = Nothing
        Me.lblSiteName = Nothing
        Me.Line1 = Nothing
        Me.lblPage = Nothing
        Me.txtPageCount = Nothing
        Me.lblPrintDate = Nothing
        Me.InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVPriceListChanges))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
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
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSiteHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPriceList = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSitePrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxable = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUserName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPriceList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSitePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblProduct, Me.lblSitePrice, Me.lblResidentPrice, Me.lblTaxable, Me.lblUserName, Me.lblDate})
        Me.Detail.Height = 0.25!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.8541667!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.3125!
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
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblSiteHeader, Me.Label9, Me.lblPriceList, Me.lblResidentHeader, Me.Label10, Me.Label11, Me.Label12})
        Me.GroupHeader1.DataField = "PriceList"
        Me.GroupHeader1.Height = 0.6041667!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.25!
        Me.GroupFooter1.Name = "GroupFooter1"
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.25!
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
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.25!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: left"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 0.375!
        Me.Label6.Width = 0.5!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.5625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Product"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 2.375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 6.25!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.3125!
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
        Me.Line3.Width = 6.25!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.3125!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'lblSiteHeader
        '
        Me.lblSiteHeader.Height = 0.2!
        Me.lblSiteHeader.HyperLink = Nothing
        Me.lblSiteHeader.Left = 3.9375!
        Me.lblSiteHeader.Name = "lblSiteHeader"
        Me.lblSiteHeader.Style = "text-align: right"
        Me.lblSiteHeader.Text = "Site"
        Me.lblSiteHeader.Top = 0.375!
        Me.lblSiteHeader.Width = 0.5!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.125!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = ""
        Me.Label9.Text = "Price List-"
        Me.Label9.Top = 0.0625!
        Me.Label9.Width = 0.6875!
        '
        'lblPriceList
        '
        Me.lblPriceList.Height = 0.2!
        Me.lblPriceList.HyperLink = Nothing
        Me.lblPriceList.Left = 0.8125!
        Me.lblPriceList.Name = "lblPriceList"
        Me.lblPriceList.Style = ""
        Me.lblPriceList.Text = "Price List"
        Me.lblPriceList.Top = 0.0625!
        Me.lblPriceList.Width = 2.5!
        '
        'lblResidentHeader
        '
        Me.lblResidentHeader.Height = 0.2!
        Me.lblResidentHeader.HyperLink = Nothing
        Me.lblResidentHeader.Left = 4.4375!
        Me.lblResidentHeader.Name = "lblResidentHeader"
        Me.lblResidentHeader.Style = "text-align: right"
        Me.lblResidentHeader.Text = "Resident"
        Me.lblResidentHeader.Top = 0.375!
        Me.lblResidentHeader.Width = 0.625!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 5.0625!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: right"
        Me.Label10.Text = "Taxable"
        Me.Label10.Top = 0.375!
        Me.Label10.Width = 0.5625!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 2.9375!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: right"
        Me.Label11.Text = "Updated By"
        Me.Label11.Top = 0.375!
        Me.Label11.Width = 1.0!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 5.625!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: right"
        Me.Label12.Text = "Date"
        Me.Label12.Top = 0.375!
        Me.Label12.Width = 0.6875!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.2!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0625!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "text-align: left; white-space: nowrap"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.0!
        Me.lblCode.Width = 0.5!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.2!
        Me.lblProduct.HyperLink = Nothing
        Me.lblProduct.Left = 0.5625!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "white-space: nowrap"
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Top = 0.0!
        Me.lblProduct.Width = 2.375!
        '
        'lblSitePrice
        '
        Me.lblSitePrice.Height = 0.2!
        Me.lblSitePrice.HyperLink = Nothing
        Me.lblSitePrice.Left = 3.9375!
        Me.lblSitePrice.Name = "lblSitePrice"
        Me.lblSitePrice.Style = "text-align: right; white-space: nowrap"
        Me.lblSitePrice.Text = "Site"
        Me.lblSitePrice.Top = 0.0!
        Me.lblSitePrice.Width = 0.5!
        '
        'lblResidentPrice
        '
        Me.lblResidentPrice.Height = 0.2!
        Me.lblResidentPrice.HyperLink = Nothing
        Me.lblResidentPrice.Left = 4.4375!
        Me.lblResidentPrice.Name = "lblResidentPrice"
        Me.lblResidentPrice.Style = "text-align: right; white-space: nowrap"
        Me.lblResidentPrice.Text = "Res."
        Me.lblResidentPrice.Top = 0.0!
        Me.lblResidentPrice.Width = 0.625!
        '
        'lblTaxable
        '
        Me.lblTaxable.Height = 0.2!
        Me.lblTaxable.HyperLink = Nothing
        Me.lblTaxable.Left = 5.0625!
        Me.lblTaxable.Name = "lblTaxable"
        Me.lblTaxable.Style = "text-align: right; white-space: nowrap"
        Me.lblTaxable.Text = "yes/no"
        Me.lblTaxable.Top = 0.0!
        Me.lblTaxable.Width = 0.5625!
        '
        'lblUserName
        '
        Me.lblUserName.Height = 0.2!
        Me.lblUserName.HyperLink = Nothing
        Me.lblUserName.Left = 2.9375!
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Style = "text-align: right; white-space: nowrap"
        Me.lblUserName.Text = "Name"
        Me.lblUserName.Top = 0.0!
        Me.lblUserName.Width = 1.0005!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 5.625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: right"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.6875!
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
        Me.Line1.Width = 6.25!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.3125!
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
        Me.txtPageCount.Width = 0.25!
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
        'rptINVPriceListChanges
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.364583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weig" &
            "ht: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; fon" &
            "t-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inheri" &
            "t", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weig" &
            "ht: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPriceList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSitePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' After page 1's footer formats, the counter is 1. Page 2's header therefore sees a
        ' non-zero value, which is how PageHeader_Format tells page 1 from later pages.
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        ' The total is not in this text. txtPageCount, with SummaryType PageCount, sits right
        ' after it, so page 3 of 5 reads "Page 3 of " followed by "5".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' This is the day the report is produced, not StartDate.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Resetting the counter lets a rerun number its pages from 1 again.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        ' These three calls run once, before any section formats. The counter reset above must
        ' come first so that page 1's header sees 0.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' Refreshed on every page, so the per-page title always matches the current Title.
        lblTitlePerPage.Text = _sTitle
        ' Page 1 always gets its header; later pages follow the user's ShowReportHeaderFooter
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        ' The per-page title appears from page 2 on, because page 1 carries the title in
        ' ReportHeader. Nothing here hides it again.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Runs once, on the first page only. The title on later pages comes from lblTitlePerPage.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        ' _PriceList is set only in FetchData and never cleared, so it is Nothing only before the
        ' first list is fetched.
        If Not _PriceList Is Nothing Then
            ' Set explicitly in both branches, so a group header hidden on an earlier pass does
            ' not stay hidden.
            GroupHeader1.Visible = True
            ' The header shows the list's Name, while the group break compares the PriceListID
            ' stored in the field.
            Me.lblPriceList.Text = _PriceList.Name
        Else
            GroupHeader1.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If Not _Product Is Nothing Then
            ' The date condition from FetchData is not repeated here; the first row matching both
            ' product and price list is shown. The filter is cleared right after reading, so
            ' FetchData's filters start from the full list.
            _Prices.ActivateFilter("ProductID = '" & _Product.ProductID & "' AND PriceListID ='" & _PriceList.PriceListID & "'", "", DataViewRowState.CurrentRows)
            Dim ThisPrice = _Prices.Item(0)
            _Prices.DeactivateFilter()
            If ThisPrice Is Nothing Then
                ' There is no price row for this product in this list, so the record still prints
                ' but its detail line is hidden.
                Detail.Visible = False
            Else
                Me.Detail.Visible = True
                Me.lblCode.Text = _Product.OrderCode
                Me.lblProduct.Text = _Product.ShortDescription
                ' Each shown price's UserID is expected to be found in _Users, since its UserName
                ' is read directly.
                Dim ThisUser = _Users.Find(ThisPrice.UserID)
                Me.lblUserName.Text = ThisUser.UserName
                Me.lblSitePrice.Text = MoneyFormatShort(ThisPrice.SitePrice)
                Me.lblResidentPrice.Text = MoneyFormatShort(ThisPrice.ResidentPrice)
                ' A Boolean shown as plain "yes" or "no".
                If ThisPrice.IsTaxable Then
                    Me.lblTaxable.Text = "yes"
                Else
                    Me.lblTaxable.Text = "no"
                End If
                ' The date the price row changed, which FetchData's filter kept strictly after
                ' StartDate.
                Me.lblDate.Text = ThisPrice.DateChanged.ToShortDateString
            End If
        Else
            ' Covers the records that only open a group and the final record, so no stale product
            ' line prints.
            Detail.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Works as a two-level state machine. With lists A (products P1, P2) and B (P3), successive
    ''' calls return P1 with field A, then P2 with A, then a record with field B and no product,
    ''' then P3 with B, and then EOF. The third record starts B's group, and its detail line is
    ''' hidden.
    ''' </summary>
    Private Sub rptINVPriceListChanges_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' This branch runs only until the first list with changed products gets an enumerator.
        ' _ProductEnumerator is never set back to Nothing, so every later list change happens in
        ' the Else branch below.
        If _ProductEnumerator Is Nothing Then
            If _PriceListEnumerator.MoveNext Then
                _PriceList = _PriceListEnumerator.Current
                ' Builds a quoted, comma-separated ID list from this list's prices changed after
                ' StartDate. For example, IDs 12 and 40 give "'12' , '40'" and the filter
                ' "ProductID in ('12' , '40')".
                Dim _strProducts As String = ""
                Dim _count As Integer = 0
                ' Uses the same strictly-after-StartDate test as the PriceLists setter, now
                ' applied to each price row's DateChanged.
                _Prices.ActivateFilter("PriceListId = '" & _PriceList.PriceListID & "' AND DateChanged > '" & _StartDate & "'", "", DataViewRowState.CurrentRows)

                For Each ThisPrice As ProductPrice In _Prices
                    ' _count is 0 only for the first price, which gets no leading separator. Every
                    ' later ID is appended after " , ".
                    If _count < 1 Then
                        _strProducts = "'" & ThisPrice.ProductID & "'"
                    Else
                        _strProducts += " , '" & ThisPrice.ProductID & "'"
                    End If
                    _count += 1
                Next
                ' With no changed prices the in () list would be empty, so no product filter is
                ' built. _ProductEnumerator stays Nothing, so calling again here opens the next
                ' price list.
                If _Prices.Count > 0 Then
                    ' Sorting by OrderCode sets the order in which this list's products print.
                    _Products.ActivateFilter("ProductID in (" & _strProducts & ")", "OrderCode ASC", DataViewRowState.CurrentRows)
                    If _Products.Count > 0 Then
                        _ProductEnumerator = _Products.GetLockedEnumerator
                    Else
                        _Products.DeactivateFilter()
                        ' Each recursive call moves _PriceListEnumerator forward once, so the
                        ' depth grows by one for every list skipped in a row. It stops at a list
                        ' with products or at EOF.
                        rptINVPriceListChanges_FetchData(sender, eArgs)
                        Exit Sub
                    End If
                    ' The enumerator was created while this filter was active, so it is the
                    ' product source until the list runs out.
                    _Products.DeactivateFilter()
                Else
                    _Prices.DeactivateFilter()
                    rptINVPriceListChanges_FetchData(sender, eArgs)
                    Exit Sub
                End If

                ' Clears the date-and-list filter so Detail_Format can apply its own
                ' product-and-list filter next.
                _Prices.DeactivateFilter()
            Else
                ' No price lists are left, which ends the data.
                eArgs.EOF = True
                _Product = Nothing
                Exit Sub
            End If

        End If
        ' On the first pass this runs right after the enumerator is built, so the same call
        ' returns the list's first product, ordered by OrderCode.
        If _ProductEnumerator.MoveNext Then
            ' Stated explicitly because recursive calls and the group-opening path share the same
            ' eArgs.
            eArgs.EOF = False
            ' Every product record in a list carries the same ID, so GroupHeader1 breaks only when
            ' the list changes.
            Me.Fields("PriceList").Value = _PriceList.PriceListID
            _Product = _ProductEnumerator.Current
        Else
            ' When the current list runs out, this call still returns a record (EOF False) with
            ' _Product Nothing. The record carries the new PriceList value that starts the next
            ' group, and Detail_Format hides its detail line. The new list's products begin on the
            ' next call.
            _Product = Nothing
            If _PriceListEnumerator.MoveNext Then
                _PriceList = _PriceListEnumerator.Current
                Me.Fields("PriceList").Value = _PriceList.PriceListID
                Dim _strProducts As String = ""
                Dim _count As Integer = 0
                _Prices.ActivateFilter("PriceListId = '" & _PriceList.PriceListID & "' AND DateChanged > '" & _StartDate & "'", "", DataViewRowState.CurrentRows)

                For Each ThisPrice As ProductPrice In _Prices
                    If _count < 1 Then
                        _strProducts = "'" & ThisPrice.ProductID & "'"
                    Else
                        _strProducts += " , '" & ThisPrice.ProductID & "'"
                    End If
                    _count += 1
                Next
                ' If the next list has no changed prices or no matching products, the old,
                ' exhausted enumerator stays set, so calling again here lands in this branch
                ' and moves on to the following list.
                If _Prices.Count > 0 Then
                    _Products.ActivateFilter("ProductID in (" & _strProducts & ")", "OrderCode ASC", DataViewRowState.CurrentRows)
                    If _Products.Count > 0 Then
                        _ProductEnumerator = _Products.GetLockedEnumerator
                    Else
                        _Products.DeactivateFilter()
                        rptINVPriceListChanges_FetchData(sender, eArgs)
                        Exit Sub
                    End If
                    _Products.DeactivateFilter()
                Else
                    _Prices.DeactivateFilter()
                    rptINVPriceListChanges_FetchData(sender, eArgs)
                    Exit Sub
                End If

                _Prices.DeactivateFilter()
                ' Returns the group-opening record. Its field holds the new list's ID and _Product
                ' is Nothing.
                eArgs.EOF = False
            Else
                ' Lists are exhausted while products were being read, so the run ends here with no
                ' extra record.
                eArgs.EOF = True
                _Product = Nothing
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs before the first FetchData call, which writes this field on every record it returns.
    ''' </summary>
    Private Sub rptINVPriceListChanges_DataInitialize(sender As Object, e As EventArgs) Handles MyBase.DataInitialize
        ' GroupHeader1 groups on this field and FetchData writes to it, so it must exist before
        ' the first fetch.
        Me.Fields.Add("PriceList")
    End Sub
End Class
