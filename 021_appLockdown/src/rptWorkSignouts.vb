' Builds a printed work sign-out report, one detail row per sign-out, with a date, employer, time
' out and in, and hours, plus either the bill receipt column or, in list mode, each resident's ID
' and name. The caller sets Signouts and any of ListMode, Title, SubTitle and TotalHoursVisible
' before running it. ReportStart clears the per-run totals and restarts the enumerator; each
' FetchData then advances to the next sign-out and loads its resident into _Residents, and
' Detail_Format fills the row's labels and adds its hours to the running total. The report footer
' prints that total and the resident count, while the page footer numbers pages, which the page
' header reads to decide what to show.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown

Public Class rptWorkSignouts
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Cache of residents loaded by FetchData, searched by entity ID before any database lookup. It
    ''' is public and never cleared here, so entries persist across runs of the same instance and a
    ''' caller may fill it beforehand.
    ''' </summary>
    Public _Residents As New FinancialEntityList
    ''' <summary>
    ''' Resident for the current sign-out, set by FetchData and read by Detail_Format in list mode;
    ''' it is kept between rows so consecutive sign-outs for one entity skip the lookup.
    ''' </summary>
    Dim _Resident As FinancialEntity

    ''' <summary>
    ''' Backing flag for ListMode that Detail_Format and ReportFooter_Format branch on.
    ''' </summary>
    Dim _ListMode As Boolean
    ''' <summary>
    ''' Only ReportFooter_Format reads the stored flag; it starts False, so the hours total and its
    ''' caption are blanked unless a caller sets this to True.
    ''' </summary>
    Public WriteOnly Property TotalHoursVisible As Boolean
        Set(value As Boolean)
            _TotalHoursVisible = value
        End Set
    End Property

    ''' <summary>
    ''' Only this setter moves these columns after InitializeComponent, so the last value assigned
    ''' decides the layout.
    ''' </summary>
    Public Property ListMode As Boolean
        Get
            ' This reads back the Name header's visibility, which the setter ties to the mode.
            ' _ListMode is what the formatting code actually uses.
            Return lblName.Visible
        End Get
        Set(value As Boolean)
            _ListMode = value
            ' List mode shifts the columns right to make room for ID and Name. For example,
            ' Employer 2.938 = Name 1.438 + its width 1.5, and Time Out 4.438 = 2.938 + 1.5.
            If value Then
                lblSubTitle.Height = 0.2
                lblID.Visible = True
                lblIDLabel.Visible = True
                lblName.Visible = True
                lblNameDetail.Visible = True

                lblID.Left = 0.813
                lblIDLabel.Left = 0.813
                lblName.Left = 1.438
                lblNameDetail.Left = 1.438
                lblEmployer.Left = 2.938
                lblEmployerDetail.Left = 2.938
                lblTimeOut.Left = 4.438
                lblTimeOutDetail.Left = 4.438
                lblTimeIn.Left = 5.063
                lblTimeInDetail.Left = 5.063
                lblHours.Left = 5.75
                lblHoursAmount.Left = 5.75
                lblTotalAmountHours.Left = 4.875

                ' Hours at 5.75 plus its width 0.625 ends at 6.375. That covers the Bill column at
                ' 5.5–6.375, so Bill must be hidden in this mode.
                lblBill.Visible = False
                lblBillAmount.Visible = False
            Else
                ' Outside list mode the ID and Name columns are hidden and the rest close up; for
                ' example, Time In 4.001 = Time Out 3.376 + its width 0.625, and Hours 4.626 =
                ' 4.001 + 0.625, ending at 5.251, before Bill Receipt at 5.5, which stays visible.
                lblSubTitle.Height = 0.475
                lblID.Visible = False
                lblIDLabel.Visible = False
                lblName.Visible = False
                lblNameDetail.Visible = False
                lblEmployer.Left = 1.313
                lblEmployerDetail.Left = 1.313
                lblTimeOut.Left = 3.376
                lblTimeOutDetail.Left = 3.376
                lblTimeIn.Left = 4.001
                lblTimeInDetail.Left = 4.001
                lblHours.Left = 4.626
                lblHoursAmount.Left = 4.626
                lblTotalAmountHours.Left = 4.626
                lblBill.Visible = True
                lblBillAmount.Visible = True
            End If

        End Set
    End Property

    ''' <summary>
    ''' Sign-outs to print, in the order their enumerator yields them.
    ''' </summary>
    Private _Signouts As WorkSignoutsList
    ''' <summary>
    ''' Current row's sign-out; FetchData sets it to Nothing once the data runs out.
    ''' </summary>
    Dim _Signout As WorkSignouts
    ''' <summary>
    ''' Cursor over _Signouts that FetchData advances one item per call.
    ''' </summary>
    Dim _SignoutEnumerator As WorkSignoutsList.WorkSignoutsEnumerator


    ''' <summary>
    ''' The setter calls GetEnumerator on the new value at once, so assigning Nothing raises a
    ''' NullReferenceException.
    ''' </summary>
    Property Signouts() As WorkSignoutsList
        Get
            Return _Signouts
        End Get
        Set(ByVal value As WorkSignoutsList)
            _Signouts = value
            ' The enumerator is taken here and again at report start, where the totals are cleared.
            _SignoutEnumerator = _Signouts.GetEnumerator
        End Set
    End Property
    ''' <summary>
    ''' Number of distinct residents counted in the current run; ReportStart resets it.
    ''' </summary>
    Dim _TotalResidents As Integer = 0
    ''' <summary>
    ''' Entity IDs this instance loaded through DBFind. ReportStart does not clear it, so a resident
    ''' loaded in an earlier run still counts in later runs.
    ''' </summary>
    Dim _FetchedResidents As New List(Of Long)
    ''' <summary>
    ''' Entity IDs already counted in this run, so a resident whose sign-outs appear in several
    ''' separate runs of rows adds only one to the total.
    ''' </summary>
    Dim _RunResidents As New List(Of Long)
    ''' <summary>
    ''' Sum of Hours over every row Detail_Format formats in this run.
    ''' </summary>
    Dim _TotalHours As Decimal = 0
    Dim _TotalHoursVisible As Boolean = False
    ''' <summary>
    ''' Pages footed so far; 0 while the first page header formats.
    ''' </summary>
    Dim _iPageNumber As Long = 0
    Dim _sTitle As String = ""
    Dim _sSubTitle As String = ""
    ''' <summary>
    ''' The labels read _sTitle when their sections format, so the text can change any time before
    ''' the report runs; the setter also names the generated document.
    ''' </summary>
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The document name follows the title.
            Document.Name = value

        End Set
    End Property

    ''' <summary>
    ''' Stored only; ReportHeader_Format applies it, and the empty default keeps the subtitle label
    ''' hidden.
    ''' </summary>
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value

        End Set
    End Property

