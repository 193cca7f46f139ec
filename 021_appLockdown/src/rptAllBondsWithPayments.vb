' Builds a section report that prints one row per agency taken from a supplied list, each showing
' the agency's name over a payment summary subreport. The caller sets Title, SubTitle, StartDate,
' EndDate, Transactions and Agencies before running it. The Agencies setter creates the enumerator
' that FetchData advances. Each fetch stores the current agency in _Agency, which Detail_Format
' then reads to build a fresh subreport. The page header carries fixed column captions. The page
' footer numbers pages from its own counter, placed next to a page-count box.
Imports System.Resources
Imports DDCssLib
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Document
Imports libLockdown

''' <summary>
''' Unbound report: FetchData walks the agency list, and each Detail prints one agency's name
''' followed by its payment summary subreport.
''' </summary>
Public Class rptAllBondsWithPayments
    Inherits GrapeCity.ActiveReports.SectionReport


    ''' <summary>
    ''' Starts with empty lists and blank title strings, so ReportHeader_Format never sees Nothing
    ''' unless a caller assigns it. The agency enumerator stays unset until Agencies is assigned.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Me._Agencies = New FinancialEntityList
        Me._Transactions = New TransactionList
        Me._iPageNumber = 0
        Me._sTitle = ""
        Me._sSubTitle = ""

        '
        ' Required for Windows form designer support
        '
        Me.InitializeComponent()
    End Sub

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set

            _sTitle = value
            ' Keeps the document name in step with the title.
            Document.Name = value

        End Set
    End Property

    ''' <summary>
    ''' Stored as given, with no check. ReportHeader_Format decides whether the subtitle label is
    ''' shown.
    ''' </summary>
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set

            _sSubTitle = value

        End Set
    End Property

    ''' <summary>
    ''' Also sets _CurrentDate to the same value, so the two start equal. Detail_Format passes
    ''' StartDate on to each agency's subreport.
    ''' </summary>
    Public Property StartDate As Date
        Get
            Return Me._StartDate
        End Get
        Set
            Me._StartDate = value
            Me._CurrentDate = value
        End Set
    End Property

    ''' <summary>
    ''' Passed unchanged, together with StartDate, to every subreport built in Detail_Format.
    ''' </summary>
    Public Property EndDate As Date
        Get
            Return Me._EndDate
        End Get
        Set
            Me._EndDate = Value
        End Set
    End Property

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        ' Counts footers as they are formatted, one per page.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        ' The trailing "of " is completed by txtPageCount, which sits to its right and shows the
        ' page count summary.
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the machine's current date and short date format at the moment the footer is
        ' formatted, replacing the designer placeholder text.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
    End Sub

    Public Property Agencies As FinancialEntityList
        Get
            Return Me._Agencies
        End Get
        Set
            Me._Agencies = Value

            ' FetchData reads this enumerator, which the constructor never creates, so Agencies
            ' must be set to a non-null list before the report runs. Setting it again restarts the
            ' walk from the first agency.
            Me._AgencyEnumerator = Me._Agencies.GetEnumerator()
        End Set
    End Property

    ''' <summary>
    ''' The same list reference is given to every subreport built in Detail_Format. Assigning a new
    ''' list affects only subreports built after the change.
    ''' </summary>
    Public Property Transactions As TransactionList
        Get
            Return Me._Transactions
        End Get
        Set
            Me._Transactions = Value
        End Set
    End Property
    ''' <summary>
    ''' Runs once, before any Detail row. Title and SubTitle must therefore be set before the report
    ''' starts.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' SubTitle must not be Nothing or Length throws. An empty subtitle hides the label and
        ' leaves a blank band under the title.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If


    End Sub


    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Visibility is restored on every pass, including the pass where _Agency is Nothing.
        Me.Detail.Visible = True

        ' After the last agency FetchData clears _Agency, so no subreport is built for that pass.
        If Me._Agency IsNot Nothing Then
            Me.lblAgencyName.Text = _Agency.Name

            ' A new subreport is built for each agency so each one carries its own agency ID. All
            ' of them share the same date range and transaction list.
            Dim rptSummary As New srptAllBondPaidSummary
            rptSummary.StartDate = Me.StartDate
            rptSummary.EndDate = Me.EndDate
            ' CInt throws if EntityID does not fit in an Integer.
            rptSummary.AgencyID = CInt(Me._Agency.EntityID)
            rptSummary.Transactions = Me._Transactions
            ' Assigning the new report to the SubReport control makes this detail row render it
            ' with the values set above. It replaces the previous agency's subreport.
            subBonds.Report = rptSummary

        End If


    End Sub

    ''' <summary>
    ''' For example, with agencies A and B, the first and second fetches set _Agency to A and then B
    ''' with EOF False. The third fetch sets EOF True and clears _Agency, giving two Detail rows.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each successful MoveNext yields one Detail row. An empty agency list ends the report on
        ' the first fetch, with headers and footers only.
        If Me._AgencyEnumerator.MoveNext() Then
            eArgs.EOF = False
            Me._Agency = Me._AgencyEnumerator.Current
        Else
            eArgs.EOF = True
            Me._Agency = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Does nothing. The designer gives the report footer zero height and no controls.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format

    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.

    ''' <summary>
    ''' Required method for ActiveReports Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAllBondsWithPayments))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.subBonds = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.lblAgencyName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAgencyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subBonds, Me.lblAgencyName})
        Me.Detail.Height = 0.46875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblSubTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.8319445!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Line2, Me.Line3, Me.Label9, Me.Label11, Me.Label12, Me.Label14, Me.Label16, Me.Label20, Me.Label22})
        Me.PageHeader.Height = 0.21875!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2909722!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5625!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.8125!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.8125!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.4375!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.4375!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.5625!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.4375!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.5625!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.5625!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.4375!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.5625!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5625!
        Me.Shape1.Left = 1.375!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape14.Top = 0!
        Me.Shape14.Width = 8.875!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.1875!
        Me.Line2.Width = 8.875!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 8.9375!
        Me.Line2.Y1 = 0.1875!
        Me.Line2.Y2 = 0.1875!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0!
        Me.Line3.Width = 8.875!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 8.9375!
        Me.Line3.Y1 = 0!
        Me.Line3.Y2 = 0!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.4375!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: left; white-space: nowrap"
        Me.Label9.Text = "Date"
        Me.Label9.Top = 0!
        Me.Label9.Width = 0.5!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 1.921875!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: right; white-space: nowrap"
        Me.Label11.Text = "Cash"
        Me.Label11.Top = 0!
        Me.Label11.Width = 0.875!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 2.671875!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: right; white-space: nowrap"
        Me.Label12.Text = "Fees"
        Me.Label12.Top = 0!
        Me.Label12.Width = 0.8125!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 3.484375!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: right; white-space: nowrap"
        Me.Label14.Text = "Credit Card"
        Me.Label14.Top = 0!
        Me.Label14.Width = 0.875!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 4.234375!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: right; white-space: nowrap"
        Me.Label16.Text = "CC Fees"
        Me.Label16.Top = 0!
        Me.Label16.Width = 0.8125!
        '
        'Label20
        '
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 5.109375!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "text-align: right; white-space: nowrap"
        Me.Label20.Text = "Paper Bonds"
        Me.Label20.Top = 0!
        Me.Label20.Width = 0.875!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 6.109375!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "text-align: right; white-space: nowrap"
        Me.Label22.Text = "Bonds"
        Me.Label22.Top = 0!
        Me.Label22.Width = 0.625!
        '
        'subBonds
        '
        Me.subBonds.CloseBorder = False
        Me.subBonds.Height = 0.1875!
        Me.subBonds.Left = 0.125!
        Me.subBonds.Name = "subBonds"
        Me.subBonds.Report = Nothing
        Me.subBonds.ReportName = ""
        Me.subBonds.Tag = ""
        Me.subBonds.Top = 0.25!
        Me.subBonds.Width = 8.75!
        '
        'lblAgencyName
        '
        Me.lblAgencyName.Height = 0.2!
        Me.lblAgencyName.HyperLink = Nothing
        Me.lblAgencyName.Left = 0.0625!
        Me.lblAgencyName.Name = "lblAgencyName"
        Me.lblAgencyName.Style = "font-size: 9.75pt; font-weight: bold; text-align: left; white-space: nowrap"
        Me.lblAgencyName.Text = "Agency"
        Me.lblAgencyName.Top = 0.0625!
        Me.lblAgencyName.Width = 4.0625!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.5625!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.875!
        Me.Line1.LineWeight = 1!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 7.3125!
        Me.Line1.X1 = 0.875!
        Me.Line1.X2 = 8.1875!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.1875!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 7.875!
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
        Me.lblPrintDate.Left = 0.875!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'rptAllBondsWithPayments
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.0!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
                    "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight" &
                    ": bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
                    "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAgencyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub


    ''' <summary>
    ''' The list assigned through Agencies. Replacing it also replaces _AgencyEnumerator, the walk
    ''' position that FetchData advances.
    ''' </summary>
    Private _Agencies As FinancialEntityList
    Private _AgencyEnumerator As FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' The agency handed from FetchData to Detail_Format for the current row. It is Nothing after
    ''' the final fetch.
    ''' </summary>
    Private _Agency As FinancialEntity
    Private _Transactions As TransactionList
    Private _CurrentDate As Date
    Private _StartDate As Date
    Private _EndDate As Date

    ''' <summary>
    ''' Advanced only by PageFooter_Format. It starts at 0, so the first formatted footer reads
    ''' "Page 1 of ".
    ''' </summary>
    Private _iPageNumber As Int64

    Private _sTitle As String
    Private _sSubTitle As String

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on the Format handlers above can attach to these
    ''' sections.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Receives a newly built summary report for each agency in Detail_Format. The designer leaves
    ''' it Nothing.
    ''' </summary>
    Private subBonds As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private lblAgencyName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its PageCount summary supplies the total that completes the "Page n of " text written into
    ''' lblPage.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
