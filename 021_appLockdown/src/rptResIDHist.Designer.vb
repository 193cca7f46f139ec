Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Controls

Partial Public Class rptResIDHist
    Inherits SectionReport

    Private Sub InitializeComponent()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResIDHist))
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
            Me.txtResName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
            Me.txtResLocation = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
            Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
            Me.lblTelPin = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
            Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.lblIDHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
            Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
            Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.lblUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
            Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
            Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
            Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
            CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtResName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.lblTelPin, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.lblIDHeader, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.lblUser, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'Detail
            '
            Me.Detail.ColumnSpacing = 0!
            Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDate, Me.lblUser, Me.lblID})
            Me.Detail.Height = 0.2076389!
            Me.Detail.Name = "Detail"
            '
            'ReportHeader
            '
            Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.txtResName, Me.txtResLocation, Me.Shape1, Me.lblTelPin})
            Me.ReportHeader.Height = 1.697222!
            Me.ReportHeader.Name = "ReportHeader"
            '
            'ReportFooter
            '
            Me.ReportFooter.Height = 0.25!
            Me.ReportFooter.Name = "ReportFooter"
            Me.ReportFooter.Visible = False
            '
            'PageHeader
            '
            Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label1, Me.Label2, Me.lblIDHeader, Me.Line3, Me.Line2})
            Me.PageHeader.Height = 0.5826389!
            Me.PageHeader.Name = "PageHeader"
            '
            'PageFooter
            '
            Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
            Me.PageFooter.Height = 0.2708333!
            Me.PageFooter.Name = "PageFooter"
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
            'txtResName
            '
            Me.txtResName.Height = 0.3125!
            Me.txtResName.Left = 0.125!
            Me.txtResName.Name = "txtResName"
            Me.txtResName.Style = "font-size: 16pt; text-align: center; ddo-char-set: 1"
            Me.txtResName.Text = "198712312:  JOHN DOE"
            Me.txtResName.Top = 0.9375!
            Me.txtResName.Width = 6.1875!
            '
            'txtResLocation
            '
            Me.txtResLocation.Height = 0.25!
            Me.txtResLocation.Left = 0.125!
            Me.txtResLocation.Name = "txtResLocation"
            Me.txtResLocation.Style = "font-size: 12pt; text-align: center; ddo-char-set: 1"
            Me.txtResLocation.Text = "BLDG A  WING B ROOM C BUNK 3"
            Me.txtResLocation.Top = 1.25!
            Me.txtResLocation.Width = 6.1875!
            '
            'Shape1
            '
            Me.Shape1.Height = 0.5!
            Me.Shape1.Left = 0.0625!
            Me.Shape1.Name = "Shape1"
            Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, System.Nullable(Of Single)))
            Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
            Me.Shape1.Top = 0.0625!
            Me.Shape1.Width = 6.3125!
            '
            'lblTelPin
            '
            Me.lblTelPin.Height = 0.2!
            Me.lblTelPin.HyperLink = Nothing
            Me.lblTelPin.Left = 1.4375!
            Me.lblTelPin.Name = "lblTelPin"
            Me.lblTelPin.Style = "text-align: center; vertical-align: top; white-space: nowrap"
            Me.lblTelPin.Text = "Telephone PIN # "
            Me.lblTelPin.Top = 1.5!
            Me.lblTelPin.Visible = False
            Me.lblTelPin.Width = 3.65625!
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
            Me.Shape14.Width = 6.3125!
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
            'Label1
            '
            Me.Label1.Height = 0.2!
            Me.Label1.HyperLink = Nothing
            Me.Label1.Left = 0.0625!
            Me.Label1.Name = "Label1"
            Me.Label1.Style = "text-align: center; vertical-align: middle; white-space: nowrap"
            Me.Label1.Text = "Date"
            Me.Label1.Top = 0.375!
            Me.Label1.Width = 0.75!
            '
            'Label2
            '
            Me.Label2.Height = 0.2!
            Me.Label2.HyperLink = Nothing
            Me.Label2.Left = 2.3125!
            Me.Label2.Name = "Label2"
            Me.Label2.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
            Me.Label2.Text = "User"
            Me.Label2.Top = 0.375!
            Me.Label2.Width = 0.75!
            '
            'lblIDHeader
            '
            Me.lblIDHeader.Height = 0.2!
            Me.lblIDHeader.HyperLink = Nothing
            Me.lblIDHeader.Left = 0.875!
            Me.lblIDHeader.Name = "lblIDHeader"
            Me.lblIDHeader.Style = "text-align: left; vertical-align: middle; white-space: nowrap"
            Me.lblIDHeader.Text = "ID"
            Me.lblIDHeader.Top = 0.375!
            Me.lblIDHeader.Width = 0.75!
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
            'Line2
            '
            Me.Line2.Height = 0!
            Me.Line2.Left = 0.0625!
            Me.Line2.LineWeight = 1.0!
            Me.Line2.Name = "Line2"
            Me.Line2.Top = 0.5625!
            Me.Line2.Width = 6.3125!
            Me.Line2.X1 = 0.0625!
            Me.Line2.X2 = 6.375!
            Me.Line2.Y1 = 0.5625!
            Me.Line2.Y2 = 0.5625!
            '
            'lblDate
            '
            Me.lblDate.Height = 0.2!
            Me.lblDate.HyperLink = Nothing
            Me.lblDate.Left = 0.0625!
            Me.lblDate.Name = "lblDate"
            Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
            Me.lblDate.Text = "Date"
            Me.lblDate.Top = 0!
            Me.lblDate.Width = 0.75!
            '
            'lblUser
            '
            Me.lblUser.Height = 0.2!
            Me.lblUser.HyperLink = Nothing
            Me.lblUser.Left = 2.34375!
            Me.lblUser.Name = "lblUser"
            Me.lblUser.Style = "text-align: left; vertical-align: top; white-space: nowrap"
            Me.lblUser.Text = "User"
            Me.lblUser.Top = 0!
            Me.lblUser.Width = 3.65625!
            '
            'lblID
            '
            Me.lblID.Height = 0.2!
            Me.lblID.HyperLink = Nothing
            Me.lblID.Left = 0.875!
            Me.lblID.Name = "lblID"
            Me.lblID.Style = "text-align: left; vertical-align: top; white-space: nowrap"
            Me.lblID.Text = "ID"
            Me.lblID.Top = 0!
            Me.lblID.Width = 1.3125!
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
            'rptResIDHist
            '
            Me.MasterReport = False
            Me.PageSettings.PaperHeight = 11.0!
            Me.PageSettings.PaperWidth = 8.5!
            Me.PrintWidth = 6.458333!
            Me.Sections.Add(Me.ReportHeader)
            Me.Sections.Add(Me.PageHeader)
            Me.Sections.Add(Me.Detail)
            Me.Sections.Add(Me.PageFooter)
            Me.Sections.Add(Me.ReportFooter)
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
                    "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
            CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtResName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtResLocation, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.lblTelPin, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.lblIDHeader, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.lblUser, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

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
    Private txtResName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtResLocation As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTelPin As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblIDHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
End Class