#Region " ActiveReports Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the ActiveReports Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Sections are declared WithEvents so the Handles clauses on the Format handlers below can
    ''' attach to them.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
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
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBill As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblEmployer As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHours As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTimeIn As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTimeOut As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblIDLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNameDetail As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBillAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEmployerDetail As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHoursAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTimeOutDetail As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTimeInDetail As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDateDetal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmountHours As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptWorkSignouts))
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
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBill = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblEmployer = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHours = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTimeIn = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTimeOut = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblIDLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNameDetail = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBillAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEmployerDetail = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHoursAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTimeOutDetail = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTimeInDetail = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateDetal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmountHours = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmployer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTimeIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTimeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNameDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmployerDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHoursAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTimeOutDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTimeInDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateDetal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmountHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblNameDetail, Me.lblID, Me.lblBillAmount, Me.lblEmployerDetail, Me.lblHoursAmount, Me.lblTimeOutDetail, Me.lblTimeInDetail, Me.lblDateDetal})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 1.21875!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblResidentCount, Me.lblTotalAmountHours, Me.Label1})
        Me.ReportFooter.Height = 0.2597222!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage, Me.Shape14, Me.lblName, Me.lblBill, Me.Line2, Me.Line3, Me.lblEmployer, Me.lblHours, Me.lblTimeIn, Me.lblTimeOut, Me.lblIDLabel, Me.lblDate})
        Me.PageHeader.Height = 0.5506945!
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
        Me.lblSubTitle.Height = 0.625!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 1.388!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = ""
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.375!
        Me.lblName.Width = 1.5!
        '
        'lblBill
        '
        Me.lblBill.Height = 0.2!
        Me.lblBill.HyperLink = Nothing
        Me.lblBill.Left = 5.5!
        Me.lblBill.Name = "lblBill"
        Me.lblBill.Style = "text-align: right"
        Me.lblBill.Text = "Bill Receipt"
        Me.lblBill.Top = 0.375!
        Me.lblBill.Width = 0.875!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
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
        'Line3
        '
        Me.Line3.Height = 0.0!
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
        'lblEmployer
        '
        Me.lblEmployer.Height = 0.2!
        Me.lblEmployer.HyperLink = Nothing
        Me.lblEmployer.Left = 1.75!
        Me.lblEmployer.Name = "lblEmployer"
        Me.lblEmployer.Style = ""
        Me.lblEmployer.Text = "Employer"
        Me.lblEmployer.Top = 0.375!
        Me.lblEmployer.Width = 1.5!
        '
        'lblHours
        '
        Me.lblHours.Height = 0.2!
        Me.lblHours.HyperLink = Nothing
        Me.lblHours.Left = 4.625!
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Style = "text-align: right"
        Me.lblHours.Text = "Hours"
        Me.lblHours.Top = 0.375!
        Me.lblHours.Width = 0.625!
        '
        'lblTimeIn
        '
        Me.lblTimeIn.Height = 0.2!
        Me.lblTimeIn.HyperLink = Nothing
        Me.lblTimeIn.Left = 4.0625!
        Me.lblTimeIn.Name = "lblTimeIn"
        Me.lblTimeIn.Style = "text-align: center"
        Me.lblTimeIn.Text = "Time In"
        Me.lblTimeIn.Top = 0.375!
        Me.lblTimeIn.Width = 0.625!
        '
        'lblTimeOut
        '
        Me.lblTimeOut.Height = 0.2!
        Me.lblTimeOut.HyperLink = Nothing
        Me.lblTimeOut.Left = 3.4375!
        Me.lblTimeOut.Name = "lblTimeOut"
        Me.lblTimeOut.Style = "text-align: center"
        Me.lblTimeOut.Text = "Time Out"
        Me.lblTimeOut.Top = 0.375!
        Me.lblTimeOut.Width = 0.625!
        '
        'lblIDLabel
        '
        Me.lblIDLabel.Height = 0.2!
        Me.lblIDLabel.HyperLink = Nothing
        Me.lblIDLabel.Left = 0.813!
        Me.lblIDLabel.Name = "lblIDLabel"
        Me.lblIDLabel.Style = "text-align: center"
        Me.lblIDLabel.Text = "ID"
        Me.lblIDLabel.Top = 0.375!
        Me.lblIDLabel.Width = 0.625!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: center"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.375!
        Me.lblDate.Width = 0.75!
        '
        'lblNameDetail
        '
        Me.lblNameDetail.Height = 0.2!
        Me.lblNameDetail.HyperLink = Nothing
        Me.lblNameDetail.Left = 1.388!
        Me.lblNameDetail.Name = "lblNameDetail"
        Me.lblNameDetail.Style = "white-space: nowrap"
        Me.lblNameDetail.Text = "Name"
        Me.lblNameDetail.Top = 0.0!
        Me.lblNameDetail.Width = 1.5!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 0.813!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: center; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0.0!
        Me.lblID.Width = 0.625!
        '
        'lblBillAmount
        '
        Me.lblBillAmount.Height = 0.2!
        Me.lblBillAmount.HyperLink = Nothing
        Me.lblBillAmount.Left = 5.5!
        Me.lblBillAmount.Name = "lblBillAmount"
        Me.lblBillAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblBillAmount.Text = "Amount"
        Me.lblBillAmount.Top = 0.0!
        Me.lblBillAmount.Width = 0.875!
        '
        'lblEmployerDetail
        '
        Me.lblEmployerDetail.Height = 0.2!
        Me.lblEmployerDetail.HyperLink = Nothing
        Me.lblEmployerDetail.Left = 1.8125!
        Me.lblEmployerDetail.Name = "lblEmployerDetail"
        Me.lblEmployerDetail.Style = "white-space: nowrap"
        Me.lblEmployerDetail.Text = "Employer"
        Me.lblEmployerDetail.Top = 0.0!
        Me.lblEmployerDetail.Width = 1.5!
        '
        'lblHoursAmount
        '
        Me.lblHoursAmount.Height = 0.2!
        Me.lblHoursAmount.HyperLink = Nothing
        Me.lblHoursAmount.Left = 4.625!
        Me.lblHoursAmount.Name = "lblHoursAmount"
        Me.lblHoursAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblHoursAmount.Text = "Hours"
        Me.lblHoursAmount.Top = 0.0!
        Me.lblHoursAmount.Width = 0.625!
        '
        'lblTimeOutDetail
        '
        Me.lblTimeOutDetail.Height = 0.2!
        Me.lblTimeOutDetail.HyperLink = Nothing
        Me.lblTimeOutDetail.Left = 3.4375!
        Me.lblTimeOutDetail.Name = "lblTimeOutDetail"
        Me.lblTimeOutDetail.Style = "text-align: center"
        Me.lblTimeOutDetail.Text = "Time Out"
        Me.lblTimeOutDetail.Top = 0.0!
        Me.lblTimeOutDetail.Width = 0.625!
        '
        'lblTimeInDetail
        '
        Me.lblTimeInDetail.Height = 0.2!
        Me.lblTimeInDetail.HyperLink = Nothing
        Me.lblTimeInDetail.Left = 4.0625!
        Me.lblTimeInDetail.Name = "lblTimeInDetail"
        Me.lblTimeInDetail.Style = "text-align: center"
        Me.lblTimeInDetail.Text = "Time In"
        Me.lblTimeInDetail.Top = 0.0!
        Me.lblTimeInDetail.Width = 0.625!
        '
        'lblDateDetal
        '
        Me.lblDateDetal.Height = 0.2!
        Me.lblDateDetal.HyperLink = Nothing
        Me.lblDateDetal.Left = 0.0625!
        Me.lblDateDetal.Name = "lblDateDetal"
        Me.lblDateDetal.Style = "text-align: center"
        Me.lblDateDetal.Text = "Date"
        Me.lblDateDetal.Top = 0.0!
        Me.lblDateDetal.Width = 0.75!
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
        Me.lblPrintDate.Width = 1.125!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.5!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total Hours"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 0.875!
        '
        'lblResidentCount
        '
        Me.lblResidentCount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblResidentCount.Height = 0.2!
        Me.lblResidentCount.HyperLink = Nothing
        Me.lblResidentCount.Left = 1.3125!
        Me.lblResidentCount.Name = "lblResidentCount"
        Me.lblResidentCount.Style = "text-align: left"
        Me.lblResidentCount.Text = "Total"
        Me.lblResidentCount.Top = 0.0625!
        Me.lblResidentCount.Width = 5.75!
        '
        'lblTotalAmountHours
        '
        Me.lblTotalAmountHours.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmountHours.Height = 0.2!
        Me.lblTotalAmountHours.HyperLink = Nothing
        Me.lblTotalAmountHours.Left = 4.625!
        Me.lblTotalAmountHours.Name = "lblTotalAmountHours"
        Me.lblTotalAmountHours.Style = "text-align: right"
        Me.lblTotalAmountHours.Text = "Total"
        Me.lblTotalAmountHours.Top = 0.0625!
        Me.lblTotalAmountHours.Width = 0.625!
        '
        'Label1
        '
        Me.Label1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: left"
        Me.Label1.Text = ""
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 1.3125!
        '
        'rptWorkSignouts
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.489583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" &
                    "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmployer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTimeIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTimeOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNameDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmployerDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHoursAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTimeOutDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTimeInDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateDetal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmountHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The page number is counted in the footer. On the first page the header formats while
        ' this is still 0.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The text ends with " of " because txtPageCount, a PageCount summary, prints the total
        ' beside it.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' The print date is taken at formatting time, replacing the designer's placeholder text.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
    End Sub

    ''' <summary>
    ''' Handles Me.ReportStart binds this to this report's own start event whatever its name; it
    ''' resets every per-run total so running the same instance again starts clean, while _Residents
    ''' and _FetchedResidents keep what earlier runs loaded.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' A new run restarts page numbering at 1.
        _iPageNumber = 0
        _TotalHours = 0
        _TotalResidents = 0
        _RunResidents.Clear()
        ' Without this, a first sign-out for the same entity as the previous run's last row would
        ' skip the block in FetchData that counts residents, leaving that resident out of this
        ' run's total.
        _Resident = Nothing
        ' Taking a fresh enumerator lets a second run start again from the first sign-out.
        If _Signouts IsNot Nothing Then _SignoutEnumerator = _Signouts.GetEnumerator
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' Refreshed for every page so a Title set before the run shows on each page header.
        lblTitlePerPage.Text = _sTitle
        ' The first page header is always shown. Later pages follow the user's header and footer
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        ' The report header already shows the title on page 1, so the per-page title is switched
        ' on only from page 2 onward.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label so no placeholder text prints.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Built new for each row, so employer names are not cached between rows.
        Dim OVSList As New FinancialEntityList
        ' This is reached with no sign-out after FetchData reports the end of the data.
        If _Signout Is Nothing Then Exit Sub

        ' One employer lookup runs per row. Item(0) assumes EmployerEntityID matches at least one
        ' entity.
        OVSList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Signout.EmployerEntityID)
        ' List mode relies on _Resident, which FetchData set for this same sign-out before the
        ' section formats.
        If _ListMode Then
            lblDateDetal.Text = _Signout.DateOut.Date.ToShortDateString
            lblID.Text = _Resident.ResidentIDString
            lblNameDetail.Text = _Resident.Name
            lblEmployerDetail.Text = OVSList.Item(0).Name
            ' The user option picks the clock; for example, an out time of 14:05 prints as 14:05
            ' with it on and as 02:05 PM with it off under an English culture.
            If Globals.GlobalSettings.UserOptions.WorkSignout24HourTime Then
                lblTimeOutDetail.Text = _Signout.DateOut.ToString("HH:mm")
                lblTimeInDetail.Text = _Signout.DateIn.ToString("HH:mm")
            Else
                lblTimeOutDetail.Text = _Signout.DateOut.ToString("hh:mm tt")
                lblTimeInDetail.Text = _Signout.DateIn.ToString("hh:mm tt")
            End If
            lblHoursAmount.Text = _Signout.Hours
            ' The hours total builds up with every formatted row. ReportStart resets it for each run.
            _TotalHours += _Signout.Hours
        Else
            ' Outside list mode the resident is not read, so only the sign-out and its employer
            ' feed the row.
            lblDateDetal.Text = _Signout.DateOut.Date.ToShortDateString
            lblEmployerDetail.Text = OVSList.Item(0).Name
            If Globals.GlobalSettings.UserOptions.WorkSignout24HourTime Then
                lblTimeOutDetail.Text = _Signout.DateOut.ToString("HH:mm")
                lblTimeInDetail.Text = _Signout.DateIn.ToString("HH:mm")
            Else
                lblTimeOutDetail.Text = _Signout.DateOut.ToString("hh:mm tt")
                lblTimeInDetail.Text = _Signout.DateIn.ToString("hh:mm tt")
            End If
            lblHoursAmount.Text = _Signout.Hours
            _TotalHours += _Signout.Hours
            ' The bill transaction ID is printed as the receipt; that column exists only outside
            ' list mode.
            lblBillAmount.Text = _Signout.BillTransactionID
        End If

    End Sub

    ''' <summary>
    ''' The report pulls one sign-out per call from the enumerator built in the Signouts setter, so
    ''' Signouts must be set before the report runs. When the enumerator is exhausted, _Signout is
    ''' cleared so Detail_Format draws nothing.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each call yields at most one record; setting EOF False asks the report for another
        ' detail section.
        If _SignoutEnumerator.MoveNext Then
            eArgs.EOF = False
            _Signout = _SignoutEnumerator.Current
            ' The resident is looked up again only when the entity changes from the previous row.
            ' Sign-outs for one resident should therefore come together, or that resident is
            ' fetched again for each run of rows.
            If _Resident Is Nothing OrElse Not _Resident.EntityID = _Signout.EntityID Then
                ' The resident count goes up once per run for each resident this report loaded into
                ' _Residents. Residents already in that public list before the report first ran are not counted.
                If _Residents.Find(_Signout.EntityID) Is Nothing Then
                    ' Loads the resident from the database into _Residents, then records the ID as
                    ' one this report fetched.
                    _Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, _Signout.EntityID)
                    _FetchedResidents.Add(_Signout.EntityID)
                End If
                ' Read back from the cache whether it was already there or was just loaded.
                _Resident = _Residents.Find(_Signout.EntityID)
                ' For example, rows for entities 42, 42, 7, 42, both fetched by this report, reach
                ' this check at the first 42, at 7 and at the last 42, but _RunResidents keeps 42
                ' from counting twice, so the run ends with _TotalResidents = 2.
                If _FetchedResidents.Contains(_Signout.EntityID) AndAlso Not _RunResidents.Contains(_Signout.EntityID) Then
                    _RunResidents.Add(_Signout.EntityID)
                    _TotalResidents += 1
                End If
            End If

        Else
            ' EOF True ends the detail loop, after which the report footer prints.
            eArgs.EOF = True
            _Signout = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Formats after the last detail row, so _TotalHours and _TotalResidents hold the whole run's
    ''' sums.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' When total hours are hidden, both the caption and the value are cleared.
        If _TotalHoursVisible Then
            ' ToString uses the current culture, so the decimal separator follows the machine's
            ' settings.
            lblTotalAmountHours.Text = _TotalHours.ToString
        Else
            lblTotalAmountHours.Text = ""
            lblTotalAmount.Text = ""
        End If
        ' The count appears only in list mode, where each row names its resident.
        If _ListMode Then
            ' For example, "3 Residents".
            lblResidentCount.Text = _TotalResidents.ToString + " Residents"
        Else
            lblResidentCount.Text = ""
        End If

    End Sub

End Class
