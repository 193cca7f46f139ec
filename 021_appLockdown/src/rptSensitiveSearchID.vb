' Renders an unbound ActiveReports section report that lists resident IDs, names and sensitive IDs
' from a caller-supplied list. Assigning ReportData also creates the enumerator. FetchData
' advances that enumerator one row per call and stores the current row for Detail_Format to bind
' and shade. ReportStart resets the page counter and applies the shared section formatting. The
' page footer increments that counter, and the page header reads it to decide its visibility,
' while Title and SubTitle feed both headers.
Imports libLockdown

Public Class rptSensitiveSearchID

    Public Class ReportModel
        Public Property ResID As String
        Public Property ResName As String
        Public Property SensitiveID As String
    End Class

    Private _ReportData As List(Of ReportModel) = New List(Of ReportModel)()
    ''' <summary>
    ''' Only the ReportData setter creates this enumerator, so ReportData must be assigned before
    ''' the report runs; the initial empty list is never enumerated.
    ''' </summary>
    Private _ReportDataEnumerator As List(Of ReportModel).Enumerator

    ''' <summary>
    ''' Current row set by FetchData and read by Detail_Format; it is Nothing once the list is
    ''' exhausted.
    ''' </summary>
    Private _ReportModel As ReportModel

    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    ''' <summary>
    ''' Flips after each bound detail row, so rows go white, light grey (245,245,245), white, and so
    ''' on.
    ''' </summary>
    Private _Shade As Boolean = False

    Public Property ReportData() As List(Of ReportModel)
        Get
            Return _ReportData
        End Get
        Set(ByVal value As List(Of ReportModel))
            _ReportData = value
            _ReportDataEnumerator = _ReportData.GetEnumerator()
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Keeps the generated document's name in step with the title.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        ' The count rises only when the footer formats, so page 1's header still sees 0 and page
        ' 2's header sees 1.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateNow().ToString("MM/dd/yyyy hh:mm tt")

        lblPrintedBy.Text = "Printed By: " & Globals.GlobalSettings.CurrentUser.UserName
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Reset so that running the same report again numbers its pages from 1.
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle
        ' Zero means the first page, whose header always shows; later pages follow the user's
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub rptSensitiveSearchID_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' EOF False makes the report format one more detail row, and EOF True ends the data.
        If _ReportDataEnumerator.MoveNext() Then
            eArgs.EOF = False
            _ReportModel = _ReportDataEnumerator.Current
        Else
            eArgs.EOF = True
            _ReportModel = Nothing
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Skips binding and shading when no current row exists, which leaves the shade sequence
        ' unchanged.
        If Not IsNothing(_ReportModel) Then
            txtResidentID.Text = _ReportModel.ResID
            txtResidentName.Text = _ReportModel.ResName
            txtSensitiveID.Text = _ReportModel.SensitiveID

            If _Shade = True Then
                Me.Detail.BackColor = Color.FromArgb(245, 245, 245)
            Else
                Me.Detail.BackColor = Color.White
            End If
            _Shade = Not _Shade

        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Shows the count of the whole list rather than the printed rows; VB converts the integer
        ' to text implicitly.
        lblTotal.Text = _ReportData.Count
    End Sub
End Class
