' Prints a payment plan agreement form for one resident as an ActiveReports section report with a
' page header, a detail section and a page footer. The caller creates the report, sets Resident
' and PaymentPlan, optionally the two contacts and Title, and loads a header from a file path or a
' shared document before running it. At ReportStart the page counter and header text are reset.
' Each page header then reloads the RTF header from an in-memory copy kept for the report's life.
' The detail fills the labels and turns the "_._" templates in the three message boxes into
' agreement text. Each footer writes the page number and print date, and GlobalSettings supplies
' the site name, past-due terms and submit address.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports System.IO

Public Class rptAgreementForm
  Inherits GrapeCity.ActiveReports.SectionReport

#Region "Declarations"

  ' This report needs some Classes defined
  Public Property Resident As FinancialEntity
  ''' <summary>
  ''' Holds the header's path or shared-document name; PageHeader_Format decides whether to load a
  ''' header by testing this name, not the stream.
  ''' </summary>
  Private _HeaderFile As String
  ''' <summary>
  ''' In-memory copy of the header RTF, filled once by whichever of HeaderFile or SetHeaderFile runs
  ''' first and rewound after every read.
  ''' </summary>
  Private _HeaderFileStream As MemoryStream
  Private _ResidentContact As Contact
  Private _EmployerContact As Contact

  ''' <summary>
  ''' Detail_Format and GenerateMessage read this through its backing field _PaymentPlan, so it must
  ''' be set before the report runs or the first member access throws.
  ''' </summary>
  Public Property PaymentPlan As PaymentPlan

#End Region

#Region "Properties"

  Public Property HeaderFile As String
    Get
      Return _HeaderFile

    End Get
    Set(value As String)
      ' A later value changes only the name; the stream keeps the bytes of the first file loaded.
      ' An empty or Nothing value skips loading, because VB compares Nothing as equal to
      ' String.Empty.
      _HeaderFile = value
      If _HeaderFile <> String.Empty Then
        If IsNothing(_HeaderFileStream) Then
          ' The file is copied into memory so it can be closed here and still be read again for
          ' every page header.
          Using fs As New FileStream(_HeaderFile, FileMode.Open)
            _HeaderFileStream = New IO.MemoryStream()
            fs.CopyTo(_HeaderFileStream)
            ' Rewind so the first read starts at the beginning of the copy.
            _HeaderFileStream.Position = 0
          End Using
        End If
      End If


    End Set
  End Property

  ''' <summary>
  ''' Loads the header from a shared document instead of a file path. As with the HeaderFile setter,
  ''' this does nothing once a header stream exists.
  ''' </summary>
  Public Sub SetHeaderFile(ByVal name As String, ByVal type As SharedDocument.FileTypes, ByVal priority As clDatabase.Registry.Priority)
    If IsNothing(_HeaderFileStream) Then
      ' The Using block disposes the stream returned by the lookup once its bytes are copied, so
      ' only the memory copy outlives this call.
      Using fs = SharedDocument.GetDataByNameAndTypeAndPriority(name, type, priority)
        ' The name is stored as well, so PageHeader_Format's non-blank name test passes and the
        ' copied stream is loaded on each page.
        _HeaderFile = name
        _HeaderFileStream = New IO.MemoryStream()
        fs.CopyTo(_HeaderFileStream)
        _HeaderFileStream.Position = 0
      End Using
    End If
  End Sub

  Public Property ResidentContact As Contact
    Get
      Return _ResidentContact
    End Get
    Set(value As Contact)
      _ResidentContact = value
    End Set
  End Property

  ''' <summary>
  ''' Declared without a type, so it takes and returns Object; the setter converts the value to
  ''' Contact when it is stored in _EmployerContact.
  ''' </summary>
  Public Property EmployerContact
    Get
      Return _EmployerContact
    End Get
    Set(value)
      _EmployerContact = value
    End Set
  End Property

#End Region

