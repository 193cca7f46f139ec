' Prints a landscape table of resident balances from a list the caller supplies. The caller sets
' Data, which takes a fresh enumerator, plus Title, SubTitle and UseBookingID before running.
' FetchData steps the enumerator one record per Detail row. Detail_Format writes that record's
' fields and adds its amounts to a row count and running totals, which ReportFooter_Format prints
' after the last row. ReportStart zeroes the counters, PageFooter_Format advances the page number,
' and PageHeader_Format reads it to tell page 1 from the rest.
Imports GrapeCity.ActiveReports
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.ComponentModel

''' <summary>
''' Section report that walks Data one record per Detail, keeps running totals and prints them in
''' the report footer.
''' </summary>
Public Class rptResidentDetailedBalance
  Inherits GrapeCity.ActiveReports.SectionReport
#Region "Data"
  ''' <summary>
  ''' The list is the report's only row source: FetchData walks it through the enumerator taken in
  ''' the setter, and Detail_Format reads Data.Count. Assigning Nothing fails at GetEnumerator.
  ''' Adding or removing items after assignment makes the next MoveNext throw
  ''' InvalidOperationException, so the list must be complete before it is set.
  ''' </summary>
  Public Property Data As List(Of libLockdown.ResidentDetailedBalancesData)
    Set(ds As List(Of libLockdown.ResidentDetailedBalancesData))
      _Data = ds
      ' The enumerator is taken here, so Data must be set before the report runs, and setting it
      ' again restarts from the first record.
      _DataEnum = _Data.GetEnumerator()
    End Set
    Get
      Return _Data
    End Get
  End Property
  Dim _Data As List(Of libLockdown.ResidentDetailedBalancesData)
  ''' <summary>
  ''' List(Of T).Enumerator is a Structure. Keeping it in a field lets each MoveNext in FetchData
  ''' advance the stored position, whereas a copy in a local would advance only the copy.
  ''' </summary>
  Private _DataEnum As List(Of libLockdown.ResidentDetailedBalancesData).Enumerator
  ''' <summary>
  ''' Row-shading toggle flipped once per Detail row. ReportStart does not reset it, so a second run
  ''' starts with the colour the previous run would have used next.
  ''' </summary>
  Dim _Shade As Boolean = False
  ''' <summary>
  ''' Detail rows formatted this run. The four totals below grow in the same event, so the count and
  ''' the sums cover the same rows.
  ''' </summary>
  Dim _ResidentCount As Long
  Dim _CurrentResident As libLockdown.ResidentDetailedBalancesData
  Dim _TotalBalance As Long
  Dim _TotalHeld As Long
  Dim _TotalSpendBal As Long
  Dim _TotalDebt As Long
  Public Property UseBookingID As Boolean = False
#End Region
#Region "Page property"
  ''' <summary>
  ''' Counts page footers formatted so far. It is 0 until the first footer runs, and
  ''' PageHeader_Format relies on that to recognise page 1.
  ''' </summary>
  Dim _iPageNumber As Long = 0
  Dim _sTitle As String = ""
  Dim _sSubTitle As String = ""
  Dim _isResidentDebtBilling As Boolean = False

  ''' <summary>
  ''' The value reaches lblTitle and lblTitlePerPage only when their sections format, so it must be
  ''' set before the report runs.
  ''' </summary>
  Public Property Title() As String
    Get
      Return _sTitle
    End Get
    Set(ByVal Value As String)
      _sTitle = Value
      ' The title also becomes the document name.
      Me.Document.Name = Value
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
  ''' Stored as Boolean but exposed as String: the setter needs text CBool accepts, such as "True"
  ''' or "1", and the getter returns "True" or "False".
  ''' </summary>
  Public Property ResidentDebtBilling() As String
    Get
      Return _isResidentDebtBilling
    End Get
    Set(ByVal value As String)
      ' Text CBool cannot read, such as "abc", raises InvalidCastException and leaves the stored
      ' flag unchanged.
      _isResidentDebtBilling = CBool(value)
    End Set
  End Property
#End Region

  ''' <summary>
  ''' InitializeComponent builds the five sections and their controls that the Format handlers fill
  ''' in; no data or totals are set here.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    '
    ' Required for ActiveReports Designer support
    '
    Me.InitializeComponent()
  End Sub

