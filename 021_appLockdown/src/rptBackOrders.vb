' Builds a printable report for one transaction, with one row per inventory detail line: product
' code, description, units ordered, the backorder change at posting and the current total
' backorder, each summed over the chosen inventory locations. Setting Transaction loads the detail
' lines and creates the enumerator. For each record, FetchData loads the matching product and
' rebuilds its inventory accounts. Detail_Format then uses those accounts to fill the row and add
' to the shared counters that ReportFooter_Format prints. The page counter, reset at ReportStart
' and raised in each page footer, decides whether the per-page title and column headings show.
Imports libLockdown

''' <summary>
''' This is a backorder report for one transaction, with one detail row per inventory detail line,
''' pulled through FetchData.
''' </summary>
Public Class rptBackOrders
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Reused lookup list: each FetchData call refills it by product ID, and _Product takes its
    ''' first item.
    ''' </summary>
    Private _Products As New libLockdown.ProductList
    Private _Product As libLockdown.Product
    ''' <summary>
    ''' The detail lines filled in the Transaction setter; FetchData walks them through
    ''' _InventoryDetailEnumerator, so each line becomes one report record.
    ''' </summary>
    Private _InventoryDetails As New InventoryDetailList
    Private _InventoryDetail As InventoryDetail
    Private _InventoryDetailEnumerator As InventoryDetailList.InventoryDetailsEnumerator
    ''' <summary>
    ''' Its DatePosted picks the lookup in the setter and sets the one-second window that
    ''' Detail_Format uses to measure the backorder change.
    ''' </summary>
    Private _Transaction As Transaction
    ''' <summary>
    ''' Added to only for rows left visible, so it matches the sum of the shown Backorder column.
    ''' </summary>
    Private _Units As Integer = 0
    ''' <summary>
    ''' This counts products with a non-zero backorder. _Units holds their summed units for the
    ''' report footer.
    ''' </summary>
    Private _ProductCount As Integer = 0
    ''' <summary>
    ''' Cleared and refilled for each record with the current product's inventory accounts at every
    ''' location, then passed to each GetQtyBackordered call.
    ''' </summary>
    Private _Accounts As New AccountList
    ''' <summary>
    ''' Iterated in FetchData and twice in Detail_Format. With an empty list no accounts are loaded
    ''' and both sums stay 0, so every row is hidden and the footer reports 0 products.
    ''' </summary>
    Private _InventoryLocations As FinancialEntityList
    ''' <summary>
    ''' Long page counter: 0 while the first page header formats, and 1 from the first page footer
    ''' on.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    ''' <summary>
    ''' An empty subtitle keeps lblSubTitle hidden, because ReportHeader_Format shows it only when
    ''' Length &gt; 0.
    ''' </summary>
    Private _sSubTitle As String = ""

