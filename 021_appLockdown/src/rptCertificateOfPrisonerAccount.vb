' Prints an unbound ActiveReports section report with one detail band per financial entity.
' Assigning Entities creates an enumerator. Each FetchData call moves it on and stores the current
' entity in _CurrentEntity, and Detail_Format then reads that entity to fill the blanks.
' Detail_Format recalculates the look-back start for each entity from DateOpened and Duration and
' writes it back into StartDate. It then queries deposits, measures the range with the month
' helpers, and spells Duration in the sentences through NumberToWord. GetDaysOpened,
' GetTotalNumberOfDays and FirstDayOfMonth take their inputs only as arguments and touch no report
' state.
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports
Imports libLockdown

''' <summary>
''' Certificate report that prints one detail section per entity in Entities, each with its name,
''' current balance, average daily balance and average monthly deposits.
''' </summary>
Public Class rptCertificateOfPrisonerAccount
	Inherits SectionReport
	Private _iPageNumber As Long = 0
	Private _sTitle As String = ""
	''' <summary>
	''' Static sentence pieces of the certificate; their text, fonts and positions are set only in
	''' InitializeComponent.
	''' </summary>
	Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	''' <summary>
	''' Along with txtEditableSentence and txtEditableSentence2, this gets designer text that names
	''' six months, and Detail_Format replaces it to match Duration.
	''' </summary>
	Private WithEvents txtEditableSentence3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	''' <summary>
	''' Left as Nothing in the designer and filled with the entity's Name for each record; Line1
	''' draws the underline beneath it.
	''' </summary>
	Private WithEvents txtResidentName As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents txtEditableSentence As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents TextBox33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
	''' <summary>
	''' Gets the rounded total of deposits divided by decimal months, not AvgClrAmount.
	''' </summary>
	Private WithEvents txtAvgMonthlyDeposits As GrapeCity.ActiveReports.SectionReportModel.TextBox
	''' <summary>
	''' Shows Account.Balance of the primary account, with Line2 under it.
	''' </summary>
	Private WithEvents txtAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
	''' <summary>
	''' Shows the value from GetAverageDailyBalance over StartDate to EndDate, with Line12 under it.
	''' </summary>
	Private WithEvents txtAvgMonthlyBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents txtEditableSentence2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private _sSubTitle As String = ""
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
	''' <summary>
	''' Declared WithEvents so that Detail_Format can attach with a Handles clause instead of
	''' explicit wiring.
	''' </summary>
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
	''' <summary>
	''' Has no controls and a height of zero, so it takes no space on the page.
	''' </summary>
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
	''' <summary>
	''' Its caption is fixed in InitializeComponent, and the Title property does not change it.
	''' </summary>
	Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
	Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing

	Public Property Title() As String
		Get
			Return _sTitle
		End Get
		Set(ByVal Value As String)
			_sTitle = Value
			' Also sets Document.Name, which names the generated document, so the title and the
			' document name stay in step.
			Document.Name = Value
		End Set
	End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' No event wiring follows because FetchData and Detail.Format are bound by Handles clauses on
    ''' the WithEvents fields.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Active Reports Designer
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCertificateOfPrisonerAccount))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEditableSentence3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtResidentName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEditableSentence = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox33 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtAvgMonthlyDeposits = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAvgMonthlyBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtEditableSentence2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEditableSentence3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEditableSentence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAvgMonthlyDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAvgMonthlyBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEditableSentence2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.txtEditableSentence3, Me.TextBox1, Me.txtResidentName, Me.TextBox12, Me.TextBox14, Me.txtEditableSentence, Me.TextBox20, Me.TextBox23, Me.TextBox25, Me.TextBox29, Me.TextBox31, Me.TextBox33, Me.Line1, Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.Line10, Me.Line11, Me.txtAvgMonthlyDeposits, Me.Line5, Me.txtAmount, Me.txtAvgMonthlyBalance, Me.Line12, Me.Line2, Me.txtEditableSentence2})
        Me.Detail.Height = 4.427083!
        Me.Detail.Name = "Detail"
        '
        'TextBox2
        '
        Me.TextBox2.Height = 0.2!
        Me.TextBox2.Left = 0.461!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "font-family: Arial; font-size: 12pt"
        Me.TextBox2.Text = "average monthly BALANCE was "
        Me.TextBox2.Top = 0.6!
        Me.TextBox2.Width = 2.592!
        '
        'TextBox3
        '
        Me.TextBox3.Height = 0.2!
        Me.TextBox3.Left = 0.461!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "font-family: Arial; font-size: 12pt"
        Me.TextBox3.Text = "and that the prisoner's average monthly DEPOSITS were "
        Me.TextBox3.Top = 0.9000002!
        Me.TextBox3.Width = 4.4!
        '
        'TextBox4
        '
        Me.TextBox4.Height = 0.2!
        Me.TextBox4.Left = 0.1930001!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; ddo-char-set: 0"
        Me.TextBox4.Text = "I certify that"
        Me.TextBox4.Top = 1.2!
        Me.TextBox4.Width = 0.927!
        '
        'TextBox5
        '
        Me.TextBox5.Height = 0.2!
        Me.TextBox5.Left = 1.12!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-decoration: underlin" &
    "e; ddo-char-set: 1"
        Me.TextBox5.Text = "I have attached"
        Me.TextBox5.Top = 1.2!
        Me.TextBox5.Width = 1.28!
        '
        'TextBox6
        '
        Me.TextBox6.Height = 0.2!
        Me.TextBox6.Left = 2.4!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-decoration: none; " &
    "ddo-char-set: 0"
        Me.TextBox6.Text = "a true and correct copy of the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TextBox6.Top = 1.2!
        Me.TextBox6.Width = 2.2!
        '
        'TextBox7
        '
        Me.TextBox7.Height = 0.2!
        Me.TextBox7.Left = 4.6!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-decoration: underlin" &
    "e; ddo-char-set: 1"
        Me.TextBox7.Text = "prisoner trust"
        Me.TextBox7.Top = 1.2!
        Me.TextBox7.Width = 1.146!
        '
        'TextBox8
        '
        Me.TextBox8.Height = 0.2!
        Me.TextBox8.Left = 0.1930001!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-decoration: underlin" &
    "e; ddo-char-set: 1"
        Me.TextBox8.Text = "account statement"
        Me.TextBox8.Top = 1.4!
        Me.TextBox8.Width = 1.509!
        '
        'txtEditableSentence3
        '
        Me.txtEditableSentence3.Height = 0.2!
        Me.txtEditableSentence3.Left = 0.1930001!
        Me.txtEditableSentence3.Name = "txtEditableSentence3"
        Me.txtEditableSentence3.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-decoration: none; " &
    "ddo-char-set: 0"
        Me.txtEditableSentence3.Text = "his/her confinement at this institution if less than six months."
        Me.txtEditableSentence3.Top = 1.600001!
        Me.txtEditableSentence3.Width = 5.636001!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.2!
        Me.TextBox1.Left = 0.1930001!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; ddo-char-set: 0"
        Me.TextBox1.Text = "I certify that"
        Me.TextBox1.Top = 0!
        Me.TextBox1.Width = 0.927!
        '
        'txtResidentName
        '
        Me.txtResidentName.Height = 0.2!
        Me.txtResidentName.Left = 1.136!
        Me.txtResidentName.Name = "txtResidentName"
        Me.txtResidentName.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-align: center; te" &
    "xt-decoration: none; ddo-char-set: 1"
        Me.txtResidentName.Text = Nothing
        Me.txtResidentName.Top = 0!
        Me.txtResidentName.Width = 3.171!
        '
        'TextBox12
        '
        Me.TextBox12.Height = 0.2!
        Me.TextBox12.Left = 4.307!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; ddo-char-set: 0"
        Me.TextBox12.Text = "has "
        Me.TextBox12.Top = 0!
        Me.TextBox12.Width = 0.4499998!
        '
        'TextBox14
        '
        Me.TextBox14.Height = 0.2!
        Me.TextBox14.Left = 5.642!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; ddo-char-set: 0"
        Me.TextBox14.Text = "in"
        Me.TextBox14.Top = 0!
        Me.TextBox14.Width = 0.187!
        '
        'txtEditableSentence
        '
        Me.txtEditableSentence.Height = 0.231!
        Me.txtEditableSentence.Left = 0.1930001!
        Me.txtEditableSentence.Name = "txtEditableSentence"
        Me.txtEditableSentence.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-justify: auto; ddo" &
    "-char-set: 0"
        Me.txtEditableSentence.Text = "his/her prisoner trust account. I certify that during the last six (6) months (or" &
    " 5.9 month(s) if the prisoner has been confined less than six months) that the p" &
    "risoner's"
        Me.txtEditableSentence.Top = 0.31!
        Me.txtEditableSentence.Width = 5.636!
        '
        'TextBox20
        '
        Me.TextBox20.Height = 0.2!
        Me.TextBox20.Left = 0.7450001!
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-decoration: none; " &
    "ddo-char-set: 0"
        Me.TextBox20.Text = "Signed this"
        Me.TextBox20.Top = 2.071!
        Me.TextBox20.Width = 0.8990002!
        '
        'TextBox23
        '
        Me.TextBox23.Height = 0.2!
        Me.TextBox23.Left = 2.456!
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-decoration: none; " &
    "ddo-char-set: 0"
        Me.TextBox23.Text = "day of"
        Me.TextBox23.Top = 2.071!
        Me.TextBox23.Width = 0.524!
        '
        'TextBox25
        '
        Me.TextBox25.Height = 0.2!
        Me.TextBox25.Left = 4.726!
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-decoration: none; " &
    "ddo-char-set: 0"
        Me.TextBox25.Text = "20"
        Me.TextBox25.Top = 2.071!
        Me.TextBox25.Width = 0.23!
        '
        'TextBox29
        '
        Me.TextBox29.Height = 0.2!
        Me.TextBox29.Left = 2.754!
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-decoration: none; " &
    "ddo-char-set: 0"
        Me.TextBox29.Text = "Signature of Authorized Officer"
        Me.TextBox29.Top = 2.8!
        Me.TextBox29.Width = 2.992!
        '
        'TextBox31
        '
        Me.TextBox31.Height = 0.2!
        Me.TextBox31.Left = 2.753999!
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-decoration: none; " &
    "white-space: nowrap; ddo-char-set: 0; ddo-wrap-mode: nowrap"
        Me.TextBox31.Text = "Printed Name and Job Title"
        Me.TextBox31.Top = 3.4!
        Me.TextBox31.Width = 2.992!
        '
        'TextBox33
        '
        Me.TextBox33.Height = 0.2!
        Me.TextBox33.Left = 2.753999!
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-decoration: none; " &
    "ddo-char-set: 0"
        Me.TextBox33.Text = "Name of Institution"
        Me.TextBox33.Top = 3.999988!
        Me.TextBox33.Width = 2.992!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 1.136!
        Me.Line1.LineWeight = 2.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.2!
        Me.Line1.Width = 3.171!
        Me.Line1.X1 = 1.136!
        Me.Line1.X2 = 4.307!
        Me.Line1.Y1 = 0.2!
        Me.Line1.Y2 = 0.2!
        '
        'Line6
        '
        Me.Line6.Height = 0!
        Me.Line6.Left = 1.644!
        Me.Line6.LineWeight = 2.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 2.271001!
        Me.Line6.Width = 0.812!
        Me.Line6.X1 = 1.644!
        Me.Line6.X2 = 2.456!
        Me.Line6.Y1 = 2.271001!
        Me.Line6.Y2 = 2.271001!
        '
        'Line7
        '
        Me.Line7.Height = 0!
        Me.Line7.Left = 2.98!
        Me.Line7.LineWeight = 2.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 2.271001!
        Me.Line7.Width = 1.746!
        Me.Line7.X1 = 2.98!
        Me.Line7.X2 = 4.726!
        Me.Line7.Y1 = 2.271001!
        Me.Line7.Y2 = 2.271001!
        '
        'Line8
        '
        Me.Line8.Height = 0!
        Me.Line8.Left = 4.956!
        Me.Line8.LineWeight = 2.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 2.271001!
        Me.Line8.Width = 0.5009999!
        Me.Line8.X1 = 4.956!
        Me.Line8.X2 = 5.457!
        Me.Line8.Y1 = 2.271001!
        Me.Line8.Y2 = 2.271001!
        '
        'Line9
        '
        Me.Line9.Height = 0!
        Me.Line9.Left = 2.754!
        Me.Line9.LineWeight = 2.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 2.8!
        Me.Line9.Width = 2.992!
        Me.Line9.X1 = 2.754!
        Me.Line9.X2 = 5.746!
        Me.Line9.Y1 = 2.8!
        Me.Line9.Y2 = 2.8!
        '
        'Line10
        '
        Me.Line10.Height = 0!
        Me.Line10.Left = 2.754!
        Me.Line10.LineWeight = 2.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 3.4!
        Me.Line10.Width = 2.992!
        Me.Line10.X1 = 2.754!
        Me.Line10.X2 = 5.746!
        Me.Line10.Y1 = 3.4!
        Me.Line10.Y2 = 3.4!
        '
        'Line11
        '
        Me.Line11.Height = 0!
        Me.Line11.Left = 2.754!
        Me.Line11.LineWeight = 2.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 3.999988!
        Me.Line11.Width = 2.992!
        Me.Line11.X1 = 2.754!
        Me.Line11.X2 = 5.746!
        Me.Line11.Y1 = 3.999988!
        Me.Line11.Y2 = 3.999988!
        '
        'txtAvgMonthlyDeposits
        '
        Me.txtAvgMonthlyDeposits.Height = 0.2!
        Me.txtAvgMonthlyDeposits.Left = 4.861!
        Me.txtAvgMonthlyDeposits.Name = "txtAvgMonthlyDeposits"
        Me.txtAvgMonthlyDeposits.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-align: center; te" &
    "xt-decoration: none; white-space: nowrap; ddo-char-set: 1; ddo-wrap-mode: nowrap"
        Me.txtAvgMonthlyDeposits.Text = Nothing
        Me.txtAvgMonthlyDeposits.Top = 0.9000002!
        Me.txtAvgMonthlyDeposits.Width = 0.885!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 4.861!
        Me.Line5.LineWeight = 2.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 1.1!
        Me.Line5.Width = 0.8849998!
        Me.Line5.X1 = 4.861!
        Me.Line5.X2 = 5.746!
        Me.Line5.Y1 = 1.1!
        Me.Line5.Y2 = 1.1!
        '
        'txtAmount
        '
        Me.txtAmount.Height = 0.2!
        Me.txtAmount.Left = 4.757!
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-align: center; te" &
    "xt-decoration: none; white-space: nowrap; ddo-char-set: 1; ddo-wrap-mode: nowrap"
        Me.txtAmount.Text = Nothing
        Me.txtAmount.Top = 0!
        Me.txtAmount.Width = 0.885!
        '
        'txtAvgMonthlyBalance
        '
        Me.txtAvgMonthlyBalance.Height = 0.2!
        Me.txtAvgMonthlyBalance.Left = 3.053!
        Me.txtAvgMonthlyBalance.Name = "txtAvgMonthlyBalance"
        Me.txtAvgMonthlyBalance.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-align: center; te" &
    "xt-decoration: none; white-space: nowrap; ddo-char-set: 1; ddo-wrap-mode: nowrap"
        Me.txtAvgMonthlyBalance.Text = Nothing
        Me.txtAvgMonthlyBalance.Top = 0.6!
        Me.txtAvgMonthlyBalance.Width = 0.885!
        '
        'Line12
        '
        Me.Line12.Height = 0!
        Me.Line12.Left = 3.053!
        Me.Line12.LineWeight = 2.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 0.8000003!
        Me.Line12.Width = 0.884999!
        Me.Line12.X1 = 3.053!
        Me.Line12.X2 = 3.937999!
        Me.Line12.Y1 = 0.8000003!
        Me.Line12.Y2 = 0.8000003!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 4.757!
        Me.Line2.LineWeight = 2.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.2!
        Me.Line2.Width = 0.8850002!
        Me.Line2.X1 = 4.757!
        Me.Line2.X2 = 5.642!
        Me.Line2.Y1 = 0.2!
        Me.Line2.Y2 = 0.2!
        '
        'txtEditableSentence2
        '
        Me.txtEditableSentence2.Height = 0.2!
        Me.txtEditableSentence2.Left = 1.702!
        Me.txtEditableSentence2.Name = "txtEditableSentence2"
        Me.txtEditableSentence2.Style = "font-family: Arial; font-size: 12pt; font-weight: normal; text-decoration: none; " &
    "ddo-char-set: 0"
        Me.txtEditableSentence2.Text = "for the last six months or for the duration of "
        Me.txtEditableSentence2.Top = 1.4!
        Me.txtEditableSentence2.Width = 4.127!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape14})
        Me.PageHeader.Height = 0.9895832!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5625!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.707!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 14.25pt; font-weight: bold; text-align: center; text-decoration: under" &
    "line; vertical-align: middle; ddo-char-set: 0"
        Me.lblTitle.Text = "OFFICIAL CERTIFICATE OF PRISONER ACCOUNT"
        Me.lblTitle.Top = 0!
        Me.lblTitle.Width = 4.75!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 1.25!
        Me.Shape14.Width = 6.5625!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'rptCertificateOfPrisonerAccount
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.033!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEditableSentence3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEditableSentence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAvgMonthlyDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAvgMonthlyBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEditableSentence2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

	''' <summary>
	''' FetchData sets this and Detail_Format reads it, so it holds the entity for the record being
	''' formatted, or Nothing after the last one.
	''' </summary>
	Private _CurrentEntity As FinancialEntity
	Private _Entities As FinancialEntityList
	''' <summary>
	''' Only a starting value. Detail_Format replaces it for every entity before using it.
	''' </summary>
	Private _StartDate As Date = DateToday.AddMonths(-6).Date
	Private _EndDate As Date = MaxDayDate(DateToday)
	''' <summary>
	''' Detail_Format rebuilds StartDate from Duration and each entity's opening date, so this value
	''' decides the look-back period.
	''' </summary>
	Private _Duration As Integer = 6
	''' <summary>
	''' Created in the Entities setter and advanced only by FetchData.
	''' </summary>
	Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
