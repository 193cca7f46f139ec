Partial Public Class rptINVSalesCommissionReport
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptINVSalesCommissionReport))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblWhiteSpace = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommissionExempt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxExempt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxableSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomerName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtCommissionExempt = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTaxExempt = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTax4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTax3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTax2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTax1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTaxable = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtProduct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustomerName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtWebTax4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtWebTax3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtWebTax2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtWebTax1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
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
        Me.sumCommissionExempt = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sumTaxExempt = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sumTax4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sumTax3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sumTax2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sumTax1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sumTaxableSales = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sumTotalSales = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.sumLeftTotalSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.sumLeftTaxCollected = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.sumLeftGross = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.sumRightGross = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.sumRightCommissionExempt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.sumRightCommissionable = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSumRightCommission = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.sumRightCommission = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.sumWebTax4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sumWebTax3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sumWebTax2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sumWebTax1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.sumWebTaxCollected = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.sumFacilityTaxCollected = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWhiteSpace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommissionExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTax4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTax3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebTax4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebTax3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebTax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumCommissionExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumTaxExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumTax4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumTax3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumTax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumTaxableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumTotalSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumLeftTotalSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumLeftTaxCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumLeftGross, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumRightGross, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumRightCommissionExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumRightCommissionable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSumRightCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumRightCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumWebTax4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumWebTax3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumWebTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumWebTax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumWebTaxCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sumFacilityTaxCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.lblWhiteSpace, Me.Line1, Me.Line2, Me.lblCode, Me.lblCommissionExempt, Me.lblTaxExempt, Me.lblTax4, Me.lblTax3, Me.lblTax2, Me.lblTax1, Me.lblTaxableSales, Me.lblTotalSales, Me.lblQty, Me.lblProduct, Me.lblCustomerName})
        Me.PageHeader.Height = 0.7919166!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.792!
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
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.37!
        Me.Shape14.Width = 9.044001!
        '
        'lblWhiteSpace
        '
        Me.lblWhiteSpace.Height = 0.12!
        Me.lblWhiteSpace.HyperLink = Nothing
        Me.lblWhiteSpace.Left = 3.948!
        Me.lblWhiteSpace.Name = "lblWhiteSpace"
        Me.lblWhiteSpace.Style = ""
        Me.lblWhiteSpace.Text = "  "
        Me.lblWhiteSpace.Top = 0.25!
        Me.lblWhiteSpace.Width = 1.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.00999999!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.37!
        Me.Line1.Width = 8.981001!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 8.981001!
        Me.Line1.Y1 = 0.37!
        Me.Line1.Y2 = 0.38!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.7450001!
        Me.Line2.Width = 8.981001!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 8.981001!
        Me.Line2.Y1 = 0.7450001!
        Me.Line2.Y2 = 0.7450001!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.2!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "font-weight: bold"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.555!
        Me.lblCode.Width = 0.7!
        '
        'lblCommissionExempt
        '
        Me.lblCommissionExempt.Height = 0.375!
        Me.lblCommissionExempt.HyperLink = Nothing
        Me.lblCommissionExempt.Left = 8.262!
        Me.lblCommissionExempt.Name = "lblCommissionExempt"
        Me.lblCommissionExempt.Style = "font-size: 9pt; font-weight: bold; text-align: right; vertical-align: bottom; dd" &
    "o-char-set: 1"
        Me.lblCommissionExempt.Text = "Comm. Exempt"
        Me.lblCommissionExempt.Top = 0.38!
        Me.lblCommissionExempt.Width = 0.7189999!
        '
        'lblTaxExempt
        '
        Me.lblTaxExempt.Height = 0.375!
        Me.lblTaxExempt.HyperLink = Nothing
        Me.lblTaxExempt.Left = 7.543!
        Me.lblTaxExempt.Name = "lblTaxExempt"
        Me.lblTaxExempt.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lblTaxExempt.Text = "Tax Exempt"
        Me.lblTaxExempt.Top = 0.38!
        Me.lblTaxExempt.Width = 0.7189999!
        '
        'lblTax4
        '
        Me.lblTax4.Height = 0.375!
        Me.lblTax4.HyperLink = Nothing
        Me.lblTax4.Left = 6.824!
        Me.lblTax4.Name = "lblTax4"
        Me.lblTax4.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lblTax4.Text = "Tax/Web4 Collected"
        Me.lblTax4.Top = 0.38!
        Me.lblTax4.Width = 0.7189999!
        '
        'lblTax3
        '
        Me.lblTax3.Height = 0.375!
        Me.lblTax3.HyperLink = Nothing
        Me.lblTax3.Left = 6.105001!
        Me.lblTax3.Name = "lblTax3"
        Me.lblTax3.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lblTax3.Text = "Tax/Web3 Collected"
        Me.lblTax3.Top = 0.38!
        Me.lblTax3.Width = 0.7189999!
        '
        'lblTax2
        '
        Me.lblTax2.Height = 0.375!
        Me.lblTax2.HyperLink = Nothing
        Me.lblTax2.Left = 5.386001!
        Me.lblTax2.Name = "lblTax2"
        Me.lblTax2.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lblTax2.Text = "Tax/Web2 Collected"
        Me.lblTax2.Top = 0.38!
        Me.lblTax2.Width = 0.7189999!
        '
        'lblTax1
        '
        Me.lblTax1.Height = 0.375!
        Me.lblTax1.HyperLink = Nothing
        Me.lblTax1.Left = 4.667!
        Me.lblTax1.Name = "lblTax1"
        Me.lblTax1.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lblTax1.Text = "Tax/Web1 Collected"
        Me.lblTax1.Top = 0.38!
        Me.lblTax1.Width = 0.7189999!
        '
        'lblTaxableSales
        '
        Me.lblTaxableSales.Height = 0.375!
        Me.lblTaxableSales.HyperLink = Nothing
        Me.lblTaxableSales.Left = 3.948!
        Me.lblTaxableSales.Name = "lblTaxableSales"
        Me.lblTaxableSales.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lblTaxableSales.Text = "Taxable Sales"
        Me.lblTaxableSales.Top = 0.38!
        Me.lblTaxableSales.Width = 0.7190003!
        '
        'lblTotalSales
        '
        Me.lblTotalSales.Height = 0.375!
        Me.lblTotalSales.HyperLink = Nothing
        Me.lblTotalSales.Left = 3.229!
        Me.lblTotalSales.Name = "lblTotalSales"
        Me.lblTotalSales.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lblTotalSales.Text = "Total Sales"
        Me.lblTotalSales.Top = 0.38!
        Me.lblTotalSales.Width = 0.7189999!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.375!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 2.75!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0.37!
        Me.lblQty.Width = 0.4789999!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.2!
        Me.lblProduct.HyperLink = Nothing
        Me.lblProduct.Left = 0.7!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "font-weight: bold"
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Top = 0.555!
        Me.lblProduct.Width = 2.05!
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Height = 0.2!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 0.0!
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "font-weight: bold"
        Me.lblCustomerName.Text = "Name"
        Me.lblCustomerName.Top = 0.555!
        Me.lblCustomerName.Width = 3.229!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCommissionExempt, Me.txtTaxExempt, Me.txtTax4, Me.txtTax3, Me.txtTax2, Me.txtTax1, Me.txtTaxable, Me.txtTotal, Me.txtQty, Me.txtCode, Me.txtProduct, Me.txtCustomerName, Me.txtWebTax4, Me.txtWebTax3, Me.txtWebTax2, Me.txtWebTax1})
        Me.Detail.Height = 0.4291666!
        Me.Detail.Name = "Detail"
        '
        'txtCommissionExempt
        '
        Me.txtCommissionExempt.Height = 0.2!
        Me.txtCommissionExempt.Left = 8.262!
        Me.txtCommissionExempt.Name = "txtCommissionExempt"
        Me.txtCommissionExempt.Style = "text-align: right"
        Me.txtCommissionExempt.Text = "99999.99"
        Me.txtCommissionExempt.Top = 0.0!
        Me.txtCommissionExempt.Width = 0.7189999!
        '
        'txtTaxExempt
        '
        Me.txtTaxExempt.Height = 0.2!
        Me.txtTaxExempt.Left = 7.543!
        Me.txtTaxExempt.Name = "txtTaxExempt"
        Me.txtTaxExempt.Style = "text-align: right"
        Me.txtTaxExempt.Text = "99999.99"
        Me.txtTaxExempt.Top = 0.0!
        Me.txtTaxExempt.Width = 0.719!
        '
        'txtTax4
        '
        Me.txtTax4.Height = 0.2!
        Me.txtTax4.Left = 6.824!
        Me.txtTax4.Name = "txtTax4"
        Me.txtTax4.Style = "text-align: right"
        Me.txtTax4.Text = "99999.99"
        Me.txtTax4.Top = 0.0!
        Me.txtTax4.Width = 0.719!
        '
        'txtTax3
        '
        Me.txtTax3.Height = 0.2!
        Me.txtTax3.Left = 6.105!
        Me.txtTax3.Name = "txtTax3"
        Me.txtTax3.Style = "text-align: right"
        Me.txtTax3.Text = "99999.99"
        Me.txtTax3.Top = 0.0!
        Me.txtTax3.Width = 0.719!
        '
        'txtTax2
        '
        Me.txtTax2.Height = 0.2!
        Me.txtTax2.Left = 5.386!
        Me.txtTax2.Name = "txtTax2"
        Me.txtTax2.Style = "text-align: right"
        Me.txtTax2.Text = "99999.99"
        Me.txtTax2.Top = 0.0!
        Me.txtTax2.Width = 0.719!
        '
        'txtTax1
        '
        Me.txtTax1.Height = 0.2!
        Me.txtTax1.Left = 4.667!
        Me.txtTax1.Name = "txtTax1"
        Me.txtTax1.Style = "text-align: right"
        Me.txtTax1.Text = "99999.99"
        Me.txtTax1.Top = 0.0!
        Me.txtTax1.Width = 0.719!
        '
        'txtTaxable
        '
        Me.txtTaxable.Height = 0.2!
        Me.txtTaxable.Left = 3.948!
        Me.txtTaxable.Name = "txtTaxable"
        Me.txtTaxable.Style = "text-align: right"
        Me.txtTaxable.Text = "99999.99"
        Me.txtTaxable.Top = 0.0!
        Me.txtTaxable.Width = 0.719!
        '
        'txtTotal
        '
        Me.txtTotal.Height = 0.2!
        Me.txtTotal.Left = 3.229!
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Style = "text-align: right"
        Me.txtTotal.Text = "99999.99"
        Me.txtTotal.Top = 0.0!
        Me.txtTotal.Width = 0.719!
        '
        'txtQty
        '
        Me.txtQty.Height = 0.2!
        Me.txtQty.Left = 2.75!
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Style = "text-align: right"
        Me.txtQty.Text = "1000"
        Me.txtQty.Top = 0.0!
        Me.txtQty.Width = 0.4789999!
        '
        'txtCode
        '
        Me.txtCode.Height = 0.2!
        Me.txtCode.Left = 0.0!
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Style = "text-align: left"
        Me.txtCode.Text = "1000"
        Me.txtCode.Top = 0.0!
        Me.txtCode.Width = 0.7!
        '
        'txtProduct
        '
        Me.txtProduct.Height = 0.2!
        Me.txtProduct.Left = 0.7!
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.Style = "text-align: left"
        Me.txtProduct.Text = "Name here"
        Me.txtProduct.Top = 0.0!
        Me.txtProduct.Width = 2.05!
        '
        'txtCustomerName
        '
        Me.txtCustomerName.Height = 0.2!
        Me.txtCustomerName.Left = 0.0!
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Style = "text-align: left"
        Me.txtCustomerName.Text = "Customer Name"
        Me.txtCustomerName.Top = 0.0!
        Me.txtCustomerName.Width = 3.229!
        '
        'txtWebTax4
        '
        Me.txtWebTax4.DataField = ""
        Me.txtWebTax4.DistinctField = ""
        Me.txtWebTax4.Height = 0.2!
        Me.txtWebTax4.Left = 6.886001!
        Me.txtWebTax4.Name = "txtWebTax4"
        Me.txtWebTax4.Style = "color: Black; text-align: right"
        Me.txtWebTax4.SummaryGroup = ""
        Me.txtWebTax4.Text = "99999.99"
        Me.txtWebTax4.Top = 0.2!
        Me.txtWebTax4.Width = 0.719!
        '
        'txtWebTax3
        '
        Me.txtWebTax3.DataField = ""
        Me.txtWebTax3.DistinctField = ""
        Me.txtWebTax3.Height = 0.2!
        Me.txtWebTax3.Left = 6.167001!
        Me.txtWebTax3.Name = "txtWebTax3"
        Me.txtWebTax3.Style = "color: Black; text-align: right"
        Me.txtWebTax3.SummaryGroup = ""
        Me.txtWebTax3.Text = "99999.99"
        Me.txtWebTax3.Top = 0.2!
        Me.txtWebTax3.Width = 0.719!
        '
        'txtWebTax2
        '
        Me.txtWebTax2.DataField = ""
        Me.txtWebTax2.DistinctField = ""
        Me.txtWebTax2.Height = 0.2!
        Me.txtWebTax2.Left = 5.448!
        Me.txtWebTax2.Name = "txtWebTax2"
        Me.txtWebTax2.Style = "color: Black; text-align: right"
        Me.txtWebTax2.SummaryGroup = ""
        Me.txtWebTax2.Text = "99999.99"
        Me.txtWebTax2.Top = 0.2!
        Me.txtWebTax2.Width = 0.719!
        '
        'txtWebTax1
        '
        Me.txtWebTax1.DataField = ""
        Me.txtWebTax1.DistinctField = ""
        Me.txtWebTax1.Height = 0.2!
        Me.txtWebTax1.Left = 4.729!
        Me.txtWebTax1.Name = "txtWebTax1"
        Me.txtWebTax1.Style = "color: Black; text-align: right"
        Me.txtWebTax1.SummaryGroup = ""
        Me.txtWebTax1.Text = "99999.99"
        Me.txtWebTax1.Top = 0.2!
        Me.txtWebTax1.Width = 0.719!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line3, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.219!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.02500001!
        Me.lblSiteName.Width = 6.624001!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.025!
        Me.Line3.Width = 8.981001!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 8.981001!
        Me.Line3.Y1 = 0.025!
        Me.Line3.Y2 = 0.025!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.9805!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.025!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.668!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.025!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.025!
        Me.lblPrintDate.Width = 1.125!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader1.Height = 0.7104167!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.7925!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = -9.313226E-10!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.4175!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.0625!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.4175!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.1875!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.5425!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.1875!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.4175!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.3125!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.5425!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.3125!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.5425!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.1875!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.4175!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.1875!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.5425!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.355!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = -9.313226E-10!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 1.792!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "TextBox1"
        Me.lblSubTitle.Top = 0.5100001!
        Me.lblSubTitle.Width = 5.5!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.sumCommissionExempt, Me.sumTaxExempt, Me.sumTax4, Me.sumTax3, Me.sumTax2, Me.sumTax1, Me.sumTaxableSales, Me.sumTotalSales, Me.Label1, Me.Label2, Me.sumLeftTotalSales, Me.sumLeftTaxCollected, Me.Line4, Me.Label3, Me.sumLeftGross, Me.Label4, Me.sumRightGross, Me.Label6, Me.sumRightCommissionExempt, Me.Label8, Me.sumRightCommissionable, Me.Line5, Me.lblSumRightCommission, Me.sumRightCommission, Me.Shape6, Me.sumWebTax4, Me.sumWebTax3, Me.sumWebTax2, Me.sumWebTax1, Me.Label5, Me.Label7, Me.sumWebTaxCollected, Me.sumFacilityTaxCollected})
        Me.ReportFooter1.Height = 1.604166!
        Me.ReportFooter1.KeepTogether = True
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'sumCommissionExempt
        '
        Me.sumCommissionExempt.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.sumCommissionExempt.Height = 0.2!
        Me.sumCommissionExempt.Left = 8.262!
        Me.sumCommissionExempt.Name = "sumCommissionExempt"
        Me.sumCommissionExempt.Style = "text-align: right"
        Me.sumCommissionExempt.Text = "99999.99"
        Me.sumCommissionExempt.Top = 0.0!
        Me.sumCommissionExempt.Width = 0.719!
        '
        'sumTaxExempt
        '
        Me.sumTaxExempt.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.sumTaxExempt.Height = 0.2!
        Me.sumTaxExempt.Left = 7.543!
        Me.sumTaxExempt.Name = "sumTaxExempt"
        Me.sumTaxExempt.Style = "text-align: right"
        Me.sumTaxExempt.Text = "99999.99"
        Me.sumTaxExempt.Top = 0.0!
        Me.sumTaxExempt.Width = 0.719!
        '
        'sumTax4
        '
        Me.sumTax4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.sumTax4.Height = 0.2!
        Me.sumTax4.Left = 6.823999!
        Me.sumTax4.Name = "sumTax4"
        Me.sumTax4.Style = "text-align: right"
        Me.sumTax4.Text = "99999.99"
        Me.sumTax4.Top = 0.0!
        Me.sumTax4.Width = 0.719!
        '
        'sumTax3
        '
        Me.sumTax3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.sumTax3.Height = 0.2!
        Me.sumTax3.Left = 6.105!
        Me.sumTax3.Name = "sumTax3"
        Me.sumTax3.Style = "text-align: right"
        Me.sumTax3.Text = "99999.99"
        Me.sumTax3.Top = 0.0!
        Me.sumTax3.Width = 0.719!
        '
        'sumTax2
        '
        Me.sumTax2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.sumTax2.Height = 0.2!
        Me.sumTax2.Left = 5.386001!
        Me.sumTax2.Name = "sumTax2"
        Me.sumTax2.Style = "text-align: right"
        Me.sumTax2.Text = "99999.99"
        Me.sumTax2.Top = 0.0!
        Me.sumTax2.Width = 0.719!
        '
        'sumTax1
        '
        Me.sumTax1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.sumTax1.Height = 0.2!
        Me.sumTax1.Left = 4.667!
        Me.sumTax1.Name = "sumTax1"
        Me.sumTax1.Style = "text-align: right"
        Me.sumTax1.Text = "99999.99"
        Me.sumTax1.Top = 0.0!
        Me.sumTax1.Width = 0.719!
        '
        'sumTaxableSales
        '
        Me.sumTaxableSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.sumTaxableSales.Height = 0.2!
        Me.sumTaxableSales.Left = 3.948!
        Me.sumTaxableSales.Name = "sumTaxableSales"
        Me.sumTaxableSales.Style = "text-align: right"
        Me.sumTaxableSales.Text = "99999.99"
        Me.sumTaxableSales.Top = 0.0!
        Me.sumTaxableSales.Width = 0.719!
        '
        'sumTotalSales
        '
        Me.sumTotalSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.sumTotalSales.Height = 0.2!
        Me.sumTotalSales.Left = 3.229!
        Me.sumTotalSales.Name = "sumTotalSales"
        Me.sumTotalSales.Style = "text-align: right"
        Me.sumTotalSales.Text = "99999.99"
        Me.sumTotalSales.Top = 0.0!
        Me.sumTotalSales.Width = 0.719!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.3859991!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right"
        Me.Label1.Text = "Total Sales:"
        Me.Label1.Top = 0.5920001!
        Me.Label1.Width = 1.458!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.3859992!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: right"
        Me.Label2.Text = "Facility Tax Collected:"
        Me.Label2.Top = 0.7920001!
        Me.Label2.Width = 1.458!
        '
        'sumLeftTotalSales
        '
        Me.sumLeftTotalSales.Height = 0.2!
        Me.sumLeftTotalSales.HyperLink = Nothing
        Me.sumLeftTotalSales.Left = 1.843999!
        Me.sumLeftTotalSales.Name = "sumLeftTotalSales"
        Me.sumLeftTotalSales.Style = "text-align: right"
        Me.sumLeftTotalSales.Text = "$99999.99"
        Me.sumLeftTotalSales.Top = 0.5920001!
        Me.sumLeftTotalSales.Width = 1.458!
        '
        'sumLeftTaxCollected
        '
        Me.sumLeftTaxCollected.Height = 0.2!
        Me.sumLeftTaxCollected.HyperLink = Nothing
        Me.sumLeftTaxCollected.Left = 1.844!
        Me.sumLeftTaxCollected.Name = "sumLeftTaxCollected"
        Me.sumLeftTaxCollected.Style = "text-align: right"
        Me.sumLeftTaxCollected.Text = "$99999.99"
        Me.sumLeftTaxCollected.Top = 1.192!
        Me.sumLeftTaxCollected.Width = 1.458!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.386!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.392!
        Me.Line4.Width = 2.916!
        Me.Line4.X1 = 0.386!
        Me.Line4.X2 = 3.302!
        Me.Line4.Y1 = 1.392!
        Me.Line4.Y2 = 1.392!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.386!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-weight: bold; text-align: right"
        Me.Label3.Text = "Gross Sales:"
        Me.Label3.Top = 1.412!
        Me.Label3.Width = 1.458!
        '
        'sumLeftGross
        '
        Me.sumLeftGross.Height = 0.2!
        Me.sumLeftGross.HyperLink = Nothing
        Me.sumLeftGross.Left = 1.844!
        Me.sumLeftGross.Name = "sumLeftGross"
        Me.sumLeftGross.Style = "font-weight: bold; text-align: right"
        Me.sumLeftGross.Text = "$99999.99"
        Me.sumLeftGross.Top = 1.412!
        Me.sumLeftGross.Width = 1.458!
        '
        'Label4
        '
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 5.136999!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: right"
        Me.Label4.Text = "Gross Sales:"
        Me.Label4.Top = 0.541!
        Me.Label4.Width = 1.458!
        '
        'sumRightGross
        '
        Me.sumRightGross.Height = 0.2!
        Me.sumRightGross.HyperLink = Nothing
        Me.sumRightGross.Left = 6.594999!
        Me.sumRightGross.Name = "sumRightGross"
        Me.sumRightGross.Style = "text-align: right"
        Me.sumRightGross.Text = "$99999.99"
        Me.sumRightGross.Top = 0.541!
        Me.sumRightGross.Width = 1.458!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 4.803999!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right"
        Me.Label6.Text = "Commission Exempt Sales:"
        Me.Label6.Top = 0.741!
        Me.Label6.Width = 1.791!
        '
        'sumRightCommissionExempt
        '
        Me.sumRightCommissionExempt.Height = 0.2!
        Me.sumRightCommissionExempt.HyperLink = Nothing
        Me.sumRightCommissionExempt.Left = 6.594999!
        Me.sumRightCommissionExempt.Name = "sumRightCommissionExempt"
        Me.sumRightCommissionExempt.Style = "text-align: right"
        Me.sumRightCommissionExempt.Text = "$99999.99"
        Me.sumRightCommissionExempt.Top = 0.741!
        Me.sumRightCommissionExempt.Width = 1.458!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 4.803999!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "text-align: right"
        Me.Label8.Text = "Commissionable Sales:"
        Me.Label8.Top = 0.9610001!
        Me.Label8.Width = 1.791!
        '
        'sumRightCommissionable
        '
        Me.sumRightCommissionable.Height = 0.2!
        Me.sumRightCommissionable.HyperLink = Nothing
        Me.sumRightCommissionable.Left = 6.594999!
        Me.sumRightCommissionable.Name = "sumRightCommissionable"
        Me.sumRightCommissionable.Style = "text-align: right"
        Me.sumRightCommissionable.Text = "$99999.99"
        Me.sumRightCommissionable.Top = 0.9610001!
        Me.sumRightCommissionable.Width = 1.458!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 4.803999!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.941!
        Me.Line5.Width = 3.249!
        Me.Line5.X1 = 4.803999!
        Me.Line5.X2 = 8.052999!
        Me.Line5.Y1 = 0.941!
        Me.Line5.Y2 = 0.941!
        '
        'lblSumRightCommission
        '
        Me.lblSumRightCommission.Height = 0.2!
        Me.lblSumRightCommission.HyperLink = Nothing
        Me.lblSumRightCommission.Left = 4.803999!
        Me.lblSumRightCommission.Name = "lblSumRightCommission"
        Me.lblSumRightCommission.Style = "font-weight: bold; text-align: right"
        Me.lblSumRightCommission.Text = "Commission:"
        Me.lblSumRightCommission.Top = 1.212!
        Me.lblSumRightCommission.Width = 1.791!
        '
        'sumRightCommission
        '
        Me.sumRightCommission.Height = 0.2!
        Me.sumRightCommission.HyperLink = Nothing
        Me.sumRightCommission.Left = 6.594999!
        Me.sumRightCommission.Name = "sumRightCommission"
        Me.sumRightCommission.Style = "font-weight: bold; text-align: right"
        Me.sumRightCommission.Text = "$99999.99"
        Me.sumRightCommission.Top = 1.212!
        Me.sumRightCommission.Width = 1.458!
        '
        'Shape6
        '
        Me.Shape6.Height = 0.9580001!
        Me.Shape6.Left = 4.741!
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(10.0!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape6.Top = 0.5!
        Me.Shape6.Width = 3.365!
        '
        'sumWebTax4
        '
        Me.sumWebTax4.DataField = ""
        Me.sumWebTax4.DistinctField = ""
        Me.sumWebTax4.Height = 0.2!
        Me.sumWebTax4.Left = 6.886!
        Me.sumWebTax4.Name = "sumWebTax4"
        Me.sumWebTax4.Style = "color: Black; text-align: right"
        Me.sumWebTax4.SummaryGroup = ""
        Me.sumWebTax4.Text = "99999.99"
        Me.sumWebTax4.Top = 0.2!
        Me.sumWebTax4.Width = 0.719!
        '
        'sumWebTax3
        '
        Me.sumWebTax3.DataField = ""
        Me.sumWebTax3.DistinctField = ""
        Me.sumWebTax3.Height = 0.2!
        Me.sumWebTax3.Left = 6.167001!
        Me.sumWebTax3.Name = "sumWebTax3"
        Me.sumWebTax3.Style = "color: Black; text-align: right"
        Me.sumWebTax3.SummaryGroup = ""
        Me.sumWebTax3.Text = "99999.99"
        Me.sumWebTax3.Top = 0.2!
        Me.sumWebTax3.Width = 0.719!
        '
        'sumWebTax2
        '
        Me.sumWebTax2.DataField = ""
        Me.sumWebTax2.DistinctField = ""
        Me.sumWebTax2.Height = 0.2!
        Me.sumWebTax2.Left = 5.448002!
        Me.sumWebTax2.Name = "sumWebTax2"
        Me.sumWebTax2.Style = "color: Black; text-align: right"
        Me.sumWebTax2.SummaryGroup = ""
        Me.sumWebTax2.Text = "99999.99"
        Me.sumWebTax2.Top = 0.2!
        Me.sumWebTax2.Width = 0.719!
        '
        'sumWebTax1
        '
        Me.sumWebTax1.DataField = ""
        Me.sumWebTax1.DistinctField = ""
        Me.sumWebTax1.Height = 0.2!
        Me.sumWebTax1.Left = 4.729!
        Me.sumWebTax1.Name = "sumWebTax1"
        Me.sumWebTax1.Style = "color: Black; text-align: right"
        Me.sumWebTax1.SummaryGroup = ""
        Me.sumWebTax1.Text = "99999.99"
        Me.sumWebTax1.Top = 0.2!
        Me.sumWebTax1.Width = 0.719!
        '
        'Label5
        '
        Me.Label5.Height = 0.2!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.386!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: right"
        Me.Label5.Text = "Web Tax Collected:"
        Me.Label5.Top = 0.992!
        Me.Label5.Width = 1.458!
        '
        'Label7
        '
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.3860002!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: right"
        Me.Label7.Text = "Total Sales Tax:"
        Me.Label7.Top = 1.192!
        Me.Label7.Width = 1.458!
        '
        'sumWebTaxCollected
        '
        Me.sumWebTaxCollected.DataField = ""
        Me.sumWebTaxCollected.Height = 0.2!
        Me.sumWebTaxCollected.HyperLink = Nothing
        Me.sumWebTaxCollected.Left = 1.844!
        Me.sumWebTaxCollected.Name = "sumWebTaxCollected"
        Me.sumWebTaxCollected.Style = "color: Black; text-align: right"
        Me.sumWebTaxCollected.Text = "$99999.99"
        Me.sumWebTaxCollected.Top = 0.992!
        Me.sumWebTaxCollected.Width = 1.458!
        '
        'sumFacilityTaxCollected
        '
        Me.sumFacilityTaxCollected.DataField = ""
        Me.sumFacilityTaxCollected.Height = 0.2!
        Me.sumFacilityTaxCollected.HyperLink = Nothing
        Me.sumFacilityTaxCollected.Left = 1.844!
        Me.sumFacilityTaxCollected.Name = "sumFacilityTaxCollected"
        Me.sumFacilityTaxCollected.Style = "color: Black; text-align: right"
        Me.sumFacilityTaxCollected.Text = "$99999.99"
        Me.sumFacilityTaxCollected.Top = 0.7920001!
        Me.sumFacilityTaxCollected.Width = 1.458!
        '
        'rptINVSalesCommissionReport
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.0!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-s" &
            "ize: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Hea" &
            "ding2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWhiteSpace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommissionExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTax4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTax3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebTax4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebTax3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebTax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumCommissionExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumTaxExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumTax4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumTax3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumTax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumTaxableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumTotalSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumLeftTotalSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumLeftTaxCollected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumLeftGross, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumRightGross, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumRightCommissionExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumRightCommissionable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSumRightCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumRightCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumWebTax4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumWebTax3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumWebTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumWebTax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumWebTaxCollected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sumFacilityTaxCollected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