#Region "Variables"

  ''' <summary>
  ''' Counts formatted footers; ReportStart sets it back to zero so a rerun numbers pages from 1
  ''' again.
  ''' </summary>
  Private _iPageNumber As Long = 0
  ''' <summary>
  ''' Starts as "" rather than Nothing, so a report run without a title shows an empty title label.
  ''' </summary>
  Private _Title As String = ""

  Public Property Title As String
    Get
      Return _Title
    End Get
    Set(value As String)
      _Title = value
    End Set
  End Property


#End Region

#Region "Methods"

  ''' <summary>
  ''' Only builds the layout; all data properties are set afterwards and read when the report's
  ''' format events fire.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    InitializeComponent()
  End Sub

  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAgreementForm))
    Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
    Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
    Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
    Me.rtxtHeader = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
    Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtSupervisorName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtMonthlyIncome = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtCellPhone = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtReleaseDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtReleaseDebt = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtResidentID = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtProbationOfficer = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtDLNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtSSN = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtEmployerAddress = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtEmployerName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtEmailAddress = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtFullName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtAddress1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.txtAddress2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtHomePhone = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtDateOfBirth = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtEmployerPhone = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label45 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line26 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line27 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line28 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line29 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line30 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.txtMessage1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtMessage2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtMessage3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Label46 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label47 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label48 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label49 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line31 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line32 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line33 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line34 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblSubmit = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtCompletedAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
    CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtSupervisorName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtMonthlyIncome, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCellPhone, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtReleaseDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtReleaseDebt, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtProbationOfficer, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtDLNumber, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtSSN, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtEmployerAddress, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtEmployerName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtEmailAddress, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtFullName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtHomePhone, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtDateOfBirth, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtEmployerPhone, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label45, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtMessage1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtMessage2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtMessage3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label46, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label47, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label48, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label49, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCompletedAddress, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Detail
    '
    Me.Detail.ColumnSpacing = 0.0!
    Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtSupervisorName, Me.txtMonthlyIncome, Me.txtCellPhone, Me.txtReleaseDate, Me.txtReleaseDebt, Me.txtResidentID, Me.txtProbationOfficer, Me.txtDLNumber, Me.txtSSN, Me.txtEmployerAddress, Me.txtEmployerName, Me.txtEmailAddress, Me.Label2, Me.txtFullName, Me.Label3, Me.Line2, Me.Label5, Me.txtAddress1, Me.Label7, Me.Line4, Me.txtAddress2, Me.Label11, Me.Line6, Me.Label13, Me.txtHomePhone, Me.Label15, Me.Line8, Me.Label17, Me.Label21, Me.txtDateOfBirth, Me.Label23, Me.Line12, Me.Label25, Me.Label29, Me.Label33, Me.txtEmployerPhone, Me.Label35, Me.Line18, Me.Label37, Me.Label41, Me.Label45, Me.Line19, Me.Line20, Me.Line21, Me.Line22, Me.Line23, Me.Line24, Me.Line25, Me.Line26, Me.Line27, Me.Line28, Me.Line29, Me.Line30, Me.txtMessage1, Me.txtMessage2, Me.txtMessage3, Me.Label46, Me.Label47, Me.Label48, Me.Label49, Me.Line31, Me.Line32, Me.Line33, Me.Line34, Me.lblSubmit, Me.txtCompletedAddress})
    Me.Detail.Height = 4.5625!
    Me.Detail.Name = "Detail"
    '
    'PageHeader
    '
    Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.rtxtHeader, Me.lblTitle})
    Me.PageHeader.Height = 0.8125!
    Me.PageHeader.Name = "PageHeader"
    '
    'PageFooter
    '
    Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
    Me.PageFooter.Height = 0.2597222!
    Me.PageFooter.Name = "PageFooter"
    '
    'rtxtHeader
    '
    Me.rtxtHeader.Font = New System.Drawing.Font("Arial", 10.0!)
    Me.rtxtHeader.Height = 0.1875!
    Me.rtxtHeader.Left = 0.0!
    Me.rtxtHeader.Name = "rtxtHeader"
    Me.rtxtHeader.RTF = resources.GetString("rtxtHeader.RTF")
    Me.rtxtHeader.Top = 0.0625!
    Me.rtxtHeader.Width = 7.4375!
    '
    'lblTitle
    '
    Me.lblTitle.Height = 0.25!
    Me.lblTitle.HyperLink = Nothing
    Me.lblTitle.Left = 2.25!
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Style = "font-size: 16pt; font-weight: bold; text-align: center; ddo-char-set: 1"
    Me.lblTitle.Text = "Title"
    Me.lblTitle.Top = 0.25!
    Me.lblTitle.Width = 2.572917!
    '
    'txtSupervisorName
    '
    Me.txtSupervisorName.Height = 0.1875!
    Me.txtSupervisorName.HyperLink = Nothing
    Me.txtSupervisorName.Left = 5.3125!
    Me.txtSupervisorName.Name = "txtSupervisorName"
    Me.txtSupervisorName.Style = ""
    Me.txtSupervisorName.Text = ""
    Me.txtSupervisorName.Top = 1.8125!
    Me.txtSupervisorName.Width = 2.125!
    '
    'txtMonthlyIncome
    '
    Me.txtMonthlyIncome.Height = 0.1875!
    Me.txtMonthlyIncome.HyperLink = Nothing
    Me.txtMonthlyIncome.Left = 5.3125!
    Me.txtMonthlyIncome.Name = "txtMonthlyIncome"
    Me.txtMonthlyIncome.Style = ""
    Me.txtMonthlyIncome.Text = ""
    Me.txtMonthlyIncome.Top = 1.15625!
    Me.txtMonthlyIncome.Width = 2.125!
    '
    'txtCellPhone
    '
    Me.txtCellPhone.Height = 0.1875!
    Me.txtCellPhone.HyperLink = Nothing
    Me.txtCellPhone.Left = 5.3125!
    Me.txtCellPhone.Name = "txtCellPhone"
    Me.txtCellPhone.Style = ""
    Me.txtCellPhone.Text = ""
    Me.txtCellPhone.Top = 0.71875!
    Me.txtCellPhone.Width = 2.125!
    '
    'txtReleaseDate
    '
    Me.txtReleaseDate.Height = 0.1875!
    Me.txtReleaseDate.HyperLink = Nothing
    Me.txtReleaseDate.Left = 5.3125!
    Me.txtReleaseDate.Name = "txtReleaseDate"
    Me.txtReleaseDate.Style = ""
    Me.txtReleaseDate.Text = ""
    Me.txtReleaseDate.Top = 0.5!
    Me.txtReleaseDate.Width = 2.125!
    '
    'txtReleaseDebt
    '
    Me.txtReleaseDebt.Height = 0.1875!
    Me.txtReleaseDebt.HyperLink = Nothing
    Me.txtReleaseDebt.Left = 5.3125!
    Me.txtReleaseDebt.Name = "txtReleaseDebt"
    Me.txtReleaseDebt.Style = ""
    Me.txtReleaseDebt.Text = ""
    Me.txtReleaseDebt.Top = 0.28125!
    Me.txtReleaseDebt.Width = 2.125!
    '
    'txtResidentID
    '
    Me.txtResidentID.Height = 0.1875!
    Me.txtResidentID.HyperLink = Nothing
    Me.txtResidentID.Left = 5.3125!
    Me.txtResidentID.Name = "txtResidentID"
    Me.txtResidentID.Style = ""
    Me.txtResidentID.Text = ""
    Me.txtResidentID.Top = 0.0625!
    Me.txtResidentID.Width = 2.125!
    '
    'txtProbationOfficer
    '
    Me.txtProbationOfficer.Height = 0.1875!
    Me.txtProbationOfficer.HyperLink = Nothing
    Me.txtProbationOfficer.Left = 1.1875!
    Me.txtProbationOfficer.Name = "txtProbationOfficer"
    Me.txtProbationOfficer.Style = ""
    Me.txtProbationOfficer.Text = ""
    Me.txtProbationOfficer.Top = 2.46875!
    Me.txtProbationOfficer.Width = 6.25!
    '
    'txtDLNumber
    '
    Me.txtDLNumber.Height = 0.1875!
    Me.txtDLNumber.HyperLink = Nothing
    Me.txtDLNumber.Left = 1.1875!
    Me.txtDLNumber.Name = "txtDLNumber"
    Me.txtDLNumber.Style = ""
    Me.txtDLNumber.Text = ""
    Me.txtDLNumber.Top = 2.25!
    Me.txtDLNumber.Width = 6.25!
    '
    'txtSSN
    '
    Me.txtSSN.Height = 0.1875!
    Me.txtSSN.HyperLink = Nothing
    Me.txtSSN.Left = 1.1875!
    Me.txtSSN.Name = "txtSSN"
    Me.txtSSN.Style = ""
    Me.txtSSN.Text = ""
    Me.txtSSN.Top = 2.03125!
    Me.txtSSN.Width = 6.25!
    '
    'txtEmployerAddress
    '
    Me.txtEmployerAddress.Height = 0.1875!
    Me.txtEmployerAddress.HyperLink = Nothing
    Me.txtEmployerAddress.Left = 1.1875!
    Me.txtEmployerAddress.Name = "txtEmployerAddress"
    Me.txtEmployerAddress.Style = ""
    Me.txtEmployerAddress.Text = ""
    Me.txtEmployerAddress.Top = 1.59375!
    Me.txtEmployerAddress.Width = 6.25!
    '
    'txtEmployerName
    '
    Me.txtEmployerName.Height = 0.1875!
    Me.txtEmployerName.HyperLink = Nothing
    Me.txtEmployerName.Left = 1.1875!
    Me.txtEmployerName.Name = "txtEmployerName"
    Me.txtEmployerName.Style = ""
    Me.txtEmployerName.Text = ""
    Me.txtEmployerName.Top = 1.375!
    Me.txtEmployerName.Width = 6.25!
    '
    'txtEmailAddress
    '
    Me.txtEmailAddress.Height = 0.1875!
    Me.txtEmailAddress.HyperLink = Nothing
    Me.txtEmailAddress.Left = 1.1875!
    Me.txtEmailAddress.Name = "txtEmailAddress"
    Me.txtEmailAddress.Style = ""
    Me.txtEmailAddress.Text = ""
    Me.txtEmailAddress.Top = 0.9375!
    Me.txtEmailAddress.Width = 6.25!
    '
    'Label2
    '
    Me.Label2.Height = 0.1875!
    Me.Label2.HyperLink = Nothing
    Me.Label2.Left = 0.0!
    Me.Label2.Name = "Label2"
    Me.Label2.Style = ""
    Me.Label2.Text = "Full Name"
    Me.Label2.Top = 0.0625!
    Me.Label2.Width = 1.1875!
    '
    'txtFullName
    '
    Me.txtFullName.Height = 0.1875!
    Me.txtFullName.HyperLink = Nothing
    Me.txtFullName.Left = 1.1875!
    Me.txtFullName.Name = "txtFullName"
    Me.txtFullName.Style = ""
    Me.txtFullName.Text = ""
    Me.txtFullName.Top = 0.0625!
    Me.txtFullName.Width = 3.25!
    '
    'Label3
    '
    Me.Label3.Height = 0.1875!
    Me.Label3.HyperLink = Nothing
    Me.Label3.Left = 4.4375!
    Me.Label3.Name = "Label3"
    Me.Label3.Style = ""
    Me.Label3.Text = "Resident ID #"
    Me.Label3.Top = 0.0625!
    Me.Label3.Width = 0.875!
    '
    'Line2
    '
    Me.Line2.Height = 0.0!
    Me.Line2.Left = 5.3125!
    Me.Line2.LineWeight = 1.0!
    Me.Line2.Name = "Line2"
    Me.Line2.Top = 0.25!
    Me.Line2.Width = 2.125!
    Me.Line2.X1 = 5.3125!
    Me.Line2.X2 = 7.4375!
    Me.Line2.Y1 = 0.25!
    Me.Line2.Y2 = 0.25!
    '
    'Label5
    '
    Me.Label5.Height = 0.1875!
    Me.Label5.HyperLink = Nothing
    Me.Label5.Left = 0.0!
    Me.Label5.Name = "Label5"
    Me.Label5.Style = ""
    Me.Label5.Text = "Address"
    Me.Label5.Top = 0.28125!
    Me.Label5.Width = 1.1875!
    '
    'txtAddress1
    '
    Me.txtAddress1.Height = 0.1875!
    Me.txtAddress1.HyperLink = Nothing
    Me.txtAddress1.Left = 1.1875!
    Me.txtAddress1.Name = "txtAddress1"
    Me.txtAddress1.Style = ""
    Me.txtAddress1.Text = ""
    Me.txtAddress1.Top = 0.28125!
    Me.txtAddress1.Width = 3.25!
    '
    'Label7
    '
    Me.Label7.Height = 0.1875!
    Me.Label7.HyperLink = Nothing
    Me.Label7.Left = 4.4375!
    Me.Label7.Name = "Label7"
    Me.Label7.Style = ""
    Me.Label7.Text = "Debt Amount"
    Me.Label7.Top = 0.28125!
    Me.Label7.Width = 0.875!
    '
    'Line4
    '
    Me.Line4.Height = 0.0!
    Me.Line4.Left = 5.3125!
    Me.Line4.LineWeight = 1.0!
    Me.Line4.Name = "Line4"
    Me.Line4.Top = 0.5!
    Me.Line4.Width = 2.125!
    Me.Line4.X1 = 5.3125!
    Me.Line4.X2 = 7.4375!
    Me.Line4.Y1 = 0.5!
    Me.Line4.Y2 = 0.5!
    '
    'txtAddress2
    '
    Me.txtAddress2.Height = 0.1875!
    Me.txtAddress2.HyperLink = Nothing
    Me.txtAddress2.Left = 1.1875!
    Me.txtAddress2.Name = "txtAddress2"
    Me.txtAddress2.Style = ""
    Me.txtAddress2.Text = ""
    Me.txtAddress2.Top = 0.5!
    Me.txtAddress2.Width = 3.25!
    '
    'Label11
    '
    Me.Label11.Height = 0.1875!
    Me.Label11.HyperLink = Nothing
    Me.Label11.Left = 4.4375!
    Me.Label11.Name = "Label11"
    Me.Label11.Style = ""
    Me.Label11.Text = "Release Date"
    Me.Label11.Top = 0.5!
    Me.Label11.Width = 0.875!
    '
    'Line6
    '
    Me.Line6.Height = 0.0!
    Me.Line6.Left = 5.3125!
    Me.Line6.LineWeight = 1.0!
    Me.Line6.Name = "Line6"
    Me.Line6.Top = 0.6875!
    Me.Line6.Width = 2.125!
    Me.Line6.X1 = 5.3125!
    Me.Line6.X2 = 7.4375!
    Me.Line6.Y1 = 0.6875!
    Me.Line6.Y2 = 0.6875!
    '
    'Label13
    '
    Me.Label13.Height = 0.1875!
    Me.Label13.HyperLink = Nothing
    Me.Label13.Left = 0.0!
    Me.Label13.Name = "Label13"
    Me.Label13.Style = ""
    Me.Label13.Text = "Home Phone"
    Me.Label13.Top = 0.71875!
    Me.Label13.Width = 1.1875!
    '
    'txtHomePhone
    '
    Me.txtHomePhone.Height = 0.1875!
    Me.txtHomePhone.HyperLink = Nothing
    Me.txtHomePhone.Left = 1.1875!
    Me.txtHomePhone.Name = "txtHomePhone"
    Me.txtHomePhone.Style = ""
    Me.txtHomePhone.Text = ""
    Me.txtHomePhone.Top = 0.71875!
    Me.txtHomePhone.Width = 3.25!
    '
    'Label15
    '
    Me.Label15.Height = 0.1875!
    Me.Label15.HyperLink = Nothing
    Me.Label15.Left = 4.4375!
    Me.Label15.Name = "Label15"
    Me.Label15.Style = ""
    Me.Label15.Text = "Cell Phone"
    Me.Label15.Top = 0.71875!
    Me.Label15.Width = 0.875!
    '
    'Line8
    '
    Me.Line8.Height = 0.0!
    Me.Line8.Left = 5.3125!
    Me.Line8.LineWeight = 1.0!
    Me.Line8.Name = "Line8"
    Me.Line8.Top = 0.90625!
    Me.Line8.Width = 2.125!
    Me.Line8.X1 = 5.3125!
    Me.Line8.X2 = 7.4375!
    Me.Line8.Y1 = 0.90625!
    Me.Line8.Y2 = 0.90625!
    '
    'Label17
    '
    Me.Label17.Height = 0.1875!
    Me.Label17.HyperLink = Nothing
    Me.Label17.Left = 0.0!
    Me.Label17.Name = "Label17"
    Me.Label17.Style = ""
    Me.Label17.Text = "Email Address"
    Me.Label17.Top = 0.9375!
    Me.Label17.Width = 1.1875!
    '
    'Label21
    '
    Me.Label21.Height = 0.1875!
    Me.Label21.HyperLink = Nothing
    Me.Label21.Left = 0.0!
    Me.Label21.Name = "Label21"
    Me.Label21.Style = ""
    Me.Label21.Text = "Date of Birth"
    Me.Label21.Top = 1.15625!
    Me.Label21.Width = 1.1875!
    '
    'txtDateOfBirth
    '
    Me.txtDateOfBirth.Height = 0.1875!
    Me.txtDateOfBirth.HyperLink = Nothing
    Me.txtDateOfBirth.Left = 1.1875!
    Me.txtDateOfBirth.Name = "txtDateOfBirth"
    Me.txtDateOfBirth.Style = ""
    Me.txtDateOfBirth.Text = ""
    Me.txtDateOfBirth.Top = 1.15625!
    Me.txtDateOfBirth.Width = 3.25!
    '
    'Label23
    '
    Me.Label23.Height = 0.1875!
    Me.Label23.HyperLink = Nothing
    Me.Label23.Left = 4.4375!
    Me.Label23.Name = "Label23"
    Me.Label23.Style = ""
    Me.Label23.Text = "Income/Mo."
    Me.Label23.Top = 1.15625!
    Me.Label23.Width = 0.875!
    '
    'Line12
    '
    Me.Line12.Height = 0.0!
    Me.Line12.Left = 5.3125!
    Me.Line12.LineWeight = 1.0!
    Me.Line12.Name = "Line12"
    Me.Line12.Top = 1.34375!
    Me.Line12.Width = 2.125!
    Me.Line12.X1 = 5.3125!
    Me.Line12.X2 = 7.4375!
    Me.Line12.Y1 = 1.34375!
    Me.Line12.Y2 = 1.34375!
    '
    'Label25
    '
    Me.Label25.Height = 0.1875!
    Me.Label25.HyperLink = Nothing
    Me.Label25.Left = 0.0!
    Me.Label25.Name = "Label25"
    Me.Label25.Style = ""
    Me.Label25.Text = "Employer"
    Me.Label25.Top = 1.375!
    Me.Label25.Width = 1.1875!
    '
    'Label29
    '
    Me.Label29.Height = 0.1875!
    Me.Label29.HyperLink = Nothing
    Me.Label29.Left = 0.0!
    Me.Label29.Name = "Label29"
    Me.Label29.Style = ""
    Me.Label29.Text = "Employer Address"
    Me.Label29.Top = 1.59375!
    Me.Label29.Width = 1.1875!
    '
    'Label33
    '
    Me.Label33.Height = 0.1875!
    Me.Label33.HyperLink = Nothing
    Me.Label33.Left = 0.0!
    Me.Label33.Name = "Label33"
    Me.Label33.Style = ""
    Me.Label33.Text = "Employer Phone"
    Me.Label33.Top = 1.8125!
    Me.Label33.Width = 1.1875!
    '
    'txtEmployerPhone
    '
    Me.txtEmployerPhone.Height = 0.1875!
    Me.txtEmployerPhone.HyperLink = Nothing
    Me.txtEmployerPhone.Left = 1.1875!
    Me.txtEmployerPhone.Name = "txtEmployerPhone"
    Me.txtEmployerPhone.Style = ""
    Me.txtEmployerPhone.Text = ""
    Me.txtEmployerPhone.Top = 1.8125!
    Me.txtEmployerPhone.Width = 3.25!
    '
    'Label35
    '
    Me.Label35.Height = 0.1875!
    Me.Label35.HyperLink = Nothing
    Me.Label35.Left = 4.4375!
    Me.Label35.Name = "Label35"
    Me.Label35.Style = ""
    Me.Label35.Text = "Supervisor"
    Me.Label35.Top = 1.8125!
    Me.Label35.Width = 0.875!
    '
    'Line18
    '
    Me.Line18.Height = 0.0!
    Me.Line18.Left = 5.3125!
    Me.Line18.LineWeight = 1.0!
    Me.Line18.Name = "Line18"
    Me.Line18.Top = 2.0!
    Me.Line18.Width = 2.125!
    Me.Line18.X1 = 5.3125!
    Me.Line18.X2 = 7.4375!
    Me.Line18.Y1 = 2.0!
    Me.Line18.Y2 = 2.0!
    '
    'Label37
    '
    Me.Label37.Height = 0.1875!
    Me.Label37.HyperLink = Nothing
    Me.Label37.Left = 0.0!
    Me.Label37.Name = "Label37"
    Me.Label37.Style = ""
    Me.Label37.Text = "SSN"
    Me.Label37.Top = 2.03125!
    Me.Label37.Width = 1.1875!
    '
    'Label41
    '
    Me.Label41.Height = 0.1875!
    Me.Label41.HyperLink = Nothing
    Me.Label41.Left = 0.0!
    Me.Label41.Name = "Label41"
    Me.Label41.Style = ""
    Me.Label41.Text = "DL Number"
    Me.Label41.Top = 2.25!
    Me.Label41.Width = 1.1875!
    '
    'Label45
    '
    Me.Label45.Height = 0.1875!
    Me.Label45.HyperLink = Nothing
    Me.Label45.Left = 0.0!
    Me.Label45.Name = "Label45"
    Me.Label45.Style = ""
    Me.Label45.Text = "Probation Officer"
    Me.Label45.Top = 2.46875!
    Me.Label45.Width = 1.1875!
    '
    'Line19
    '
    Me.Line19.Height = 0.0!
    Me.Line19.Left = 1.1875!
    Me.Line19.LineWeight = 1.0!
    Me.Line19.Name = "Line19"
    Me.Line19.Top = 2.65625!
    Me.Line19.Width = 6.25!
    Me.Line19.X1 = 1.1875!
    Me.Line19.X2 = 7.4375!
    Me.Line19.Y1 = 2.65625!
    Me.Line19.Y2 = 2.65625!
    '
    'Line20
    '
    Me.Line20.Height = 0.0!
    Me.Line20.Left = 1.1875!
    Me.Line20.LineWeight = 1.0!
    Me.Line20.Name = "Line20"
    Me.Line20.Top = 0.25!
    Me.Line20.Width = 3.25!
    Me.Line20.X1 = 1.1875!
    Me.Line20.X2 = 4.4375!
    Me.Line20.Y1 = 0.25!
    Me.Line20.Y2 = 0.25!
    '
    'Line21
    '
    Me.Line21.Height = 0.0!
    Me.Line21.Left = 1.1875!
    Me.Line21.LineWeight = 1.0!
    Me.Line21.Name = "Line21"
    Me.Line21.Top = 0.46875!
    Me.Line21.Width = 3.25!
    Me.Line21.X1 = 1.1875!
    Me.Line21.X2 = 4.4375!
    Me.Line21.Y1 = 0.46875!
    Me.Line21.Y2 = 0.46875!
    '
    'Line22
    '
    Me.Line22.Height = 0.0!
    Me.Line22.Left = 1.1875!
    Me.Line22.LineWeight = 1.0!
    Me.Line22.Name = "Line22"
    Me.Line22.Top = 0.6875!
    Me.Line22.Width = 3.25!
    Me.Line22.X1 = 1.1875!
    Me.Line22.X2 = 4.4375!
    Me.Line22.Y1 = 0.6875!
    Me.Line22.Y2 = 0.6875!
    '
    'Line23
    '
    Me.Line23.Height = 0.0!
    Me.Line23.Left = 1.1875!
    Me.Line23.LineWeight = 1.0!
    Me.Line23.Name = "Line23"
    Me.Line23.Top = 0.90625!
    Me.Line23.Width = 3.25!
    Me.Line23.X1 = 1.1875!
    Me.Line23.X2 = 4.4375!
    Me.Line23.Y1 = 0.90625!
    Me.Line23.Y2 = 0.90625!
    '
    'Line24
    '
    Me.Line24.Height = 0.0!
    Me.Line24.Left = 1.1875!
    Me.Line24.LineWeight = 1.0!
    Me.Line24.Name = "Line24"
    Me.Line24.Top = 1.125!
    Me.Line24.Width = 6.25!
    Me.Line24.X1 = 1.1875!
    Me.Line24.X2 = 7.4375!
    Me.Line24.Y1 = 1.125!
    Me.Line24.Y2 = 1.125!
    '
    'Line25
    '
    Me.Line25.Height = 0.0!
    Me.Line25.Left = 1.1875!
    Me.Line25.LineWeight = 1.0!
    Me.Line25.Name = "Line25"
    Me.Line25.Top = 1.5625!
    Me.Line25.Width = 6.25!
    Me.Line25.X1 = 1.1875!
    Me.Line25.X2 = 7.4375!
    Me.Line25.Y1 = 1.5625!
    Me.Line25.Y2 = 1.5625!
    '
    'Line26
    '
    Me.Line26.Height = 0.0!
    Me.Line26.Left = 1.1875!
    Me.Line26.LineWeight = 1.0!
    Me.Line26.Name = "Line26"
    Me.Line26.Top = 1.34375!
    Me.Line26.Width = 3.25!
    Me.Line26.X1 = 1.1875!
    Me.Line26.X2 = 4.4375!
    Me.Line26.Y1 = 1.34375!
    Me.Line26.Y2 = 1.34375!
    '
    'Line27
    '
    Me.Line27.Height = 0.0!
    Me.Line27.Left = 1.1875!
    Me.Line27.LineWeight = 1.0!
    Me.Line27.Name = "Line27"
    Me.Line27.Top = 1.78125!
    Me.Line27.Width = 6.25!
    Me.Line27.X1 = 1.1875!
    Me.Line27.X2 = 7.4375!
    Me.Line27.Y1 = 1.78125!
    Me.Line27.Y2 = 1.78125!
    '
    'Line28
    '
    Me.Line28.Height = 0.0!
    Me.Line28.Left = 1.1875!
    Me.Line28.LineWeight = 1.0!
    Me.Line28.Name = "Line28"
    Me.Line28.Top = 2.0!
    Me.Line28.Width = 3.25!
    Me.Line28.X1 = 1.1875!
    Me.Line28.X2 = 4.4375!
    Me.Line28.Y1 = 2.0!
    Me.Line28.Y2 = 2.0!
    '
    'Line29
    '
    Me.Line29.Height = 0.0!
    Me.Line29.Left = 1.1875!
    Me.Line29.LineWeight = 1.0!
    Me.Line29.Name = "Line29"
    Me.Line29.Top = 2.21875!
    Me.Line29.Width = 6.25!
    Me.Line29.X1 = 1.1875!
    Me.Line29.X2 = 7.4375!
    Me.Line29.Y1 = 2.21875!
    Me.Line29.Y2 = 2.21875!
    '
    'Line30
    '
    Me.Line30.Height = 0.0!
    Me.Line30.Left = 1.1875!
    Me.Line30.LineWeight = 1.0!
    Me.Line30.Name = "Line30"
    Me.Line30.Top = 2.4375!
    Me.Line30.Width = 6.25!
    Me.Line30.X1 = 1.1875!
    Me.Line30.X2 = 7.4375!
    Me.Line30.Y1 = 2.4375!
    Me.Line30.Y2 = 2.4375!
    '
    'txtMessage1
    '
    Me.txtMessage1.Height = 0.1875!
    Me.txtMessage1.Left = 0.0!
    Me.txtMessage1.Name = "txtMessage1"
    Me.txtMessage1.Text = "I, _._, agree to make payments of at least _._ per month toward my outstanding ba" &
    "lance at the _._. I agree that payments will be made by the _._ of each month wi" &
    "th payments beginning on _._."
    Me.txtMessage1.Top = 2.875!
    Me.txtMessage1.Width = 7.4375!
    '
    'txtMessage2
    '
    Me.txtMessage2.Height = 0.1875!
    Me.txtMessage2.Left = 0.0!
    Me.txtMessage2.Name = "txtMessage2"
    Me.txtMessage2.Text = resources.GetString("txtMessage2.Text")
    Me.txtMessage2.Top = 3.125!
    Me.txtMessage2.Width = 7.4375!
    '
    'txtMessage3
    '
    Me.txtMessage3.Height = 0.1875!
    Me.txtMessage3.Left = 0.0!
    Me.txtMessage3.Name = "txtMessage3"
    Me.txtMessage3.Text = resources.GetString("txtMessage3.Text")
    Me.txtMessage3.Top = 3.375!
    Me.txtMessage3.Width = 7.4375!
    '
    'Label46
    '
    Me.Label46.Height = 0.2!
    Me.Label46.HyperLink = Nothing
    Me.Label46.Left = 0.0!
    Me.Label46.Name = "Label46"
    Me.Label46.Style = ""
    Me.Label46.Text = "Debtor Signature"
    Me.Label46.Top = 3.6875!
    Me.Label46.Width = 1.125!
    '
    'Label47
    '
    Me.Label47.Height = 0.2!
    Me.Label47.HyperLink = Nothing
    Me.Label47.Left = 0.0!
    Me.Label47.Name = "Label47"
    Me.Label47.Style = ""
    Me.Label47.Text = "Staff Witness"
    Me.Label47.Top = 4.0!
    Me.Label47.Width = 0.9375!
    '
    'Label48
    '
    Me.Label48.Height = 0.2!
    Me.Label48.HyperLink = Nothing
    Me.Label48.Left = 5.375!
    Me.Label48.Name = "Label48"
    Me.Label48.Style = ""
    Me.Label48.Text = "Date"
    Me.Label48.Top = 3.6875!
    Me.Label48.Width = 0.375!
    '
    'Label49
    '
    Me.Label49.Height = 0.2!
    Me.Label49.HyperLink = Nothing
    Me.Label49.Left = 5.375!
    Me.Label49.Name = "Label49"
    Me.Label49.Style = ""
    Me.Label49.Text = "Date"
    Me.Label49.Top = 4.0!
    Me.Label49.Width = 0.375!
    '
    'Line31
    '
    Me.Line31.Height = 0.0!
    Me.Line31.Left = 1.125!
    Me.Line31.LineWeight = 1.0!
    Me.Line31.Name = "Line31"
    Me.Line31.Top = 3.875!
    Me.Line31.Width = 4.1875!
    Me.Line31.X1 = 1.125!
    Me.Line31.X2 = 5.3125!
    Me.Line31.Y1 = 3.875!
    Me.Line31.Y2 = 3.875!
    '
    'Line32
    '
    Me.Line32.Height = 0.0!
    Me.Line32.Left = 0.9375!
    Me.Line32.LineWeight = 1.0!
    Me.Line32.Name = "Line32"
    Me.Line32.Top = 4.1875!
    Me.Line32.Width = 4.375!
    Me.Line32.X1 = 0.9375!
    Me.Line32.X2 = 5.3125!
    Me.Line32.Y1 = 4.1875!
    Me.Line32.Y2 = 4.1875!
    '
    'Line33
    '
    Me.Line33.Height = 0.0!
    Me.Line33.Left = 5.75!
    Me.Line33.LineWeight = 1.0!
    Me.Line33.Name = "Line33"
    Me.Line33.Top = 3.875!
    Me.Line33.Width = 1.6875!
    Me.Line33.X1 = 5.75!
    Me.Line33.X2 = 7.4375!
    Me.Line33.Y1 = 3.875!
    Me.Line33.Y2 = 3.875!
    '
    'Line34
    '
    Me.Line34.Height = 0.0!
    Me.Line34.Left = 5.75!
    Me.Line34.LineWeight = 1.0!
    Me.Line34.Name = "Line34"
    Me.Line34.Top = 4.1875!
    Me.Line34.Width = 1.6875!
    Me.Line34.X1 = 5.75!
    Me.Line34.X2 = 7.4375!
    Me.Line34.Y1 = 4.1875!
    Me.Line34.Y2 = 4.1875!
    '
    'lblSubmit
    '
    Me.lblSubmit.Height = 0.2!
    Me.lblSubmit.HyperLink = Nothing
    Me.lblSubmit.Left = 0.0!
    Me.lblSubmit.Name = "lblSubmit"
    Me.lblSubmit.Style = "font-size: 8.5pt; font-style: italic; ddo-char-set: 1"
    Me.lblSubmit.Text = "Submit Completed Form to:"
    Me.lblSubmit.Top = 4.3125!
    Me.lblSubmit.Width = 1.5!
    '
    'txtCompletedAddress
    '
    Me.txtCompletedAddress.Height = 0.2!
    Me.txtCompletedAddress.Left = 1.5!
    Me.txtCompletedAddress.Name = "txtCompletedAddress"
    Me.txtCompletedAddress.Style = "font-size: 8.25pt; font-style: italic"
    Me.txtCompletedAddress.Text = "Completed Address"
    Me.txtCompletedAddress.Top = 4.3125!
    Me.txtCompletedAddress.Width = 5.9375!
    '
    'lblSiteName
    '
    Me.lblSiteName.Height = 0.2!
    Me.lblSiteName.HyperLink = Nothing
    Me.lblSiteName.Left = 1.375!
    Me.lblSiteName.Name = "lblSiteName"
    Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
    Me.lblSiteName.Text = "Site Name"
    Me.lblSiteName.Top = 0.0!
    Me.lblSiteName.Width = 4.875!
    '
    'lblPage
    '
    Me.lblPage.Height = 0.2!
    Me.lblPage.HyperLink = Nothing
    Me.lblPage.Left = 6.302083!
    Me.lblPage.Name = "lblPage"
    Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
    Me.lblPage.Text = "1"
    Me.lblPage.Top = 0.0!
    Me.lblPage.Width = 0.6875!
    '
    'txtPageCount
    '
    Me.txtPageCount.Height = 0.2!
    Me.txtPageCount.Left = 7.0!
    Me.txtPageCount.Name = "txtPageCount"
    Me.txtPageCount.Style = "font-size: 8.25pt"
    Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
    Me.txtPageCount.Top = 0.0!
    Me.txtPageCount.Width = 0.4375!
    '
    'lblPrintDate
    '
    Me.lblPrintDate.Height = 0.2!
    Me.lblPrintDate.HyperLink = Nothing
    Me.lblPrintDate.Left = 0.1875!
    Me.lblPrintDate.Name = "lblPrintDate"
    Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
    Me.lblPrintDate.Text = "Printed 12/31/2018"
    Me.lblPrintDate.Top = 0.0!
    Me.lblPrintDate.Width = 1.125!
    '
    'rptAgreementForm
    '
    Me.MasterReport = False
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 7.5!
    Me.Sections.Add(Me.PageHeader)
    Me.Sections.Add(Me.Detail)
    Me.Sections.Add(Me.PageFooter)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight:" &
            " bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font" &
            "-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight:" &
            " bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
    CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtSupervisorName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtMonthlyIncome, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCellPhone, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtReleaseDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtReleaseDebt, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtResidentID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtProbationOfficer, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtDLNumber, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtSSN, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtEmployerAddress, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtEmployerName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtEmailAddress, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtFullName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtHomePhone, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtDateOfBirth, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtEmployerPhone, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label41, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label45, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtMessage1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtMessage2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtMessage3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label46, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label47, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label48, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label49, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSubmit, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCompletedAddress, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub

  ''' <summary>
  ''' The layout keeps text fields 0.1875 inches tall, with each underline drawn at the field's top
  ''' plus 0.1875. Fields and lines end at 7.4375, inside the 7.5 inch print width.
  ''' </summary>
  Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
  Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
  Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
  ''' <summary>
  ''' Its designer RTF from the resource file is replaced on every page header, or blanked and
  ''' hidden when no header name is set.
  ''' </summary>
  Private rtxtHeader As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
  Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
  ''' <summary>
  ''' Despite the txt prefix, these data fields are Labels; only the three message boxes,
  ''' txtCompletedAddress and txtPageCount are TextBoxes.
  ''' </summary>
  Private txtSupervisorName As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtMonthlyIncome As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtCellPhone As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtReleaseDate As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtReleaseDebt As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtResidentID As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtProbationOfficer As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtDLNumber As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtSSN As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtEmployerAddress As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtEmployerName As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtEmailAddress As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtFullName As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtAddress1 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private txtAddress2 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtHomePhone As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtDateOfBirth As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtEmployerPhone As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label41 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label45 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line20 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line21 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line22 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line23 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line24 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line25 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line26 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line27 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line28 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line29 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line30 As GrapeCity.ActiveReports.SectionReportModel.Line
  ''' <summary>
  ''' The designer text of this box is the template that GenerateMessage(1) splits; messages 2 and 3
  ''' take their templates from the resource file.
  ''' </summary>
  Private txtMessage1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private txtMessage2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private txtMessage3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private Label46 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label47 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label48 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Label49 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Line31 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line32 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line33 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private Line34 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private lblSubmit As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtCompletedAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
  ''' <summary>
  ''' Its designer text "1" is replaced on each page by "Page n of ", which txtPageCount completes
  ''' with the total.
  ''' </summary>
  Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label

  ''' <summary>
  ''' Runs once per page after that page's content, so the counter here matches the page being
  ''' finished.
  ''' </summary>
  Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format

    ' update the banner page number
    _iPageNumber += 1
    ' The page number counts footers formatted since ReportStart. txtPageCount is a PageCount
    ' summary and supplies the total after "of ".
    ReportFooterSettings(lblSiteName)

    ' Update page number for each converted page
    lblPage.Text = "Page " & _iPageNumber & " of "
    ' Uses the machine's date at the moment each footer is formatted, in the current culture's
    ' short date form.
    lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

  End Sub

  ''' <summary>
  ''' Runs before any section is formatted on every run of the report, including a rerun of the same
  ''' instance.
  ''' </summary>
  Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart

    ' Reset these or when you go to print rewrite or print again it will just print the next page instead of rerunning
    _iPageNumber = 0

    ' Reset the header string or it will not show up again, since we keep the filestream data loaded
    rtxtHeader.Text = ""

  End Sub

  ''' <summary>
  ''' Formats before the detail on each page, so the header and title are in place whatever the
  ''' detail holds.
  ''' </summary>
  Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format

    ' update the header file format to match the page not compiling it in the images will grab the template at 600 dpi which is huge
    If _HeaderFile IsNot Nothing AndAlso _HeaderFile.Trim.Length > 0 Then
      Try
        ' Load reads the stream to its end, so it is rewound after each page. Without the rewind,
        ' later pages would load an empty header.
        rtxtHeader.Load(_HeaderFileStream, GrapeCity.ActiveReports.SectionReportModel.RichTextType.Rtf)
        _HeaderFileStream.Position = 0
      Catch ex As Exception
        MsgBox("Error loading merge file from " & _HeaderFile, MsgBoxStyle.Critical)
        ' Cancel stops the whole report rather than printing pages without a header.
        Me.Cancel()
      End Try
    Else
      ' With no header name the box is blanked and hidden; nothing in this class sets Visible back
      ' to True.
      rtxtHeader.Text = ""
      rtxtHeader.Visible = False
    End If

    ' Copied on every page, so a Title set before the run appears on all pages.
    lblTitle.Text = _Title

    ' Make sure all elements are in frame of ref if head is there, if not move to top
    If Not rtxtHeader.Visible Then
      lblTitle.BringToFront()
      ' Moves the title up to the hidden header's top; with the designer values the title goes
      ' from Y 0.25 to Y 0.0625 inches.
      lblTitle.Location = New System.Drawing.PointF(lblTitle.Location.X, rtxtHeader.Location.Y)
    End If

  End Sub

  ''' <summary>
  ''' Reads _Resident and _PaymentPlan, the backing fields of the Resident and PaymentPlan
  ''' auto-properties, with no Nothing check, so both must be set first.
  ''' </summary>
  Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
    ' Run the check here to make sure we are looking at the correct balance in storage
    Dim sName As String = _Resident.FirstName

    ' Builds "First Middle Last, SurName", leaving out any blank middle name or surname.
    ' GenerateMessage builds the same form for message 1.
    If _Resident.MiddleName.Trim.Length > 0 Then
      sName = sName & " " & _Resident.MiddleName
    End If
    sName = sName & " " & _Resident.LastName
    If _Resident.SurName.Trim.Length > 0 Then
      sName = sName & ", " & _Resident.SurName
    End If
    txtFullName.Text = sName
    txtResidentID.Text = _Resident.ResidentIDString
    ' Dates on or before 1/1/1900 are treated as unset, so the field stays blank.
    If _Resident.Birthday.Date > #1/1/1900# Then
      ' Assigning a Date to Text uses VB's string conversion; because .Date has a zero time part,
      ' only the date is printed.
      txtDateOfBirth.Text = _Resident.Birthday.Date
    End If
    ' An active resident has no closing date, so today's date is shown in its place.
    If Not _Resident.IsActive Then
      txtReleaseDate.Text = _Resident.DateClosed.Date
    Else
      txtReleaseDate.Text = DateNow.Date
    End If

    txtReleaseDebt.Text = MoneyFormat(_PaymentPlan.InitialDebtAmount)
    txtDLNumber.Text = _Resident.DriversLicense
    txtSSN.Text = _Resident.SocialSecurityID

    ' With no resident contact, the address, phone and email fields keep their blank designer
    ' text.
    If Not _ResidentContact Is Nothing Then
      txtAddress1.Text = _ResidentContact.HomeStreet
      ' Joins the parts with fixed separators, so City "Springfield", State "IL" and ZIP "62701"
      ' give "Springfield, IL 62701"; blank parts still leave the comma and space.
      txtAddress2.Text = _ResidentContact.HomeCity & ", " & _ResidentContact.HomeState & " " & _ResidentContact.HomeZIP
      txtHomePhone.Text = _ResidentContact.HomePhone
      txtCellPhone.Text = _ResidentContact.MobilePhone
      txtEmailAddress.Text = _ResidentContact.Email
    End If

    ' With no employer contact, every employer field stays blank, including income.
    If Not _EmployerContact Is Nothing Then
      txtEmployerAddress.Text = _EmployerContact.DisplayOneLineHomeAddr
      txtEmployerPhone.Text = _EmployerContact.HomePhone
      txtEmployerName.Text = _EmployerContact.DisplayName
      txtSupervisorName.Text = _EmployerContact.SupervisorName
      ' The Probation Officer line shows the employer contact's Title field.
      txtProbationOfficer.Text = _EmployerContact.Title
      txtMonthlyIncome.Text = MoneyFormat(_EmployerContact.Income)
    End If

    ' Each result overwrites the template that GenerateMessage splits, so a second call for the
    ' same box would find no "_._" markers.
    txtMessage1.Text = GenerateMessage(1)
    txtMessage2.Text = GenerateMessage(2)
    txtMessage3.Text = GenerateMessage(3)

    ' check if we should use the submit box or not
    If Not GlobalSettings.UserOptions.ShowSubmitLineOnAuthForms Then
      txtCompletedAddress.Visible = False
      lblSubmit.Visible = False
    Else
      txtCompletedAddress.Visible = True
      lblSubmit.Visible = True
    End If

    ' Stays empty when the site has no primary contact, so the hidden address box also holds no
    ' text.
    Dim sAddress As String = ""
    ' A missing primary contact hides the submit line even when the user option turns it on,
    ' because this check runs after the option check.
    If Not GlobalSettings.Site.GetPrimaryContact Is Nothing Then
      ' Builds "Name, Attn: Bookkeeper, one-line business address" from the site's primary
      ' contact, calling GetPrimaryContact again for each part.
      sAddress = GlobalSettings.Site.GetPrimaryContact.DisplayName & ", Attn: Bookkeeper, " & GlobalSettings.Site.GetPrimaryContact.DisplayOneLineBusAddr
    Else
      txtCompletedAddress.Visible = False
      lblSubmit.Visible = False
    End If
    txtCompletedAddress.Text = sAddress

  End Sub

  ''' <summary>
  ''' Builds the agreement text for message 1, 2 or 3 from the template in that control's own text.
  ''' The text must still hold its "_._" markers when this runs. Any other index returns Nothing.
  ''' </summary>
  Private Function GenerateMessage(ByVal Index As Integer) As String
    Dim strArray() As String

    Select Case Index
      Case 1
        ' The template is split on "_", so each "_._" marker becomes a "." element at an odd
        ' index. The even indices hold the fixed text. With five markers the text splits into
        ' eleven parts, 0 to 10, and only 0, 2, 4, 6, 8 and 10 are kept.
        strArray = txtMessage1.Text.Split("_")
        Dim sName As String = _Resident.FirstName
        If _Resident.MiddleName.Trim.Length > 0 Then
          sName = sName & " " & _Resident.MiddleName
        End If
        sName = sName & " " & _Resident.LastName
        If _Resident.SurName.Trim.Length > 0 Then
          sName = sName & ", " & _Resident.SurName
        End If
        ' Fills the markers in order: full name, payment amount, site name, due day with its
        ' suffix, and plan start date.
        GenerateMessage = strArray(0) & sName & strArray(2) & MoneyFormat(_PaymentPlan.PaymentAmount) & strArray(4) & GlobalSettings.Site.GetPrimaryContact.DisplayName.Trim & strArray(6) & _PaymentPlan.DayDue & GetNumberSuffix(_PaymentPlan.DayDue) & strArray(8) & _PaymentPlan.DatePlanStart.Date & strArray(10)
        Exit Function
      Case 2
        ' Only parts 0, 2 and 4 are used, so this template must hold exactly two "_._" markers.
        strArray = txtMessage2.Text.Split("_")
        Dim sDigit As String = ""
        ' The day due decides which converter runs: DayDue below 10 selects ConvertDigit,
        ' otherwise ConvertTens, and both receive PaymentPlanPastDueDays.
        If _PaymentPlan.DayDue < 10 Then
          sDigit = ConvertDigit(GlobalSettings.UserOptions.PaymentPlanPastDueDays)
        Else
          sDigit = ConvertTens(GlobalSettings.UserOptions.PaymentPlanPastDueDays)
        End If
        ' The word form is followed by the figure in parentheses, so 15 past-due days prints the
        ' converter's text and then " (15)", and the state revenue department name fills the
        ' second marker.
        GenerateMessage = strArray(0) & sDigit & " (" & GlobalSettings.UserOptions.PaymentPlanPastDueDays & ")" & strArray(2) & GlobalSettings.UserOptions.PaymentPlanStateRevenueDept & strArray(4)
        Exit Function
      Case 3
        ' Only parts 0 and 2 are used, so this template must hold exactly one "_._" marker.
        strArray = txtMessage3.Text.Split("_")
        ' The single marker is filled with the site's primary contact name, trimmed as in message
        ' 1.
        GenerateMessage = strArray(0) & GlobalSettings.Site.GetPrimaryContact.DisplayName.Trim & strArray(2)
        Exit Function
    End Select

  End Function


#End Region
End Class