#Region "Properties"
	''' <summary>
	''' A value set before the run is overwritten in Detail_Format. Read afterwards, it holds the
	''' start used for the last entity formatted.
	''' </summary>
	Public Property StartDate() As Date
		Get
			Return _StartDate
		End Get
		Set(ByVal Value As Date)
			_StartDate = Value
		End Set
	End Property
	''' <summary>
	''' Also passed to NumberToWord, whose shown logic spells numbers of up to three digits.
	''' </summary>
	Public Property Duration() As Integer
		Get
			Return _Duration
		End Get
		Set(ByVal Value As Integer)
			_Duration = Value
		End Set
	End Property

	''' <summary>
	''' Detail_Format never changes this. It is the upper bound for the deposit query, the filter,
	''' both month counts and the average daily balance.
	''' </summary>
	Public Property EndDate() As Date
		Get
			Return _EndDate
		End Get
		Set(ByVal Value As Date)
			_EndDate = Value
		End Set
	End Property

	Public Property Entities() As FinancialEntityList
		Get
			Return _Entities
		End Get
		Set(value As FinancialEntityList)
			_Entities = value
			' Entities must be set before the report runs, because FetchData reads only the
			' enumerator created here. Setting it again starts the iteration over.
			_ResidentEnumerator = _Entities.GetEnumerator
		End Set
	End Property
#End Region
	''' <summary>
	''' Each call advances to the next entity. At the end it sets EOF and clears the current entity
	''' so Detail_Format writes nothing.
	''' </summary>
	Private Sub CertificateOfPrisonerAccount_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
		If _ResidentEnumerator.MoveNext Then
			_CurrentEntity = _ResidentEnumerator.Current
			eArgs.EOF = False
		Else
			eArgs.EOF = True
			_CurrentEntity = Nothing
		End If
	End Sub

	Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
		' Read as (x Is Nothing) = False, so this runs only while an entity is current.
		If _CurrentEntity Is Nothing = False Then
			With _CurrentEntity
				' Supplies both the current Balance and the average daily balance printed below.
				Dim Account As Account = .GetPrimaryAccount
				' A new list for each entity, so no deposits carry over from the previous record.
				Dim Deposits As New TransactionList
				' This overwrites the public StartDate for every entity: it becomes the later of
				' the opening date and Duration months before today.
				StartDate = .DateOpened
				If StartDate < Today.AddMonths(-Duration) Then StartDate = Today.AddMonths(-Duration)
				' Queries with the ActiveDepositsByEntityByDate mode, passing the entity ID and
				' the recalculated StartDate and EndDate; the filter below then narrows the rows
				' again.
				Deposits.DBFind(True, TransactionList.DBFindEnum.ActiveDepositsByEntityByDate, .EntityID, Nothing, Nothing, StartDate, EndDate)
				' Both bounds are exclusive, so a deposit cleared exactly at StartDate or EndDate
				' is left out.
				Deposits.ActivateFilter("DateCleared > '" & StartDate & "' AND DateCleared < '" & EndDate & "'", "DateCleared ASC", DataViewRowState.CurrentRows)
				Dim months As Integer = GetNumberOfWholeMonthsInRange(StartDate, EndDate)
				' Worked case: StartDate on day 16 of a 30-day month and EndDate on day 31 of a
				' 31-day month three months later gives 2 + 0.5 + 1 = 3.5. That is below six, so
				' the sentence prints 3.5.
				Dim decMonths As Double = GetNumberOfDecimalMonthsInRange(StartDate, EndDate)
				' NumberToWord keeps its trailing space, so a Duration of 6 gives "six  (6)".
				Dim sDuration As String = NumberToWord(CStr(Duration)) & " (" & Duration & ")"
				' A shorter history prints the actual month count. Otherwise a blank "__" is left
				' to fill in by hand.
				If decMonths < Duration Then
					' {1} takes the Double as it is, so 3.5 prints as "3.5", and {2} prints
					' Duration as digits.
					txtEditableSentence.Text = String.Format("his/her prisoner trust account. I certify that during the last {0} months (or {1} month(s) if the then prisoner has been confined less than {2} months) that the prisoner's", sDuration, decMonths, Duration)
				Else
					txtEditableSentence.Text = String.Format("his/her prisoner trust account. I certify that during the last {0} months (or {1} month(s) if the then prisoner has been confined less than {2} months) that the prisoner's", sDuration, "__", Duration)
				End If
				Dim AvgMD As Long = Deposits.AvgClrAmount
				' The end bound is reduced to its date part here, while the deposit filter uses
				' the full EndDate value.
				Dim ADB As Long = Account.GetAverageDailyBalance(StartDate, EndDate.Date)
				' The division yields a Double, and assigning it to Long rounds it. For example,
				' 1000 / 6 = 166.67 stores 167. A history shorter than one month is divided by one.
				Dim AMD As Long = GetTotalDeposits(Deposits) / Math.Max(decMonths, 1)

				' These four values differ for each record. The underlines beneath them are fixed
				' Line controls.
				txtResidentName.Text = .Name
				txtAvgMonthlyBalance.Text = MoneyFormat(ADB)
				txtAmount.Text = MoneyFormat(Account.Balance)
				txtAvgMonthlyDeposits.Text = MoneyFormat(AMD)
				' Together with the next line, this overrides designer text that names six months
				' so that both sentences follow Duration.
				txtEditableSentence2.Text = String.Format("for the last {0} months or for the duration of", NumberToWord(Duration))
				txtEditableSentence3.Text = String.Format("his/her confinement at this institution if less than {0} months.", NumberToWord(Duration))
			End With
		End If
	End Sub
	''' <summary>
	''' Counts both the start and end months as whole months and ignores the day. Start in month 3
	''' and end in month 8 of the same year: 8 - 3 + 1 = 6.
	''' </summary>
	Private Function GetNumberOfWholeMonthsInRange(StartDate As Date, EndDate As Date) As Integer
		Dim Months As Integer = 0

		Dim dYears As Integer = EndDate.Year - StartDate.Year
		Dim dMonths As Integer = EndDate.Month - StartDate.Month
		' The +1 counts the end month. November of one year to February of the next gives 2 - 11 +
		' 12 + 1 = 4.
		Months = dMonths + dYears * 12 + 1
		Return Months
	End Function
	''' <summary>
	''' Counts partial months by days. Starting on day 16 of a 30-day month adds (30 - 16 + 1) / 30
	''' = 0.5. Ending on day 15 of a 31-day month adds 15 / 31 = 0.48. Two months apart in the same
	''' year gives (2 - 1) + 0.5 + 0.48 = 1.98, rounded to two places.
	''' </summary>
	Private Function GetNumberOfDecimalMonthsInRange(StartDate As Date, EndDate As Date) As Double
		Dim Months As Double = 0

		Dim dYears As Double = EndDate.Year - StartDate.Year
		Dim dMonths As Double = EndDate.Month - StartDate.Month
		Dim dMonthsDaysInEnd As Double = LastDayOfMonth(EndDate).Day
		Dim dMonthsDaysInStart As Double = LastDayOfMonth(StartDate).Day
		Dim DayDif As Double = 0
		Dim DecimalFromStartMonth As Double = 0
		Dim DecimalFromEndMonth As Double = 0

		' Counts the start day itself, so starting on day 1 gives a full 1.0 for that month.
		DecimalFromStartMonth = ((dMonthsDaysInStart - StartDate.Day) + 1) / dMonthsDaysInStart
		' Counts the end day itself, so ending on the month's last day gives a full 1.0.
		DecimalFromEndMonth = EndDate.Day / dMonthsDaysInEnd
		DayDif = DecimalFromStartMonth + DecimalFromEndMonth

		' The -1 removes one month from the month difference. Within a single month, day 1 to day
		' 30 of a 30-day month gives 0 - 1 + 1 + 1 = 1.0.
		Months = Math.Round((dMonths - 1) + (dYears * 12) + DayDif, 2)
		Return Months
	End Function
	''' <summary>
	''' Sums ClrAmount over whatever the list enumerates. A total beyond the Integer range raises
	''' OverflowException.
	''' </summary>
	Private Function GetTotalDeposits(Deposits As TransactionList) As Integer
		' Starts at zero, so a list with no rows returns 0 and the average monthly deposits come
		' to 0.
		Dim Total As Integer
		For Each TRN As Transaction In Deposits
			Total += TRN.ClrAmount
		Next
		Return Total
	End Function

	''' <summary>
	''' The result is midnight on day 1, so the time of sourceDate is dropped.
	''' </summary>
	Function FirstDayOfMonth(ByVal sourceDate As DateTime) As DateTime
		'get the first day of the month
		Dim firstDay As New DateTime(sourceDate.Year, sourceDate.Month, 1)
		Return firstDay
	End Function

	''' <summary>
	''' Adding a month to the 1st and stepping back a day handles month length and leap years, so
	''' February of a leap year gives day 29.
	''' </summary>
	Function LastDayOfMonth(ByVal sourceDate As DateTime) As DateTime
		'get the first day of the month
		Dim firstDay As New DateTime(sourceDate.Year, sourceDate.Month, 1)
		'return last day of the month
		Return firstDay.AddMonths(1).AddDays(-1)
	End Function
	''' <summary>
	''' Counts both ends, so the same start and end date gives 1.
	''' </summary>
	Private Function GetTotalNumberOfDays(StartDate As Date, EndDate As Date) As Integer
		Dim dDateDif As TimeSpan
		dDateDif = EndDate.Date.Subtract(StartDate.Date)
		' Both dates are cut to midnight first, so the difference is whole days. The first to the
		' 31st of one month gives 30 + 1 = 31.
		Return Math.Ceiling(dDateDif.TotalDays + 1)
	End Function
	''' <summary>
	''' Opens must hold at least one row, because Item(0) is read. Walks each day from the first
	''' opening through today.
	''' </summary>
	Function GetDaysOpened(Opens As TransactionList, Closes As TransactionList) As List(Of DateTime)
		' Openings end up in ascending DateWritten order and closings in descending order. The
		' LINQ queries below re-sort both lists themselves.
		Opens.ActivateFilter("", "DateWritten Asc", DataViewRowState.CurrentRows)
		Closes.ActivateFilter("", "DateWritten Desc", DataViewRowState.CurrentRows)

		Dim Openings As New List(Of DateTime)
		Dim Closings As New List(Of DateTime)

		For Each Opening As Transaction In Opens
			Openings.Add(Opening.DateWritten)
		Next
		For Each Closing As Transaction In Closes
			Closings.Add(Closing.DateWritten)
		Next
		' Read after the ascending sort is applied. Its date is where the daily walk begins.
		Dim FirstOpen As Transaction = Opens.Item(0)


		Dim DaysOpen As New List(Of DateTime)
		Dim CurrentDay As Date = FirstOpen.DateWritten.Date

		' One pass per calendar day, up to and including Date.Today, whatever the dates of the
		' last opening or closing.
		While CurrentDay <= Date.Today
			' A day with exactly one opening counts as open. Any other day checks the closing that
			' follows the latest earlier opening.
			If Openings.Where(Function(F) F.Date = CurrentDay).Count = 1 Then
				'Add the current day to the Days Open
				DaysOpen.Add(CurrentDay)
			Else
				' Compares full timestamps with midnight, so this finds the latest opening made
				' before the current day began.
				Dim LastOpenedDay As Date = Openings.Where(Function(F) F < CurrentDay).OrderByDescending(Function(F) F).FirstOrDefault
				' The earliest closing at or after that opening. Closings from before that opening
				' are ignored.
				Dim LastClosedDay As Date = Closings.Where(Function(F) F >= LastOpenedDay).OrderBy(Function(F) F).FirstOrDefault
				' If no such closing exists, FirstOrDefault returns Date.MinValue and the day
				' counts as still open.
				If LastClosedDay > DefaultDate Then
					' The closing day itself counts. One opening on day 1 and a closing on day 5
					' give days 1 to 5, and day 6 onward is left out.
					If LastClosedDay.Date >= CurrentDay Then
						DaysOpen.Add(CurrentDay)
					End If
				Else
					'Add the day to the list because it hasn't closed yet.
					DaysOpen.Add(CurrentDay)
				End If

			End If
			CurrentDay = CurrentDay.AddDays(1)
		End While

		Return DaysOpen
	End Function
	''' <summary>
	''' Accepts a numeric string. Decimals are dropped, and zero, negative and non-numeric input all
	''' give "Zero ".
	''' </summary>
	Public Function NumberToWord(Number As String) As String

		' Slots exist for 0 to 20 and for each multiple of ten; the other slots stay Nothing.
		Dim SmallNumbers(100) As String
		Dim StringHolder As String
		Dim x As Integer
		Dim y As Integer
		Dim ResultNumber As String

		'initialize SmallNumbers
		SmallNumbers(0) = "zero"
		' Every word ends in a space so concatenated words need no separator. Callers receive that
		' trailing space.
		SmallNumbers(1) = "one "
		SmallNumbers(2) = "two "
		SmallNumbers(3) = "three "
		SmallNumbers(4) = "four "
		SmallNumbers(5) = "five "
		SmallNumbers(6) = "six "
		SmallNumbers(7) = "seven "
		SmallNumbers(8) = "eight "
		SmallNumbers(9) = "nine "
		SmallNumbers(10) = "ten "
		SmallNumbers(11) = "eleven "
		SmallNumbers(12) = "twelve "
		SmallNumbers(13) = "thirteen "
		SmallNumbers(14) = "fourteen "
		SmallNumbers(15) = "fifteen "
		SmallNumbers(16) = "sixteen "
		SmallNumbers(17) = "seventeen "
		SmallNumbers(18) = "eighteen "
		SmallNumbers(19) = "ninteen "
		SmallNumbers(20) = "twenty "
		SmallNumbers(30) = "thirty "
		SmallNumbers(40) = "fourty "
		SmallNumbers(50) = "fifty "
		SmallNumbers(60) = "sixty "
		SmallNumbers(70) = "seventy "
		SmallNumbers(80) = "eighty "
		SmallNumbers(90) = "ninty "
		SmallNumbers(100) = "hundred "

		'populate StringHolder with number after passing it through
		'the Val function to trim leading zeros
		StringHolder = Math.Round(Val(Number), 2)

		'if there is a decimal number zero it out
		If InStr(StringHolder, ".") <> Nothing Then
			' Keeps only the digits before the point, so "6.75" becomes "6".
			StringHolder = Mid(StringHolder, 1, InStr(StringHolder, ".") - 1)
		End If


		'process number

		y = 0
		' x is the 0-based index of the last character. It is also passed as Mid's 1-based start
		' below, so the Mid call reads the last two characters.
		x = StringHolder.Length - 1
		Dim tempstring As String
		ResultNumber = ""
		' Strings of one or two characters take the Else branch. For example, "45" gives "fourty "
		' + "five ".
		If x > 1 Then
			' Trace for "123". With y = 0, Mid reads "23" and gives "twenty three ", and x becomes
			' 1. With y = 1, Mid reads "1" and adds "one hundred ", and x becomes -1, which ends
			' the loop.
			While x > -1
				If y = 0 Then
					tempstring = Mid(StringHolder, x, 2)
					' A pair such as "05" takes the first branch and gives "five ". The pair "00"
					' matches neither branch, so "100" gives only "one hundred ".
					If Val(tempstring) < 21 And Val(tempstring) > 0 Then
						ResultNumber = SmallNumbers(Val(tempstring))
					ElseIf (Val(tempstring) > 0) Then
						ResultNumber = SmallNumbers(Val(tempstring(0)) * 10)
						If Val(tempstring(1)) <> 0 Then ResultNumber = ResultNumber + SmallNumbers(Val(tempstring(1)))
					End If
					x -= 1
				End If

				If y = 1 Then
					tempstring = Mid(StringHolder, x, 1)
					If Val(tempstring) <> 0 Then
						' The hundreds word goes in front of the tens and units already built, and
						' "hundred " is added literally rather than taken from SmallNumbers(100).
						ResultNumber = SmallNumbers(Val(tempstring)) + "hundred " + ResultNumber
					End If
					x -= 2
				End If

				y += 1
			End While
		Else
			If Val(StringHolder) < 21 And Val(StringHolder) > 0 Then
				ResultNumber = SmallNumbers(Val(StringHolder))
			ElseIf (Val(StringHolder) > 0) Then
				ResultNumber = SmallNumbers(Val(StringHolder(0)) * 10)
				If Val(StringHolder(1)) <> 0 Then ResultNumber = ResultNumber + SmallNumbers(Val(StringHolder(1)))
			End If
		End If
		' Catches every input that produced no words, including 0 and negative values.
		If ResultNumber = "" Then ResultNumber = "Zero "
		Return ResultNumber

	End Function
End Class
