' Produces a day-by-day summary of bond money from StartDate to EndDate: cash, fees, credit card,
' credit card fees and paper bond amounts for each day, optional per-bond lines, and grand totals
' at the end. The report is unbound. FetchData emits one day record, then one record per bond of
' that day from a locked enumerator, and sets the unbound Date field so GroupHeader1 and
' GroupFooter1 break on each day. While loading a day, FetchData fills BondIDs with one BondTotals
' per bond and queues a day-level BondTotals in FooterValues. Detail_Format reads BondIDs for the
' bond rows, and GroupFooter1_Format dequeues the day figures. Callers set StartDate, EndDate,
' AgencyID, ShowDetails, Title and SubTitle before the report runs, since StartDate seeds the day
' counter and the others are read while records are fetched and formatted.
Imports libLockdown
Imports GrapeCity.ActiveReports


''' <summary>
''' The layout built in InitializeComponent has a report header title box, a page header with column
''' captions, a zero-height Date group header, bond detail rows, a per-day group footer, a page
''' footer with page numbers, and a report footer with grand totals.
''' </summary>
Public Class rptBondPaidSummary
    Inherits GrapeCity.ActiveReports.SectionReport

    #Region "ActiveReports Designer generated code"

    ''' <summary>
    ''' Only builds the layout; no data is read until the report runs and its events fire.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptBondPaidSummary))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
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
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBondDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtInfo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCashDetail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCashFeeDetail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCreditCardDetail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBondsmanDetail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCreditCardFeeDetail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBondCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashFees = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCash = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCreditCard = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCreditCardFees = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBondsman = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupTotalLine = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalBondCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCash = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCashFees = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCreditCard = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCreditCardFees = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalPaperBonds = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBondDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashFeeDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditCardDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBondsmanDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditCardFeeDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBondCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditCardFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBondsman, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalBondCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCashFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCreditCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCreditCardFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalPaperBonds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblBondDate, Me.txtInfo, Me.txtName, Me.lblCashDetail, Me.lblCashFeeDetail, Me.lblCreditCardDetail, Me.lblBondsmanDetail, Me.lblCreditCardFeeDetail})
        Me.Detail.Height = 0.28125!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblSubTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.03125!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalBondCount, Me.lblTotalCash, Me.lblTotalCashFees, Me.lblTotalCreditCard, Me.lblTotalCreditCardFees, Me.lblTotalPaperBonds})
        Me.ReportFooter.Height = 0.71875!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Line2, Me.Line3, Me.Label9, Me.Label11, Me.Label12, Me.Label14, Me.Label16, Me.Label20, Me.Label22})
        Me.PageHeader.Height = 0.8236111!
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
        Me.GroupHeader1.DataField = "Date"
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblBondCount, Me.lblDate, Me.lblCashFees, Me.lblCash, Me.lblCreditCard, Me.lblCreditCardFees, Me.lblBondsman, Me.GroupTotalLine})
        Me.GroupFooter1.Height = 0.28125!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5625!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.0!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.375!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.0!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.625!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.625!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.75!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.625!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.75!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.75!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.625!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.75!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5625!
        Me.Shape1.Left = 0.5625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 8.875!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.9375!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 8.875!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 8.9375!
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
        Me.Line3.Width = 8.875!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 8.9375!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.1875!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: left; white-space: nowrap"
        Me.Label9.Text = "Date"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.5!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 1.75!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: right; white-space: nowrap"
        Me.Label11.Text = "Cash"
        Me.Label11.Top = 0.375!
        Me.Label11.Width = 0.875!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 2.5!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: right; white-space: nowrap"
        Me.Label12.Text = "Fees"
        Me.Label12.Top = 0.375!
        Me.Label12.Width = 0.8125!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 3.3125!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: right; white-space: nowrap"
        Me.Label14.Text = "Credit Card"
        Me.Label14.Top = 0.375!
        Me.Label14.Width = 0.875!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 4.0625!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: right; white-space: nowrap"
        Me.Label16.Text = "CC Fees"
        Me.Label16.Top = 0.375!
        Me.Label16.Width = 0.8125!
        '
        'Label20
        '
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 4.9375!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "text-align: right; white-space: nowrap"
        Me.Label20.Text = "Paper Bonds"
        Me.Label20.Top = 0.375!
        Me.Label20.Width = 0.875!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 5.9375!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "text-align: right; white-space: nowrap"
        Me.Label22.Text = "Bonds"
        Me.Label22.Top = 0.375!
        Me.Label22.Width = 0.625!
        '
        'lblBondDate
        '
        Me.lblBondDate.DataField = "Date"
        Me.lblBondDate.Height = 0.2!
        Me.lblBondDate.HyperLink = Nothing
        Me.lblBondDate.Left = 0.0625!
        Me.lblBondDate.Name = "lblBondDate"
        Me.lblBondDate.Style = "text-align: left; white-space: nowrap"
        Me.lblBondDate.Text = "12/20/2010"
        Me.lblBondDate.Top = 0.0625!
        Me.lblBondDate.Width = 0.75!
        '
        'txtInfo
        '
        Me.txtInfo.Height = 0.2!
        Me.txtInfo.Left = 5.875!
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.Top = 0.0625!
        Me.txtInfo.Width = 1.625!
        '
        'txtName
        '
        Me.txtName.Height = 0.2!
        Me.txtName.Left = 0.8125!
        Me.txtName.Name = "txtName"
        Me.txtName.Top = 0.0625!
        Me.txtName.Width = 1.25!
        '
        'lblCashDetail
        '
        Me.lblCashDetail.Height = 0.1875!
        Me.lblCashDetail.Left = 2.0!
        Me.lblCashDetail.Name = "lblCashDetail"
        Me.lblCashDetail.Style = "text-align: right"
        Me.lblCashDetail.Text = "$XXXXX.XX"
        Me.lblCashDetail.Top = 0.0625!
        Me.lblCashDetail.Width = 0.688!
        '
        'lblCashFeeDetail
        '
        Me.lblCashFeeDetail.Height = 0.1875!
        Me.lblCashFeeDetail.Left = 2.75!
        Me.lblCashFeeDetail.Name = "lblCashFeeDetail"
        Me.lblCashFeeDetail.Style = "text-align: right"
        Me.lblCashFeeDetail.Text = "$XXXXX.XX"
        Me.lblCashFeeDetail.Top = 0.0625!
        Me.lblCashFeeDetail.Width = 0.6875!
        '
        'lblCreditCardDetail
        '
        Me.lblCreditCardDetail.Height = 0.1875!
        Me.lblCreditCardDetail.Left = 3.5!
        Me.lblCreditCardDetail.Name = "lblCreditCardDetail"
        Me.lblCreditCardDetail.Style = "text-align: right"
        Me.lblCreditCardDetail.Text = "$XXXXX.XX"
        Me.lblCreditCardDetail.Top = 0.0625!
        Me.lblCreditCardDetail.Width = 0.6879997!
        '
        'lblBondsmanDetail
        '
        Me.lblBondsmanDetail.Height = 0.1875!
        Me.lblBondsmanDetail.Left = 5.0!
        Me.lblBondsmanDetail.Name = "lblBondsmanDetail"
        Me.lblBondsmanDetail.Style = "text-align: right"
        Me.lblBondsmanDetail.Text = "$XXXXX.XX"
        Me.lblBondsmanDetail.Top = 0.0625!
        Me.lblBondsmanDetail.Width = 0.75!
        '
        'lblCreditCardFeeDetail
        '
        Me.lblCreditCardFeeDetail.Height = 0.1875!
        Me.lblCreditCardFeeDetail.Left = 4.25!
        Me.lblCreditCardFeeDetail.Name = "lblCreditCardFeeDetail"
        Me.lblCreditCardFeeDetail.Style = "text-align: right"
        Me.lblCreditCardFeeDetail.Text = "$XXXXX.XX"
        Me.lblCreditCardFeeDetail.Top = 0.0625!
        Me.lblCreditCardFeeDetail.Width = 0.6875!
        '
        'lblBondCount
        '
        Me.lblBondCount.DataField = "Date"
        Me.lblBondCount.Height = 0.2!
        Me.lblBondCount.HyperLink = Nothing
        Me.lblBondCount.Left = 5.875!
        Me.lblBondCount.Name = "lblBondCount"
        Me.lblBondCount.Style = "text-align: right; white-space: nowrap"
        Me.lblBondCount.Text = "XX"
        Me.lblBondCount.Top = 0.0625!
        Me.lblBondCount.Width = 0.677083!
        '
        'lblDate
        '
        Me.lblDate.DataField = "Date"
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: left; white-space: nowrap"
        Me.lblDate.Text = "12/20/2010"
        Me.lblDate.Top = 0.0625!
        Me.lblDate.Width = 0.75!
        '
        'lblCashFees
        '
        Me.lblCashFees.Height = 0.2!
        Me.lblCashFees.Left = 2.6875!
        Me.lblCashFees.Name = "lblCashFees"
        Me.lblCashFees.Style = "text-align: right"
        Me.lblCashFees.Text = "$XXXXX.XX"
        Me.lblCashFees.Top = 0.0625!
        Me.lblCashFees.Width = 0.688!
        '
        'lblCash
        '
        Me.lblCash.Height = 0.2!
        Me.lblCash.Left = 1.875!
        Me.lblCash.Name = "lblCash"
        Me.lblCash.Style = "text-align: right"
        Me.lblCash.Text = "$XXXXX.XX"
        Me.lblCash.Top = 0.0625!
        Me.lblCash.Width = 0.813!
        '
        'lblCreditCard
        '
        Me.lblCreditCard.Height = 0.2!
        Me.lblCreditCard.Left = 3.375!
        Me.lblCreditCard.Name = "lblCreditCard"
        Me.lblCreditCard.Style = "text-align: right"
        Me.lblCreditCard.Text = "$XXXXX.XX"
        Me.lblCreditCard.Top = 0.0625!
        Me.lblCreditCard.Width = 0.813!
        '
        'lblCreditCardFees
        '
        Me.lblCreditCardFees.Height = 0.2!
        Me.lblCreditCardFees.Left = 4.1875!
        Me.lblCreditCardFees.Name = "lblCreditCardFees"
        Me.lblCreditCardFees.Style = "text-align: right"
        Me.lblCreditCardFees.Text = "$XXXXX.XX"
        Me.lblCreditCardFees.Top = 0.0625!
        Me.lblCreditCardFees.Width = 0.75!
        '
        'lblBondsman
        '
        Me.lblBondsman.Height = 0.2!
        Me.lblBondsman.Left = 4.9375!
        Me.lblBondsman.Name = "lblBondsman"
        Me.lblBondsman.Style = "text-align: right"
        Me.lblBondsman.Text = "$XXXXX.XX"
        Me.lblBondsman.Top = 0.0625!
        Me.lblBondsman.Width = 0.813!
        '
        'GroupTotalLine
        '
        Me.GroupTotalLine.Height = 0.0!
        Me.GroupTotalLine.Left = 0.0625!
        Me.GroupTotalLine.LineWeight = 1.0!
        Me.GroupTotalLine.Name = "GroupTotalLine"
        Me.GroupTotalLine.Top = 0.0625!
        Me.GroupTotalLine.Width = 6.5!
        Me.GroupTotalLine.X1 = 0.0625!
        Me.GroupTotalLine.X2 = 6.5625!
        Me.GroupTotalLine.Y1 = 0.0625!
        Me.GroupTotalLine.Y2 = 0.0625!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.75!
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
        Me.Line1.Width = 7.3125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 7.375!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 6.375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 7.0625!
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
        'lblTotalBondCount
        '
        Me.lblTotalBondCount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalBondCount.Height = 0.2!
        Me.lblTotalBondCount.HyperLink = Nothing
        Me.lblTotalBondCount.Left = 5.875!
        Me.lblTotalBondCount.Name = "lblTotalBondCount"
        Me.lblTotalBondCount.Style = "text-align: right"
        Me.lblTotalBondCount.Text = "Total"
        Me.lblTotalBondCount.Top = 0.1875!
        Me.lblTotalBondCount.Width = 0.6875!
        '
        'lblTotalCash
        '
        Me.lblTotalCash.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCash.Height = 0.2!
        Me.lblTotalCash.HyperLink = Nothing
        Me.lblTotalCash.Left = 1.6875!
        Me.lblTotalCash.Name = "lblTotalCash"
        Me.lblTotalCash.Style = "text-align: right"
        Me.lblTotalCash.Text = "Total"
        Me.lblTotalCash.Top = 0.1875!
        Me.lblTotalCash.Width = 1.0!
        '
        'lblTotalCashFees
        '
        Me.lblTotalCashFees.Height = 0.2!
        Me.lblTotalCashFees.HyperLink = Nothing
        Me.lblTotalCashFees.Left = 2.375!
        Me.lblTotalCashFees.Name = "lblTotalCashFees"
        Me.lblTotalCashFees.Style = "text-align: right"
        Me.lblTotalCashFees.Text = "Total"
        Me.lblTotalCashFees.Top = 0.4375!
        Me.lblTotalCashFees.Width = 1.0!
        '
        'lblTotalCreditCard
        '
        Me.lblTotalCreditCard.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCreditCard.Height = 0.2!
        Me.lblTotalCreditCard.HyperLink = Nothing
        Me.lblTotalCreditCard.Left = 2.6875!
        Me.lblTotalCreditCard.Name = "lblTotalCreditCard"
        Me.lblTotalCreditCard.Style = "text-align: right"
        Me.lblTotalCreditCard.Text = "Total"
        Me.lblTotalCreditCard.Top = 0.1875!
        Me.lblTotalCreditCard.Width = 1.5!
        '
        'lblTotalCreditCardFees
        '
        Me.lblTotalCreditCardFees.Height = 0.2!
        Me.lblTotalCreditCardFees.HyperLink = Nothing
        Me.lblTotalCreditCardFees.Left = 4.0!
        Me.lblTotalCreditCardFees.Name = "lblTotalCreditCardFees"
        Me.lblTotalCreditCardFees.Style = "text-align: right"
        Me.lblTotalCreditCardFees.Text = "Total"
        Me.lblTotalCreditCardFees.Top = 0.4375!
        Me.lblTotalCreditCardFees.Width = 0.9375!
        '
        'lblTotalPaperBonds
        '
        Me.lblTotalPaperBonds.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalPaperBonds.Height = 0.2!
        Me.lblTotalPaperBonds.HyperLink = Nothing
        Me.lblTotalPaperBonds.Left = 4.1875!
        Me.lblTotalPaperBonds.Name = "lblTotalPaperBonds"
        Me.lblTotalPaperBonds.Style = "text-align: right"
        Me.lblTotalPaperBonds.Text = "$X,XXX,XXX.XX"
        Me.lblTotalPaperBonds.Top = 0.1875!
        Me.lblTotalPaperBonds.Width = 1.6875!
        '
        'rptBondPaidSummary
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;" & _
                    " font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" & _
                    " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;" & _
                    " font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBondDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashFeeDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditCardDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBondsmanDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditCardFeeDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBondCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditCardFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBondsman, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalBondCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCashFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCreditCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCreditCardFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalPaperBonds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' The sections are declared WithEvents so the Format handlers below can attach to them with
    ''' Handles.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    ''' <summary>
    ''' Groups on the unbound Date field; it has zero height and no controls, so it only marks where
    ''' each day starts.
    ''' </summary>
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    ''' <summary>
    ''' Holds the one-line totals for each day; its labels are filled from FooterValues.
    ''' </summary>
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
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
    ''' <summary>
    ''' Starts hidden in InitializeComponent; PageHeader_Format turns it on after the first page.
    ''' </summary>
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label20 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Bound to the Date field in InitializeComponent, but Detail_Format overwrites its text with
    ''' _DetailDate.
    ''' </summary>
    Private lblBondDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Receives the bond's bondsman names and cause number, one per line.
    ''' </summary>
    Private txtInfo As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCashDetail As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCashFeeDetail As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCreditCardDetail As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblBondsmanDetail As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCreditCardFeeDetail As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    ''' <summary>
    ''' Also bound to Date in InitializeComponent; GroupFooter1_Format replaces its text with the
    ''' day's bond count.
    ''' </summary>
    Private lblBondCount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCashFees As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCash As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCreditCard As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCreditCardFees As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblBondsman As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private GroupTotalLine As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' The report footer labels below are filled by ReportFooter_Format from the private running
    ''' totals.
    ''' </summary>
    Private lblTotalBondCount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalCash As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalCashFees As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalCreditCard As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalCreditCardFees As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalPaperBonds As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing

    #End Region

    #Region "Public Property Declarations"

    ''' <summary>
    ''' Zero selects every agency; any other value keeps only bonds whose SecEntityID matches.
    ''' </summary>
    Public Property AgencyID() As Integer
        Get
            Return _AgencyID
        End Get
        Set(ByVal Value As Integer)
            _AgencyID = Value
        End Set
    End Property


    ''' <summary>
    ''' Controls whether bond rows print and how each day footer is laid out; the backing field
    ''' defaults to False.
    ''' </summary>
    Public Property ShowDetails() As Object
        Get
            Return _ShowDetails
        End Get
        Set(ByVal Value As Object)
            ' The value is converted to Boolean on assignment, and a value that cannot be
            ' converted throws.
            _ShowDetails = Value
        End Set
    End Property


    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal Value As TransactionList)
            _Transactions = Value
            ' The list must not be Nothing. Setting it also gets an enumerator and loads its
            ' detail list right away.
            _TransactionEnumerator = _Transactions.GetEnumerator()
            _Transactions.LoadDetailList()
        End Set
    End Property

    ''' <summary>
    ''' Shown in the report header and, from the second page on, in the page header.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(Value As String)
            _sTitle = Value
            ' The title also becomes the document name.
            Me.Document.Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to an empty string, which keeps the subtitle label hidden.
    ''' </summary>
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(Value As String)
            _sSubTitle = Value
        End Set
    End Property


    ''' <summary>
    ''' First day loaded; FetchData moves forward one day each time it loads a day.
    ''' </summary>
    Public Property StartDate() As Date
        Get
            Return _StartDate
        End Get
        Set(ByVal Value As Date)
            _StartDate = Value
            ' Setting StartDate also resets the day counter, so set it before the report runs.
            _CurrentDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Last day included; only the date part is compared, so a time of day on it has no effect.
    ''' </summary>
    Public Property EndDate() As Date
        Get
            Return _EndDate
        End Get
        Set(ByVal Value As Date)
            _EndDate = Value
        End Set
    End Property

    #End Region


    #Region "Private Variables"

    Private _Transactions As New TransactionList
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _TotalAmount As Long
    Private _tempEntities As New FinancialEntityList
    Private _tempEntity As FinancialEntity
    Private _tempContacts As New ContactList
    Private _tempContact As Contact
    Private _BondPayments As New TransactionList
    Private _AddTransactions As New TransactionList
    Private _AddDetails As New TransactionDetailList
    ''' <summary>
    ''' Grand totals over all days fetched, summed from the day sums below and shown by
    ''' ReportFooter_Format.
    ''' </summary>
    Private _CashTotal As Integer
    Private _CashFeeTotal As Integer
    Private _CreditTotal As Integer
    Private _CreditFeeTotal As Integer
    Private _BondsmanTotal As Integer
    Private _BondsTotal As Integer
    ''' <summary>
    ''' Sums for the day being loaded, set to zero at each day row before that day's ledger is read.
    ''' </summary>
    Private _CashDetail As Integer
    Private _CashFeeDetail As Integer
    Private _CreditDetail As Integer
    Private _CreditFeeDetail As Integer
    Private _BondsmanDetail As Integer
    Private _BondsDetail As Integer
    ''' <summary>
    ''' Date of the day last loaded; the bond rows that follow a day row print it.
    ''' </summary>
    Private _DetailDate As Date
    ''' <summary>
    ''' Stays Nothing until the first day is loaded, which sends the first fetch straight to loading
    ''' StartDate.
    ''' </summary>
    Private _BondsEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' The bond of the current record, or Nothing on a day row.
    ''' </summary>
    Private _Bond As Transaction
    ''' <summary>
    ''' Filled once in ReportStart and searched for each paper bond's bondsman.
    ''' </summary>
    Private _Bondsmen As New FinancialEntityList
    ''' <summary>
    ''' Reloaded for each day with the primary entities of that day's bonds.
    ''' </summary>
    Private _Inmates As New FinancialEntityList
    Private _ShowDetails As Boolean = False
    Private _AgencyID As Integer
    ''' <summary>
    ''' Counts formatted page footers; page headers read it to tell the first page from the rest.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    ''' <summary>
    ''' Next day to load; set by StartDate and moved forward one day each time a day is loaded.
    ''' </summary>
    Private _CurrentDate As Date
    Private _StartDate As Date
    Private _EndDate As Date

    #End Region


    #Region "Event Handlers"

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Pages are counted as footers are formatted. txtPageCount supplies the total after "of ".
        _iPageNumber += 1
        ' The site name label is handed to a shared printing routine on every page footer.
        modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "

        ' Uses today's date at formatting time, not a date from the data.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Resets page numbering so a rerun of the same report starts at page 1.
        _iPageNumber = 0

        ' The bondsman list stays loaded for the whole run, so each day's paper bonds are matched
        ' against it without another query.
        _Bondsmen.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Bondsman)
    End Sub


    ''' <summary>
    ''' Formats before that page's footer, so _iPageNumber is still 0 on the first page and equals
    ''' the count of earlier pages after that.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The per-page title appears from the second page onward, because page one shows the
        ' report header title. Once shown, it stays visible.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Formats once, at the top of the first page.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' SubTitle must not be Nothing, since Length is read here. An empty subtitle keeps the
        ' label hidden.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs for every fetched record. Day rows carry no bond and are hidden. Bond rows print that
    ''' bond's amounts from the BondTotals that FetchData stored in BondIDs when the day was loaded.
    ''' Visible is set on the shared Detail section for every record, so each row sets it again.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        Dim Totals As BondTotals
        Dim Inmate As FinancialEntity
        Dim sBondsman As String

        If _Bond IsNot Nothing Then

            ' Cleared first because the lines below append to it, and the same control serves
            ' every row.
            txtInfo.Text = ""
            ' Bond rows print only when ShowDetails is on. Their amounts still reach the day and
            ' grand totals either way.
            Detail.Visible = _ShowDetails
            ' This bond's ID was one of the keys of BondIDs for the current day, so its BondTotals
            ' is found here.
            Totals = BondIDs(_Bond.TransactionID)
            Inmate = _Inmates.Find(_Bond.PrimaryEntityID)

            ' Every listed bond's PrimaryEntityID must be in _Inmates, since DisplayName is read
            ' without a check.
            txtName.Text = Inmate.DisplayName
            ' Shows the day the current group belongs to, not a date stored on the bond.
            lblBondDate.Text = _DetailDate
            ' Each amount is this bond's share of the day's sums, built in the FetchData loops.
            lblCashDetail.Text = modGeneral.MoneyFormat(Totals.CashDetail)
            lblCashFeeDetail.Text = modGeneral.MoneyFormat(Totals.CashFeeDetail)
            lblCreditCardDetail.Text = modGeneral.MoneyFormat(Totals.CreditDetail)
            lblCreditCardFeeDetail.Text = modGeneral.MoneyFormat(Totals.CreditFeeDetail)
            lblBondsmanDetail.Text = modGeneral.MoneyFormat(Totals.BondsmanDetail)

            ' Bondsman names go one per line, followed by the cause number.
            For Each sBondsman In Totals.Bondsmen
                txtInfo.Text &= sBondsman & vbCrLf
            Next

            ' The cause number ends the list. For example, bondsmen A and B on a bond give "A",
            ' then "B", then the cause number, each on its own line.
            txtInfo.Text &= _Bond.Detail.CauseNumber
        Else
            Detail.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Supplies the report's unbound records. For each day it queries the day's payments, paper
    ''' bonds and fee additions and collects the bond IDs they point to. It then loads those bonds
    ''' and sorts each amount into cash, fee, credit card, credit card fee or paper bond sums, both
    ''' per bond and per day. Finally it queues the day figures and adds them to the grand totals.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim FootValue As BondTotals
        Dim Bonds As TransactionList
        Dim PDTransactions As New TransactionList
        Dim BillingDetailTransactions As New TransactionList
        Dim BondPaidTransaction As New TransactionList
        Dim AddedTransactions As New TransactionList
        Dim BondTransactionByID As Transaction
        Dim Entity As FinancialEntity
        Dim BondIDList As System.Text.StringBuilder
        Dim TID As Integer

        ' Each call yields one record. Bonds queued for the current day come first, one per
        ' record; only when they run out does the next day get loaded. A run therefore goes: day
        ' row, that day's bonds, next day row, and so on.
        If _BondsEnumerator IsNot Nothing AndAlso _BondsEnumerator.MoveNext Then
            eArgs.EOF = False
            _Bond = _BondsEnumerator.Current
        Else
            ' Ends the report once the day counter has passed EndDate.
            If _CurrentDate.Date > _EndDate.Date Then
                ' This is the only place that sets EOF to True, so the report ends only once the
                ' day counter passes EndDate.
                eArgs.EOF = True
                Exit Sub
            End If
            ' The day row carries no bond, so Detail_Format hides it. Only the bond rows after it
            ' print detail lines.
            _Bond = Nothing
            _CashDetail = 0
            _CashFeeDetail = 0
            _CreditDetail = 0
            _CreditFeeDetail = 0
            _BondsmanDetail = 0
            _BondsDetail = 0
            ' BondIDs holds only the current day's bonds. Detail_Format reads it for the bonds
            ' listed after this day row, so it is cleared only when the next day starts.
            BondIDs.Clear()

            '     ******* open the ledger for the action that happened on date *****      
            BondPaidTransaction.DBFind(True, TransactionList.DBFindEnum.FindByBothDatesAndSecEntityID, 0, 0, _CurrentDate.Date, MaxDayDate(_CurrentDate))
            ' Each query covers one calendar day, from midnight of _CurrentDate to MaxDayDate of
            ' it.
            PDTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionsByTypeEntityDate, Transaction.TransactionType.PaperBond, 0, _CurrentDate.Date, MaxDayDate(_CurrentDate))

            ' The parents of the day's payments (the receipts or billings they were paid from).
            BillingDetailTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, BondPaidTransaction.BuildParentTransIDList)
            '     ******* End of open the ledger for the action that happened on date *****      

            '     ******* open the ledger for the dates that connect to report date *****      
            Bonds = New TransactionList
            ' Loads bonds with bill type Bond for this day; the entries that carry an
            ' OrigTransactionID are copied out next as the day's fee additions.
            Bonds.DBFind(True, TransactionList.DBFindEnum.ByBillTypeDate, Transaction.BillTypeEnum.Bond, 0, _CurrentDate.Date, MaxDayDate(_CurrentDate))
            Bonds.DBFind(False, TransactionList.DBFindEnum.ByBillTypeDate, Transaction.BillTypeEnum.Bond, 0, _CurrentDate.Date, MaxDayDate(_CurrentDate))
            ' Only entries linked to a bond (OrigTransactionID > 0) are kept as fee additions.
            Bonds.CopyInto(AddedTransactions.BaseDataset, "OrigTransactionID > 0", DataViewRowState.CurrentRows)

            '     ******* End of open the ledger for the dates that connect to report date *****      

            '    ******** Find all the bonds that were paid this day, create the bonds totals object, put in the collection *****
            For Each BondTransactionByID In BondPaidTransaction
                ' An OrigTransactionID of 0 means the entry is not tied to a bond. Each bond is
                ' keyed once, so later entries for the same bond add to the same BondTotals.
                If Not BondIDs.Contains(BondTransactionByID.OrigTransactionID) And BondTransactionByID.OrigTransactionID <> 0 Then
                    ' For example, payments pointing to bonds 12, 12 and 40 give two keys, 12 and
                    ' 40.
                    BondIDs.Add(BondTransactionByID.OrigTransactionID, New BondTotals)
                End If
            Next


            ' Paper bond entries add their bonds too, so a bond that only got a paper bond that
            ' day is still listed.
            For Each PDTransaction As Transaction In PDTransactions
                If Not BondIDs.Contains(PDTransaction.OrigTransactionID) And PDTransaction.OrigTransactionID <> 0 Then
                    BondIDs.Add(PDTransaction.OrigTransactionID, New BondTotals())
                End If
            Next


            ' Fee additions add their bonds as well. AddedTransactions already holds only
            ' OrigTransactionID > 0, so the zero test here removes nothing.
            For Each BillingTransaction As Transaction In AddedTransactions
                If Not BondIDs.Contains(BillingTransaction.OrigTransactionID) And BillingTransaction.OrigTransactionID <> 0 Then
                    BondIDs.Add(BillingTransaction.OrigTransactionID, New BondTotals)

                End If
            Next
            '    ******** End of Find all the bonds that were paid this day *****

            '******* load up the detail list with all the bonds *******
            Dim BondList As New TransactionList
            BondIDList = New System.Text.StringBuilder
            ' The list is seeded with -1 so it is well formed when no bonds were found, giving
            ' "(-1)". Keys 12 and 40 give "(-1,12,40)".
            BondIDList.Append("(-1")
            For Each TID In BondIDs.Keys
                BondIDList.Append(",")
                BondIDList.Append(TID)
            Next
            BondIDList.Append(")")
            ' Loads all keyed bonds in one query by ID.
            BondList.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, BondIDList.ToString)
            ' Loads the bonds' detail records, which Detail_Format reads for each bond's cause
            ' number.
            BondList.LoadDetailList()
            ' Inmates are loaded for every bond of the day, before the agency filter is applied.
            _Inmates.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, BondList.BuildPrimaryEntityIDList)

            ' An AgencyID of 0 means all agencies. The filter has to be in place before the locked
            ' enumerator is taken, so that only that agency's bonds are listed.
            If _AgencyID <> 0 Then
                BondList.ActivateFilter("SecEntityID = " & _AgencyID, "", DataViewRowState.CurrentRows)
            End If
            ' The following fetches walk this enumerator, one bond per record, until MoveNext
            ' fails and the next day is loaded.
            _BondsEnumerator = BondList.GetLockedEnumerator

            '********* Loop through cash transactions registering the clrAmounts on the bonds *********
            For Each CashTransaction As Transaction In BondPaidTransaction

                ' Payments whose bond is not in BondList, or belongs to another agency, are
                ' skipped when an agency is chosen. Find must return a bond for every
                ' OrigTransactionID collected above.
                If CashTransaction.OrigTransactionID <> 0 AndAlso (_AgencyID = 0 OrElse BondList.Find(CashTransaction.OrigTransactionID).SecEntityID = _AgencyID) Then
                    '   *****  If there's no parent, then the parent is the bond itself. ******
                    If CashTransaction.ParentTransactionID = 0 Then
                        ' For example, a payment with ClrAmount 5000 and OrigTransactionID 12 adds
                        ' 5000 to _CashDetail and to bond 12's CashDetail.
                        _CashDetail += CashTransaction.ClrAmount
                        BondIDs(CashTransaction.OrigTransactionID).CashDetail += CashTransaction.ClrAmount
                    Else
                        'this is a cash payment of a bond, lets see if the parent is a billing or not
                        BondTransactionByID = BillingDetailTransactions.Find(CashTransaction.ParentTransactionID)
                        '  ****** If the parent is a billing, the add to the cash detail totals for the bond. ******
                        If BondTransactionByID.Type = Transaction.TransactionType.BillingDebit Then
                            ' The parent has to be in BillingDetailTransactions, since Type is
                            ' read without a check. A parent that is neither a BillingDebit nor a
                            ' CreditAdjustment with bill type CreditBondTrans adds the payment to
                            ' no sum.
                            _CashDetail += CashTransaction.ClrAmount
                            BondIDs(CashTransaction.OrigTransactionID).CashDetail += CashTransaction.ClrAmount
                            '  ****** If the parent is a billing and it is a credit card, then add to the credit card total for the bond *****
                        ElseIf (BondTransactionByID.Type = Transaction.TransactionType.CreditAdjustment And BondTransactionByID.BillType = Transaction.BillTypeEnum.CreditBondTrans) Then
                            ' Credit card payments go to CreditDetail instead of CashDetail, so
                            ' one payment is never counted in both.
                            _CreditDetail += CashTransaction.ClrAmount
                            BondIDs(CashTransaction.OrigTransactionID).CreditDetail += CashTransaction.ClrAmount
                        End If
                    End If
                End If
            Next
            '********* End of Loop through cash transactions registering the clrAmounts on the bonds *********

            '********* Loop through CASH ADDITIONS FOR THIS DATE AND reporting the clr amounts for the fees *********
            For Each CashFeeTransaction As Transaction In AddedTransactions
                ' Every entry here has OrigTransactionID > 0 from the CopyInto filter, so no zero
                ' test comes before Find. When an agency is chosen, Find must still return a bond.
                If _AgencyID = 0 OrElse BondList.Find(CashFeeTransaction.OrigTransactionID).SecEntityID = _AgencyID Then
                    If CashFeeTransaction.ParentTransactionID = 0 Then
                        ' Fees with no parent count as cash fees.
                        _CashFeeDetail += CashFeeTransaction.ClrAmount
                        BondIDs(CashFeeTransaction.OrigTransactionID).CashFeeDetail += CashFeeTransaction.ClrAmount
                    Else
                        'this is a cash payment of a bond, lets see if the parent is a billing or not
                        BondTransactionByID = BillingDetailTransactions.Find(CashFeeTransaction.ParentTransactionID)
                        ' BillingDetailTransactions only holds parents of the day's payments, so a
                        ' fee's parent may be missing and is then read by its own ID. That parent
                        ' is expected to exist, since Item(0) is read without a check.
                        If BondTransactionByID Is Nothing Then
                            Dim tlist As New TransactionList
                            tlist.DBFind(True, TransactionList.DBFindEnum.TransactionByID, CashFeeTransaction.ParentTransactionID)
                            BondTransactionByID = tlist.Item(0)

                        End If
                        '  ****** If the parent is a billing, the add to the cash detail totals for the bond. ******
                        If BondTransactionByID.Type = Transaction.TransactionType.BillingDebit Then
                            ' Fees are sorted the same way as payments. A BillingDebit parent
                            ' makes a cash fee, a credit card bond adjustment parent makes a
                            ' credit card fee, and any other parent adds the fee to neither.
                            _CashFeeDetail += CashFeeTransaction.ClrAmount
                            BondIDs(CashFeeTransaction.OrigTransactionID).CashFeeDetail += CashFeeTransaction.ClrAmount
                            '  ****** If the parent is a billing and it is a credit card, then add to the credit card total for the bond *****
                        ElseIf (BondTransactionByID.Type = Transaction.TransactionType.CreditAdjustment And BondTransactionByID.BillType = Transaction.BillTypeEnum.CreditBondTrans) Then
                            _CreditFeeDetail += CashFeeTransaction.ClrAmount
                            BondIDs(CashFeeTransaction.OrigTransactionID).CreditFeeDetail += CashFeeTransaction.ClrAmount
                        End If                            '  ****** End the check to see if the parent is a billing. *****
                    End If

                End If
            Next
            '********* End of Loop through cash additions registering the clrAmounts on the bonds *********

            '********* Loop through PAPER BONDS FOR THIS DATE registering the clrAmounts on the bonds *********
            For Each BondTransaction As Transaction In PDTransactions
                If BondTransaction.OrigTransactionID <> 0 AndAlso (_AgencyID = 0 OrElse BondList.Find(BondTransaction.OrigTransactionID).SecEntityID = _AgencyID) Then
                    ' The bondsman must be among those loaded in ReportStart, since Entity.Name is
                    ' read without a check.
                    Entity = _Bondsmen.Find(BondTransaction.PrimaryEntityID)
                    ' Paper bond amounts go to BondsmanDetail, which prints under the Paper Bonds
                    ' column.
                    _BondsmanDetail += BondTransaction.ClrAmount
                    BondIDs(BondTransaction.OrigTransactionID).BondsmanDetail += BondTransaction.ClrAmount
                    ' A bondsman's name is listed once per bond, however many paper bond entries
                    ' that bondsman has on it.
                    If Not BondIDs(BondTransaction.OrigTransactionID).Bondsmen.Contains(Entity.Name) Then
                        BondIDs(BondTransaction.OrigTransactionID).Bondsmen.Add(Entity.Name)
                    End If
                End If

            Next
            '********* End of Loop through PAPER BONDS FOR THIS DATE registering the clrAmounts on the bonds *********
            FootValue = New BondTotals
            ' The day figures are copied into a new BondTotals because the private day sums are
            ' reset when the next day loads.
            FootValue.CashDetail = _CashDetail
            FootValue.CashFeeDetail = _CashFeeDetail
            FootValue.CreditDetail = _CreditDetail
            FootValue.CreditFeeDetail = _CreditFeeDetail
            FootValue.BondsmanDetail = _BondsmanDetail
            ' BondTotal is the number of keyed bonds; GroupFooter1_Format hides the footer of a
            ' day where it is 0.
            FootValue.BondTotal = BondIDs.Keys.Count
            FootValue.DetailDate = _CurrentDate

            ' One queue entry is added per day and removed by GroupFooter1_Format. The queue only
            ' lines up if each day's group footer is formatted once, in the same order the days
            ' were fetched.
            FooterValues.Enqueue(FootValue)


            ' The count covers every bond keyed for the day, including those outside a chosen
            ' agency.
            _BondsDetail = BondIDs.Keys.Count

            ' The grand totals add up every day fetched and are shown in the report footer.
            _CashTotal += _CashDetail
            _CashFeeTotal += _CashFeeDetail
            _CreditTotal += _CreditDetail
            _CreditFeeTotal += _CreditFeeDetail
            _BondsmanTotal += _BondsmanDetail
            _BondsTotal += _BondsDetail

            ' Detail_Format prints this date on the bond rows that follow.
            _DetailDate = _CurrentDate
            ' Only the day row sets the Date field. The bond rows that follow keep this value, so
            ' they stay in the same Date group as their day.
            Fields("Date").Value = _CurrentDate
            If _CurrentDate.Date <= _EndDate.Date Then
                ' Advance to the next day for the following fetch. The bonds of the day just
                ' loaded are still read first.
                _CurrentDate = _CurrentDate.AddDays(1)
                ' Leaving EOF False makes the day row a record of its own; its bonds follow on the
                ' next fetches.
                eArgs.EOF = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Formats once after the last record, so the totals cover every day loaded.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalCash.Text = modGeneral.MoneyFormat(_CashTotal)
        lblTotalCashFees.Text = modGeneral.MoneyFormat(_CashFeeTotal)
        lblTotalCreditCard.Text = modGeneral.MoneyFormat(_CreditTotal)
        lblTotalCreditCardFees.Text = modGeneral.MoneyFormat(_CreditFeeTotal)
        lblTotalPaperBonds.Text = modGeneral.MoneyFormat(_BondsmanTotal)
        ' The Integer count is converted to a string on assignment to Text.
        lblTotalBondCount.Text = _BondsTotal
    End Sub


    ''' <summary>
    ''' Registers the unbound Date field that GroupHeader1 groups on and that FetchData fills per
    ''' day.
    ''' </summary>
    Private Sub rptBondPaidSummary_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        Me.Fields.Add("Date")
    End Sub

    ''' <summary>
    ''' Runs once at the end of each day's group.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupFooter1.Format
        Dim ValueObject As BondTotals

        ' Takes the totals queued when this day was fetched. This must stay one dequeue per day
        ' group, or later days show another day's figures.
        ValueObject = FooterValues.Dequeue
        ' The date comes from the queued figures, not from the current record.
        lblDate.Text = ValueObject.DetailDate
        lblCash.Text = modGeneral.MoneyFormat(ValueObject.CashDetail)
        lblCashFees.Text = modGeneral.MoneyFormat(ValueObject.CashFeeDetail)
        lblCreditCard.Text = modGeneral.MoneyFormat(ValueObject.CreditDetail)
        lblCreditCardFees.Text = modGeneral.MoneyFormat(ValueObject.CreditFeeDetail)
        lblBondsman.Text = modGeneral.MoneyFormat(ValueObject.BondsmanDetail)
        lblBondCount.Text = ValueObject.BondTotal
        ' A day with no bonds hides its footer here, and the ShowDetails check below keeps it
        ' hidden.
        If ValueObject.BondTotal = 0 Then
            GroupFooter1.Visible = False
        Else
            GroupFooter1.Visible = True
        End If
        ' With details on, the bond rows already show the date, so the footer hides lblDate and
        ' shows GroupTotalLine. With details off, the footer is the day's only line, so it shows
        ' its date.
        If _ShowDetails Then
            GroupFooter1.Visible = ValueObject.BondTotal <> 0
            GroupTotalLine.Visible = True
            lblDate.Visible = False
        Else
            GroupFooter1.Visible = ValueObject.BondTotal <> 0
            GroupTotalLine.Visible = False
            lblDate.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' _DetailDate is StartDate plus whole days, so it equals _StartDate only on the first day.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupHeader1.Format
        ' Shown only with details on, for days after the first that have bonds.
        If _ShowDetails And _StartDate <> _DetailDate And BondIDs.Keys.Count > 0 Then
            GroupHeader1.Visible = True
        Else
            GroupHeader1.Visible = False
        End If
    End Sub
    #End Region

    #Region "Class Dectarations"

    ''' <summary>
    ''' Per-bond amounts for one day. The same type carries each day's footer figures, with
    ''' BondTotal and DetailDate used only there.
    ''' </summary>
    Private Class BondTotals

        ''' <summary>
        ''' Whole-number amounts summed from ClrAmount and formatted by MoneyFormat when printed.
        ''' </summary>
        Public CashDetail As Integer
        Public CashFeeDetail As Integer
        Public CreditDetail As Integer
        Public CreditFeeDetail As Integer
        Public BondsmanDetail As Integer
        Public BondTotal As Integer
        Public DetailDate As Date
        ''' <summary>
        ''' Distinct bondsman names for the bond, in the order their paper bonds were read.
        ''' </summary>
        Public Bondsmen As New ArrayList

    End Class


    ''' <summary>
    ''' Keyed by bond transaction ID, holding that bond's BondTotals for the current day.
    ''' </summary>
    Private BondIDs As New Hashtable
    ''' <summary>
    ''' Holds BondTotals objects only; each day's copy waits here from its fetch until its footer
    ''' formats.
    ''' </summary>
    Private FooterValues As New Queue

    #End Region


End Class
