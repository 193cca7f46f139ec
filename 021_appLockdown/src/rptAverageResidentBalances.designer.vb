Imports GrapeCity.ActiveReports

Partial Class rptAverageResidentBalances
	Inherits GrapeCity.ActiveReports.SectionReport

    ' NOTE: The following procedure is required by the ActiveReports Designer
    ' It can be modified using the ActiveReports Designer.
    ' Do not modify it using the code editor.
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
	Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private lblResidentID As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private lblResidentName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private lblTotalDays As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private lblDepAverage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private lblBalAverage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private lblCurrentBalance As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private Label20 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAverageResidentBalances))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalDays = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDepAverage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalAverage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCurrentBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDepAverage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalAverage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCurrentBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label14, Me.Label15, Me.Label16, Me.lblResidentID, Me.lblResidentName, Me.lblTotalDays, Me.Label17, Me.Label18, Me.Label19, Me.lblDepAverage, Me.lblBalAverage, Me.lblCurrentBalance, Me.Label20, Me.Label21, Me.Label22})
        Me.Detail.Name = "Detail"
        Me.Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-weight: bold; text-align: left"
        Me.Label14.Text = "Resident ID :"
        Me.Label14.Top = 0!
        Me.Label14.Width = 1.75!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 0!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-weight: bold; text-align: left"
        Me.Label15.Text = "Resident Name :"
        Me.Label15.Top = 0.1979167!
        Me.Label15.Width = 1.75!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 0!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-weight: bold; text-align: left"
        Me.Label16.Text = "Total Number of Days :"
        Me.Label16.Top = 0.3958333!
        Me.Label16.Width = 1.75!
        '
        'lblResidentID
        '
        Me.lblResidentID.Height = 0.2!
        Me.lblResidentID.HyperLink = Nothing
        Me.lblResidentID.Left = 2.375!
        Me.lblResidentID.Name = "lblResidentID"
        Me.lblResidentID.Style = "text-align: left"
        Me.lblResidentID.Text = "123456789"
        Me.lblResidentID.Top = 0!
        Me.lblResidentID.Width = 3.5!
        '
        'lblResidentName
        '
        Me.lblResidentName.Height = 0.2!
        Me.lblResidentName.HyperLink = Nothing
        Me.lblResidentName.Left = 2.375!
        Me.lblResidentName.Name = "lblResidentName"
        Me.lblResidentName.Style = "text-align: left"
        Me.lblResidentName.Text = "John Smith"
        Me.lblResidentName.Top = 0.1875!
        Me.lblResidentName.Width = 3.5!
        '
        'lblTotalDays
        '
        Me.lblTotalDays.Height = 0.2!
        Me.lblTotalDays.HyperLink = Nothing
        Me.lblTotalDays.Left = 2.375!
        Me.lblTotalDays.Name = "lblTotalDays"
        Me.lblTotalDays.Style = "text-align: left"
        Me.lblTotalDays.Text = "999"
        Me.lblTotalDays.Top = 0.3958334!
        Me.lblTotalDays.Width = 3.5!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 0!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-weight: bold; text-align: left"
        Me.Label17.Text = "Average Deposit Amount :"
        Me.Label17.Top = 0.5989584!
        Me.Label17.Width = 2.3125!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 0!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-weight: bold; text-align: left"
        Me.Label18.Text = "Average Balance :"
        Me.Label18.Top = 0.8125!
        Me.Label18.Width = 2.3125!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 0!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-weight: bold; text-align: left"
        Me.Label19.Text = "Current Balance :"
        Me.Label19.Top = 1.015625!
        Me.Label19.Width = 2.3125!
        '
        'lblDepAverage
        '
        Me.lblDepAverage.Height = 0.2!
        Me.lblDepAverage.HyperLink = Nothing
        Me.lblDepAverage.Left = 2.375!
        Me.lblDepAverage.Name = "lblDepAverage"
        Me.lblDepAverage.Style = "text-align: left"
        Me.lblDepAverage.Text = "$100.99"
        Me.lblDepAverage.Top = 0.609375!
        Me.lblDepAverage.Width = 1.75!
        '
        'lblBalAverage
        '
        Me.lblBalAverage.Height = 0.2!
        Me.lblBalAverage.HyperLink = Nothing
        Me.lblBalAverage.Left = 2.375!
        Me.lblBalAverage.Name = "lblBalAverage"
        Me.lblBalAverage.Style = "text-align: left"
        Me.lblBalAverage.Text = "$100.99"
        Me.lblBalAverage.Top = 0.8125!
        Me.lblBalAverage.Width = 1.75!
        '
        'lblCurrentBalance
        '
        Me.lblCurrentBalance.Height = 0.2!
        Me.lblCurrentBalance.HyperLink = Nothing
        Me.lblCurrentBalance.Left = 2.375!
        Me.lblCurrentBalance.Name = "lblCurrentBalance"
        Me.lblCurrentBalance.Style = "text-align: left"
        Me.lblCurrentBalance.Text = "$100.99"
        Me.lblCurrentBalance.Top = 1.015625!
        Me.lblCurrentBalance.Width = 1.75!
        '
        'Label20
        '
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 1.75!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "text-align: left"
        Me.Label20.Text = ""
        Me.Label20.Top = 0!
        Me.Label20.Width = 0.0625!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 1.75!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "text-align: left"
        Me.Label21.Text = ""
        Me.Label21.Top = 0.198!
        Me.Label21.Width = 0.0625!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 1.75!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "text-align: left"
        Me.Label22.Text = ""
        Me.Label22.Top = 0.396!
        Me.Label22.Width = 0.0625!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblSubTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.Shape14})
        Me.PageHeader.Height = 1.427083!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5625!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.5!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.5!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.125!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.125!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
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
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.125!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.25!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.25!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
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
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.25!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(105, 105, 105)
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5625!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 1.25!
        Me.Shape14.Width = 6.5625!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2618056!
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
        Me.lblPrintDate.Height = 0.2625!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0!
        Me.lblPrintDate.Width = 1.125!
        '
        'rptAverageResidentBalances
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.510417!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDepAverage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalAverage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCurrentBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