#Region "ActiveReports Designer generated code"
  Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
  Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
  Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
  Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
  Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
  Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
  Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
  Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
  Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
  Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
  Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
  Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
  Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
  Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
  Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
  Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
  Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
  Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
  Private lblItems As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents txtResidentName As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private WithEvents lblIDLabel As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents txtLocation As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private WithEvents lblLastName As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents txtLocationTitle As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblBalanceTitle As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblActiveTitle As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblBalance As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents txtResidentId As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private WithEvents lblHeldTitle As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblSpendBalTitle As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblDebtTitle As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblHeld As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblSpendBal As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblDebt As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents LblActive As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private WithEvents lblInmateCount As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblTotalBalance As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblTotalHeld As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblTotalSpendBal As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblTotalDebt As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
  'NOTE: The following procedure is required by the ActiveReports Designer
  'It can be modified using the ActiveReports Designer. 
  'Do not modify it using the code editor.
  Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptResidentDetailedBalance))
    Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
    Me.txtResidentName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtLocation = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtResidentId = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblHeld = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblSpendBal = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDebt = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.LblActive = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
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
    Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
    Me.lblItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblInmateCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTotalBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTotalHeld = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTotalSpendBal = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblTotalDebt = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
    Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
    Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblIDLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblLastName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtLocationTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblBalanceTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblActiveTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblHeldTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblSpendBalTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDebtTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
    Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
    CType(Me.txtResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtLocation, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtResidentId, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblHeld, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSpendBal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDebt, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LblActive, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblItems, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblInmateCount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTotalBalance, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTotalHeld, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTotalSpendBal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTotalDebt, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblLastName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtLocationTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblBalanceTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblActiveTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblHeldTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSpendBalTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDebtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Detail
    '
    Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtResidentName, Me.txtLocation, Me.lblBalance, Me.txtResidentId, Me.lblHeld, Me.lblSpendBal, Me.lblDebt, Me.LblActive})
    Me.Detail.Height = 0.208!
    Me.Detail.KeepTogether = True
    Me.Detail.Name = "Detail"
    '
    'txtResidentName
    '
    Me.txtResidentName.Height = 0.2!
    Me.txtResidentName.Left = 1.062!
    Me.txtResidentName.Name = "txtResidentName"
    Me.txtResidentName.Style = "color: Black"
    Me.txtResidentName.Text = "Name"
    Me.txtResidentName.Top = 0!
    Me.txtResidentName.Width = 1.574!
    '
    'txtLocation
    '
    Me.txtLocation.Height = 0.2!
    Me.txtLocation.Left = 2.693!
    Me.txtLocation.Name = "txtLocation"
    Me.txtLocation.Style = "color: Black"
    Me.txtLocation.Text = "Location"
    Me.txtLocation.Top = 0!
    Me.txtLocation.Width = 1.614!
    '
    'lblBalance
    '
    Me.lblBalance.Height = 0.2!
    Me.lblBalance.HyperLink = Nothing
    Me.lblBalance.Left = 4.442!
    Me.lblBalance.Name = "lblBalance"
    Me.lblBalance.Style = "color: Black; text-align: right; white-space: nowrap"
    Me.lblBalance.Text = "Balance"
    Me.lblBalance.Top = 0!
    Me.lblBalance.Width = 0.875!
    '
    'txtResidentId
    '
    Me.txtResidentId.DataField = "ResidentID"
    Me.txtResidentId.Height = 0.2!
    Me.txtResidentId.Left = 0.0619998!
    Me.txtResidentId.Name = "txtResidentId"
    Me.txtResidentId.Style = "color: Black; text-align: right"
    Me.txtResidentId.Text = "Resident Id"
    Me.txtResidentId.Top = 0!
    Me.txtResidentId.Width = 0.896!
    '
    'lblHeld
    '
    Me.lblHeld.Height = 0.2!
    Me.lblHeld.HyperLink = Nothing
    Me.lblHeld.Left = 5.396!
    Me.lblHeld.Name = "lblHeld"
    Me.lblHeld.Style = "color: Black; text-align: right; white-space: nowrap"
    Me.lblHeld.Text = "Held"
    Me.lblHeld.Top = 0!
    Me.lblHeld.Width = 0.875!
    '
    'lblSpendBal
    '
    Me.lblSpendBal.Height = 0.2!
    Me.lblSpendBal.HyperLink = Nothing
    Me.lblSpendBal.Left = 6.349!
    Me.lblSpendBal.Name = "lblSpendBal"
    Me.lblSpendBal.Style = "color: Black; text-align: right; white-space: nowrap"
    Me.lblSpendBal.Text = "SpendBal"
    Me.lblSpendBal.Top = 0!
    Me.lblSpendBal.Width = 0.875!
    '
    'lblDebt
    '
    Me.lblDebt.Height = 0.2!
    Me.lblDebt.HyperLink = Nothing
    Me.lblDebt.Left = 7.312!
    Me.lblDebt.Name = "lblDebt"
    Me.lblDebt.Style = "color: Black; text-align: right; white-space: nowrap"
    Me.lblDebt.Text = "Debt"
    Me.lblDebt.Top = 0!
    Me.lblDebt.Width = 0.875!
    '
    'LblActive
    '
    Me.LblActive.Height = 0.2!
    Me.LblActive.Left = 8.280001!
    Me.LblActive.Name = "LblActive"
    Me.LblActive.Style = "color: Black"
    Me.LblActive.Text = "Yes"
    Me.LblActive.Top = 0!
    Me.LblActive.Width = 0.5939999!
    '
    'ReportHeader
    '
    Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
    Me.ReportHeader.Height = 1.0005!
    Me.ReportHeader.Name = "ReportHeader"
    '
    'lblSubTitle
    '
    Me.lblSubTitle.Height = 0.4375!
    Me.lblSubTitle.HyperLink = Nothing
    Me.lblSubTitle.Left = 1.667!
    Me.lblSubTitle.Name = "lblSubTitle"
    Me.lblSubTitle.Style = "color: Black; text-align: center"
    Me.lblSubTitle.Text = "Subtitle"
    Me.lblSubTitle.Top = 0.563!
    Me.lblSubTitle.Visible = False
    Me.lblSubTitle.Width = 5.557292!
    '
    'lblTitle
    '
    Me.lblTitle.Height = 0.5!
    Me.lblTitle.HyperLink = Nothing
    Me.lblTitle.Left = 1.723958!
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Style = "color: Black; font-size: 18pt; text-align: center; vertical-align: middle"
    Me.lblTitle.Text = "Title"
    Me.lblTitle.Top = 0.0625!
    Me.lblTitle.Width = 5.5!
    '
    'Shape2
    '
    Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape2.Height = 0.075!
    Me.Shape2.Left = 1.348958!
    Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape2.Name = "Shape2"
    Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape2.Top = 0.125!
    Me.Shape2.Width = 0.0625!
    '
    'Shape3
    '
    Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape3.Height = 0.075!
    Me.Shape3.Left = 1.348958!
    Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape3.Name = "Shape3"
    Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape3.Top = 0.25!
    Me.Shape3.Width = 0.0625!
    '
    'Shape4
    '
    Me.Shape4.Height = 0.075!
    Me.Shape4.Left = 1.473958!
    Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape4.Name = "Shape4"
    Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape4.Top = 0.25!
    Me.Shape4.Width = 0.0625!
    '
    'Shape5
    '
    Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape5.Height = 0.075!
    Me.Shape5.Left = 1.348958!
    Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape5.Name = "Shape5"
    Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape5.Top = 0.375!
    Me.Shape5.Width = 0.0625!
    '
    'Shape8
    '
    Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape8.Height = 0.075!
    Me.Shape8.Left = 7.473958!
    Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape8.Name = "Shape8"
    Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape8.Top = 0.375!
    Me.Shape8.Width = 0.075!
    '
    'Shape11
    '
    Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape11.Height = 0.075!
    Me.Shape11.Left = 7.473958!
    Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape11.Name = "Shape11"
    Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape11.Top = 0.25!
    Me.Shape11.Width = 0.0625!
    '
    'Shape12
    '
    Me.Shape12.Height = 0.075!
    Me.Shape12.Left = 7.348958!
    Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape12.Name = "Shape12"
    Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape12.Top = 0.25!
    Me.Shape12.Width = 0.0625!
    '
    'Shape13
    '
    Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape13.Height = 0.075!
    Me.Shape13.Left = 7.473958!
    Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
    Me.Shape13.Name = "Shape13"
    Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape13.Top = 0.125!
    Me.Shape13.Width = 0.0625!
    '
    'Shape1
    '
    Me.Shape1.Height = 0.5!
    Me.Shape1.Left = 1.25!
    Me.Shape1.Name = "Shape1"
    Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
    Me.Shape1.Top = 0.063!
    Me.Shape1.Width = 6.3125!
    '
    'ReportFooter
    '
    Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblItems, Me.lblInmateCount, Me.lblTotalBalance, Me.lblTotalHeld, Me.lblTotalSpendBal, Me.lblTotalDebt, Me.Label1})
    Me.ReportFooter.Height = 0.291!
    Me.ReportFooter.Name = "ReportFooter"
    '
    'lblItems
    '
    Me.lblItems.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblItems.Height = 0.2!
    Me.lblItems.HyperLink = Nothing
    Me.lblItems.Left = 0.0625!
    Me.lblItems.Name = "lblItems"
    Me.lblItems.Style = "color: Black; text-align: left; white-space: nowrap"
    Me.lblItems.Text = "Total"
    Me.lblItems.Top = 0.0625!
    Me.lblItems.Width = 0.9995!
    '
    'lblInmateCount
    '
    Me.lblInmateCount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblInmateCount.Height = 0.2!
    Me.lblInmateCount.HyperLink = Nothing
    Me.lblInmateCount.Left = 1.062!
    Me.lblInmateCount.Name = "lblInmateCount"
    Me.lblInmateCount.Style = "color: Black; text-align: left; white-space: inherit; ddo-wrap-mode: inherit"
    Me.lblInmateCount.Text = "Inmate Count:"
    Me.lblInmateCount.Top = 0.062!
    Me.lblInmateCount.Width = 3.245!
    '
    'lblTotalBalance
    '
    Me.lblTotalBalance.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblTotalBalance.Height = 0.2!
    Me.lblTotalBalance.HyperLink = Nothing
    Me.lblTotalBalance.Left = 4.317!
    Me.lblTotalBalance.Name = "lblTotalBalance"
    Me.lblTotalBalance.Style = "color: Black; text-align: right; white-space: nowrap"
    Me.lblTotalBalance.Text = "Total Balance"
    Me.lblTotalBalance.Top = 0.062!
    Me.lblTotalBalance.Width = 0.9995!
    '
    'lblTotalHeld
    '
    Me.lblTotalHeld.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblTotalHeld.Height = 0.2!
    Me.lblTotalHeld.HyperLink = Nothing
    Me.lblTotalHeld.Left = 5.317!
    Me.lblTotalHeld.Name = "lblTotalHeld"
    Me.lblTotalHeld.Style = "color: Black; text-align: right; white-space: nowrap"
    Me.lblTotalHeld.Text = "Total Held"
    Me.lblTotalHeld.Top = 0.062!
    Me.lblTotalHeld.Width = 0.9534998!
    '
    'lblTotalSpendBal
    '
    Me.lblTotalSpendBal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblTotalSpendBal.Height = 0.2!
    Me.lblTotalSpendBal.HyperLink = Nothing
    Me.lblTotalSpendBal.Left = 6.224!
    Me.lblTotalSpendBal.Name = "lblTotalSpendBal"
    Me.lblTotalSpendBal.Style = "color: Black; text-align: right; white-space: nowrap"
    Me.lblTotalSpendBal.Text = "Total Spend"
    Me.lblTotalSpendBal.Top = 0.062!
    Me.lblTotalSpendBal.Width = 0.9995!
    '
    'lblTotalDebt
    '
    Me.lblTotalDebt.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.lblTotalDebt.Height = 0.2!
    Me.lblTotalDebt.HyperLink = Nothing
    Me.lblTotalDebt.Left = 7.223001!
    Me.lblTotalDebt.Name = "lblTotalDebt"
    Me.lblTotalDebt.Style = "color: Black; text-align: right; white-space: nowrap"
    Me.lblTotalDebt.Text = "Total Debt"
    Me.lblTotalDebt.Top = 0.062!
    Me.lblTotalDebt.Width = 0.9625001!
    '
    'Label1
    '
    Me.Label1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
    Me.Label1.Height = 0.2!
    Me.Label1.HyperLink = Nothing
    Me.Label1.Left = 8.187!
    Me.Label1.Name = "Label1"
    Me.Label1.Style = "color: Black; text-align: left; white-space: nowrap"
    Me.Label1.Text = ""
    Me.Label1.Top = 0.062!
    Me.Label1.Width = 0.6870003!
    '
    'PageHeader
    '
    Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Line4, Me.lblIDLabel, Me.lblLastName, Me.txtLocationTitle, Me.lblBalanceTitle, Me.lblActiveTitle, Me.lblHeldTitle, Me.lblSpendBalTitle, Me.lblDebtTitle})
    Me.PageHeader.Height = 0.7083334!
    Me.PageHeader.Name = "PageHeader"
    '
    'Shape14
    '
    Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
    Me.Shape14.Height = 0.188!
    Me.Shape14.Left = 0!
    Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
    Me.Shape14.Name = "Shape14"
    Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
    Me.Shape14.Top = 0.4!
    Me.Shape14.Width = 8.958!
    '
    'lblTitlePerPage
    '
    Me.lblTitlePerPage.Height = 0.25!
    Me.lblTitlePerPage.HyperLink = Nothing
    Me.lblTitlePerPage.Left = 1.724!
    Me.lblTitlePerPage.Name = "lblTitlePerPage"
    Me.lblTitlePerPage.Style = "color: Black; font-size: 14.25pt; text-align: center"
    Me.lblTitlePerPage.Text = "Title"
    Me.lblTitlePerPage.Top = 0!
    Me.lblTitlePerPage.Visible = False
    Me.lblTitlePerPage.Width = 5.5!
    '
    'Line4
    '
    Me.Line4.Height = 0!
    Me.Line4.Left = 0.124!
    Me.Line4.LineWeight = 1.0!
    Me.Line4.Name = "Line4"
    Me.Line4.Top = 0.187!
    Me.Line4.Width = 8.750001!
    Me.Line4.X1 = 0.124!
    Me.Line4.X2 = 8.874001!
    Me.Line4.Y1 = 0.187!
    Me.Line4.Y2 = 0.187!
    '
    'lblIDLabel
    '
    Me.lblIDLabel.Height = 0.2!
    Me.lblIDLabel.HyperLink = Nothing
    Me.lblIDLabel.Left = 0.062!
    Me.lblIDLabel.Name = "lblIDLabel"
    Me.lblIDLabel.Style = "color: Black; text-align: right"
    Me.lblIDLabel.Text = "ID"
    Me.lblIDLabel.Top = 0.41!
    Me.lblIDLabel.Width = 0.8960001!
    '
    'lblLastName
    '
    Me.lblLastName.Height = 0.2!
    Me.lblLastName.HyperLink = Nothing
    Me.lblLastName.Left = 1.062!
    Me.lblLastName.Name = "lblLastName"
    Me.lblLastName.Style = "color: Black; text-align: left"
    Me.lblLastName.Text = "Name"
    Me.lblLastName.Top = 0.41!
    Me.lblLastName.Width = 1.574!
    '
    'txtLocationTitle
    '
    Me.txtLocationTitle.Height = 0.2!
    Me.txtLocationTitle.HyperLink = Nothing
    Me.txtLocationTitle.Left = 2.693!
    Me.txtLocationTitle.Name = "txtLocationTitle"
    Me.txtLocationTitle.Style = "color: Black; text-align: left"
    Me.txtLocationTitle.Text = "Location"
    Me.txtLocationTitle.Top = 0.41!
    Me.txtLocationTitle.Width = 1.614!
    '
    'lblBalanceTitle
    '
    Me.lblBalanceTitle.Height = 0.2!
    Me.lblBalanceTitle.HyperLink = Nothing
    Me.lblBalanceTitle.Left = 4.442!
    Me.lblBalanceTitle.Name = "lblBalanceTitle"
    Me.lblBalanceTitle.Style = "color: Black; text-align: right"
    Me.lblBalanceTitle.Text = "Balance"
    Me.lblBalanceTitle.Top = 0.41!
    Me.lblBalanceTitle.Width = 0.875!
    '
    'lblActiveTitle
    '
    Me.lblActiveTitle.Height = 0.2!
    Me.lblActiveTitle.HyperLink = Nothing
    Me.lblActiveTitle.Left = 8.280001!
    Me.lblActiveTitle.Name = "lblActiveTitle"
    Me.lblActiveTitle.Style = "color: Black; text-align: left"
    Me.lblActiveTitle.Text = "Active"
    Me.lblActiveTitle.Top = 0.41!
    Me.lblActiveTitle.Width = 0.594!
    '
    'lblHeldTitle
    '
    Me.lblHeldTitle.Height = 0.2!
    Me.lblHeldTitle.HyperLink = Nothing
    Me.lblHeldTitle.Left = 5.396!
    Me.lblHeldTitle.Name = "lblHeldTitle"
    Me.lblHeldTitle.Style = "color: Black; text-align: right"
    Me.lblHeldTitle.Text = "Held"
    Me.lblHeldTitle.Top = 0.41!
    Me.lblHeldTitle.Width = 0.875!
    '
    'lblSpendBalTitle
    '
    Me.lblSpendBalTitle.Height = 0.2!
    Me.lblSpendBalTitle.HyperLink = Nothing
    Me.lblSpendBalTitle.Left = 6.349!
    Me.lblSpendBalTitle.Name = "lblSpendBalTitle"
    Me.lblSpendBalTitle.Style = "color: Black; text-align: right"
    Me.lblSpendBalTitle.Text = "Spend Bal"
    Me.lblSpendBalTitle.Top = 0.41!
    Me.lblSpendBalTitle.Width = 0.875!
    '
    'lblDebtTitle
    '
    Me.lblDebtTitle.Height = 0.2!
    Me.lblDebtTitle.HyperLink = Nothing
    Me.lblDebtTitle.Left = 7.312!
    Me.lblDebtTitle.Name = "lblDebtTitle"
    Me.lblDebtTitle.Style = "color: Black; text-align: right"
    Me.lblDebtTitle.Text = "Debt"
    Me.lblDebtTitle.Top = 0.41!
    Me.lblDebtTitle.Width = 0.875!
    '
    'PageFooter
    '
    Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
    Me.PageFooter.Height = 0.271!
    Me.PageFooter.Name = "PageFooter"
    '
    'lblSiteName
    '
    Me.lblSiteName.Height = 0.2!
    Me.lblSiteName.HyperLink = Nothing
    Me.lblSiteName.Left = 1.25!
    Me.lblSiteName.Name = "lblSiteName"
    Me.lblSiteName.Style = "color: Black; font-size: 8.25pt; text-align: center"
    Me.lblSiteName.Text = "Site Name"
    Me.lblSiteName.Top = 0.071!
    Me.lblSiteName.Width = 6.5625!
    '
    'Line1
    '
    Me.Line1.Height = 0!
    Me.Line1.Left = 0.0625!
    Me.Line1.LineWeight = 1.0!
    Me.Line1.Name = "Line1"
    Me.Line1.Top = 0.0625!
    Me.Line1.Width = 8.75!
    Me.Line1.X1 = 0.0625!
    Me.Line1.X2 = 8.8125!
    Me.Line1.Y1 = 0.0625!
    Me.Line1.Y2 = 0.0625!
    '
    'lblPage
    '
    Me.lblPage.Height = 0.2!
    Me.lblPage.HyperLink = Nothing
    Me.lblPage.Left = 7.8125!
    Me.lblPage.Name = "lblPage"
    Me.lblPage.Style = "color: Black; font-size: 8.25pt; text-align: right"
    Me.lblPage.Text = "1"
    Me.lblPage.Top = 0.0625!
    Me.lblPage.Width = 0.6875!
    '
    'txtPageCount
    '
    Me.txtPageCount.Height = 0.2!
    Me.txtPageCount.Left = 8.5!
    Me.txtPageCount.Name = "txtPageCount"
    Me.txtPageCount.Style = "color: Black; font-size: 8.25pt"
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
    Me.lblPrintDate.Style = "color: Black; font-size: 8.25pt; text-align: left"
    Me.lblPrintDate.Text = "Printed 12/31/2018"
    Me.lblPrintDate.Top = 0.0625!
    Me.lblPrintDate.Width = 1.125!
    '
    'rptResidentDetailedBalance
    '
    Me.MasterReport = False
    Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 9.02!
    Me.Sections.Add(Me.ReportHeader)
    Me.Sections.Add(Me.PageHeader)
    Me.Sections.Add(Me.Detail)
    Me.Sections.Add(Me.PageFooter)
    Me.Sections.Add(Me.ReportFooter)
    Me.ShowParameterUI = False
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" &
            " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
    CType(Me.txtResidentName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtLocation, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtResidentId, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblHeld, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSpendBal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDebt, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LblActive, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblItems, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblInmateCount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTotalBalance, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTotalHeld, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTotalSpendBal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTotalDebt, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblLastName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtLocationTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblBalanceTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblActiveTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblHeldTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSpendBalTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDebtTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub

#End Region

  ''' <summary>
  ''' Runs once per page after that page's header, so after the increment the counter equals the
  ''' number of the page being finished.
  ''' </summary>
  Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
    _iPageNumber += 1

    ReportFooterSettings(lblSiteName)
    ' The page-count text box follows this label, giving e.g. "Page 3 of " then 5.
    lblPage.Text = "Page " & _iPageNumber & " of "
    ' Shows the day of printing in the current culture's short date format.
    lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

  End Sub

  ''' <summary>
  ''' Counter and totals go back to zero before the first row so a rerun does not add onto earlier
  ''' sums.
  ''' </summary>
  Private Sub rptResidents_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
    _iPageNumber = 0
    _ResidentCount = 0
    _TotalBalance = 0
    _TotalHeld = 0
    _TotalSpendBal = 0
    _TotalDebt = 0

  End Sub

  Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
    lblTitlePerPage.Text = _sTitle

    ' UseBookingID is read only here, so it changes just the ID column heading; the Detail row
    ' fills that column from ResidentID either way.
    If UseBookingID Then
      lblIDLabel.Text = "Booking ID"
    Else
      lblIDLabel.Text = "Resident ID"
    End If

    ' _iPageNumber only advances in PageFooter_Format, so it is still 0 while the first page
    ' header formats; that header always shows, later ones follow the user option.
    If _iPageNumber = 0 Then
      Me.PageHeader.Visible = True
    Else
      Me.PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
    End If

    ' From page 2 on the title repeats in the page header, since the report header shows it only
    ' on page 1.
    If _iPageNumber > 0 Then
      ' Nothing hides the label again, so once shown on page 2 it stays shown for the rest of the
      ' run.
      lblTitlePerPage.Visible = True
    End If
  End Sub

  Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
    ' The report header formats once, on page 1, and takes the title set through Title.
    lblTitle.Text = _sTitle

    ' Length is read directly, so SubTitle must not be Nothing; an empty subtitle hides the label.
    If (_sSubTitle.Length > 0) Then
      lblSubTitle.Text = _sSubTitle
      lblSubTitle.Visible = True
    Else
      lblSubTitle.Visible = False
    End If
  End Sub

  Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

    ' _CurrentResident was set by the FetchData call just before this row. It becomes Nothing only
    ' at EOF, when no further Detail row formats.
    txtResidentId.Text = _CurrentResident.ResidentID
    ' Shows the last name first, then a comma and a space, then the first name.
    txtResidentName.Text = _CurrentResident.LastName & ", " & _CurrentResident.FirstName
    txtLocation.Text = _CurrentResident.Location
    lblBalance.Text = MoneyFormat(_CurrentResident.Balance)
    lblHeld.Text = MoneyFormat(_CurrentResident.Held)
    lblSpendBal.Text = MoneyFormat(_CurrentResident.SpendBal)
    lblDebt.Text = MoneyFormat(_CurrentResident.Debt)
    LblActive.Text = _CurrentResident.Active

    ' Totals build up row by row here, so the report footer reads them only after every row is
    ' formatted.
    _TotalBalance += _CurrentResident.Balance
    _TotalHeld += _CurrentResident.Held
    _TotalSpendBal += _CurrentResident.SpendBal
    _TotalDebt += _CurrentResident.Debt

    ' The count rises once per formatted Detail row, matching the rows added to the totals.
    If Data.Count > 0 Then
      _ResidentCount += 1
    End If

    ' _Shade starts False, so row 1 is white, row 2 Gainsboro, row 3 white again.
    If _Shade Then
      Detail.BackColor = System.Drawing.Color.Gainsboro
    Else
      Detail.BackColor = System.Drawing.Color.White
    End If
    ' Flipping after the colour is chosen gives the next row the other colour.
    _Shade = Not _Shade

  End Sub

  ''' <summary>
  ''' Each non-EOF fetch makes the next record current before Detail_Format reads it; EOF ends the
  ''' Detail rows and leads to the report footer.
  ''' </summary>
  Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData
    ' MoveNext returns False once past the last item, so an empty list gives EOF on the first
    ' fetch and no Detail rows.
    If _DataEnum.MoveNext() Then
      eArgs.EOF = False
      _CurrentResident = _DataEnum.Current
    Else
      eArgs.EOF = True
      _CurrentResident = Nothing
    End If

  End Sub

  ''' <summary>
  ''' Formats after the last Detail row, so the count and totals include every row. With no rows
  ''' they show the zeros set in ReportStart.
  ''' </summary>
  Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
    ' N0 adds group separators and no decimals, e.g. 1234 becomes "1,234".
    lblInmateCount.Text = "Inmate Count " & _ResidentCount.ToString("N0")
    ' Totals go through the same MoneyFormat as the Detail amounts, so footer and column figures
    ' share one format.
    lblTotalBalance.Text = MoneyFormat(_TotalBalance)
    lblTotalHeld.Text = MoneyFormat(_TotalHeld)
    lblTotalSpendBal.Text = MoneyFormat(_TotalSpendBal)
    lblTotalDebt.Text = MoneyFormat(_TotalDebt)

  End Sub
End Class
