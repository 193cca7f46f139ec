<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class rptINVCustomerSaleCommission

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptINVCustomerSaleCommission))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageHeaderWhitespace = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.rectHeader = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtNonProfitSales = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTaxExemptSales = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTaxableSales = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGrossSales = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustomer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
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
        Me.lblBorder = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotalNonProfit = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalTaxExempt = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalTaxable = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalGross = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lbl1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTaxLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommissionLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossSales1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxExempt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommission = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTaxable = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCommissionableSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossSales = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblNonCommission = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSalesTax = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageHeaderWhitespace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNonProfitSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxExemptSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrossSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBorder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalNonProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalTaxExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalTaxable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalGross, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTaxLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSales1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxExempt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTaxable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommissionableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNonCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.lblPageHeaderWhitespace, Me.rectHeader, Me.Label1, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.Line2, Me.Line3})
        Me.PageHeader.Height = 0.7625!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.531!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'lblPageHeaderWhitespace
        '
        Me.lblPageHeaderWhitespace.Height = 0.12!
        Me.lblPageHeaderWhitespace.HyperLink = Nothing
        Me.lblPageHeaderWhitespace.Left = 2.865!
        Me.lblPageHeaderWhitespace.Name = "lblPageHeaderWhitespace"
        Me.lblPageHeaderWhitespace.Style = ""
        Me.lblPageHeaderWhitespace.Text = ""
        Me.lblPageHeaderWhitespace.Top = 0.25!
        Me.lblPageHeaderWhitespace.Width = 1.0!
        '
        'rectHeader
        '
        Me.rectHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.rectHeader.Height = 0.375!
        Me.rectHeader.Left = -7.450581E-09!
        Me.rectHeader.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Transparent
        Me.rectHeader.Name = "rectHeader"
        Me.rectHeader.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.rectHeader.Top = 0.37!
        Me.rectHeader.Width = 6.573!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-weight: bold"
        Me.Label1.Text = "Customer"
        Me.Label1.Top = 0.545!
        Me.Label1.Width = 2.5!
        '
        'TextBox5
        '
        Me.TextBox5.Height = 0.2!
        Me.TextBox5.Left = 2.5!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "font-weight: bold; text-align: right"
        Me.TextBox5.Text = "Total Sales"
        Me.TextBox5.Top = 0.545!
        Me.TextBox5.Width = 1.0!
        '
        'TextBox6
        '
        Me.TextBox6.Height = 0.2!
        Me.TextBox6.Left = 3.5!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "font-weight: bold; text-align: right"
        Me.TextBox6.Text = "Taxable Sales"
        Me.TextBox6.Top = 0.545!
        Me.TextBox6.Width = 1.0!
        '
        'TextBox7
        '
        Me.TextBox7.Height = 0.375!
        Me.TextBox7.Left = 4.5!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Style = "font-weight: bold; text-align: right"
        Me.TextBox7.Text = "Tax Exempt Sales"
        Me.TextBox7.Top = 0.37!
        Me.TextBox7.Width = 1.0!
        '
        'TextBox8
        '
        Me.TextBox8.Height = 0.375!
        Me.TextBox8.Left = 5.5!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "font-weight: bold; text-align: right"
        Me.TextBox8.Text = "Non-Profit Sales"
        Me.TextBox8.Top = 0.37!
        Me.TextBox8.Width = 1.0!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.37!
        Me.Line2.Width = 6.5!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.5!
        Me.Line2.Y1 = 0.37!
        Me.Line2.Y2 = 0.37!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.7450001!
        Me.Line3.Width = 6.5!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 6.5!
        Me.Line3.Y1 = 0.7450001!
        Me.Line3.Y2 = 0.7450001!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtNonProfitSales, Me.txtTaxExemptSales, Me.txtTaxableSales, Me.txtGrossSales, Me.txtCustomer})
        Me.Detail.Height = 0.2083334!
        Me.Detail.Name = "Detail"
        '
        'txtNonProfitSales
        '
        Me.txtNonProfitSales.Height = 0.2!
        Me.txtNonProfitSales.Left = 5.5!
        Me.txtNonProfitSales.Name = "txtNonProfitSales"
        Me.txtNonProfitSales.Style = "text-align: right"
        Me.txtNonProfitSales.Text = "$99,999.99"
        Me.txtNonProfitSales.Top = 0.0!
        Me.txtNonProfitSales.Width = 1.0!
        '
        'txtTaxExemptSales
        '
        Me.txtTaxExemptSales.Height = 0.2!
        Me.txtTaxExemptSales.Left = 4.5!
        Me.txtTaxExemptSales.Name = "txtTaxExemptSales"
        Me.txtTaxExemptSales.Style = "text-align: right"
        Me.txtTaxExemptSales.Text = "$99,999.99"
        Me.txtTaxExemptSales.Top = 0.0!
        Me.txtTaxExemptSales.Width = 1.0!
        '
        'txtTaxableSales
        '
        Me.txtTaxableSales.Height = 0.2!
        Me.txtTaxableSales.Left = 3.5!
        Me.txtTaxableSales.Name = "txtTaxableSales"
        Me.txtTaxableSales.Style = "text-align: right"
        Me.txtTaxableSales.Text = "$99,999.99"
        Me.txtTaxableSales.Top = 0.0!
        Me.txtTaxableSales.Width = 1.0!
        '
        'txtGrossSales
        '
        Me.txtGrossSales.Height = 0.2!
        Me.txtGrossSales.Left = 2.5!
        Me.txtGrossSales.Name = "txtGrossSales"
        Me.txtGrossSales.Style = "text-align: right"
        Me.txtGrossSales.Text = "$99,999.99"
        Me.txtGrossSales.Top = 0.0!
        Me.txtGrossSales.Width = 1.0!
        '
        'txtCustomer
        '
        Me.txtCustomer.Height = 0.2!
        Me.txtCustomer.Left = 0.0!
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Text = "TextBox9"
        Me.txtCustomer.Top = 0.0!
        Me.txtCustomer.Width = 2.5!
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
        Me.Line1.Left = 0.09375024!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.02500001!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.09375024!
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
        Me.lblPrintDate.Left = 0.09375024!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.02500001!
        Me.lblPrintDate.Width = 1.125!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader1.Height = 0.7000834!
        Me.ReportHeader1.Name = "ReportHeader1"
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.0625!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.09375!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 0.531!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5!
        Me.lblSubTitle.Width = 5.5!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblBorder, Me.txtTotalNonProfit, Me.txtTotalTaxExempt, Me.txtTotalTaxable, Me.txtTotalGross, Me.Shape15, Me.lbl1, Me.Label19, Me.lblSalesTaxLabel, Me.lblCommissionLabel, Me.lblGrossSales1, Me.lblTaxExempt, Me.lblCommission, Me.Label23, Me.Label27, Me.lblTotalTaxable, Me.Label28, Me.lblCommissionableSales, Me.Label32, Me.lblGrossSales, Me.lblNonCommission, Me.lblSalesTax})
        Me.ReportFooter1.Height = 1.895833!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'lblBorder
        '
        Me.lblBorder.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblBorder.Height = 0.2!
        Me.lblBorder.HyperLink = Nothing
        Me.lblBorder.Left = 0.0!
        Me.lblBorder.Name = "lblBorder"
        Me.lblBorder.Style = "text-align: right; white-space: nowrap"
        Me.lblBorder.Text = ""
        Me.lblBorder.Top = 0.04!
        Me.lblBorder.Width = 6.5!
        '
        'txtTotalNonProfit
        '
        Me.txtTotalNonProfit.Height = 0.2!
        Me.txtTotalNonProfit.Left = 5.5!
        Me.txtTotalNonProfit.Name = "txtTotalNonProfit"
        Me.txtTotalNonProfit.Style = "text-align: right"
        Me.txtTotalNonProfit.Text = "$99,999.99"
        Me.txtTotalNonProfit.Top = 0.04!
        Me.txtTotalNonProfit.Width = 1.0!
        '
        'txtTotalTaxExempt
        '
        Me.txtTotalTaxExempt.Height = 0.2!
        Me.txtTotalTaxExempt.Left = 4.5!
        Me.txtTotalTaxExempt.Name = "txtTotalTaxExempt"
        Me.txtTotalTaxExempt.Style = "text-align: right"
        Me.txtTotalTaxExempt.Text = "$99,999.99"
        Me.txtTotalTaxExempt.Top = 0.04000002!
        Me.txtTotalTaxExempt.Width = 1.0!
        '
        'txtTotalTaxable
        '
        Me.txtTotalTaxable.Height = 0.2!
        Me.txtTotalTaxable.Left = 3.5!
        Me.txtTotalTaxable.Name = "txtTotalTaxable"
        Me.txtTotalTaxable.Style = "text-align: right"
        Me.txtTotalTaxable.Text = "$99,999.99"
        Me.txtTotalTaxable.Top = 0.04000002!
        Me.txtTotalTaxable.Width = 1.0!
        '
        'txtTotalGross
        '
        Me.txtTotalGross.Height = 0.2!
        Me.txtTotalGross.Left = 2.5!
        Me.txtTotalGross.Name = "txtTotalGross"
        Me.txtTotalGross.Style = "text-align: right"
        Me.txtTotalGross.Text = "$99,999.99"
        Me.txtTotalGross.Top = 0.04000002!
        Me.txtTotalGross.Width = 1.0!
        '
        'Shape15
        '
        Me.Shape15.Height = 1.3125!
        Me.Shape15.Left = 3.313!
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape15.Top = 0.452!
        Me.Shape15.Width = 3.0625!
        '
        'lbl1
        '
        Me.lbl1.Height = 0.2!
        Me.lbl1.HyperLink = Nothing
        Me.lbl1.Left = 0.4380002!
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Style = "text-align: right; white-space: nowrap"
        Me.lbl1.Text = "Total Sales:"
        Me.lbl1.Top = 0.3895!
        Me.lbl1.Width = 1.375!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 0.1880002!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: right; white-space: nowrap"
        Me.Label19.Text = "Less Tax Exempt Sales:"
        Me.Label19.Top = 0.577!
        Me.Label19.Width = 1.625!
        '
        'lblSalesTaxLabel
        '
        Me.lblSalesTaxLabel.Height = 0.2!
        Me.lblSalesTaxLabel.HyperLink = Nothing
        Me.lblSalesTaxLabel.Left = 3.438!
        Me.lblSalesTaxLabel.Name = "lblSalesTaxLabel"
        Me.lblSalesTaxLabel.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTaxLabel.Text = "Sales Tax:"
        Me.lblSalesTaxLabel.Top = 0.9519998!
        Me.lblSalesTaxLabel.Width = 1.6875!
        '
        'lblCommissionLabel
        '
        Me.lblCommissionLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblCommissionLabel.Height = 0.2!
        Me.lblCommissionLabel.HyperLink = Nothing
        Me.lblCommissionLabel.Left = 3.3755!
        Me.lblCommissionLabel.Name = "lblCommissionLabel"
        Me.lblCommissionLabel.Style = "font-size: 12pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblCommissionLabel.Text = "Commission:"
        Me.lblCommissionLabel.Top = 1.5145!
        Me.lblCommissionLabel.Width = 1.75!
        '
        'lblGrossSales1
        '
        Me.lblGrossSales1.Height = 0.2!
        Me.lblGrossSales1.HyperLink = Nothing
        Me.lblGrossSales1.Left = 1.8755!
        Me.lblGrossSales1.Name = "lblGrossSales1"
        Me.lblGrossSales1.Style = "text-align: right; white-space: nowrap"
        Me.lblGrossSales1.Text = "Total Sales:"
        Me.lblGrossSales1.Top = 0.3895!
        Me.lblGrossSales1.Width = 1.125!
        '
        'lblTaxExempt
        '
        Me.lblTaxExempt.Height = 0.2!
        Me.lblTaxExempt.HyperLink = Nothing
        Me.lblTaxExempt.Left = 1.8755!
        Me.lblTaxExempt.Name = "lblTaxExempt"
        Me.lblTaxExempt.Style = "text-align: right; white-space: nowrap"
        Me.lblTaxExempt.Text = "Total Sales:"
        Me.lblTaxExempt.Top = 0.577!
        Me.lblTaxExempt.Width = 1.125!
        '
        'lblCommission
        '
        Me.lblCommission.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblCommission.Height = 0.2!
        Me.lblCommission.HyperLink = Nothing
        Me.lblCommission.Left = 5.1255!
        Me.lblCommission.Name = "lblCommission"
        Me.lblCommission.Style = "font-size: 12pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblCommission.Text = "$1.23"
        Me.lblCommission.Top = 1.5145!
        Me.lblCommission.Width = 1.1875!
        '
        'Label23
        '
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 3.7505!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "text-align: right; white-space: nowrap"
        Me.Label23.Text = "Total Sales:"
        Me.Label23.Top = 0.577!
        Me.Label23.Width = 1.375!
        '
        'Label27
        '
        Me.Label27.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label27.Height = 0.2!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 0.1880002!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "text-align: right; white-space: nowrap"
        Me.Label27.Text = "Taxable Sales:"
        Me.Label27.Top = 0.7644999!
        Me.Label27.Width = 1.625!
        '
        'lblTotalTaxable
        '
        Me.lblTotalTaxable.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalTaxable.Height = 0.2!
        Me.lblTotalTaxable.HyperLink = Nothing
        Me.lblTotalTaxable.Left = 1.813!
        Me.lblTotalTaxable.Name = "lblTotalTaxable"
        Me.lblTotalTaxable.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTaxable.Text = "Total Sales:"
        Me.lblTotalTaxable.Top = 0.7644999!
        Me.lblTotalTaxable.Width = 1.1875!
        '
        'Label28
        '
        Me.Label28.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Height = 0.2!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 3.5005!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "text-align: right; white-space: nowrap"
        Me.Label28.Text = "Commissionable Sales:"
        Me.Label28.Top = 1.202!
        Me.Label28.Width = 1.625!
        '
        'lblCommissionableSales
        '
        Me.lblCommissionableSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCommissionableSales.Height = 0.2!
        Me.lblCommissionableSales.HyperLink = Nothing
        Me.lblCommissionableSales.Left = 5.1255!
        Me.lblCommissionableSales.Name = "lblCommissionableSales"
        Me.lblCommissionableSales.Style = "text-align: right; white-space: nowrap"
        Me.lblCommissionableSales.Text = "Total Sales:"
        Me.lblCommissionableSales.Top = 1.202!
        Me.lblCommissionableSales.Width = 1.1875!
        '
        'Label32
        '
        Me.Label32.Height = 0.2!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 3.438!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "text-align: right; white-space: nowrap"
        Me.Label32.Text = "Non-Commission Sales:"
        Me.Label32.Top = 0.7644999!
        Me.Label32.Width = 1.6875!
        '
        'lblGrossSales
        '
        Me.lblGrossSales.Height = 0.2!
        Me.lblGrossSales.Left = 5.188!
        Me.lblGrossSales.Name = "lblGrossSales"
        Me.lblGrossSales.Style = "text-align: right"
        Me.lblGrossSales.Text = "$99,999.99"
        Me.lblGrossSales.Top = 0.577!
        Me.lblGrossSales.Width = 1.125!
        '
        'lblNonCommission
        '
        Me.lblNonCommission.Height = 0.2!
        Me.lblNonCommission.Left = 5.188!
        Me.lblNonCommission.Name = "lblNonCommission"
        Me.lblNonCommission.Style = "text-align: right"
        Me.lblNonCommission.Text = "$99,999.99"
        Me.lblNonCommission.Top = 0.777!
        Me.lblNonCommission.Width = 1.125!
        '
        'lblSalesTax
        '
        Me.lblSalesTax.Height = 0.2!
        Me.lblSalesTax.Left = 5.188!
        Me.lblSalesTax.Name = "lblSalesTax"
        Me.lblSalesTax.Style = "text-align: right"
        Me.lblSalesTax.Text = "$99,999.99"
        Me.lblSalesTax.Top = 0.964!
        Me.lblSalesTax.Width = 1.125!
        '
        'rptINVCustomerSaleCommission
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.479167!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" &
            "-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "H" &
            "eading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageHeaderWhitespace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNonProfitSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxExemptSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrossSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBorder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalNonProfit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalTaxExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalTaxable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalGross, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTaxLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSales1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxExempt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTaxable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommissionableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNonCommission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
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
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPageHeaderWhitespace As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents rectHeader As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNonProfitSales As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTaxExemptSales As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTaxableSales As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGrossSales As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCustomer As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblBorder As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtTotalNonProfit As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTotalTaxExempt As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTotalTaxable As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTotalGross As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents lbl1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSalesTaxLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCommissionLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGrossSales1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTaxExempt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCommission As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalTaxable As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCommissionableSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGrossSales As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblNonCommission As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblSalesTax As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
