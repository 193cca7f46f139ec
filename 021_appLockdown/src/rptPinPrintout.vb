' Builds a passcode sheet for each resident on letter paper. Each sheet has a fixed instruction
' layout, the resident's name, location and passcode, optional facility comments and an optional
' signed responsibility block. Callers either set Resident for one sheet, or set FullList and
' Residents so that FetchData walks the list and assigns Resident before each Detail pass.
' ReportStart resets the page counter and shows or hides the signature block from a user option.
' Detail_Format then fills the per-resident controls, and PageFooter_Format numbers each page.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Export
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' One passcode sheet per resident: for the single Resident, or for each entry of Residents when
''' FullList is set.
''' </summary>
Public Class rptPinPrintout
	Inherits GrapeCity.ActiveReports.SectionReport

	''' <summary>
	''' Auto-property whose backing field _Resident is what Detail_Format, FormatPhonePassword and
	''' ResidentName read. In full-list mode FetchData overwrites it for each record and leaves it
	''' Nothing after the last one.
	''' </summary>
	Public Property Resident As libLockdown.FinancialEntity
	Public Property Residents As libLockdown.FinancialEntityList
		Set(value As libLockdown.FinancialEntityList)
			' Assigning Nothing makes the GetEnumerator call below throw, since it is called on
			' the stored list.
			_Residents = value
			' The enumerator is captured here, not at report start. Set Residents again before
			' rerunning a full-list report, or FetchData continues from where the last run
			' stopped.
			_ResidentEnum = _Residents.GetEnumerator
		End Set
		Get
			Return _Residents
		End Get
	End Property
	''' <summary>
	''' When True, Residents must be set before the report runs, because FetchData reads the
	''' enumerator captured by that setter.
	''' </summary>
	Public Property FullList As Boolean = False
	''' <summary>
	''' Only FetchData advances this enumerator; the format handlers never read it, they see only
	''' the Resident it yields.
	''' </summary>
	Private _ResidentEnum As libLockdown.FinancialEntityList.EntityEnumerator
	Private _Residents As libLockdown.FinancialEntityList
	''' <summary>
	''' Running page number shown in the footer. ReportStart resets it to zero, so a second run of
	''' the same instance starts again at page 1.
	''' </summary>
	Private _iPageNumber As Long = 0

	Public Sub New()
		InitializeComponent()
	End Sub

	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPinPrintout))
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
		Me.lblResidentLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.txtSigDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtSigNamePrinted2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtSigNamePrinted1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtSigName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtSigPin = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
		CType(Me.lblResidentLocation, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSigDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSigNamePrinted2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSigNamePrinted1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSigName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSigPin, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.ColumnSpacing = 0!
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox1, Me.Label1, Me.txtPinNumber, Me.TextBox2, Me.Label2, Me.Label3, Me.Shape1, Me.TextBox3, Me.Shape2, Me.TextBox4, Me.Shape3, Me.TextBox5, Me.Shape4, Me.TextBox7, Me.lblResidentName, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.Shape6, Me.TextBox11, Me.Shape7, Me.Label4, Me.txtDisclaimer2, Me.txtDisclaimer1, Me.Shape8, Me.TextBox12, Me.lblResidentLocation, Me.Line3, Me.txtSigDate, Me.TextBox17, Me.txtSigNamePrinted2, Me.txtSigNamePrinted1, Me.txtSigName, Me.txtSigPin, Me.TextBox16, Me.TextBox15, Me.TextBox14, Me.TextBox13})
		Me.Detail.Height = 8.135417!
		Me.Detail.Name = "Detail"
		'
		'PageHeader
		'
		Me.PageHeader.Height = 0.1666667!
		Me.PageHeader.Name = "PageHeader"
		'
		'PageFooter
		'
		Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
		Me.PageFooter.Height = 0.4583333!
		Me.PageFooter.Name = "PageFooter"
		'
		'TextBox1
		'
		Me.TextBox1.Height = 0.1875!
		Me.TextBox1.Left = 0.125!
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.Text = "Listed below is your personal passcode for accessing the commissary system."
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
		Me.TextBox2.Top = 4.0625!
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
		Me.Label2.Top = 3.3125!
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
		Me.Label3.Top = 1.875!
		Me.Label3.Width = 2.0625!
		'
		'Shape1
		'
		Me.Shape1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape1.Height = 0.0625!
		Me.Shape1.Left = 0.25!
		Me.Shape1.Name = "Shape1"
		Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape1.Top = 4.125!
		Me.Shape1.Width = 0.0625!
		'
		'TextBox3
		'
		Me.TextBox3.Height = 0.1875!
		Me.TextBox3.Left = 0.5!
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.Text = "Your money for commissary could be used without your consent."
		Me.TextBox3.Top = 3.5625!
		Me.TextBox3.Width = 5.8125!
		'
		'Shape2
		'
		Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape2.Height = 0.0625!
		Me.Shape2.Left = 0.25!
		Me.Shape2.Name = "Shape2"
		Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape2.Top = 3.625!
		Me.Shape2.Width = 0.0625!
		'
		'TextBox4
		'
		Me.TextBox4.Height = 0.1875!
		Me.TextBox4.Left = 0.5!
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.Text = "Your money for phone time could be used without consent."
		Me.TextBox4.Top = 3.8125!
		Me.TextBox4.Width = 5.8125!
		'
		'Shape3
		'
		Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape3.Height = 0.0625!
		Me.Shape3.Left = 0.25!
		Me.Shape3.Name = "Shape3"
		Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape3.Top = 3.875!
		Me.Shape3.Width = 0.0625!
		'
		'TextBox5
		'
		Me.TextBox5.Height = 0.375!
		Me.TextBox5.Left = 0.5!
		Me.TextBox5.Name = "TextBox5"
		Me.TextBox5.Text = "Your passcode should be easy to remember but hard for someone else to guess.  (ex:" &
	" the street address to a special place to you, or the date of a special time in " &
	"your past)"
		Me.TextBox5.Top = 2.125!
		Me.TextBox5.Width = 5.8125!
		'
		'Shape4
		'
		Me.Shape4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape4.Height = 0.0625!
		Me.Shape4.Left = 0.25!
		Me.Shape4.Name = "Shape4"
		Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape4.Top = 2.1875!
		Me.Shape4.Width = 0.0625!
		'
		'TextBox7
		'
		Me.TextBox7.Height = 0.375!
		Me.TextBox7.Left = 0.125!
		Me.TextBox7.Name = "TextBox7"
		Me.TextBox7.Text = "If you need help creating a new passcode, or are having difficulties with your cur" &
	"rent passcode, ask an officer for assistance."
		Me.TextBox7.Top = 4.4375!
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
		Me.lblResidentName.Width = 3.875!
		'
		'TextBox8
		'
		Me.TextBox8.Height = 0.25!
		Me.TextBox8.Left = 0.125!
		Me.TextBox8.Name = "TextBox8"
		Me.TextBox8.Style = "font-size: 13pt; font-style: normal; font-weight: bold; text-decoration: underline" &
	""
		Me.TextBox8.Text = "URGENT:"
		Me.TextBox8.Top = 1.5!
		Me.TextBox8.Width = 0.875!
		'
		'TextBox9
		'
		Me.TextBox9.Height = 0.25!
		Me.TextBox9.Left = 1.0!
		Me.TextBox9.Name = "TextBox9"
		Me.TextBox9.Style = "font-size: 13pt; font-style: normal; font-weight: bold; text-decoration: none"
		Me.TextBox9.Text = "For security purposes, change your passcode immediately!"
		Me.TextBox9.Top = 1.5!
		Me.TextBox9.Width = 5.375!
		'
		'TextBox10
		'
		Me.TextBox10.Height = 0.1875!
		Me.TextBox10.Left = 0.5!
		Me.TextBox10.Name = "TextBox10"
		Me.TextBox10.Text = "Do not use a single number or sequence.  (ex 9999 or 1234)"
		Me.TextBox10.Top = 2.5625!
		Me.TextBox10.Width = 5.8125!
		'
		'Shape6
		'
		Me.Shape6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape6.Height = 0.0625!
		Me.Shape6.Left = 0.25!
		Me.Shape6.Name = "Shape6"
		Me.Shape6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape6.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape6.Top = 2.625!
		Me.Shape6.Width = 0.0625!
		'
		'TextBox11
		'
		Me.TextBox11.Height = 0.1875!
		Me.TextBox11.Left = 0.5!
		Me.TextBox11.Name = "TextBox11"
		Me.TextBox11.Style = "text-decoration: underline"
		Me.TextBox11.Text = "Do not write down your new passcode."
		Me.TextBox11.Top = 2.8125!
		Me.TextBox11.Width = 5.8125!
		'
		'Shape7
		'
		Me.Shape7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape7.Height = 0.0625!
		Me.Shape7.Left = 0.25!
		Me.Shape7.Name = "Shape7"
		Me.Shape7.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape7.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape7.Top = 2.875!
		Me.Shape7.Width = 0.0625!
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
		'txtDisclaimer2
		'
		Me.txtDisclaimer2.Height = 0.1875!
		Me.txtDisclaimer2.Left = 0.125!
		Me.txtDisclaimer2.Name = "txtDisclaimer2"
		Me.txtDisclaimer2.Text = "Disclaimer 2"
		Me.txtDisclaimer2.Top = 5.3125!
		Me.txtDisclaimer2.Visible = False
		Me.txtDisclaimer2.Width = 6.1875!
		'
		'txtDisclaimer1
		'
		Me.txtDisclaimer1.Height = 0.1875!
		Me.txtDisclaimer1.Left = 0.125!
		Me.txtDisclaimer1.Name = "txtDisclaimer1"
		Me.txtDisclaimer1.Text = "Disclaimer 1"
		Me.txtDisclaimer1.Top = 4.9375!
		Me.txtDisclaimer1.Visible = False
		Me.txtDisclaimer1.Width = 6.1875!
		'
		'Shape8
		'
		Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Shape8.Height = 0.0625!
		Me.Shape8.Left = 0.25!
		Me.Shape8.Name = "Shape8"
		Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
		Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
		Me.Shape8.Top = 3.125!
		Me.Shape8.Width = 0.0625!
		'
		'TextBox12
		'
		Me.TextBox12.Height = 0.1875!
		Me.TextBox12.Left = 0.5!
		Me.TextBox12.Name = "TextBox12"
		Me.TextBox12.Style = "text-decoration: underline"
		Me.TextBox12.Text = "Do not use your birthdate."
		Me.TextBox12.Top = 3.0625!
		Me.TextBox12.Width = 5.8125!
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
		Me.lblResidentLocation.Width = 3.875!
		'
		'Line3
		'
		Me.Line3.Height = 0!
		Me.Line3.Left = 0.125!
		Me.Line3.LineWeight = 1.0!
		Me.Line3.Name = "Line3"
		Me.Line3.Top = 7.875!
		Me.Line3.Width = 4.1875!
		Me.Line3.X1 = 0.125!
		Me.Line3.X2 = 4.3125!
		Me.Line3.Y1 = 7.875!
		Me.Line3.Y2 = 7.875!
		'
		'txtSigDate
		'
		Me.txtSigDate.Height = 0.1875!
		Me.txtSigDate.Left = 2.4375!
		Me.txtSigDate.Name = "txtSigDate"
		Me.txtSigDate.Style = "text-align: center"
		Me.txtSigDate.Text = "12/12/2012"
		Me.txtSigDate.Top = 7.6875!
		Me.txtSigDate.Width = 1.875!
		'
		'TextBox17
		'
		Me.TextBox17.Height = 0.1875!
		Me.TextBox17.Left = 3.1875!
		Me.TextBox17.Name = "TextBox17"
		Me.TextBox17.Style = "font-size: 8pt"
		Me.TextBox17.Text = "Date"
		Me.TextBox17.Top = 7.875!
		Me.TextBox17.Width = 0.3125!
		'
		'txtSigNamePrinted2
		'
		Me.txtSigNamePrinted2.Height = 0.1875!
		Me.txtSigNamePrinted2.Left = 0.1875!
		Me.txtSigNamePrinted2.Name = "txtSigNamePrinted2"
		Me.txtSigNamePrinted2.Style = "font-size: 8pt"
		Me.txtSigNamePrinted2.Text = "123456789: John Smith"
		Me.txtSigNamePrinted2.Top = 7.875!
		Me.txtSigNamePrinted2.Width = 2.25!
		'
		'txtSigNamePrinted1
		'
		Me.txtSigNamePrinted1.Height = 0.1875!
		Me.txtSigNamePrinted1.Left = 0.3125!
		Me.txtSigNamePrinted1.Name = "txtSigNamePrinted1"
		Me.txtSigNamePrinted1.Text = "123456789: John Smith"
		Me.txtSigNamePrinted1.Top = 6.5!
		Me.txtSigNamePrinted1.Width = 2.75!
		'
		'txtSigName
		'
		Me.txtSigName.Height = 0.1875!
		Me.txtSigName.Left = 1.375!
		Me.txtSigName.Name = "txtSigName"
		Me.txtSigName.Text = "123456789: John Smith"
		Me.txtSigName.Top = 7.125!
		Me.txtSigName.Width = 3.6875!
		'
		'txtSigPin
		'
		Me.txtSigPin.Height = 0.1875!
		Me.txtSigPin.Left = 1.375!
		Me.txtSigPin.Name = "txtSigPin"
		Me.txtSigPin.Text = "123456"
		Me.txtSigPin.Top = 7.375!
		Me.txtSigPin.Width = 3.6875!
		'
		'TextBox16
		'
		Me.TextBox16.Height = 0.1875!
		Me.TextBox16.Left = 0.1875!
		Me.TextBox16.Name = "TextBox16"
		Me.TextBox16.Text = "Passcode:"
		Me.TextBox16.Top = 7.375!
		Me.TextBox16.Width = 1.0625!
		'
		'TextBox15
		'
		Me.TextBox15.Height = 0.1875!
		Me.TextBox15.Left = 0.1875!
		Me.TextBox15.Name = "TextBox15"
		Me.TextBox15.Text = "Resident Name:"
		Me.TextBox15.Top = 7.125!
		Me.TextBox15.Width = 1.0625!
		'
		'TextBox14
		'
		Me.TextBox14.Height = 0.5625!
		Me.TextBox14.Left = 0.1875!
		Me.TextBox14.Name = "TextBox14"
		Me.TextBox14.Text = "I, ______________________________________ will not hold the facility responsible" &
	" for lost/stolen/borrowed passcode theft.  I will also not require the facility " &
	"to investigate any missing phone time."
		Me.TextBox14.Top = 6.5!
		Me.TextBox14.Width = 6.1875!
		'
		'TextBox13
		'
		Me.TextBox13.Height = 0.1875!
		Me.TextBox13.Left = 0.125!
		Me.TextBox13.Name = "TextBox13"
		Me.TextBox13.Text = "By signing below..."
		Me.TextBox13.Top = 6.3125!
		Me.TextBox13.Width = 1.25!
		'
		'lblSiteName
		'
		Me.lblSiteName.Height = 0.2!
		Me.lblSiteName.HyperLink = Nothing
		Me.lblSiteName.Left = 1.9375!
		Me.lblSiteName.Name = "lblSiteName"
		Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
		Me.lblSiteName.Text = "Site Name"
		Me.lblSiteName.Top = 0.0625!
		Me.lblSiteName.Width = 3.3125!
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
		Me.lblPrintDate.Height = 0.1875!
		Me.lblPrintDate.HyperLink = Nothing
		Me.lblPrintDate.Left = 0.0625!
		Me.lblPrintDate.Name = "lblPrintDate"
		Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left; white-space: nowrap"
		Me.lblPrintDate.Text = "Printed 12/31/2018"
		Me.lblPrintDate.Top = 0.0625!
		Me.lblPrintDate.Width = 1.75!
		'
		'rptPinPrintout
		'
		Me.MasterReport = False
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 6.458333!
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
		"size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
		"font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
		"size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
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
		CType(Me.lblResidentLocation, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSigDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSigNamePrinted2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSigNamePrinted1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSigName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSigPin, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub

	Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
		' This counts footers since ReportStart, so it works as the current page number.
		_iPageNumber += 1

		ReportFooterSettings(lblSiteName)

		' txtPageCount is a PageCount summary beside this label and supplies the total, giving
		' "Page 3 of 7".
		lblPage.Text = "Page " & _iPageNumber & " of "

		' Each page is stamped with the time its footer is formatted.
		lblPrintDate.Text = "Printed " & Date.Now

	End Sub

	Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyClass.ReportStart
		_iPageNumber = 0

		' The eleven signature-block controls are always shown or hidden together, once per run.
		If GlobalSettings.UserOptions.ShowDebitResponsibility("") Then
			' Line3 is the signature rule, and TextBox13 to TextBox17 hold the fixed signature
			' wording and its "Resident Name:", "Passcode:" and "Date" captions.
			TextBox13.Visible = True
			TextBox14.Visible = True
			TextBox15.Visible = True
			TextBox16.Visible = True
			TextBox17.Visible = True
			txtSigDate.Visible = True
			txtSigName.Visible = True
			txtSigPin.Visible = True
			txtSigNamePrinted1.Visible = True
			txtSigNamePrinted2.Visible = True
			Line3.Visible = True
		Else
			TextBox13.Visible = False
			TextBox14.Visible = False
			TextBox15.Visible = False
			TextBox16.Visible = False
			TextBox17.Visible = False
			txtSigDate.Visible = False
			txtSigName.Visible = False
			txtSigPin.Visible = False
			txtSigNamePrinted1.Visible = False
			txtSigNamePrinted2.Visible = False
			Line3.Visible = False
		End If

	End Sub

	Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

	End Sub
	Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
		Dim resName As String

		' In full-list mode a Nothing resident prints no data. In single mode it throws below.
		If Not _Resident Is Nothing Then

			' Starts empty on every record, so no text from the previous resident carries into
			' this one.
			resName = ""

			' When this option is on, the ID goes first, so ID 123 puts "123 : " ahead of the last
			' name.
			If GlobalSettings.UserOptions.PrintResidentIDOnPinReport("") Then
				resName = _Resident.PhoneInterfaceResidentID & " : "
			End If

			' Name parts are trimmed without null checks, so each must be a non-Nothing string.
			' Example: "123 : Smith Jr, John Q". This must stay in step with ResidentName.
			resName = resName & _Resident.LastName.Trim

			' A non-blank SurName goes after the last name with a space and the comma follows it.
			' Otherwise the comma comes straight after the last name, so "Smith" and "John" give
			' "Smith, John".
			If _Resident.SurName.Trim.Length > 0 Then
				resName = resName & " " & _Resident.SurName.Trim & ", "
			Else
				resName = resName & ", "
			End If

			resName = resName & _Resident.FirstName.Trim

			If _Resident.MiddleName.Trim.Length > 0 Then
				resName = resName & " " & _Resident.MiddleName.Trim
			End If

			lblResidentName.Text = resName

			lblResidentLocation.Text = _Resident.DisplayLocation

			' Zero is treated as "no passcode".
			If _Resident.PhonePassword = 0 Then
				txtPinNumber.Text = "No Passcode Set"
			Else
				' Pads to at least four digits, so 42 prints as "0042". Longer values are
				' unchanged.
				txtPinNumber.Text = _Resident.PhonePassword.ToString.PadLeft(4, "0"c)
			End If

			' Both comment boxes start hidden in the layout. Nothing in this method hides them
			' again, so once shown they stay visible for later records in the same run, while
			' their text is reassigned on each record.
			If GlobalSettings.UserOptions.PinReportComment1Enabled("") Then
				txtDisclaimer1.Text = GlobalSettings.UserOptions.PinReportComment1("")
				txtDisclaimer1.Visible = True
				' Comment 2 shows only when comment 1 is enabled too.
				If GlobalSettings.UserOptions.PinReportComment2Enabled("") Then
					txtDisclaimer2.Text = GlobalSettings.UserOptions.PinReportComment2("")
					txtDisclaimer2.Visible = True
				End If
			End If
		Else
			If Not FullList Then
				Throw New Exception("You need to have an inmate selected to continue")
			End If
		End If

		'print the signature lines if we need to
		If Not _Resident Is Nothing Then
			' These fields are filled whenever a resident is set, even when ReportStart has hidden
			' the signature block, so the option only changes what prints.
			txtSigDate.Text = CStr(DateNow())
			txtSigName.Text = _Resident.DisplayNameID
			txtSigPin.Text = FormatPhonePassword()

			txtSigNamePrinted1.Text = ResidentName()
			txtSigNamePrinted2.Text = ResidentName()
		End If

	End Sub

	''' <summary>
	''' Drives full-list mode, where each successful MoveNext yields one Detail record and the sheet
	''' that goes with it. For example, a three-entry list gives three sheets, and the fourth call
	''' sets EOF to end the report. With FullList False nothing is changed here, so the Resident
	''' assigned by the caller is what Detail_Format sees.
	''' </summary>
	Private Sub rptPinPrintout_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles MyClass.FetchData
		If FullList Then
			If _ResidentEnum.MoveNext Then
				Resident = _ResidentEnum.Current
				eArgs.EOF = False
				' Every resident in the list starts on its own page.
				Detail.NewPage = SectionReportModel.NewPage.Before
			Else
				' Clearing Resident after the last entry leaves the property Nothing once the run
				' has ended.
				Resident = Nothing
				eArgs.EOF = True
			End If
		End If
	End Sub

	''' <summary>
	''' This matches the txtPinNumber formatting in Detail_Format. Requires _Resident to be set.
	''' </summary>
	Private Function FormatPhonePassword() As String

		' Zero gives the same "No Passcode Set" text as the sheet body. Other values are
		' left-padded to four digits, so 7 gives "0007" while 123456 stays "123456".
		If _Resident.PhonePassword = 0 Then
			Return "No Passcode Set"
		Else
			Return _Resident.PhonePassword.ToString.PadLeft(4, "0"c)
		End If

	End Function

	''' <summary>
	''' This builds the same string as lblResidentName in Detail_Format. Requires _Resident to be
	''' set.
	''' </summary>
	Private Function ResidentName() As String
		Dim resName As String

		resName = ""

		If GlobalSettings.UserOptions.PrintResidentIDOnPinReport("") Then
			resName = _Resident.PhoneInterfaceResidentID & " : "
		End If

		resName = resName & _Resident.LastName.Trim

		If _Resident.SurName.Trim.Length > 0 Then
			resName = resName & " " & _Resident.SurName.Trim & ", "
		Else
			resName = resName & ", "
		End If

		' The comma placed by the SurName branch always comes before the first name. A SurName of
		' "Jr" with "Smith" and "John" gives "Smith Jr, John".
		resName = resName & _Resident.FirstName.Trim

		' The middle name is added only when it is non-blank, after a single space. With the ID
		' option off, "Smith", "", "John" and "Q" give "Smith, John Q".
		If _Resident.MiddleName.Trim.Length > 0 Then
			resName = resName & " " & _Resident.MiddleName.Trim
		End If

		Return resName

	End Function

	''' <summary>
	''' Declared WithEvents so the Handles clauses on the Format handlers can bind to these
	''' sections.
	''' </summary>
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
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
	Private lblResidentLocation As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private txtSigDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtSigNamePrinted2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtSigNamePrinted1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtSigName As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtSigPin As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
	''' <summary>
	''' A PageCount summary, so the report engine fills in the total number of pages; no code here
	''' sets its text.
	''' </summary>
	Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
