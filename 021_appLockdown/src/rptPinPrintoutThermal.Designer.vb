Partial Public Class rptPinPrintoutThermal
	Inherits GrapeCity.ActiveReports.SectionReport

	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label 
    Private txtPinNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox 
    Private TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox 
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label 
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label 
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape 
    Private TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox 
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape 
    Private TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox 
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape 
    Private TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox 
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape 
    Private TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox 
    Private lblResidentName As GrapeCity.ActiveReports.SectionReportModel.Label 
    Private TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox 
    Private TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox 
    Private TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox 
    Private Shape6 As GrapeCity.ActiveReports.SectionReportModel.Shape 
    Private TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox 
    Private Shape7 As GrapeCity.ActiveReports.SectionReportModel.Shape 
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label 
    Private txtDisclaimer2 As GrapeCity.ActiveReports.SectionReportModel.TextBox 
    Private txtDisclaimer1 As GrapeCity.ActiveReports.SectionReportModel.TextBox 
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape 
    Private TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox 
    Private lblResidentID As GrapeCity.ActiveReports.SectionReportModel.Label 
    Private lblResidentLocation As GrapeCity.ActiveReports.SectionReportModel.Label

	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPinPrintoutThermal))
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
		Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
		Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtPinNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
		Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
		Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
		Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
		Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblResidentName = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
		Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Shape7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
		Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtDisclaimer2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtDisclaimer1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
		Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblResidentID = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblResidentLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
		CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPinNumber, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDisclaimer2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDisclaimer1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblResidentLocation, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.ColumnSpacing = 0!
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox1, Me.Label1, Me.txtPinNumber, Me.TextBox2, Me.Label2, Me.Label3, Me.Shape1, Me.TextBox3, Me.Shape2, Me.TextBox4, Me.Shape3, Me.TextBox5, Me.Shape4, Me.TextBox7, Me.lblResidentName, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.Shape6, Me.TextBox11, Me.Shape7, Me.Label4, Me.txtDisclaimer2, Me.txtDisclaimer1, Me.Shape8, Me.TextBox12, Me.lblResidentID, Me.lblResidentLocation})
		Me.Detail.Height = 5.875!
		Me.Detail.Name = "Detail"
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
		Me.TextBox1.Top = 1.125!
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
		Me.Label1.Top = 1.375!
		Me.Label1.Width = 0.8125!
		'
		'txtPinNumber
		'
		Me.txtPinNumber.Height = 0.1875!
		Me.txtPinNumber.Left = 1.0!
		Me.txtPinNumber.Name = "txtPinNumber"
		Me.txtPinNumber.Style = "font-size: 11pt; font-weight: bold"
		Me.txtPinNumber.Text = "123456789987654321"
		Me.txtPinNumber.Top = 1.375!
		Me.txtPinNumber.Width = 1.4375!
		'
		'TextBox2
		'
		Me.TextBox2.Height = 0.1875!
		Me.TextBox2.Left = 0.46875!
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.Text = "Your passcode could be changed to something you don't know."
		Me.TextBox2.Top = 4.5!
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
		Me.Label2.Top = 3.75!
		Me.Label2.Width = 2.125!
		'
		'Label3
		'
		Me.Label3.Height = 0.1875!
		Me.Label3.HyperLink = Nothing
		Me.Label3.Left = 0.125!
		Me.Label3.Name = "Label3"
		Me.Label3.Style = ""
		Me.Label3.Text = "When creating a new passcode:"
		Me.Label3.Top = 2.3125!
		Me.Label3.Width = 2.0625!
		'
		'Shape1
		'
		Me.Shape1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape1.Height = 0.0625!
		Me.Shape1.Left = 0.21875!
		Me.Shape1.Name = "Shape1"
		Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
		Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape1.Top = 4.5625!
		Me.Shape1.Width = 0.0625!
		'
		'TextBox3
		'
		Me.TextBox3.Height = 0.1875!
		Me.TextBox3.Left = 0.5!
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.Text = "Your money for commissary could be used without your consent."
		Me.TextBox3.Top = 4.0!
		Me.TextBox3.Width = 2.0!
		'
		'Shape2
		'
		Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape2.Height = 0.0625!
		Me.Shape2.Left = 0.21875!
		Me.Shape2.Name = "Shape2"
		Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
		Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape2.Top = 4.0625!
		Me.Shape2.Width = 0.0625!
		'
		'TextBox4
		'
		Me.TextBox4.Height = 0.1875!
		Me.TextBox4.Left = 0.46875!
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.Text = "Your money for phone time could be used without consent."
		Me.TextBox4.Top = 4.25!
		Me.TextBox4.Width = 2.03125!
		'
		'Shape3
		'
		Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape3.Height = 0.0625!
		Me.Shape3.Left = 0.21875!
		Me.Shape3.Name = "Shape3"
		Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
		Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape3.Top = 4.3125!
		Me.Shape3.Width = 0.0625!
		'
		'TextBox5
		'
		Me.TextBox5.Height = 0.375!
		Me.TextBox5.Left = 0.46875!
		Me.TextBox5.Name = "TextBox5"
		Me.TextBox5.Text = "Your passcode should be easy to remember but hard for someone else to guess.  (ex: the street address to a special place to you, or the date of a special time in your past)"
		Me.TextBox5.Top = 2.5625!
		Me.TextBox5.Width = 2.03125!
		'
		'Shape4
		'
		Me.Shape4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape4.Height = 0.0625!
		Me.Shape4.Left = 0.21875!
		Me.Shape4.Name = "Shape4"
		Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
		Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape4.Top = 2.625!
		Me.Shape4.Width = 0.0625!
		'
		'TextBox7
		'
		Me.TextBox7.Height = 0.375!
		Me.TextBox7.Left = 0.125!
		Me.TextBox7.Name = "TextBox7"
		Me.TextBox7.Text = "If you need help creating a new passcode, or are having difficulties with your current passcode, ask an officer for assistance."
		Me.TextBox7.Top = 4.8125!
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
		Me.TextBox8.Style = "font-size: 13pt; font-style: normal; font-weight: bold; text-decoration: underline"
		Me.TextBox8.Text = "URGENT"
		Me.TextBox8.Top = 1.625!
		Me.TextBox8.Width = 0.875!
		'
		'TextBox9
		'
		Me.TextBox9.Height = 0.25!
		Me.TextBox9.Left = 0.0625!
		Me.TextBox9.Name = "TextBox9"
		Me.TextBox9.Style = "font-size: 13pt; font-style: normal; font-weight: bold; text-decoration: none"
		Me.TextBox9.Text = "For security purposes, change your passcode immediately!"
		Me.TextBox9.Top = 1.9375!
		Me.TextBox9.Width = 2.375!
		'
		'TextBox10
		'
		Me.TextBox10.Height = 0.1875!
		Me.TextBox10.Left = 0.46875!
		Me.TextBox10.Name = "TextBox10"
		Me.TextBox10.Text = "Do not use a single number or sequence.  (ex 9999 or 1234)"
		Me.TextBox10.Top = 3.0!
		Me.TextBox10.Width = 2.03125!
		'
		'Shape6
		'
		Me.Shape6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape6.Height = 0.0625!
		Me.Shape6.Left = 0.21875!
		Me.Shape6.Name = "Shape6"
		Me.Shape6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
		Me.Shape6.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape6.Top = 3.0625!
		Me.Shape6.Width = 0.0625!
		'
		'TextBox11
		'
		Me.TextBox11.Height = 0.1875!
		Me.TextBox11.Left = 0.46875!
		Me.TextBox11.Name = "TextBox11"
		Me.TextBox11.Style = "text-decoration: underline"
		Me.TextBox11.Text = "Do not write down your new passcode."
		Me.TextBox11.Top = 3.25!
		Me.TextBox11.Width = 2.03125!
		'
		'Shape7
		'
		Me.Shape7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape7.Height = 0.0625!
		Me.Shape7.Left = 0.21875!
		Me.Shape7.Name = "Shape7"
		Me.Shape7.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
		Me.Shape7.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape7.Top = 3.3125!
		Me.Shape7.Width = 0.0625!
		'
		'Label4
		'
		Me.Label4.Height = 0.3125!
		Me.Label4.HyperLink = Nothing
		Me.Label4.Left = 0!
		Me.Label4.Name = "Label4"
		Me.Label4.Style = "font-size: 14pt; font-weight: normal; text-align: center; ddo-char-set: 1"
		Me.Label4.Text = "Important Phone Information"
		Me.Label4.Top = 0.125!
		Me.Label4.Width = 2.5!
		'
		'txtDisclaimer2
		'
		Me.txtDisclaimer2.Height = 0.1875!
		Me.txtDisclaimer2.Left = 0.125!
		Me.txtDisclaimer2.Name = "txtDisclaimer2"
		Me.txtDisclaimer2.Text = "Disclaimer 2"
		Me.txtDisclaimer2.Top = 5.6875!
		Me.txtDisclaimer2.Visible = False
		Me.txtDisclaimer2.Width = 2.375!
		'
		'txtDisclaimer1
		'
		Me.txtDisclaimer1.Height = 0.1875!
		Me.txtDisclaimer1.Left = 0.125!
		Me.txtDisclaimer1.Name = "txtDisclaimer1"
		Me.txtDisclaimer1.Text = "Disclaimer 1"
		Me.txtDisclaimer1.Top = 5.3125!
		Me.txtDisclaimer1.Visible = False
		Me.txtDisclaimer1.Width = 2.375!
		'
		'Shape8
		'
		Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape8.Height = 0.0625!
		Me.Shape8.Left = 0.21875!
		Me.Shape8.Name = "Shape8"
		Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New Single?(9.999999!))
		Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
		Me.Shape8.Top = 3.5625!
		Me.Shape8.Width = 0.0625!
		'
		'TextBox12
		'
		Me.TextBox12.Height = 0.1875!
		Me.TextBox12.Left = 0.46875!
		Me.TextBox12.Name = "TextBox12"
		Me.TextBox12.Style = "text-decoration: underline"
		Me.TextBox12.Text = "Do not use your birthdate."
		Me.TextBox12.Top = 3.5!
		Me.TextBox12.Width = 2.03125!
		'
		'lblResidentID
		'
		Me.lblResidentID.Height = 0.1875!
		Me.lblResidentID.HyperLink = Nothing
		Me.lblResidentID.Left = 0.125!
		Me.lblResidentID.Name = "lblResidentID"
		Me.lblResidentID.Style = "font-size: 11pt; font-weight: normal; text-align: left; ddo-char-set: 1"
		Me.lblResidentID.Text = "1234567891234597"
		Me.lblResidentID.Top = 0.625!
		Me.lblResidentID.Visible = False
		Me.lblResidentID.Width = 1.875!
		'
		'lblResidentLocation
		'
		Me.lblResidentLocation.Height = 0.1875!
		Me.lblResidentLocation.HyperLink = Nothing
		Me.lblResidentLocation.Left = 0.125!
		Me.lblResidentLocation.Name = "lblResidentLocation"
		Me.lblResidentLocation.Style = "font-size: 11pt; font-weight: normal; text-align: left; ddo-char-set: 1"
		Me.lblResidentLocation.Text = "Loc1 Loc2 Loc3 Loc4"
		Me.lblResidentLocation.Top = 0.87!
		Me.lblResidentLocation.Width = 1.875!
		'
		'rptPinPrintoutThermal
		'
		Me.MasterReport = False
		Me.PageSettings.DefaultPaperSize = False
		Me.PageSettings.Margins.Bottom = 0!
		Me.PageSettings.Margins.Left = 0.2!
		Me.PageSettings.Margins.Right = 0!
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
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtPinNumber, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDisclaimer2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDisclaimer1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblResidentLocation, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
End Class
