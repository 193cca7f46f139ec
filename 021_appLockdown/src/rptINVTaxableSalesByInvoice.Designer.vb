<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptINVTaxableSalesByInvoice
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptINVTaxableSalesByInvoice))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.blankLabel1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxableSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxExemptSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.headerShape = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblTotalGrossSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTaxableSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTaxExemptSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoice = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.blankLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxExemptSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalGrossSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTaxableSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTaxExemptSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.label2, Me.label3, Me.label4, Me.label5, Me.label6, Me.Line3, Me.Line1, Me.lblTitlePerPage, Me.label1, Me.blankLabel1})
        Me.PageHeader.Height = 0.6774166!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape14.Height = 0.2!
        Me.Shape14.Left = 0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.449!
        Me.Shape14.Width = 6.5!
        '
        'label2
        '
        Me.label2.Height = 0.2!
        Me.label2.HyperLink = Nothing
        Me.label2.Left = 0.8850001!
        Me.label2.Name = "label2"
        Me.label2.Style = "font-weight: bold"
        Me.label2.Text = "Customer"
        Me.label2.Top = 0.449!
        Me.label2.Width = 1.376!
        '
        'label3
        '
        Me.label3.Height = 0.2!
        Me.label3.HyperLink = Nothing
        Me.label3.Left = 2.261!
        Me.label3.Name = "label3"
        Me.label3.Style = "font-weight: bold; text-align: right"
        Me.label3.Text = "Invoice"
        Me.label3.Top = 0.449!
        Me.label3.Width = 0.927!
        '
        'label4
        '
        Me.label4.Height = 0.2!
        Me.label4.HyperLink = Nothing
        Me.label4.Left = 3.188!
        Me.label4.Name = "label4"
        Me.label4.Style = "font-weight: bold; text-align: right"
        Me.label4.Text = "Gross Sales"
        Me.label4.Top = 0.449!
        Me.label4.Width = 1.0!
        '
        'label5
        '
        Me.label5.Height = 0.2!
        Me.label5.HyperLink = Nothing
        Me.label5.Left = 4.188!
        Me.label5.Name = "label5"
        Me.label5.Style = "font-weight: bold; text-align: right"
        Me.label5.Text = "Taxable Sales"
        Me.label5.Top = 0.449!
        Me.label5.Width = 1.0!
        '
        'label6
        '
        Me.label6.Height = 0.2!
        Me.label6.HyperLink = Nothing
        Me.label6.Left = 5.188!
        Me.label6.Name = "label6"
        Me.label6.Style = "font-weight: bold; text-align: right"
        Me.label6.Text = "Tax Exempt Sales"
        Me.label6.Top = 0.449!
        Me.label6.Width = 1.312!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.449!
        Me.Line3.Width = 6.5!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 6.5!
        Me.Line3.Y1 = 0.449!
        Me.Line3.Y2 = 0.449!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.649!
        Me.Line1.Width = 6.75!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 6.75!
        Me.Line1.Y1 = 0.649!
        Me.Line1.Y2 = 0.649!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.3!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.531!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center; vertical-align: middle"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'label1
        '
        Me.label1.Height = 0.2!
        Me.label1.HyperLink = Nothing
        Me.label1.Left = 0.0!
        Me.label1.Name = "label1"
        Me.label1.Style = "font-weight: bold; text-align: center"
        Me.label1.Text = "Date"
        Me.label1.Top = 0.449!
        Me.label1.Width = 0.8849999!
        '
        'blankLabel1
        '
        Me.blankLabel1.Height = 0.13!
        Me.blankLabel1.HyperLink = Nothing
        Me.blankLabel1.Left = 2.875!
        Me.blankLabel1.Name = "blankLabel1"
        Me.blankLabel1.Style = ""
        Me.blankLabel1.Text = ""
        Me.blankLabel1.Top = 0.299!
        Me.blankLabel1.Width = 1.0!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDate, Me.lblGrossSales, Me.lblTaxableSales, Me.lblTaxExemptSales, Me.lblCustomer, Me.lblInvoice})
        Me.Detail.Height = 0.209!
        Me.Detail.Name = "Detail"
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-weight: normal; text-align: center"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.0!
        Me.lblDate.Width = 0.885!
        '
        'lblGrossSales
        '
        Me.lblGrossSales.Height = 0.2!
        Me.lblGrossSales.HyperLink = Nothing
        Me.lblGrossSales.Left = 3.188!
        Me.lblGrossSales.Name = "lblGrossSales"
        Me.lblGrossSales.Style = "font-weight: normal; text-align: right"
        Me.lblGrossSales.Text = "Gross Sales"
        Me.lblGrossSales.Top = 0.0!
        Me.lblGrossSales.Width = 1.0!
        '
        'lblTaxableSales
        '
        Me.lblTaxableSales.Height = 0.2!
        Me.lblTaxableSales.HyperLink = Nothing
        Me.lblTaxableSales.Left = 4.188!
        Me.lblTaxableSales.Name = "lblTaxableSales"
        Me.lblTaxableSales.Style = "font-weight: normal; text-align: right"
        Me.lblTaxableSales.Text = "Taxable Sales"
        Me.lblTaxableSales.Top = 0.0!
        Me.lblTaxableSales.Width = 0.9999998!
        '
        'lblTaxExemptSales
        '
        Me.lblTaxExemptSales.Height = 0.2!
        Me.lblTaxExemptSales.HyperLink = Nothing
        Me.lblTaxExemptSales.Left = 5.188!
        Me.lblTaxExemptSales.Name = "lblTaxExemptSales"
        Me.lblTaxExemptSales.Style = "font-weight: normal; text-align: right"
        Me.lblTaxExemptSales.Text = "Tax Exempt Sales"
        Me.lblTaxExemptSales.Top = 0.0!
        Me.lblTaxExemptSales.Width = 1.312!
        '
        'lblCustomer
        '
        Me.lblCustomer.Height = 0.2!
        Me.lblCustomer.Left = 0.8850001!
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Style = "white-space: inherit; ddo-wrap-mode: inherit"
        Me.lblCustomer.Text = "Customer"
        Me.lblCustomer.Top = 0.0!
        Me.lblCustomer.Width = 1.376!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line2, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblSiteName})
        Me.PageFooter.Height = 0.3958333!
        Me.PageFooter.Name = "PageFooter"
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.025!
        Me.Line2.Width = 6.5!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.5!
        Me.Line2.Y1 = 0.025!
        Me.Line2.Y2 = 0.025!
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
        Me.lblPrintDate.Height = 0.371!
        Me.lblPrintDate.Left = 0.0!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; ddo-char-set: 1"
        Me.lblPrintDate.Text = "Printed 12/31/2018 12:59 PM By User"
        Me.lblPrintDate.Top = 0.025!
        Me.lblPrintDate.Width = 1.552!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.Left = 1.386!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center; vertical-align: top; ddo-char-set: 1"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.025!
        Me.lblSiteName.Width = 3.802!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.headerShape, Me.lblSubTitle})
        Me.ReportHeader1.Height = 0.9291667!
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
        'headerShape
        '
        Me.headerShape.Height = 0.5!
        Me.headerShape.Left = 0.09375!
        Me.headerShape.Name = "headerShape"
        Me.headerShape.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.headerShape.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.headerShape.Top = 0.0!
        Me.headerShape.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.367!
        Me.lblSubTitle.Left = 0.531!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "SubTitle"
        Me.lblSubTitle.Top = 0.5!
        Me.lblSubTitle.Width = 5.5!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalGrossSales, Me.lblTotalTaxableSales, Me.lblTotalTaxExemptSales})
        Me.ReportFooter1.Height = 0.28125!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'lblTotalGrossSales
        '
        Me.lblTotalGrossSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalGrossSales.Height = 0.2!
        Me.lblTotalGrossSales.HyperLink = Nothing
        Me.lblTotalGrossSales.Left = 3.188!
        Me.lblTotalGrossSales.Name = "lblTotalGrossSales"
        Me.lblTotalGrossSales.Style = "font-weight: normal; text-align: right"
        Me.lblTotalGrossSales.Text = "Gross Sales"
        Me.lblTotalGrossSales.Top = 0.081!
        Me.lblTotalGrossSales.Width = 1.0!
        '
        'lblTotalTaxableSales
        '
        Me.lblTotalTaxableSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTaxableSales.Height = 0.2!
        Me.lblTotalTaxableSales.HyperLink = Nothing
        Me.lblTotalTaxableSales.Left = 4.188!
        Me.lblTotalTaxableSales.Name = "lblTotalTaxableSales"
        Me.lblTotalTaxableSales.Style = "font-weight: normal; text-align: right"
        Me.lblTotalTaxableSales.Text = "Taxable Sales"
        Me.lblTotalTaxableSales.Top = 0.081!
        Me.lblTotalTaxableSales.Width = 1.0!
        '
        'lblTotalTaxExemptSales
        '
        Me.lblTotalTaxExemptSales.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTaxExemptSales.Height = 0.2!
        Me.lblTotalTaxExemptSales.HyperLink = Nothing
        Me.lblTotalTaxExemptSales.Left = 5.188!
        Me.lblTotalTaxExemptSales.Name = "lblTotalTaxExemptSales"
        Me.lblTotalTaxExemptSales.Style = "font-weight: normal; text-align: right"
        Me.lblTotalTaxExemptSales.Text = "Tax Exempt Sales"
        Me.lblTotalTaxExemptSales.Top = 0.081!
        Me.lblTotalTaxExemptSales.Width = 1.312!
        '
        'lblInvoice
        '
        Me.lblInvoice.Height = 0.2!
        Me.lblInvoice.Left = 2.261!
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Style = "text-align: right"
        Me.lblInvoice.Text = "Invoice"
        Me.lblInvoice.Top = 0.0!
        Me.lblInvoice.Width = 0.927!
        '
        'rptINVTaxableSalesByInvoice
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" &
            "-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.blankLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxExemptSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalGrossSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTaxableSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTaxExemptSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents headerShape As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGrossSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTaxableSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTaxExemptSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblTotalGrossSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalTaxableSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalTaxExemptSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents blankLabel1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCustomer As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblSiteName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblInvoice As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
