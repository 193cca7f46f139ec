Partial Class rptResidentBalances
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResidentBalances))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblClosed = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSecondaryAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBlankLine = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrivilegeAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMain = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBirthday = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmountSavings = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMainTTL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblIDLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblLocationHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSecondaryAmountHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrivilegeLevel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMainHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDOB = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSecondaryAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBlankLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrivilegeAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBirthday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmountSavings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMainTTL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocationHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSecondaryAmountHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrivilegeLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMainHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblID, Me.lblAmount, Me.lblClosed, Me.lblLocation, Me.lblSecondaryAmount, Me.lblBlankLine, Me.lblPrivilegeAmount, Me.lblMain, Me.lblBirthday})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 1.3125!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0!
        Me.lblName.Width = 4.166667!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.0625!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0!
        Me.lblID.Width = 1.0!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.5!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.875!
        '
        'lblClosed
        '
        Me.lblClosed.Height = 0.2!
        Me.lblClosed.HyperLink = Nothing
        Me.lblClosed.Left = 1.0625!
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: center; ver" &
    "tical-align: bottom; white-space: nowrap; ddo-char-set: 0"
        Me.lblClosed.Text = "*"
        Me.lblClosed.Top = 0!
        Me.lblClosed.Width = 0.25!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.2!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 3.4375!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "white-space: nowrap"
        Me.lblLocation.Text = "Location"
        Me.lblLocation.Top = 0!
        Me.lblLocation.Visible = False
        Me.lblLocation.Width = 2.041667!
        '
        'lblSecondaryAmount
        '
        Me.lblSecondaryAmount.Height = 0.2!
        Me.lblSecondaryAmount.HyperLink = Nothing
        Me.lblSecondaryAmount.Left = 4.0!
        Me.lblSecondaryAmount.Name = "lblSecondaryAmount"
        Me.lblSecondaryAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblSecondaryAmount.Text = "Amount"
        Me.lblSecondaryAmount.Top = 0!
        Me.lblSecondaryAmount.Visible = False
        Me.lblSecondaryAmount.Width = 1.1875!
        '
        'lblBlankLine
        '
        Me.lblBlankLine.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblBlankLine.Height = 0.2!
        Me.lblBlankLine.HyperLink = Nothing
        Me.lblBlankLine.Left = 4.375!
        Me.lblBlankLine.MultiLine = False
        Me.lblBlankLine.Name = "lblBlankLine"
        Me.lblBlankLine.Style = "text-align: left"
        Me.lblBlankLine.Text = ""
        Me.lblBlankLine.Top = 0!
        Me.lblBlankLine.Visible = False
        Me.lblBlankLine.Width = 2.0625!
        '
        'lblPrivilegeAmount
        '
        Me.lblPrivilegeAmount.Height = 0.2!
        Me.lblPrivilegeAmount.HyperLink = Nothing
        Me.lblPrivilegeAmount.Left = 4.625!
        Me.lblPrivilegeAmount.Name = "lblPrivilegeAmount"
        Me.lblPrivilegeAmount.Style = "text-align: left; white-space: nowrap"
        Me.lblPrivilegeAmount.Text = "Privilege Amount"
        Me.lblPrivilegeAmount.Top = -0.015625!
        Me.lblPrivilegeAmount.Visible = False
        Me.lblPrivilegeAmount.Width = 0.563!
        '
        'lblMain
        '
        Me.lblMain.Height = 0.2!
        Me.lblMain.HyperLink = Nothing
        Me.lblMain.Left = 2.8125!
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Style = "text-align: right; white-space: nowrap"
        Me.lblMain.Text = "Main"
        Me.lblMain.Top = 0!
        Me.lblMain.Visible = False
        Me.lblMain.Width = 1.1875!
        '
        'lblBirthday
        '
        Me.lblBirthday.Height = 0.2!
        Me.lblBirthday.HyperLink = Nothing
        Me.lblBirthday.Left = 4.4375!
        Me.lblBirthday.Name = "lblBirthday"
        Me.lblBirthday.Style = ""
        Me.lblBirthday.Text = "Birthday"
        Me.lblBirthday.Top = 0!
        Me.lblBirthday.Visible = False
        Me.lblBirthday.Width = 1.0!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.5819445!
        Me.ReportHeader.Name = "ReportHeader"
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
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblResidentCount, Me.lblTotalAmountSavings, Me.lblMainTTL})
        Me.ReportFooter.Height = 0.2909722!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.1875!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.1875!
        '
        'lblResidentCount
        '
        Me.lblResidentCount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblResidentCount.Height = 0.2!
        Me.lblResidentCount.HyperLink = Nothing
        Me.lblResidentCount.Left = 1.0!
        Me.lblResidentCount.Name = "lblResidentCount"
        Me.lblResidentCount.Style = "text-align: left"
        Me.lblResidentCount.Text = "Total"
        Me.lblResidentCount.Top = 0.0625!
        Me.lblResidentCount.Width = 4.1875!
        '
        'lblTotalAmountSavings
        '
        Me.lblTotalAmountSavings.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmountSavings.Height = 0.2!
        Me.lblTotalAmountSavings.HyperLink = Nothing
        Me.lblTotalAmountSavings.Left = 4.0!
        Me.lblTotalAmountSavings.Name = "lblTotalAmountSavings"
        Me.lblTotalAmountSavings.Style = "text-align: right"
        Me.lblTotalAmountSavings.Text = "Total"
        Me.lblTotalAmountSavings.Top = 0.0625!
        Me.lblTotalAmountSavings.Visible = False
        Me.lblTotalAmountSavings.Width = 1.1875!
        '
        'lblMainTTL
        '
        Me.lblMainTTL.Height = 0.2!
        Me.lblMainTTL.HyperLink = Nothing
        Me.lblMainTTL.Left = 2.75!
        Me.lblMainTTL.Name = "lblMainTTL"
        Me.lblMainTTL.Style = "text-align: right; white-space: nowrap"
        Me.lblMainTTL.Text = "Total"
        Me.lblMainTTL.Top = 0.0625!
        Me.lblMainTTL.Visible = False
        Me.lblMainTTL.Width = 1.1875!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.lblIDLabel, Me.Label8, Me.lblAmountHeader, Me.Line2, Me.lblLocationHeader, Me.lblSecondaryAmountHDR, Me.lblPrivilegeLevel, Me.lblMainHDR, Me.lblDOB, Me.Line3, Me.txtSubTitle})
        Me.PageHeader.Height = 0.825!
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
        Me.lblTitlePerPage.Top = 0.0625!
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
        Me.Shape14.Top = 0.625!
        Me.Shape14.Width = 6.479!
        '
        'lblIDLabel
        '
        Me.lblIDLabel.Height = 0.2!
        Me.lblIDLabel.HyperLink = Nothing
        Me.lblIDLabel.Left = 0.063!
        Me.lblIDLabel.Name = "lblIDLabel"
        Me.lblIDLabel.Style = "font-weight: bold; text-align: right"
        Me.lblIDLabel.Text = "ID"
        Me.lblIDLabel.Top = 0.625!
        Me.lblIDLabel.Width = 0.9995!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 1.3125!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-weight: bold"
        Me.Label8.Text = "Name"
        Me.Label8.Top = 0.625!
        Me.Label8.Width = 2.125!
        '
        'lblAmountHeader
        '
        Me.lblAmountHeader.Height = 0.2!
        Me.lblAmountHeader.HyperLink = Nothing
        Me.lblAmountHeader.Left = 5.5!
        Me.lblAmountHeader.Name = "lblAmountHeader"
        Me.lblAmountHeader.Style = "font-weight: bold; text-align: right"
        Me.lblAmountHeader.Text = "Amount"
        Me.lblAmountHeader.Top = 0.625!
        Me.lblAmountHeader.Width = 0.875!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.813!
        Me.Line2.Width = 6.479!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 6.479!
        Me.Line2.Y1 = 0.813!
        Me.Line2.Y2 = 0.813!
        '
        'lblLocationHeader
        '
        Me.lblLocationHeader.Height = 0.2!
        Me.lblLocationHeader.HyperLink = Nothing
        Me.lblLocationHeader.Left = 3.4375!
        Me.lblLocationHeader.Name = "lblLocationHeader"
        Me.lblLocationHeader.Style = "font-weight: bold"
        Me.lblLocationHeader.Text = "Location"
        Me.lblLocationHeader.Top = 0.625!
        Me.lblLocationHeader.Visible = False
        Me.lblLocationHeader.Width = 2.0625!
        '
        'lblSecondaryAmountHDR
        '
        Me.lblSecondaryAmountHDR.Height = 0.2!
        Me.lblSecondaryAmountHDR.HyperLink = Nothing
        Me.lblSecondaryAmountHDR.Left = 4.0!
        Me.lblSecondaryAmountHDR.Name = "lblSecondaryAmountHDR"
        Me.lblSecondaryAmountHDR.Style = "font-weight: bold; text-align: right"
        Me.lblSecondaryAmountHDR.Text = "Savings"
        Me.lblSecondaryAmountHDR.Top = 0.625!
        Me.lblSecondaryAmountHDR.Visible = False
        Me.lblSecondaryAmountHDR.Width = 1.1875!
        '
        'lblPrivilegeLevel
        '
        Me.lblPrivilegeLevel.Height = 0.2!
        Me.lblPrivilegeLevel.HyperLink = Nothing
        Me.lblPrivilegeLevel.Left = 4.55!
        Me.lblPrivilegeLevel.Name = "lblPrivilegeLevel"
        Me.lblPrivilegeLevel.Style = "font-weight: bold; text-align: left"
        Me.lblPrivilegeLevel.Text = "Privilege"
        Me.lblPrivilegeLevel.Top = 0.613!
        Me.lblPrivilegeLevel.Visible = False
        Me.lblPrivilegeLevel.Width = 0.6370001!
        '
        'lblMainHDR
        '
        Me.lblMainHDR.Height = 0.2!
        Me.lblMainHDR.HyperLink = Nothing
        Me.lblMainHDR.Left = 2.812!
        Me.lblMainHDR.Name = "lblMainHDR"
        Me.lblMainHDR.Style = "font-weight: bold; text-align: right"
        Me.lblMainHDR.Text = "Main"
        Me.lblMainHDR.Top = 0.625!
        Me.lblMainHDR.Visible = False
        Me.lblMainHDR.Width = 1.1875!
        '
        'lblDOB
        '
        Me.lblDOB.Height = 0.2!
        Me.lblDOB.HyperLink = Nothing
        Me.lblDOB.Left = 4.187!
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Style = "font-weight: bold"
        Me.lblDOB.Text = "BirthdayHDR"
        Me.lblDOB.Top = 0.625!
        Me.lblDOB.Visible = False
        Me.lblDOB.Width = 1.0!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.625!
        Me.Line3.Width = 6.479!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 6.479!
        Me.Line3.Y1 = 0.625!
        Me.Line3.Y2 = 0.625!
        '
        'txtSubTitle
        '
        Me.txtSubTitle.Height = 0.188!
        Me.txtSubTitle.Left = 0.5!
        Me.txtSubTitle.Name = "txtSubTitle"
        Me.txtSubTitle.Style = "text-align: center"
        Me.txtSubTitle.Text = "Subtitle"
        Me.txtSubTitle.Top = 0.375!
        Me.txtSubTitle.Width = 5.5!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintTime})
        Me.PageFooter.Height = 0.6361111!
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
        Me.Line1.Height = 0.0!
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
        'lblPrintTime
        '
        Me.lblPrintTime.Height = 0.2!
        Me.lblPrintTime.HyperLink = Nothing
        Me.lblPrintTime.Left = 0.0625!
        Me.lblPrintTime.Name = "lblPrintTime"
        Me.lblPrintTime.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintTime.Text = "12:00:00 AM"
        Me.lblPrintTime.Top = 0.1875!
        Me.lblPrintTime.Width = 1.125!
        '
        'rptResidentBalances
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weig" &
            "ht: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSecondaryAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBlankLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrivilegeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBirthday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmountSavings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMainTTL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocationHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSecondaryAmountHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrivilegeLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMainHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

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
    Private lblIDLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmountHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblLocationHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSecondaryAmountHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrivilegeLevel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblMainHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDOB As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblClosed As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSecondaryAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBlankLine As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrivilegeAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblMain As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBirthday As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrintTime As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmountSavings As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblMainTTL As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
