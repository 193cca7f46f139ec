Partial Class rptPinPrintoutCalbemex
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing

    Private TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPinNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblResidentName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblResidentLocation As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSigPin As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSigName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSigNamePrinted1 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSigNamePrinted2 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private TextBox15 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSigDate As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPinPrintoutCalbemex))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPinNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblResidentName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSigPin = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSigName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSigNamePrinted1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSigNamePrinted2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSigDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPinNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigPin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigNamePrinted1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigNamePrinted2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox1, Me.Label1, Me.txtPinNumber, Me.TextBox2, Me.Label2, Me.Shape1, Me.TextBox3, Me.Shape2, Me.TextBox4, Me.Shape3, Me.TextBox7, Me.lblResidentName, Me.TextBox8, Me.TextBox9, Me.Label4, Me.lblResidentLocation})
        Me.Detail.Height = 3.28125!
        Me.Detail.Name = "Detail"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.1666667!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.28125!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.DataField = "ResidentID"
        Me.GroupHeader1.Height = 0.25!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox10, Me.TextBox11, Me.Line2, Me.TextBox12, Me.TextBox13, Me.txtSigPin, Me.txtSigName, Me.txtSigNamePrinted1, Me.txtSigNamePrinted2, Me.TextBox15, Me.txtSigDate, Me.Line3})
        Me.GroupFooter1.Height = 2.0625!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.PrintAtBottom = True
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.1875!
        Me.TextBox1.Left = 0.125!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Text = "Listed below is your personal passcode for accessing the phone system."
        Me.TextBox1.Top = 1.0!
        Me.TextBox1.Width = 6.1875!
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.125!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 11pt; font-weight: bold"
        Me.Label1.Text = "Passcode:"
        Me.Label1.Top = 1.25!
        Me.Label1.Width = 0.8125!
        '
        'txtPinNumber
        '
        Me.txtPinNumber.Height = 0.1875!
        Me.txtPinNumber.Left = 1.375!
        Me.txtPinNumber.Name = "txtPinNumber"
        Me.txtPinNumber.Style = "font-size: 11pt; font-weight: bold"
        Me.txtPinNumber.Text = "123456789987654321"
        Me.txtPinNumber.Top = 1.25!
        Me.txtPinNumber.Width = 2.0625!
        '
        'TextBox2
        '
        Me.TextBox2.Height = 0.1875!
        Me.TextBox2.Left = 0.5!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Text = "Your passcode could be changed to something you don't know."
        Me.TextBox2.Top = 2.8125!
        Me.TextBox2.Width = 5.8125!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.125!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = ""
        Me.Label2.Text = "If your passcode is stolen..."
        Me.Label2.Top = 2.0625!
        Me.Label2.Width = 2.125!
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Shape1.Height = 0.0625!
        Me.Shape1.Left = 0.25!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape1.Top = 2.875!
        Me.Shape1.Width = 0.0625!
        '
        'TextBox3
        '
        Me.TextBox3.Height = 0.1875!
        Me.TextBox3.Left = 0.5!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Text = "Your money for commissary could be used without your consent."
        Me.TextBox3.Top = 2.3125!
        Me.TextBox3.Width = 5.8125!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Shape2.Height = 0.0625!
        Me.Shape2.Left = 0.25!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape2.Top = 2.375!
        Me.Shape2.Width = 0.0625!
        '
        'TextBox4
        '
        Me.TextBox4.Height = 0.1875!
        Me.TextBox4.Left = 0.5!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Text = "Your money for phone time could be used without your consent."
        Me.TextBox4.Top = 2.5625!
        Me.TextBox4.Width = 5.8125!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Shape3.Height = 0.0625!
        Me.Shape3.Left = 0.25!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape3.Top = 2.625!
        Me.Shape3.Width = 0.0625!
        '
        'TextBox7
        '
        Me.TextBox7.Height = 0.1875!
        Me.TextBox7.Left = 0.0625!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Text = "If you need help  with your current passcode, ask an officer for assistance."
        Me.TextBox7.Top = 3.0625!
        Me.TextBox7.Width = 6.1875!
        '
        'lblResidentName
        '
        Me.lblResidentName.Height = 0.1875!
        Me.lblResidentName.HyperLink = Nothing
        Me.lblResidentName.Left = 0.125!
        Me.lblResidentName.Name = "lblResidentName"
        Me.lblResidentName.Style = "font-size: 11pt; font-weight: normal; text-align: left; ddo-char-set: 1"
        Me.lblResidentName.Text = "Smith, John Q."
        Me.lblResidentName.Top = 0.5!
        Me.lblResidentName.Width = 4.875!
        '
        'TextBox8
        '
        Me.TextBox8.Height = 0.25!
        Me.TextBox8.Left = 0.125!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "font-size: 13pt; font-style: normal; font-weight: bold; text-decoration: underli" &
    "ne"
        Me.TextBox8.Text = "URGENT:"
        Me.TextBox8.Top = 1.5!
        Me.TextBox8.Width = 0.875!
        '
        'TextBox9
        '
        Me.TextBox9.Height = 0.4375!
        Me.TextBox9.Left = 1.0!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Style = "font-size: 13pt; font-style: normal; font-weight: bold; text-decoration: none"
        Me.TextBox9.Text = "If you feel your passcode has been stolen, let an officer know immediately!"
        Me.TextBox9.Top = 1.5!
        Me.TextBox9.Width = 5.375!
        '
        'Label4
        '
        Me.Label4.Height = 0.3125!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.5625!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 18pt; font-weight: normal; text-align: center; ddo-char-set: 1"
        Me.Label4.Text = "Important Phone Information"
        Me.Label4.Top = 0.0625!
        Me.Label4.Width = 5.125!
        '
        'lblResidentLocation
        '
        Me.lblResidentLocation.Height = 0.1875!
        Me.lblResidentLocation.HyperLink = Nothing
        Me.lblResidentLocation.Left = 0.125!
        Me.lblResidentLocation.Name = "lblResidentLocation"
        Me.lblResidentLocation.Style = "font-size: 11pt; font-weight: normal; text-align: left; ddo-char-set: 1"
        Me.lblResidentLocation.Text = "Loc1 Loc2 Loc3 Loc4"
        Me.lblResidentLocation.Top = 0.72!
        Me.lblResidentLocation.Width = 4.875!
        '
        'TextBox10
        '
        Me.TextBox10.Height = 0.1875!
        Me.TextBox10.Left = 0.0625!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Text = "By signing below..."
        Me.TextBox10.Top = 0.25!
        Me.TextBox10.Width = 1.25!
        '
        'TextBox11
        '
        Me.TextBox11.Height = 0.5625!
        Me.TextBox11.Left = 0.125!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Text = "I, ______________________________________ will not hold the facility responsib" &
    "le for lost/stolen/borrowed passcode theft.  I will also not require the facili" &
    "ty to investigate any missing phone time."
        Me.TextBox11.Top = 0.4375!
        Me.TextBox11.Width = 6.1875!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dash
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.0625!
        Me.Line2.Width = 6.4375!
        Me.Line2.X1 = 6.4375!
        Me.Line2.X2 = 0.0!
        Me.Line2.Y1 = 0.0625!
        Me.Line2.Y2 = 0.0625!
        '
        'TextBox12
        '
        Me.TextBox12.Height = 0.1875!
        Me.TextBox12.Left = 0.125!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Text = "Resident Name:"
        Me.TextBox12.Top = 1.0625!
        Me.TextBox12.Width = 1.0625!
        '
        'TextBox13
        '
        Me.TextBox13.Height = 0.1875!
        Me.TextBox13.Left = 0.125!
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Text = "Passcode:"
        Me.TextBox13.Top = 1.3125!
        Me.TextBox13.Width = 1.0625!
        '
        'txtSigPin
        '
        Me.txtSigPin.Height = 0.1875!
        Me.txtSigPin.Left = 1.3125!
        Me.txtSigPin.Name = "txtSigPin"
        Me.txtSigPin.Text = "123456"
        Me.txtSigPin.Top = 1.3125!
        Me.txtSigPin.Width = 3.6875!
        '
        'txtSigName
        '
        Me.txtSigName.Height = 0.1875!
        Me.txtSigName.Left = 1.3125!
        Me.txtSigName.Name = "txtSigName"
        Me.txtSigName.Text = "123456789: John Smith"
        Me.txtSigName.Top = 1.0625!
        Me.txtSigName.Width = 3.6875!
        '
        'txtSigNamePrinted1
        '
        Me.txtSigNamePrinted1.Height = 0.1875!
        Me.txtSigNamePrinted1.Left = 0.25!
        Me.txtSigNamePrinted1.Name = "txtSigNamePrinted1"
        Me.txtSigNamePrinted1.Text = "123456789: John Smith"
        Me.txtSigNamePrinted1.Top = 0.4375!
        Me.txtSigNamePrinted1.Width = 2.75!
        '
        'txtSigNamePrinted2
        '
        Me.txtSigNamePrinted2.Height = 0.1875!
        Me.txtSigNamePrinted2.Left = 0.125!
        Me.txtSigNamePrinted2.Name = "txtSigNamePrinted2"
        Me.txtSigNamePrinted2.Style = "font-size: 8pt"
        Me.txtSigNamePrinted2.Text = "123456789: John Smith"
        Me.txtSigNamePrinted2.Top = 1.8125!
        Me.txtSigNamePrinted2.Width = 2.25!
        '
        'TextBox15
        '
        Me.TextBox15.Height = 0.1875!
        Me.TextBox15.Left = 3.0!
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Style = "font-size: 8pt"
        Me.TextBox15.Text = "Date"
        Me.TextBox15.Top = 1.8125!
        Me.TextBox15.Width = 0.3125!
        '
        'txtSigDate
        '
        Me.txtSigDate.Height = 0.1875!
        Me.txtSigDate.Left = 2.375!
        Me.txtSigDate.Name = "txtSigDate"
        Me.txtSigDate.Style = "text-align: center"
        Me.txtSigDate.Text = "12/12/2012"
        Me.txtSigDate.Top = 1.625!
        Me.txtSigDate.Width = 1.625!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.125!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.8125!
        Me.Line3.Width = 3.875!
        Me.Line3.X1 = 0.125!
        Me.Line3.X2 = 4.0!
        Me.Line3.Y1 = 1.8125!
        Me.Line3.Y2 = 1.8125!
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
        Me.lblPrintDate.Width = 2.0!
        '
        'rptPinPrintoutCalbemex
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.458333!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPinNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigPin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigNamePrinted1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigNamePrinted2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
