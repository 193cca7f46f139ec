Partial Class rptPinPrintoutCalbemexThermal
	Inherits GrapeCity.ActiveReports.SectionReport

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtPinNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblResidentName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblResidentLocation As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtSigNamePrinted1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtSigName As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtSigPin As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtSigNamePrinted2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtSigDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPinPrintoutCalbemexThermal))
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
		Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
		Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtPinNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblResidentName = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblResidentLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtSigNamePrinted1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtSigName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtSigPin = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtSigNamePrinted2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtSigDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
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
		CType(Me.txtSigNamePrinted1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSigName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSigPin, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSigNamePrinted2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSigDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.ColumnSpacing = 0.0!
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox1, Me.Label1, Me.txtPinNumber, Me.TextBox2, Me.Label2, Me.TextBox3, Me.TextBox4, Me.TextBox7, Me.lblResidentName, Me.TextBox8, Me.TextBox9, Me.Label4, Me.lblResidentLocation, Me.Line2, Me.TextBox10, Me.TextBox11, Me.txtSigNamePrinted1, Me.TextBox12, Me.txtSigName, Me.TextBox13, Me.txtSigPin, Me.txtSigNamePrinted2, Me.TextBox15, Me.txtSigDate, Me.Line3})
		Me.Detail.Height = 6.5!
		Me.Detail.Name = "Detail"
		Me.Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
		'
		'PageHeader
		'
		Me.PageHeader.Height = 0.1666667!
		Me.PageHeader.Name = "PageHeader"
		'
		'PageFooter
		'
		Me.PageFooter.Height = 0.34375!
		Me.PageFooter.Name = "PageFooter"
		'
		'TextBox1
		'
		Me.TextBox1.Height = 0.1875!
		Me.TextBox1.Left = 0.125!
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.Text = "Listed below is your personal passcode for accessing the phone system."
		Me.TextBox1.Top = 0.9375!
		Me.TextBox1.Width = 2.3125!
		'
		'Label1
		'
		Me.Label1.Height = 0.1875!
		Me.Label1.HyperLink = Nothing
		Me.Label1.Left = 0.125!
		Me.Label1.Name = "Label1"
		Me.Label1.Style = "font-size: 11pt; font-weight: bold"
		Me.Label1.Text = "Passcode:"
		Me.Label1.Top = 1.1875!
		Me.Label1.Width = 0.8125!
		'
		'txtPinNumber
		'
		Me.txtPinNumber.Height = 0.1875!
		Me.txtPinNumber.Left = 1.0!
		Me.txtPinNumber.Name = "txtPinNumber"
		Me.txtPinNumber.Style = "font-size: 11pt; font-weight: bold"
		Me.txtPinNumber.Text = "123456789987654321"
		Me.txtPinNumber.Top = 1.1875!
		Me.txtPinNumber.Width = 1.4375!
		'
		'TextBox2
		'
		Me.TextBox2.Height = 0.1875!
		Me.TextBox2.Left = 0.46875!
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.Text = "Your passcode could be changed to something you don't know."
		Me.TextBox2.Top = 2.8125!
		Me.TextBox2.Width = 2.03125!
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
		'TextBox3
		'
		Me.TextBox3.Height = 0.1875!
		Me.TextBox3.Left = 0.5!
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.Text = "Your money for commissary could be used without your consent."
		Me.TextBox3.Top = 2.3125!
		Me.TextBox3.Width = 2.0!
		'
		'TextBox4
		'
		Me.TextBox4.Height = 0.1875!
		Me.TextBox4.Left = 0.46875!
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.Text = "Your money for phone time could be used without consent."
		Me.TextBox4.Top = 2.5625!
		Me.TextBox4.Width = 2.03125!
		'
		'TextBox7
		'
		Me.TextBox7.Height = 0.375!
		Me.TextBox7.Left = 0.125!
		Me.TextBox7.Name = "TextBox7"
		Me.TextBox7.Text = "If you need help  with your current passcode, ask an officer for assistance."
		Me.TextBox7.Top = 3.125!
		Me.TextBox7.Width = 2.375!
		'
		'lblResidentName
		'
		Me.lblResidentName.Height = 0.1875!
		Me.lblResidentName.HyperLink = Nothing
		Me.lblResidentName.Left = 0.125!
		Me.lblResidentName.Name = "lblResidentName"
		Me.lblResidentName.Style = "font-size: 11pt; font-weight: normal; text-align: left; ddo-char-set: 1"
		Me.lblResidentName.Text = "Smith, John Q."
		Me.lblResidentName.Top = 0.4375!
		Me.lblResidentName.Width = 1.875!
		'
		'TextBox8
		'
		Me.TextBox8.Height = 0.25!
		Me.TextBox8.Left = 0.75!
		Me.TextBox8.Name = "TextBox8"
		Me.TextBox8.Style = "font-size: 13pt; font-style: normal; font-weight: bold; text-decoration: underlin" &
    "e"
		Me.TextBox8.Text = "URGENT"
		Me.TextBox8.Top = 1.4375!
		Me.TextBox8.Width = 0.875!
		'
		'TextBox9
		'
		Me.TextBox9.Height = 0.25!
		Me.TextBox9.Left = 0.0625!
		Me.TextBox9.Name = "TextBox9"
		Me.TextBox9.Style = "font-size: 13pt; font-style: normal; font-weight: bold; text-decoration: none"
		Me.TextBox9.Text = "If you feel your passcode has been stolen, let an officer know immediately!"
		Me.TextBox9.Top = 1.75!
		Me.TextBox9.Width = 2.375!
		'
		'Label4
		'
		Me.Label4.Height = 0.3125!
		Me.Label4.HyperLink = Nothing
		Me.Label4.Left = 0.0!
		Me.Label4.Name = "Label4"
		Me.Label4.Style = "font-size: 14pt; font-weight: normal; text-align: center; ddo-char-set: 1"
		Me.Label4.Text = "Important Phone Information"
		Me.Label4.Top = 0.125!
		Me.Label4.Width = 2.5!
		'
		'lblResidentLocation
		'
		Me.lblResidentLocation.Height = 0.1875!
		Me.lblResidentLocation.HyperLink = Nothing
		Me.lblResidentLocation.Left = 0.125!
		Me.lblResidentLocation.Name = "lblResidentLocation"
		Me.lblResidentLocation.Style = "font-size: 11pt; font-weight: normal; text-align: left; ddo-char-set: 1"
		Me.lblResidentLocation.Text = "Loc1 Loc2 Loc3 Loc4"
		Me.lblResidentLocation.Top = 0.6825!
		Me.lblResidentLocation.Width = 1.875!
		'
		'Line2
		'
		Me.Line2.Height = 0.0!
		Me.Line2.Left = 0.0625!
		Me.Line2.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dash
        Me.Line2.LineWeight = 1.0!
		Me.Line2.Name = "Line2"
		Me.Line2.Top = 3.563!
		Me.Line2.Width = 2.4375!
		Me.Line2.X1 = 2.5!
		Me.Line2.X2 = 0.0625!
		Me.Line2.Y1 = 3.563!
		Me.Line2.Y2 = 3.563!
		'
		'TextBox10
		'
		Me.TextBox10.Height = 0.1875!
		Me.TextBox10.Left = 0.0625!
		Me.TextBox10.Name = "TextBox10"
		Me.TextBox10.Text = "By signing below..."
		Me.TextBox10.Top = 3.625!
		Me.TextBox10.Width = 1.25!
		'
		'TextBox11
		'
		Me.TextBox11.Height = 0.875!
		Me.TextBox11.Left = 0.06299999!
		Me.TextBox11.Name = "TextBox11"
		Me.TextBox11.Style = "font-size: 9pt; ddo-char-set: 1"
		Me.TextBox11.Text = "I, _________________________________ will not hold the facility responsible for l" &
    "ost/stolen/borrowed passcode theft.  I will also not require the facility to inv" &
    "estigate any missing phone time."
		Me.TextBox11.Top = 3.8755!
		Me.TextBox11.Width = 2.44!
		'
		'txtSigNamePrinted1
		'
		Me.txtSigNamePrinted1.Height = 0.188!
		Me.txtSigNamePrinted1.Left = 0.125!
		Me.txtSigNamePrinted1.Name = "txtSigNamePrinted1"
		Me.txtSigNamePrinted1.Style = "font-size: 9pt; ddo-char-set: 1"
		Me.txtSigNamePrinted1.Text = "123456789: John Smith"
		Me.txtSigNamePrinted1.Top = 3.855!
		Me.txtSigNamePrinted1.Width = 2.3!
		'
		'TextBox12
		'
		Me.TextBox12.Height = 0.1875!
		Me.TextBox12.Left = 0.0625!
		Me.TextBox12.Name = "TextBox12"
		Me.TextBox12.Text = "Resident Name:"
		Me.TextBox12.Top = 4.8125!
		Me.TextBox12.Width = 1.0625!
		'
		'txtSigName
		'
		Me.txtSigName.Height = 0.188!
		Me.txtSigName.Left = 0.0625!
		Me.txtSigName.Name = "txtSigName"
		Me.txtSigName.Style = "font-size: 9pt; ddo-char-set: 1"
		Me.txtSigName.Text = "123456789: John Smith"
		Me.txtSigName.Top = 5.0!
		Me.txtSigName.Width = 2.44!
		'
		'TextBox13
		'
		Me.TextBox13.Height = 0.1875!
		Me.TextBox13.Left = 0.0625!
		Me.TextBox13.Name = "TextBox13"
		Me.TextBox13.Text = "Passcode:"
		Me.TextBox13.Top = 5.25!
		Me.TextBox13.Width = 1.0625!
		'
		'txtSigPin
		'
		Me.txtSigPin.Height = 0.188!
		Me.txtSigPin.Left = 0.0625!
		Me.txtSigPin.Name = "txtSigPin"
		Me.txtSigPin.Style = "font-size: 9pt; ddo-char-set: 1"
		Me.txtSigPin.Text = "123456"
		Me.txtSigPin.Top = 5.4375!
		Me.txtSigPin.Width = 2.44!
		'
		'txtSigNamePrinted2
		'
		Me.txtSigNamePrinted2.Height = 0.1875!
		Me.txtSigNamePrinted2.Left = 0.0625!
		Me.txtSigNamePrinted2.Name = "txtSigNamePrinted2"
		Me.txtSigNamePrinted2.Style = "font-size: 7pt; ddo-char-set: 1"
		Me.txtSigNamePrinted2.Text = "123456789: John Smith"
		Me.txtSigNamePrinted2.Top = 5.9375!
		Me.txtSigNamePrinted2.Width = 1.75!
		'
		'TextBox15
		'
		Me.TextBox15.Height = 0.1875!
		Me.TextBox15.Left = 2.0!
		Me.TextBox15.Name = "TextBox15"
		Me.TextBox15.Style = "font-size: 8pt"
		Me.TextBox15.Text = "Date"
		Me.TextBox15.Top = 5.9375!
		Me.TextBox15.Width = 0.3125!
		'
		'txtSigDate
		'
		Me.txtSigDate.Height = 0.1875!
		Me.txtSigDate.Left = 1.796875!
		Me.txtSigDate.Name = "txtSigDate"
		Me.txtSigDate.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
		Me.txtSigDate.Text = "12/12/2012"
		Me.txtSigDate.Top = 5.75!
		Me.txtSigDate.Width = 0.6875!
		'
		'Line3
		'
		Me.Line3.Height = 0.0!
		Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
		Me.Line3.Name = "Line3"
		Me.Line3.Top = 5.9375!
		Me.Line3.Width = 2.44!
		Me.Line3.X1 = 0.0625!
		Me.Line3.X2 = 2.5025!
		Me.Line3.Y1 = 5.9375!
		Me.Line3.Y2 = 5.9375!
		'
		'rptPinPrintoutCalbemexThermal
		'
        Me.MasterReport = False
		Me.PageSettings.DefaultPaperSize = False
		Me.PageSettings.Margins.Bottom = 0.0!
		Me.PageSettings.Margins.Left = 0.2!
		Me.PageSettings.Margins.Right = 0.0!
		Me.PageSettings.Margins.Top = 0.3!
		Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
		Me.PageSettings.PaperHeight = 20.0!
		Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
		Me.PageSettings.PaperName = "Custom paper"
		Me.PageSettings.PaperWidth = 3.15!
		Me.PrintWidth = 2.520833!
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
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
		CType(Me.txtSigNamePrinted1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSigName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSigPin, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSigNamePrinted2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSigDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
