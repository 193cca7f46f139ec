' Builds a paginated report of groups of accounts treated as duplicates, one detail row per group,
' with each group's accounts printed by a nested subreport. The caller sets DuplicateResidents,
' DuplicateSelectors, Merged, rIDtype and the title properties before running. During the run,
' FetchData steps through the dictionary and stores each group in _CurrentGroup. Detail_Format
' reads that group to fill the grouped-by text, attach a new subreport, shade the row and add to
' two running totals, which ReportFooter_Format prints. The page header and footer share a page
' counter that ReportStart resets.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown

''' <summary>
''' Rows come from FetchData events over an in-memory dictionary, not from a bound data source.
''' </summary>
Public Class rptDuplicateResidents
	Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The enumerator is only created in the setter, so DuplicateResidents must be assigned before
    ''' the report runs. Each dictionary value is one group of accounts.
    ''' </summary>
    Dim _DuplicateResidents As New Dictionary(Of String, List(Of FinancialEntity))
    Public Property DuplicateResidents() As Dictionary(Of String, List(Of FinancialEntity))
        Get
            Return _DuplicateResidents
        End Get
        Set(value As Dictionary(Of String, List(Of FinancialEntity)))
            _DuplicateResidents = value
            ' FetchData reads the report's rows from this enumerator, one group per row. Changing
            ' the dictionary after this point invalidates the enumerator, and reassigning the
            ' property starts again from the first group.
            _DuplicateResidentsEnumerator = CType(_DuplicateResidents.GetEnumerator(), IDictionaryEnumerator)
        End Set
    End Property
    ''' <summary>
    ''' A flags value read by Detail_Format; each criterion it holds adds one name to the grouped-by
    ''' text.
    ''' </summary>
    Public DuplicateSelectors As ucResBalancePrinting.DuplicateSelectors = Nothing
    ''' <summary>
    ''' Holds the group returned by the last FetchData call. It becomes Nothing once the enumerator
    ''' is exhausted, which makes Detail_Format hide the row.
    ''' </summary>
    Private _CurrentGroup As List(Of FinancialEntity)
    Private _DuplicateResidentsEnumerator As IDictionaryEnumerator
    ''' <summary>
    ''' Kept across Detail_Format calls, so the alternation continues across page breaks instead of
    ''' restarting on each page.
    ''' </summary>
    Private _Shade As Boolean = False
    ''' <summary>
    ''' Counts groups with two or more accounts. Detail_Format increments it and ReportFooter_Format
    ''' prints it.
    ''' </summary>
    Private _GroupsTotal As Integer
    ''' <summary>
    ''' Sums the account counts of the same groups counted in _GroupsTotal.
    ''' </summary>
    Private _OverallTotal As Integer
    ''' <summary>
    ''' Passed to each group's subreport and also decides whether the merged legend appears in the
    ''' report footer.
    ''' </summary>
    Public Merged As Boolean

    ''' <summary>
    ''' Handed to each group's subreport as its sResidentBookingID.
    ''' </summary>
    Public rIDtype As FinancialEntity.ResidentIDTypes

    ''' <summary>
    ''' Written by PageFooter_Format and read by PageHeader_Format, so it still holds the previous
    ''' page's number while the next page's header is formatted.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private WithEvents lblGroupedBy As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtGroupedBy As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The subreport container in the detail section; Detail_Format gives it a new report instance
    ''' for every group it shows.
    ''' </summary>
    Private WithEvents srptDuplciateResidents As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents lblTotalGroupsLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalGroups As GrapeCity.ActiveReports.SectionReportModel.Label

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
        End Set
    End Property

    Private _sSubTitle As String = ""
    Private WithEvents lblMergedLegend As GrapeCity.ActiveReports.SectionReportModel.Label
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Copied into the lblBookingID column heading whenever a detail row is formatted. An empty
    ''' value leaves that heading blank.
    ''' </summary>
    Private _sResidentBookingID As String = ""
    Public Property ResidentBookingID() As String
        Get
            Return _sResidentBookingID
        End Get
        Set(value As String)
            _sResidentBookingID = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Counts pages as their footers are formatted, so the label shows the current page. The "of"
    ''' is followed by txtPageCount, which fills in the total page count.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Incremented before the text is built, so the first footer reads "Page 1 of " and the
        ' third reads "Page 3 of ".
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the current culture's short date format, read each time a footer is formatted.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
        lblPrintedByUser.Text = "Printed By: " & Globals.GlobalSettings.CurrentUser.UserName
    End Sub
    Private Sub rptResidentEmailChoices_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Restarts page numbering when the same instance is run again.
        _iPageNumber = 0
    End Sub
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' Set on every page, so the per-page title always matches the Title property, even if it
        ' changes between runs.
        lblTitlePerPage.Text = _sTitle

        ' The page number is still 0 while page 1 is formatted, so the smaller title first appears
        ' on page 2, under the report header's large title. Nothing hides it again during the run.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        ' An empty subtitle is hidden so it leaves no placeholder text.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The report footer is formatted after every detail row, so both totals are final here.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' Replaces the designer's "999" placeholder text with the accumulated counts.
        lblTotalGroups.Text = _GroupsTotal.ToString()
        lblTotal.Text = _OverallTotal.ToString()

        ' Read only after all rows are done, so Merged must be set before the run for the legend
        ' and the subreports to agree.
        If Merged = False Then
            lblMergedLegend.Visible = False
        Else
            lblMergedLegend.Visible = True
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        lblBookingID.Text = _sResidentBookingID
        ' A group with one account, or no group after the last fetch, hides the row. For example,
        ' groups of sizes 1, 2 and 4 show two rows.
        Detail.Visible = _CurrentGroup IsNot Nothing AndAlso _CurrentGroup.Count > 1

        ' Only groups with two or more accounts get a subreport, and only those are counted and
        ' shaded.
        If _CurrentGroup IsNot Nothing AndAlso _CurrentGroup.Count > 1 Then
            Dim GroupedByString As New List(Of String)
            ' The text lists the selected criteria in a fixed order. For example, Name plus
            ' DateOfBirth gives "Name, Birthday".
            If DuplicateSelectors.HasFlag(ucResBalancePrinting.DuplicateSelectors.Name) Then
                GroupedByString.Add("Name")
            End If
            If DuplicateSelectors.HasFlag(ucResBalancePrinting.DuplicateSelectors.SSN) Then
                GroupedByString.Add("SSN")
            End If
            If DuplicateSelectors.HasFlag(ucResBalancePrinting.DuplicateSelectors.DateOfBirth) Then
                GroupedByString.Add("Birthday")
            End If

            txtGroupedBy.Text = String.Join(", ", GroupedByString)

            ' Each group gets a new subreport instance that holds only that group's accounts.
            Dim iObj As New srptDuplicateResidents
            iObj.DuplicateResidents = _CurrentGroup
            iObj.sShowMerged = Merged
            iObj.sResidentBookingID = rIDtype
            ' Assigning Report replaces the previous group's subreport before this row is
            ' rendered.
            srptDuplciateResidents.Report = iObj
            ' Counting and shading are skipped for rows that are not shown. Shading starts at
            ' White and alternates with Gainsboro for each counted group.
            If Detail.Visible = True Then
                _GroupsTotal += 1
                ' Adds the group's size. For example, groups of 2 and 3 give Total Groups 2 and
                ' Total Residents 5.
                _OverallTotal += _CurrentGroup.Count
                If _Shade = True Then
                    Detail.BackColor = Color.Gainsboro
                Else
                    Detail.BackColor = Color.White
                End If
                _Shade = Not _Shade
            End If
        End If

    End Sub

    Private Sub rptResidentEmailChoices_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' Rows follow the dictionary's enumeration order. An empty dictionary ends the data on the
        ' first call, so both footer totals stay 0.
        If _DuplicateResidentsEnumerator.MoveNext() Then
            ' Only the value is used; the dictionary key never appears in this report.
            _CurrentGroup = _DuplicateResidentsEnumerator.Current.Value
            eArgs.EOF = False
        Else
            eArgs.EOF = True
            ' Clears the last group so the final Detail_Format call finds no group.
            _CurrentGroup = Nothing
        End If
    End Sub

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
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblResidentNameHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' A column heading in the page header whose text is replaced by ResidentBookingID during
    ''' detail formatting.
    ''' </summary>
    Private lblBookingID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSSN As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBirthday As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Passed to ReportFooterSettings from PageFooter_Format each time a page footer is formatted.
    ''' </summary>
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its PageCount summary supplies the total that follows lblPage's "Page n of " text.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrintedByUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptDuplicateResidents))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtGroupedBy = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.srptDuplciateResidents = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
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
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTotalGroupsLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalGroups = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMergedLegend = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblResidentNameHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBookingID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSSN = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBirthday = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroupedBy = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintedByUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtGroupedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalGroupsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMergedLegend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentNameHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBookingID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBirthday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtGroupedBy, Me.srptDuplciateResidents})
        Me.Detail.Height = 0.4083334!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtGroupedBy
        '
        Me.txtGroupedBy.Height = 0.2!
        Me.txtGroupedBy.Left = 0!
        Me.txtGroupedBy.Name = "txtGroupedBy"
        Me.txtGroupedBy.Text = "TextBox1"
        Me.txtGroupedBy.Top = 0!
        Me.txtGroupedBy.Width = 1.115!
        '
        'srptDuplciateResidents
        '
        Me.srptDuplciateResidents.CloseBorder = False
        Me.srptDuplciateResidents.Height = 0.188!
        Me.srptDuplciateResidents.Left = 1.167!
        Me.srptDuplciateResidents.Name = "srptDuplciateResidents"
        Me.srptDuplciateResidents.Report = Nothing
        Me.srptDuplciateResidents.ReportName = "srptDuplicateResidents"
        Me.srptDuplciateResidents.Top = 0.2!
        Me.srptDuplciateResidents.Width = 5.333001!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.8125!
        Me.ReportHeader.Name = "ReportHeader"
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.188!
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Width = 5.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line4, Me.Label3, Me.lblTotal, Me.Line5, Me.lblTotalGroupsLabel, Me.lblTotalGroups, Me.lblMergedLegend})
        Me.ReportFooter.Height = 0.5333333!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0625!
        Me.Line4.Width = 6.5!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 6.5!
        Me.Line4.Y1 = 0.0625!
        Me.Line4.Y2 = 0.0625!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 3.417001!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-weight: bold; text-align: right"
        Me.Label3.Text = "Total Residents:"
        Me.Label3.Top = 0.125!
        Me.Label3.Width = 1.155999!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 4.636001!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "text-align: left"
        Me.lblTotal.Text = "999"
        Me.lblTotal.Top = 0.125!
        Me.lblTotal.Width = 0.625!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.095!
        Me.Line5.Width = 6.3125!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 6.375!
        Me.Line5.Y1 = 0.095!
        Me.Line5.Y2 = 0.095!
        '
        'lblTotalGroupsLabel
        '
        Me.lblTotalGroupsLabel.Height = 0.2!
        Me.lblTotalGroupsLabel.HyperLink = Nothing
        Me.lblTotalGroupsLabel.Left = 1.708001!
        Me.lblTotalGroupsLabel.Name = "lblTotalGroupsLabel"
        Me.lblTotalGroupsLabel.Style = "font-weight: bold; text-align: right"
        Me.lblTotalGroupsLabel.Text = "Total Groups:"
        Me.lblTotalGroupsLabel.Top = 0.125!
        Me.lblTotalGroupsLabel.Width = 1.0625!
        '
        'lblTotalGroups
        '
        Me.lblTotalGroups.Height = 0.2!
        Me.lblTotalGroups.HyperLink = Nothing
        Me.lblTotalGroups.Left = 2.834!
        Me.lblTotalGroups.Name = "lblTotalGroups"
        Me.lblTotalGroups.Style = "text-align: left"
        Me.lblTotalGroups.Text = "999"
        Me.lblTotalGroups.Top = 0.125!
        Me.lblTotalGroups.Width = 0.5830002!
        '
        'lblMergedLegend
        '
        Me.lblMergedLegend.Height = 0.1666667!
        Me.lblMergedLegend.HyperLink = Nothing
        Me.lblMergedLegend.Left = 0.062!
        Me.lblMergedLegend.Name = "lblMergedLegend"
        Me.lblMergedLegend.Style = ""
        Me.lblMergedLegend.Text = "* = Merged Accounts"
        Me.lblMergedLegend.Top = 0.325!
        Me.lblMergedLegend.Width = 1.375333!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblResidentNameHeader, Me.lblBookingID, Me.lblSSN, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.lblBirthday, Me.lblGroupedBy})
        Me.PageHeader.Height = 0.534!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 6.5!
        '
        'lblResidentNameHeader
        '
        Me.lblResidentNameHeader.Height = 0.2!
        Me.lblResidentNameHeader.HyperLink = Nothing
        Me.lblResidentNameHeader.Left = 1.167!
        Me.lblResidentNameHeader.Name = "lblResidentNameHeader"
        Me.lblResidentNameHeader.Style = "font-weight: bold; vertical-align: middle"
        Me.lblResidentNameHeader.Text = "Resident"
        Me.lblResidentNameHeader.Top = 0.313!
        Me.lblResidentNameHeader.Width = 2.25!
        '
        'lblBookingID
        '
        Me.lblBookingID.Height = 0.2!
        Me.lblBookingID.HyperLink = Nothing
        Me.lblBookingID.Left = 3.417!
        Me.lblBookingID.Name = "lblBookingID"
        Me.lblBookingID.Style = "font-weight: bold; text-align: right; vertical-align: middle"
        Me.lblBookingID.Text = "Resident ID"
        Me.lblBookingID.Top = 0.313!
        Me.lblBookingID.Width = 0.9170001!
        '
        'lblSSN
        '
        Me.lblSSN.Height = 0.2!
        Me.lblSSN.HyperLink = Nothing
        Me.lblSSN.Left = 4.333!
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Style = "font-weight: bold; text-align: right; vertical-align: middle"
        Me.lblSSN.Text = "SSN"
        Me.lblSSN.Top = 0.313!
        Me.lblSSN.Width = 1.0415!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5!
        Me.Line2.Width = 6.5!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.5!
        Me.Line2.Y1 = 0.5!
        Me.Line2.Y2 = 0.5!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3125!
        Me.Line3.Width = 6.5!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 6.5!
        Me.Line3.Y1 = 0.3125!
        Me.Line3.Y2 = 0.3125!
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
        'lblBirthday
        '
        Me.lblBirthday.Height = 0.2!
        Me.lblBirthday.HyperLink = Nothing
        Me.lblBirthday.Left = 5.375!
        Me.lblBirthday.Name = "lblBirthday"
        Me.lblBirthday.Style = "font-weight: bold; text-align: center; vertical-align: middle"
        Me.lblBirthday.Text = "Birthday"
        Me.lblBirthday.Top = 0.313!
        Me.lblBirthday.Width = 1.104!
        '
        'lblGroupedBy
        '
        Me.lblGroupedBy.Height = 0.2!
        Me.lblGroupedBy.HyperLink = Nothing
        Me.lblGroupedBy.Left = 0.0!
        Me.lblGroupedBy.Name = "lblGroupedBy"
        Me.lblGroupedBy.Style = "font-weight: bold; vertical-align: middle"
        Me.lblGroupedBy.Text = "Grouped By"
        Me.lblGroupedBy.Top = 0.313!
        Me.lblGroupedBy.Width = 1.115!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintedByUser})
        Me.PageFooter.Height = 0.4784722!
        Me.PageFooter.Name = "PageFooter"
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
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 6.5!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 6.5!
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
        'lblPrintedByUser
        '
        Me.lblPrintedByUser.Height = 0.2!
        Me.lblPrintedByUser.HyperLink = Nothing
        Me.lblPrintedByUser.Left = 0.0625!
        Me.lblPrintedByUser.Name = "lblPrintedByUser"
        Me.lblPrintedByUser.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintedByUser.Text = "Printed By: {USER}"
        Me.lblPrintedByUser.Top = 0.25!
        Me.lblPrintedByUser.Width = 2.0625!
        '
        'rptDuplicateResidents
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.509917!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: b" &
            "old; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtGroupedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalGroupsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMergedLegend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentNameHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBookingID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBirthday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
