Partial Class rptCommissaryDailySales
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents gpDateLocation As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents gpInmateNameID As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents gpInmateNameIDEnd As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents gpDateLocationEnd As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPurchaseGroupHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUserLastNameHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPClass1TTLHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblgpDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblgpLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblgpResidentID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblgpResidentName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblGroupAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUserLastName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblItemGroup As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblgpTTLAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblgpTotalAmountFTR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDailyTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrandTTLFTR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrandTotal As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCommissaryDailySales))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.gpDateLocation = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.gpDateLocationEnd = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.gpInmateNameID = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.gpInmateNameIDEnd = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPurchaseGroupHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUserLastNameHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPClass1TTLHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblgpDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblgpLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblgpResidentID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblgpResidentName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblGroupAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUserLastName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblItemGroup = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblgpTTLAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblgpTotalAmountFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDailyTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrandTTLFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrandTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPurchaseGroupHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserLastNameHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPClass1TTLHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblgpDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblgpLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblgpResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblgpResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItemGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblgpTTLAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblgpTotalAmountFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDailyTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrandTTLFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnCount = 2
        Me.Detail.ColumnDirection = GrapeCity.ActiveReports.SectionReportModel.ColumnDirection.AcrossDown
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGroupAmount, Me.lblUserLastName, Me.lblItemGroup})
        Me.Detail.Height = 0.2618056!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape1, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.lblSubTitle})
        Me.ReportHeader.Height = 1.072222!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGrandTTLFTR, Me.lblGrandTotal})
        Me.ReportFooter.Height = 0.2388889!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape15, Me.Shape14, Me.lblTitlePerPage, Me.lblPurchaseGroupHDR, Me.lblUserLastNameHDR, Me.lblPClass1TTLHDR, Me.Label1, Me.Label2, Me.Label3, Me.Line5, Me.Line4, Me.Line3, Me.Line2})
        Me.PageHeader.Height = 0.5625!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2597222!
        Me.PageFooter.Name = "PageFooter"
        '
        'gpDateLocation
        '
        Me.gpDateLocation.ColumnGroupKeepTogether = True
        Me.gpDateLocation.ColumnLayout = False
        Me.gpDateLocation.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label4, Me.Label5, Me.lblgpDate, Me.lblgpLocation})
        Me.gpDateLocation.DataField = "Date"
        Me.gpDateLocation.Height = 0.1875!
        Me.gpDateLocation.Name = "gpDateLocation"
        Me.gpDateLocation.NewColumn = GrapeCity.ActiveReports.SectionReportModel.NewColumn.BeforeAfter
        '
        'gpDateLocationEnd
        '
        Me.gpDateLocationEnd.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDailyTotal, Me.Label7})
        Me.gpDateLocationEnd.Height = 0.3534722!
        Me.gpDateLocationEnd.Name = "gpDateLocationEnd"
        '
        'gpInmateNameID
        '
        Me.gpInmateNameID.ColumnGroupKeepTogether = True
        Me.gpInmateNameID.ColumnLayout = False
        Me.gpInmateNameID.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblgpResidentID, Me.lblgpResidentName})
        Me.gpInmateNameID.DataField = "EntityID"
        Me.gpInmateNameID.Height = 0.2388889!
        Me.gpInmateNameID.Name = "gpInmateNameID"
        Me.gpInmateNameID.NewColumn = GrapeCity.ActiveReports.SectionReportModel.NewColumn.BeforeAfter
        '
        'gpInmateNameIDEnd
        '
        Me.gpInmateNameIDEnd.ColumnLayout = False
        Me.gpInmateNameIDEnd.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblgpTTLAmount, Me.lblgpTotalAmountFTR})
        Me.gpInmateNameIDEnd.Height = 0.2909722!
        Me.gpInmateNameIDEnd.Name = "gpInmateNameIDEnd"
        Me.gpInmateNameIDEnd.NewColumn = GrapeCity.ActiveReports.SectionReportModel.NewColumn.BeforeAfter
        '
        'Shape1
        '
        Me.Shape1.Height = 0.625!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0!
        Me.Shape1.Width = 6.3125!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.375!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "font-size: 9.75pt; text-align: center; vertical-align: middle"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Width = 5.5!
        '
        'Shape15
        '
        Me.Shape15.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape15.Height = 0.1875!
        Me.Shape15.Left = 3.3125!
        Me.Shape15.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape15.Top = 0.375!
        Me.Shape15.Width = 3.0625!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 3.168!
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
        'lblPurchaseGroupHDR
        '
        Me.lblPurchaseGroupHDR.Height = 0.2!
        Me.lblPurchaseGroupHDR.HyperLink = Nothing
        Me.lblPurchaseGroupHDR.Left = 0.0625!
        Me.lblPurchaseGroupHDR.Name = "lblPurchaseGroupHDR"
        Me.lblPurchaseGroupHDR.Style = "text-align: left"
        Me.lblPurchaseGroupHDR.Text = "PClass"
        Me.lblPurchaseGroupHDR.Top = 0.375!
        Me.lblPurchaseGroupHDR.Width = 1.0625!
        '
        'lblUserLastNameHDR
        '
        Me.lblUserLastNameHDR.Height = 0.2!
        Me.lblUserLastNameHDR.HyperLink = Nothing
        Me.lblUserLastNameHDR.Left = 1.1875!
        Me.lblUserLastNameHDR.Name = "lblUserLastNameHDR"
        Me.lblUserLastNameHDR.Style = "text-align: left"
        Me.lblUserLastNameHDR.Text = "Officer"
        Me.lblUserLastNameHDR.Top = 0.375!
        Me.lblUserLastNameHDR.Width = 1.03125!
        '
        'lblPClass1TTLHDR
        '
        Me.lblPClass1TTLHDR.Height = 0.2!
        Me.lblPClass1TTLHDR.HyperLink = Nothing
        Me.lblPClass1TTLHDR.Left = 2.3125!
        Me.lblPClass1TTLHDR.Name = "lblPClass1TTLHDR"
        Me.lblPClass1TTLHDR.Style = "text-align: right"
        Me.lblPClass1TTLHDR.Text = "Amount"
        Me.lblPClass1TTLHDR.Top = 0.375!
        Me.lblPClass1TTLHDR.Width = 0.90625!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.4375!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right"
        Me.Label1.Text = "Amount"
        Me.Label1.Top = 0.375!
        Me.Label1.Width = 0.9375!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 4.3125!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: left"
        Me.Label2.Text = "Officer"
        Me.Label2.Top = 0.375!
        Me.Label2.Width = 0.90625!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 3.3125!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: left"
        Me.Label3.Text = "PClass"
        Me.Label3.Top = 0.375!
        Me.Label3.Width = 0.90625!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 3.3125!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.375!
        Me.Line5.Width = 3.0625!
        Me.Line5.X1 = 3.3125!
        Me.Line5.X2 = 6.375!
        Me.Line5.Y1 = 0.375!
        Me.Line5.Y2 = 0.375!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 3.3125!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.5625!
        Me.Line4.Width = 3.0625!
        Me.Line4.X1 = 3.3125!
        Me.Line4.X2 = 6.375!
        Me.Line4.Y1 = 0.5625!
        Me.Line4.Y2 = 0.5625!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 3.1575!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 3.22!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 3.1575!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 3.22!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'Label4
        '
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 1.6875!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-weight: bold; text-align: left"
        Me.Label4.Text = "LOCATION:"
        Me.Label4.Top = 0!
        Me.Label4.Width = 0.8125!
        '
        'Label5
        '
        Me.Label5.Height = 0.2!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.0625!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-weight: bold; text-align: left"
        Me.Label5.Text = "DATE:"
        Me.Label5.Top = 0!
        Me.Label5.Width = 0.5!
        '
        'lblgpDate
        '
        Me.lblgpDate.Height = 0.2!
        Me.lblgpDate.HyperLink = Nothing
        Me.lblgpDate.Left = 0.5625!
        Me.lblgpDate.Name = "lblgpDate"
        Me.lblgpDate.Style = "font-weight: bold; text-align: left"
        Me.lblgpDate.Text = "12/31/2009"
        Me.lblgpDate.Top = 0!
        Me.lblgpDate.Width = 0.8125!
        '
        'lblgpLocation
        '
        Me.lblgpLocation.Height = 0.2!
        Me.lblgpLocation.HyperLink = Nothing
        Me.lblgpLocation.Left = 2.5!
        Me.lblgpLocation.Name = "lblgpLocation"
        Me.lblgpLocation.Style = "font-weight: bold; text-align: left"
        Me.lblgpLocation.Text = "*"
        Me.lblgpLocation.Top = 0!
        Me.lblgpLocation.Width = 0.5625!
        '
        'lblgpResidentID
        '
        Me.lblgpResidentID.Height = 0.2!
        Me.lblgpResidentID.HyperLink = Nothing
        Me.lblgpResidentID.Left = 3.3125!
        Me.lblgpResidentID.Name = "lblgpResidentID"
        Me.lblgpResidentID.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.lblgpResidentID.Text = "ResidentID"
        Me.lblgpResidentID.Top = 0!
        Me.lblgpResidentID.Width = 1.4375!
        '
        'lblgpResidentName
        '
        Me.lblgpResidentName.Height = 0.1875!
        Me.lblgpResidentName.Left = 0.0625!
        Me.lblgpResidentName.Name = "lblgpResidentName"
        Me.lblgpResidentName.Style = "font-weight: bold"
        Me.lblgpResidentName.Text = "RESIDENT NAME"
        Me.lblgpResidentName.Top = 0!
        Me.lblgpResidentName.Width = 3.125!
        '
        'lblGroupAmount
        '
        Me.lblGroupAmount.Height = 0.2!
        Me.lblGroupAmount.HyperLink = Nothing
        Me.lblGroupAmount.Left = 2.25!
        Me.lblGroupAmount.Name = "lblGroupAmount"
        Me.lblGroupAmount.Style = "text-align: right"
        Me.lblGroupAmount.Text = "Amount"
        Me.lblGroupAmount.Top = 0!
        Me.lblGroupAmount.Width = 0.90625!
        '
        'lblUserLastName
        '
        Me.lblUserLastName.Height = 0.1875!
        Me.lblUserLastName.Left = 1.1875!
        Me.lblUserLastName.Name = "lblUserLastName"
        Me.lblUserLastName.Text = "Officer"
        Me.lblUserLastName.Top = 0!
        Me.lblUserLastName.Width = 1.0!
        '
        'lblItemGroup
        '
        Me.lblItemGroup.Height = 0.2!
        Me.lblItemGroup.Left = 0.0625!
        Me.lblItemGroup.Name = "lblItemGroup"
        Me.lblItemGroup.Text = "PClass"
        Me.lblItemGroup.Top = 0!
        Me.lblItemGroup.Width = 1.0625!
        '
        'lblgpTTLAmount
        '
        Me.lblgpTTLAmount.Height = 0.2!
        Me.lblgpTTLAmount.HyperLink = Nothing
        Me.lblgpTTLAmount.Left = 2.25!
        Me.lblgpTTLAmount.Name = "lblgpTTLAmount"
        Me.lblgpTTLAmount.Style = "font-weight: bold; text-align: right"
        Me.lblgpTTLAmount.Text = "Amount"
        Me.lblgpTTLAmount.Top = 0!
        Me.lblgpTTLAmount.Width = 0.90625!
        '
        'lblgpTotalAmountFTR
        '
        Me.lblgpTotalAmountFTR.Height = 0.2!
        Me.lblgpTotalAmountFTR.HyperLink = Nothing
        Me.lblgpTotalAmountFTR.Left = 1.1875!
        Me.lblgpTotalAmountFTR.Name = "lblgpTotalAmountFTR"
        Me.lblgpTotalAmountFTR.Style = "font-weight: bold; text-align: left"
        Me.lblgpTotalAmountFTR.Text = "TOTAL:"
        Me.lblgpTotalAmountFTR.Top = 0!
        Me.lblgpTotalAmountFTR.Width = 1.03125!
        '
        'lblDailyTotal
        '
        Me.lblDailyTotal.Height = 0.2!
        Me.lblDailyTotal.HyperLink = Nothing
        Me.lblDailyTotal.Left = 2.25!
        Me.lblDailyTotal.Name = "lblDailyTotal"
        Me.lblDailyTotal.Style = "font-weight: bold; text-align: right"
        Me.lblDailyTotal.Text = "Amount"
        Me.lblDailyTotal.Top = 0!
        Me.lblDailyTotal.Width = 0.90625!
        '
        'Label7
        '
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 1.1875!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-weight: bold; text-align: left"
        Me.Label7.Text = "DAILY TOTAL:"
        Me.Label7.Top = 0!
        Me.Label7.Width = 1.03125!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.75!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0!
        Me.lblSiteName.Width = 3.1875!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.375!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.0625!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0!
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
        Me.lblPrintDate.Top = 0!
        Me.lblPrintDate.Width = 1.625!
        '
        'lblGrandTTLFTR
        '
        Me.lblGrandTTLFTR.Height = 0.2!
        Me.lblGrandTTLFTR.HyperLink = Nothing
        Me.lblGrandTTLFTR.Left = 3.875!
        Me.lblGrandTTLFTR.Name = "lblGrandTTLFTR"
        Me.lblGrandTTLFTR.Style = "font-weight: bold; text-align: left"
        Me.lblGrandTTLFTR.Text = "GRAND TOTAL:"
        Me.lblGrandTTLFTR.Top = 0!
        Me.lblGrandTTLFTR.Width = 1.28125!
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.Height = 0.2!
        Me.lblGrandTotal.HyperLink = Nothing
        Me.lblGrandTotal.Left = 5.1875!
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Style = "font-weight: bold; text-align: right"
        Me.lblGrandTotal.Text = "Amount"
        Me.lblGrandTotal.Top = 0!
        Me.lblGrandTotal.Width = 1.1875!
        '
        'rptCommissaryDailySales
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.479167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.gpDateLocation)
        Me.Sections.Add(Me.gpInmateNameID)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.gpInmateNameIDEnd)
        Me.Sections.Add(Me.gpDateLocationEnd)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPurchaseGroupHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserLastNameHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPClass1TTLHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblgpDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblgpLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblgpResidentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblgpResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItemGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblgpTTLAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblgpTotalAmountFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDailyTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrandTTLFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