#Region "Properties"
    Public Property Transaction() As Transaction
        Get
            Return _Transaction
        End Get
        Set(ByVal value As Transaction)
            _Transaction = value
            ' Transactions posted before the upgrade date are looked up on their own. Later ones
            ' take every transaction in the same period, and fall back to the single transaction
            ' when that finds nothing.
            If _Transaction.DatePosted < Globals.GlobalSettings.UserOptions.Version5UpgradeDate Then
                ' Transactions before the upgrade date get only this lookup, with no fallback.
                Me._InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID,
                     _Transaction.TransactionID)
            Else
                Me._InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID,
                     _Transaction.TransactionID)
                If _InventoryDetails.Count < 1 Then Me._InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID,
                     _Transaction.TransactionID)
            End If
            ' The enumerator is taken after the lookup. Setting Transaction again replaces it, so
            ' records restart at the first line of the new list.
            _InventoryDetailEnumerator = _InventoryDetails.GetEnumerator
        End Set
    End Property

    Public Property InventoryLocations() As FinancialEntityList
        Get
            Return _InventoryLocations
        End Get
        Set(ByVal value As FinancialEntityList)
            _InventoryLocations = value
        End Set
    End Property

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also names the generated document.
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
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to each section's Format event.
    ''' </summary>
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTotalOrderHDR As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotalHDR As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblBackorderHDR As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblOrderCodeHDR As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblProductHDR As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblOrderCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblBackOrder As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblBackorderTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotalOrder As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' SummaryType PageCount fills in the total page count, which completes the "Page n of " text
    ''' set in lblPage.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' The design-time texts of lblUnits and lblProducts are replaced in ReportFooter_Format.
    ''' </summary>
    Private lblUnits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProducts As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUnitsHDR As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptBackOrders))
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
        Me.lblTotalOrderHDR = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotalHDR = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBackorderHDR = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblOrderCodeHDR = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblProductHDR = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOrderCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBackOrder = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBackorderTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotalOrder = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblUnits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProducts = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnitsHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalOrderHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBackorderHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrderCodeHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrderCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBackOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBackorderTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnitsHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblOrderCode, Me.lblProduct, Me.lblBackOrder, Me.lblBackorderTotal, Me.lblTotalOrder})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.9479167!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line4, Me.lblUnits, Me.lblProducts, Me.lblUnitsHDR})
        Me.ReportFooter.Height = 0.1979167!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTotalOrderHDR, Me.lblTotalHDR, Me.lblBackorderHDR, Me.lblOrderCodeHDR, Me.lblProductHDR, Me.Line3, Me.Line2, Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.7076389!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2618056!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.3125!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5!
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
        Me.lblTitle.Top = 0!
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
        Me.Shape2.Top = 0.0625!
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
        Me.Shape3.Top = 0.1875!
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
        Me.Shape4.Top = 0.1875!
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
        Me.Shape5.Top = 0.3125!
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
        Me.Shape8.Top = 0.3125!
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
        Me.Shape11.Top = 0.1875!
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
        Me.Shape12.Top = 0.1875!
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
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0!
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
        Me.Shape14.Top = 0.5!
        Me.Shape14.Width = 6.375!
        '
        'lblTotalOrderHDR
        '
        Me.lblTotalOrderHDR.Height = 0.2!
        Me.lblTotalOrderHDR.Left = 5.4375!
        Me.lblTotalOrderHDR.Name = "lblTotalOrderHDR"
        Me.lblTotalOrderHDR.Style = "text-align: right"
        Me.lblTotalOrderHDR.Text = "Total Order"
        Me.lblTotalOrderHDR.Top = 0.5!
        Me.lblTotalOrderHDR.Width = 1.0!
        '
        'lblTotalHDR
        '
        Me.lblTotalHDR.Height = 0.2!
        Me.lblTotalHDR.Left = 4.375!
        Me.lblTotalHDR.Name = "lblTotalHDR"
        Me.lblTotalHDR.Style = "text-align: right"
        Me.lblTotalHDR.Text = "Total Backorder"
        Me.lblTotalHDR.Top = 0.5!
        Me.lblTotalHDR.Width = 1.0625!
        '
        'lblBackorderHDR
        '
        Me.lblBackorderHDR.Height = 0.2!
        Me.lblBackorderHDR.Left = 3.3125!
        Me.lblBackorderHDR.Name = "lblBackorderHDR"
        Me.lblBackorderHDR.Style = "text-align: right"
        Me.lblBackorderHDR.Text = "Backorder"
        Me.lblBackorderHDR.Top = 0.5!
        Me.lblBackorderHDR.Width = 1.0!
        '
        'lblOrderCodeHDR
        '
        Me.lblOrderCodeHDR.Height = 0.2!
        Me.lblOrderCodeHDR.Left = 0.0625!
        Me.lblOrderCodeHDR.Name = "lblOrderCodeHDR"
        Me.lblOrderCodeHDR.Text = "Code"
        Me.lblOrderCodeHDR.Top = 0.5!
        Me.lblOrderCodeHDR.Width = 0.625!
        '
        'lblProductHDR
        '
        Me.lblProductHDR.Height = 0.2!
        Me.lblProductHDR.Left = 0.75!
        Me.lblProductHDR.Name = "lblProductHDR"
        Me.lblProductHDR.Text = "Product Description"
        Me.lblProductHDR.Top = 0.5!
        Me.lblProductHDR.Width = 2.5!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.5!
        Me.Line3.Width = 6.375!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.4375!
        Me.Line3.Y1 = 0.5!
        Me.Line3.Y2 = 0.5!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.6875!
        Me.Line2.Width = 6.375!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.4375!
        Me.Line2.Y1 = 0.6875!
        Me.Line2.Y2 = 0.6875!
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
        'lblOrderCode
        '
        Me.lblOrderCode.Height = 0.2!
        Me.lblOrderCode.Left = 0.0625!
        Me.lblOrderCode.Name = "lblOrderCode"
        Me.lblOrderCode.Text = "Code"
        Me.lblOrderCode.Top = 0!
        Me.lblOrderCode.Width = 0.625!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.2!
        Me.lblProduct.Left = 0.75!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Text = "Product Description"
        Me.lblProduct.Top = 0!
        Me.lblProduct.Width = 2.5!
        '
        'lblBackOrder
        '
        Me.lblBackOrder.Height = 0.2!
        Me.lblBackOrder.Left = 3.302083!
        Me.lblBackOrder.Name = "lblBackOrder"
        Me.lblBackOrder.Style = "text-align: right"
        Me.lblBackOrder.Text = "BackOrder"
        Me.lblBackOrder.Top = 0!
        Me.lblBackOrder.Width = 1.0!
        '
        'lblBackorderTotal
        '
        Me.lblBackorderTotal.Height = 0.2!
        Me.lblBackorderTotal.Left = 4.364583!
        Me.lblBackorderTotal.Name = "lblBackorderTotal"
        Me.lblBackorderTotal.Style = "text-align: right"
        Me.lblBackorderTotal.Text = "Total Backorder"
        Me.lblBackorderTotal.Top = 0!
        Me.lblBackorderTotal.Width = 1.0625!
        '
        'lblTotalOrder
        '
        Me.lblTotalOrder.Height = 0.2!
        Me.lblTotalOrder.Left = 5.4375!
        Me.lblTotalOrder.Name = "lblTotalOrder"
        Me.lblTotalOrder.Style = "text-align: right"
        Me.lblTotalOrder.Text = "Total Order"
        Me.lblTotalOrder.Top = 0!
        Me.lblTotalOrder.Width = 1.0!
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
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0!
        Me.Line4.Width = 6.375!
        Me.Line4.X1 = 6.4375!
        Me.Line4.X2 = 0.0625!
        Me.Line4.Y1 = 0!
        Me.Line4.Y2 = 0!
        '
        'lblUnits
        '
        Me.lblUnits.Height = 0.1875!
        Me.lblUnits.HyperLink = Nothing
        Me.lblUnits.Left = 3.3125!
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Style = "text-align: right"
        Me.lblUnits.Text = "Label1"
        Me.lblUnits.Top = 0!
        Me.lblUnits.Width = 1.0!
        '
        'lblProducts
        '
        Me.lblProducts.Height = 0.1875!
        Me.lblProducts.HyperLink = Nothing
        Me.lblProducts.Left = 0.0625!
        Me.lblProducts.Name = "lblProducts"
        Me.lblProducts.Style = ""
        Me.lblProducts.Text = "Label2"
        Me.lblProducts.Top = 0!
        Me.lblProducts.Width = 2.0!
        '
        'lblUnitsHDR
        '
        Me.lblUnitsHDR.Height = 0.1875!
        Me.lblUnitsHDR.HyperLink = Nothing
        Me.lblUnitsHDR.Left = 2.25!
        Me.lblUnitsHDR.Name = "lblUnitsHDR"
        Me.lblUnitsHDR.Style = "text-align: right"
        Me.lblUnitsHDR.Text = "Units Not Filled:"
        Me.lblUnitsHDR.Top = 0!
        Me.lblUnitsHDR.Width = 1.0625!
        '
        'rptBackOrders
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" &
            " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalOrderHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBackorderHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrderCodeHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrderCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBackOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBackorderTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProducts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitsHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ' Events
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The page number goes up only when a footer is formatted, so it is still 0 while the
        ' first page header is formatted.
        _iPageNumber += 1
        ReportFooterSettings(Me.lblSiteName)

        ' Page count
        Me.lblPage.Text =  "Page " & _iPageNumber & " of "

        ' Print Date
        Me.lblPrintDate.Text = "Printed " & System.DateTime.Today.ToShortDateString
    End Sub

    Private Sub rptBackorders_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' This resets the page counter for each run.
        _iPageNumber = 0
        ' These run once per run, before any section formats.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' The title text is copied on every page. The label stays hidden on the first page, where
        ' the report header's lblTitle shows it instead.
        lblTitlePerPage.Text = _sTitle
        ' The column headings always appear on the first page. Later pages follow the user's
        ' header/footer option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            ' The user option decides only for pages after the first, because the page counter is
            ' still 0 on the first header.
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        ' Show header on page 2 and onward
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' Only a non-empty subtitle replaces the design text and is shown.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' The report footer formats after the last detail record, so both counters already hold
        ' the totals of every visible row.
        lblUnits.Text = CStr(_Units)
        lblProducts.Text = CStr(_ProductCount) & " products."
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Long accumulators that add one term per location, so each result is the total over all
        ' chosen locations.
        Dim iBackorder As Long = 0
        Dim iTotalBackorder As Long = 0

        ' lblOrderCode
        lblOrderCode.Text = CStr(_Product.OrderCode)
        ' lblProduct
        lblProduct.Text = _Product.ShortDescription
        ' lblTotalOrder
        lblTotalOrder.Text = CStr(_InventoryDetail.UnitsOrdered)

        ' Get the quantity backordered and the total backordered amounts
        For Each oLocation As FinancialEntity In Me._InventoryLocations
            ' This transaction's backorder is the change at posting time: the quantity at
            ' DatePosted minus the quantity one second earlier. For example, 12 at posting and 9
            ' just before gives 3 for this row.
            iBackorder += (_Product.GetQtyBackordered(Me._Accounts, oLocation, Me._Transaction.DatePosted, False) -
                            _Product.GetQtyBackordered(Me._Accounts, oLocation, Me._Transaction.DatePosted.AddSeconds(-1), False))
            ' The Total Backorder column is taken as of now, not at posting, so it can differ from
            ' the Backorder column.
            iTotalBackorder += _Product.GetQtyBackordered(Me._Accounts, oLocation, Now, True)
        Next

        ' The text is written before the check below, and that check compares it with "0", so only
        ' an exact zero hides the row. For example, -2 shows as "-2" and the row stays visible.
        lblBackOrder.Text = CStr(iBackorder)
        lblBackorderTotal.Text = CStr(iTotalBackorder)

        ' Handle Backorders
        If lblBackOrder.Text = "0" Then
            ' Rows whose backorder is exactly zero are hidden and are left out of both footer
            ' counts. Negative changes are still shown and counted.
            Me.Detail.Visible = False
        Else
            ' The same Detail section is reused for every record, so Visible is set both ways.
            ' Without this, a hidden previous row would also hide this one.
            Me.Detail.Visible = True
            ' Increment the number of products ordered
            _ProductCount += 1
            ' Increment total items ordered
            For Each oLocation As FinancialEntity In Me._InventoryLocations
                ' This repeats the Backorder sum above, so the footer units equal the sum of the
                ' visible Backorder column. Both loops must change together.
                _Units += (_Product.GetQtyBackordered(Me._Accounts, oLocation, Me._Transaction.DatePosted, False) -
                            _Product.GetQtyBackordered(Me._Accounts, oLocation, Me._Transaction.DatePosted.AddSeconds(-1), False))
            Next
        End If
    End Sub

    ''' <summary>
    ''' FetchData runs before each Detail_Format and prepares _InventoryDetail, _Product and
    ''' _Accounts for it.
    ''' </summary>
    Private Sub rptBackorders_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' The enumerator is created only in the Transaction setter, so Transaction and
        ' InventoryLocations must be set before the report runs.
        If _InventoryDetailEnumerator.MoveNext Then
            ' Kept for Detail_Format, which prints its UnitsOrdered in the Total Order column.
            _InventoryDetail = _InventoryDetailEnumerator.Current
            Me._Products.DBFind(True, libLockdown.ProductList.DBFindEnum.ByProductID, _InventoryDetail.ProductID)
            ' This takes the first match and needs the lookup to return at least one product.
            Me._Product = Me._Products.Item(0)

            ' The accounts are rebuilt for each record across every chosen location, because
            ' Detail_Format reads them for the current product.
            Me._Accounts.Clear()
            For Each oLocation As FinancialEntity In Me._InventoryLocations
                ' Passing False to each call appears to add to the list rather than replace it, so
                ' the accounts from every location build up after the Clear above.
                Me._Accounts.DBFindInventoryAccounts(False, _Product.ProductID, CInt(oLocation.EntityID))
            Next
            ' EOF False tells the report that one more record is ready to format.
            eArgs.EOF = False
        Else
            ' EOF True ends the detail rows. If the transaction has no detail lines, this happens
            ' on the first call, so only headers and footers print and the footer shows 0
            ' products.
            eArgs.EOF = True
        End If
    End Sub
End Class
