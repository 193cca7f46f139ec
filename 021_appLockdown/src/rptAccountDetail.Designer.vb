Partial Class rptAccountDetail
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAccountDetail))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrimaryAcct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSecAccount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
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
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblSecEntity = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblTotalDesc = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroupAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrimaryAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSecAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSecEntity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblReceipt, Me.lblAmount, Me.lblType, Me.lblDate, Me.txtComment, Me.lblPrimaryAcct, Me.lblSecAccount, Me.lblUser})
        Me.Detail.Height = 0.21875!
        Me.Detail.Name = "Detail"
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0!
        Me.lblReceipt.Width = 0.813!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 9.25!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "font-size: 9pt; text-align: right; vertical-align: top; white-space: nowrap; dd" &
    "o-char-set: 1"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.6875!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 0.813!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0!
        Me.lblType.Width = 0.75!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 1.563!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblDate.Text = "12/12/2021"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 0.75!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 2.437!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "vertical-align: top"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0!
        Me.txtComment.Width = 3.5005!
        '
        'lblPrimaryAcct
        '
        Me.lblPrimaryAcct.Height = 0.2!
        Me.lblPrimaryAcct.HyperLink = Nothing
        Me.lblPrimaryAcct.Left = 6.0!
        Me.lblPrimaryAcct.Name = "lblPrimaryAcct"
        Me.lblPrimaryAcct.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblPrimaryAcct.Text = "Name"
        Me.lblPrimaryAcct.Top = 0!
        Me.lblPrimaryAcct.Width = 2.1875!
        '
        'lblSecAccount
        '
        Me.lblSecAccount.Height = 0.2!
        Me.lblSecAccount.HyperLink = Nothing
        Me.lblSecAccount.Left = 5.8125!
        Me.lblSecAccount.Name = "lblSecAccount"
        Me.lblSecAccount.Style = "text-align: center; vertical-align: top; white-space: nowrap"
        Me.lblSecAccount.Text = "Name"
        Me.lblSecAccount.Top = 0.1875!
        Me.lblSecAccount.Visible = False
        Me.lblSecAccount.Width = 2.1875!
        '
        'lblUser
        '
        Me.lblUser.Height = 0.2!
        Me.lblUser.HyperLink = Nothing
        Me.lblUser.Left = 8.25!
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Style = "text-align: left; vertical-align: top; white-space: nowrap"
        Me.lblUser.Text = "User"
        Me.lblUser.Top = 0!
        Me.lblUser.Width = 1.0!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape1, Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13})
        Me.ReportHeader.Height = 0.8125!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.875!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.125!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 2.4375!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 2.4375!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.125!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.9375!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.1875!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.9375!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.3125!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 2.0625!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.3125!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.9375!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.4375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 8.0625!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.4375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 8.0625!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.3125!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.9375!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.3125!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 8.0625!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.1875!
        Me.Shape13.Width = 0.0625!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.Label20})
        Me.ReportFooter.Height = 0.2909722!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 9.0625!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 0.875!
        '
        'Label20
        '
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 8.125!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-size: 9.75pt; font-weight: bold; ddo-char-set: 1"
        Me.Label20.Text = "Grand Total:"
        Me.Label20.Top = 0.0625!
        Me.Label20.Width = 0.938!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label6, Me.Label9, Me.Line2, Me.Line3, Me.Label8, Me.Label16, Me.Label17, Me.Label18, Me.Label1})
        Me.PageHeader.Height = 0.775!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape14.Height = 0.188!
        Me.Shape14.Left = 0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 9.969!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 2.385417!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-weight: bold; text-align: right"
        Me.Label6.Text = "Receipt"
        Me.Label6.Top = 0.375!
        Me.Label6.Width = 0.813!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 9.25!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-weight: bold; text-align: right"
        Me.Label9.Text = "Amount"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.6875!
        '
        'Line2
        '
        Me.Line2.Height = 0.0005000234!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.562!
        Me.Line2.Width = 10.0!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 10.0!
        Me.Line2.Y1 = 0.562!
        Me.Line2.Y2 = 0.5625!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 10.0!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 10.0!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 6.0!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-weight: bold; text-align: left"
        Me.Label8.Text = "Primary Account"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 1.4375!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 3.875!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-weight: bold; text-align: justify"
        Me.Label16.Text = "Secondary Account"
        Me.Label16.Top = 0.375!
        Me.Label16.Visible = False
        Me.Label16.Width = 1.4375!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 8.25!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-weight: bold; text-align: left"
        Me.Label17.Text = "User"
        Me.Label17.Top = 0.375!
        Me.Label17.Width = 0.625!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 2.437!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-weight: bold; text-align: left"
        Me.Label18.Text = "Comment"
        Me.Label18.Top = 0.362!
        Me.Label18.Width = 1.4375!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 1.563!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-weight: bold; text-align: center"
        Me.Label1.Text = "Date"
        Me.Label1.Top = 0.375!
        Me.Label1.Width = 0.75!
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
        Me.lblSiteName.Left = 3.125!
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
        Me.Line1.Width = 9.875!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 9.9375!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 8.9375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 9.625!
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
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSecEntity, Me.Line5})
        Me.GroupHeader1.DataField = "Fund"
        Me.GroupHeader1.Height = 0.3125!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblSecEntity
        '
        Me.lblSecEntity.Height = 0.2!
        Me.lblSecEntity.HyperLink = Nothing
        Me.lblSecEntity.Left = 0!
        Me.lblSecEntity.Name = "lblSecEntity"
        Me.lblSecEntity.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; vertical-align: top; whi" &
    "te-space: nowrap"
        Me.lblSecEntity.Text = "Name"
        Me.lblSecEntity.Top = 0!
        Me.lblSecEntity.Width = 2.1875!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 0!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.25!
        Me.Line5.Width = 10.0!
        Me.Line5.X1 = 0.0!
        Me.Line5.X2 = 10.0!
        Me.Line5.Y1 = 0.25!
        Me.Line5.Y2 = 0.25!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalDesc, Me.lblGroupAmount, Me.Line4, Me.Line6})
        Me.GroupFooter1.Height = 0.4895833!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblTotalDesc
        '
        Me.lblTotalDesc.Height = 0.2!
        Me.lblTotalDesc.HyperLink = Nothing
        Me.lblTotalDesc.Left = 8.8125!
        Me.lblTotalDesc.Name = "lblTotalDesc"
        Me.lblTotalDesc.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.lblTotalDesc.Text = "Total:"
        Me.lblTotalDesc.Top = 0.0625!
        Me.lblTotalDesc.Width = 0.4379997!
        '
        'lblGroupAmount
        '
        Me.lblGroupAmount.Height = 0.2!
        Me.lblGroupAmount.HyperLink = Nothing
        Me.lblGroupAmount.Left = 9.25!
        Me.lblGroupAmount.Name = "lblGroupAmount"
        Me.lblGroupAmount.Style = "font-size: 9pt; font-weight: bold; text-align: right; vertical-align: top; whit" &
    "e-space: nowrap; ddo-char-set: 0"
        Me.lblGroupAmount.Text = "Amount"
        Me.lblGroupAmount.Top = 0.0625!
        Me.lblGroupAmount.Width = 0.6875!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0625!
        Me.Line4.Width = 9.9375!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 10.0!
        Me.Line4.Y1 = 0.0625!
        Me.Line4.Y2 = 0.0625!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.0625!
        Me.Line6.LineWeight = 3.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.375!
        Me.Line6.Width = 9.9375!
        Me.Line6.X1 = 0.0625!
        Me.Line6.X2 = 10.0!
        Me.Line6.Y1 = 0.375!
        Me.Line6.Y2 = 0.375!
        '
        'rptAccountDetail
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.96875!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight:" &
            " bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrimaryAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSecAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSecEntity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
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
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSecEntity As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrimaryAcct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSecAccount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalDesc As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGroupAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
