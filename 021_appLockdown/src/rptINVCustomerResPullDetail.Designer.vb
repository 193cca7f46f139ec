Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports
Partial Public Class rptINVCustomerResPullDetail
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents ghGrandTotals As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents ghSubLocation As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents ghResident As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents gfResident As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents gfSubLocation As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents gfGrandTotals As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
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
    Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblIDHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNameHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtResLocation As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtItemCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblLocationTotals As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtLocationQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtLocationDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtLocationCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtLocationTotalQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblSubLocationTotals As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtSubLocationQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtSubLocationDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtSubLocationCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtSubLocationTotalQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblGrandTotals As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtGTQuantity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGTDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGTCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGTTotalQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumResidents As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVCustomerResPullDetail))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtItemCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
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
        Me.lblCustomerName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblTotalQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumResidents = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblIDHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNameHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ghGrandTotals = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.gfGrandTotals = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblGrandTotals = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtGTQuantity = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGTDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGTCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGTTotalQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ghSubLocation = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.gfSubLocation = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSubLocationTotals = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSubLocationQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSubLocationDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSubLocationCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSubLocationTotalQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblLocationTotals = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtLocationQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLocationDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLocationCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLocationTotalQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ghResident = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtResLocation = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.gfResident = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.txtItemCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNameHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrandTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGTQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGTDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGTCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGTTotalQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubLocationTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubLocationQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubLocationDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubLocationCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubLocationTotalQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocationTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocationQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocationDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocationCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocationTotalQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtItemCode, Me.txtDescription, Me.txtQty, Me.Line7})
        Me.Detail.Height = 0.21875!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtItemCode
        '
        Me.txtItemCode.Height = 0.2!
        Me.txtItemCode.Left = 1.9375!
        Me.txtItemCode.Name = "txtItemCode"
        Me.txtItemCode.Style = "font-size: 10pt; vertical-align: bottom; ddo-char-set: 1"
        Me.txtItemCode.Text = "Code"
        Me.txtItemCode.Top = 0!
        Me.txtItemCode.Width = 0.4375!
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.2!
        Me.txtDescription.Left = 2.4375!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-size: 10pt; vertical-align: bottom; ddo-char-set: 1"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0!
        Me.txtDescription.Width = 4.0!
        '
        'txtQty
        '
        Me.txtQty.Height = 0.2!
        Me.txtQty.Left = 1.5625!
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Style = "font-size: 10pt; text-align: right; vertical-align: bottom; ddo-char-set: 1"
        Me.txtQty.Text = "Qty"
        Me.txtQty.Top = 0!
        Me.txtQty.Width = 0.3125!
        '
        'Line7
        '
        Me.Line7.Height = 0!
        Me.Line7.Left = 1.0!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.1875!
        Me.Line7.Width = 0.5!
        Me.Line7.X1 = 1.0!
        Me.Line7.X2 = 1.5!
        Me.Line7.Y1 = 0.1875!
        Me.Line7.Y2 = 0.1875!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblCustomerName})
        Me.ReportHeader.Height = 1.103472!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.875!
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
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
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
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Height = 0.25!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 0.5!
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "font-size: 14.25pt; text-align: center"
        Me.lblCustomerName.Text = "CustomerName"
        Me.lblCustomerName.Top = 0.625!
        Me.lblCustomerName.Width = 5.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalQty, Me.lblNumResidents})
        Me.ReportFooter.Height = 0.3020833!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalQty
        '
        Me.lblTotalQty.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalQty.Height = 0.2!
        Me.lblTotalQty.HyperLink = Nothing
        Me.lblTotalQty.Left = 0.0625!
        Me.lblTotalQty.Name = "lblTotalQty"
        Me.lblTotalQty.Style = "text-align: right"
        Me.lblTotalQty.Text = "Total"
        Me.lblTotalQty.Top = 0.0625!
        Me.lblTotalQty.Width = 2.3125!
        '
        'lblNumResidents
        '
        Me.lblNumResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblNumResidents.Height = 0.2!
        Me.lblNumResidents.HyperLink = Nothing
        Me.lblNumResidents.Left = 2.375!
        Me.lblNumResidents.Name = "lblNumResidents"
        Me.lblNumResidents.Style = "text-align: center"
        Me.lblNumResidents.Text = "200 Resident Orders"
        Me.lblNumResidents.Top = 0.0625!
        Me.lblNumResidents.Width = 4.0!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.lblIDHdr, Me.lblNameHdr, Me.Line2, Me.Line3})
        Me.PageHeader.Height = 0.7694445!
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
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
        '
        'lblIDHdr
        '
        Me.lblIDHdr.Height = 0.2!
        Me.lblIDHdr.HyperLink = Nothing
        Me.lblIDHdr.Left = 0.0625!
        Me.lblIDHdr.Name = "lblIDHdr"
        Me.lblIDHdr.Style = "text-align: right"
        Me.lblIDHdr.Text = "ID"
        Me.lblIDHdr.Top = 0.5625!
        Me.lblIDHdr.Width = 0.8125!
        '
        'lblNameHdr
        '
        Me.lblNameHdr.Height = 0.2!
        Me.lblNameHdr.HyperLink = Nothing
        Me.lblNameHdr.Left = 0.9375!
        Me.lblNameHdr.Name = "lblNameHdr"
        Me.lblNameHdr.Style = ""
        Me.lblNameHdr.Text = "Name"
        Me.lblNameHdr.Top = 0.5625!
        Me.lblNameHdr.Width = 2.625!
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
        'ghGrandTotals
        '
        Me.ghGrandTotals.DataField = "GrandTotals"
        Me.ghGrandTotals.Height = 0.02083333!
        Me.ghGrandTotals.Name = "ghGrandTotals"
        Me.ghGrandTotals.Visible = False
        '
        'gfGrandTotals
        '
        Me.gfGrandTotals.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line9, Me.lblGrandTotals, Me.txtGTQuantity, Me.txtGTDescription, Me.txtGTCode, Me.txtGTTotalQty})
        Me.gfGrandTotals.Height = 1.21875!
        Me.gfGrandTotals.Name = "gfGrandTotals"
        Me.gfGrandTotals.Visible = False
        '
        'Line9
        '
        Me.Line9.Height = 0!
        Me.Line9.Left = 0.0625!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 1.1875!
        Me.Line9.Width = 6.3125!
        Me.Line9.X1 = 0.0625!
        Me.Line9.X2 = 6.375!
        Me.Line9.Y1 = 1.1875!
        Me.Line9.Y2 = 1.1875!
        '
        'lblGrandTotals
        '
        Me.lblGrandTotals.Height = 0.2!
        Me.lblGrandTotals.HyperLink = Nothing
        Me.lblGrandTotals.Left = 0.0625!
        Me.lblGrandTotals.Name = "lblGrandTotals"
        Me.lblGrandTotals.Style = "font-weight: bold; text-align: left; vertical-align: top; white-space: nowrap; dd" &
    "o-char-set: 1"
        Me.lblGrandTotals.Text = "Totals for Location:"
        Me.lblGrandTotals.Top = 0.25!
        Me.lblGrandTotals.Width = 4.9375!
        '
        'txtGTQuantity
        '
        Me.txtGTQuantity.Height = 0.2!
        Me.txtGTQuantity.Left = 0.1875!
        Me.txtGTQuantity.Name = "txtGTQuantity"
        Me.txtGTQuantity.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtGTQuantity.Text = "Qty"
        Me.txtGTQuantity.Top = 0.5625!
        Me.txtGTQuantity.Width = 0.5!
        '
        'txtGTDescription
        '
        Me.txtGTDescription.Height = 0.2!
        Me.txtGTDescription.Left = 1.25!
        Me.txtGTDescription.Name = "txtGTDescription"
        Me.txtGTDescription.Style = "font-size: 10pt; ddo-char-set: 1"
        Me.txtGTDescription.Text = "Description"
        Me.txtGTDescription.Top = 0.5625!
        Me.txtGTDescription.Width = 5.125!
        '
        'txtGTCode
        '
        Me.txtGTCode.Height = 0.2!
        Me.txtGTCode.Left = 0.7500001!
        Me.txtGTCode.Name = "txtGTCode"
        Me.txtGTCode.Style = "font-size: 10pt; ddo-char-set: 1"
        Me.txtGTCode.Text = "Code"
        Me.txtGTCode.Top = 0.5625!
        Me.txtGTCode.Width = 0.4374999!
        '
        'txtGTTotalQty
        '
        Me.txtGTTotalQty.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtGTTotalQty.Height = 0.2!
        Me.txtGTTotalQty.Left = 0.1875!
        Me.txtGTTotalQty.Name = "txtGTTotalQty"
        Me.txtGTTotalQty.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtGTTotalQty.Text = "Qty"
        Me.txtGTTotalQty.Top = 0.875!
        Me.txtGTTotalQty.Width = 0.5!
        '
        'ghSubLocation
        '
        Me.ghSubLocation.DataField = "SubLocation"
        Me.ghSubLocation.Height = 0.04166667!
        Me.ghSubLocation.Name = "ghSubLocation"
        Me.ghSubLocation.Visible = False
        '
        'gfSubLocation
        '
        Me.gfSubLocation.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line8, Me.lblSubLocationTotals, Me.txtSubLocationQty, Me.txtSubLocationDescription, Me.txtSubLocationCode, Me.txtSubLocationTotalQty})
        Me.gfSubLocation.Height = 1.228472!
        Me.gfSubLocation.Name = "gfSubLocation"
        Me.gfSubLocation.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        Me.gfSubLocation.Visible = False
        '
        'Line8
        '
        Me.Line8.Height = 0!
        Me.Line8.Left = 0.0625!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 1.1875!
        Me.Line8.Width = 6.3125!
        Me.Line8.X1 = 0.0625!
        Me.Line8.X2 = 6.375!
        Me.Line8.Y1 = 1.1875!
        Me.Line8.Y2 = 1.1875!
        '
        'lblSubLocationTotals
        '
        Me.lblSubLocationTotals.Height = 0.2!
        Me.lblSubLocationTotals.HyperLink = Nothing
        Me.lblSubLocationTotals.Left = 0.0625!
        Me.lblSubLocationTotals.Name = "lblSubLocationTotals"
        Me.lblSubLocationTotals.Style = "font-weight: bold; text-align: left; vertical-align: top; white-space: nowrap; dd" &
    "o-char-set: 1"
        Me.lblSubLocationTotals.Text = "Totals for Location:"
        Me.lblSubLocationTotals.Top = 0.25!
        Me.lblSubLocationTotals.Width = 4.9375!
        '
        'txtSubLocationQty
        '
        Me.txtSubLocationQty.Height = 0.2!
        Me.txtSubLocationQty.Left = 0.1875!
        Me.txtSubLocationQty.Name = "txtSubLocationQty"
        Me.txtSubLocationQty.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtSubLocationQty.Text = "Qty"
        Me.txtSubLocationQty.Top = 0.5625!
        Me.txtSubLocationQty.Width = 0.5!
        '
        'txtSubLocationDescription
        '
        Me.txtSubLocationDescription.Height = 0.2!
        Me.txtSubLocationDescription.Left = 1.25!
        Me.txtSubLocationDescription.Name = "txtSubLocationDescription"
        Me.txtSubLocationDescription.Style = "font-size: 10pt; ddo-char-set: 1"
        Me.txtSubLocationDescription.Text = "Description"
        Me.txtSubLocationDescription.Top = 0.5625!
        Me.txtSubLocationDescription.Width = 5.125!
        '
        'txtSubLocationCode
        '
        Me.txtSubLocationCode.Height = 0.2!
        Me.txtSubLocationCode.Left = 0.7500001!
        Me.txtSubLocationCode.Name = "txtSubLocationCode"
        Me.txtSubLocationCode.Style = "font-size: 10pt; ddo-char-set: 1"
        Me.txtSubLocationCode.Text = "Code"
        Me.txtSubLocationCode.Top = 0.5625!
        Me.txtSubLocationCode.Width = 0.4374999!
        '
        'txtSubLocationTotalQty
        '
        Me.txtSubLocationTotalQty.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtSubLocationTotalQty.Height = 0.2!
        Me.txtSubLocationTotalQty.Left = 0.1875!
        Me.txtSubLocationTotalQty.Name = "txtSubLocationTotalQty"
        Me.txtSubLocationTotalQty.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtSubLocationTotalQty.Text = "Qty"
        Me.txtSubLocationTotalQty.Top = 0.875!
        Me.txtSubLocationTotalQty.Width = 0.5!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblLocation, Me.Line5})
        Me.GroupHeader1.DataField = "Location1"
        Me.GroupHeader1.Height = 0.4493056!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.2!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.0625!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "font-weight: bold; text-align: left; vertical-align: top; white-space: nowrap; dd" &
    "o-char-set: 1"
        Me.lblLocation.Text = "Location"
        Me.lblLocation.Top = 0.0625!
        Me.lblLocation.Width = 3.875!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.375!
        Me.Line5.Width = 6.3125!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 6.375!
        Me.Line5.Y1 = 0.375!
        Me.Line5.Y2 = 0.375!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line6, Me.lblLocationTotals, Me.txtLocationQty, Me.txtLocationDescription, Me.txtLocationCode, Me.txtLocationTotalQty})
        Me.GroupFooter1.Height = 1.165972!
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'Line6
        '
        Me.Line6.Height = 0!
        Me.Line6.Left = 0.0625!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 1.125!
        Me.Line6.Width = 6.3125!
        Me.Line6.X1 = 0.0625!
        Me.Line6.X2 = 6.375!
        Me.Line6.Y1 = 1.125!
        Me.Line6.Y2 = 1.125!
        '
        'lblLocationTotals
        '
        Me.lblLocationTotals.Height = 0.2!
        Me.lblLocationTotals.HyperLink = Nothing
        Me.lblLocationTotals.Left = 0.0625!
        Me.lblLocationTotals.Name = "lblLocationTotals"
        Me.lblLocationTotals.Style = "font-weight: bold; text-align: left; vertical-align: top; white-space: nowrap; dd" &
    "o-char-set: 1"
        Me.lblLocationTotals.Text = "Totals for Location:"
        Me.lblLocationTotals.Top = 0.1875!
        Me.lblLocationTotals.Width = 4.9375!
        '
        'txtLocationQty
        '
        Me.txtLocationQty.Height = 0.2!
        Me.txtLocationQty.Left = 0.1875!
        Me.txtLocationQty.Name = "txtLocationQty"
        Me.txtLocationQty.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtLocationQty.Text = "Qty"
        Me.txtLocationQty.Top = 0.5!
        Me.txtLocationQty.Width = 0.5!
        '
        'txtLocationDescription
        '
        Me.txtLocationDescription.Height = 0.2!
        Me.txtLocationDescription.Left = 1.25!
        Me.txtLocationDescription.Name = "txtLocationDescription"
        Me.txtLocationDescription.Style = "font-size: 10pt; ddo-char-set: 1"
        Me.txtLocationDescription.Text = "Description"
        Me.txtLocationDescription.Top = 0.5!
        Me.txtLocationDescription.Width = 5.125!
        '
        'txtLocationCode
        '
        Me.txtLocationCode.Height = 0.2!
        Me.txtLocationCode.Left = 0.7500001!
        Me.txtLocationCode.Name = "txtLocationCode"
        Me.txtLocationCode.Style = "font-size: 10pt; ddo-char-set: 1"
        Me.txtLocationCode.Text = "Code"
        Me.txtLocationCode.Top = 0.5!
        Me.txtLocationCode.Width = 0.4374999!
        '
        'txtLocationTotalQty
        '
        Me.txtLocationTotalQty.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtLocationTotalQty.Height = 0.2!
        Me.txtLocationTotalQty.Left = 0.1875!
        Me.txtLocationTotalQty.Name = "txtLocationTotalQty"
        Me.txtLocationTotalQty.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.txtLocationTotalQty.Text = "Qty"
        Me.txtLocationTotalQty.Top = 0.8125!
        Me.txtLocationTotalQty.Width = 0.5!
        '
        'ghResident
        '
        Me.ghResident.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblID, Me.lblName, Me.Line4, Me.txtResLocation})
        Me.ghResident.DataField = "ResidentSSN"
        Me.ghResident.Height = 0.3958333!
        Me.ghResident.Name = "ghResident"
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.0625!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0.0625!
        Me.lblID.Width = 0.8125!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.875!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "vertical-align: top; white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.0625!
        Me.lblName.Width = 4.1875!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 1.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.3125!
        Me.Line4.Width = 5.4375!
        Me.Line4.X1 = 1.0!
        Me.Line4.X2 = 6.4375!
        Me.Line4.Y1 = 0.3125!
        Me.Line4.Y2 = 0.3125!
        '
        'txtResLocation
        '
        Me.txtResLocation.Height = 0.2!
        Me.txtResLocation.Left = 5.0625!
        Me.txtResLocation.Name = "txtResLocation"
        Me.txtResLocation.Style = "font-size: 10pt; ddo-char-set: 1"
        Me.txtResLocation.Text = "Location"
        Me.txtResLocation.Top = 0.0625!
        Me.txtResLocation.Width = 1.375!
        '
        'gfResident
        '
        Me.gfResident.Height = 0!
        Me.gfResident.Name = "gfResident"
        Me.gfResident.Visible = False
        '
        'rptINVCustomerResPullDetail
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.479167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.ghGrandTotals)
        Me.Sections.Add(Me.ghSubLocation)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.ghResident)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.gfResident)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.gfSubLocation)
        Me.Sections.Add(Me.gfGrandTotals)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weig" &
            "ht: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtItemCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNameHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrandTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGTQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGTDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGTCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGTTotalQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubLocationTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubLocationQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubLocationDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubLocationCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubLocationTotalQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocationTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocationQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocationDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocationCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocationTotalQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
