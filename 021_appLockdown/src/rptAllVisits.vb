' Prints a list of remote visits, one detail row per visit. FetchData pulls the next visit from
' _VisitEnumerator into _Visit, and Detail_Format then fills that row's labels from _Visit. Each
' printed row adds one to TotalVisits, which the report footer prints. The page footer counts
' pages, and the page header uses that count to decide what it shows.
Imports libLockdown
Public Class rptAllVisits
    Private _Visits As VisitationLogService.RemoteVisits()
    Private _Visit As VisitationLogService.RemoteVisits
    Private _Visitor As VisitationLogService.RemoteVisitor
    ''' <summary>
    ''' Must be assigned before the report runs, because FetchData calls MoveNext on it without
    ''' checking for Nothing.
    ''' </summary>
    Private _VisitEnumerator As IEnumerator
    Private _Users As New libLockdown.UserList
    ''' <summary>
    ''' When set, every row shows this user's name; otherwise each visit's UserID is looked up in
    ''' _Users.
    ''' </summary>
    Private _User As libLockdown.User

    ''' <summary>
    ''' Raised only when a row is filled, so it equals the number of visit rows printed.
    ''' </summary>
    Private TotalVisits As Integer = 0

    Private WS As VisitationLogService.VisitationLogService = Globals.GlobalSettings.GetVisitationLogService()

    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""


    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Counted as each footer formats, so page 1's header still sees 0 and page 2's header sees
        ' 1.
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        Call modReports.FormatHeader(ReportHeader)
        Call modReports.FormatPageFooter(PageFooter)
        Call modReports.FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page's header always shows, and later pages follow the user option. The
        ' per-page title is hidden on page one, where the report header shows _sTitle.
        If _iPageNumber = 0 Then

            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        Else
            lblTitlePerPage.Visible = False
        End If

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

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' _Visit is Nothing once FetchData has run out of visits, so no row is filled or counted
        ' then.
        If Not _Visit Is Nothing Then
            Detail.Visible = True
            lblBadgeNumber.Text = _Visit.BadgeNumber
            lblDate.Text = _Visit.DateTimeVisited.ToShortDateString
            lblName.Text = _Visit.RemoteVisitorName
            ' Puts Visiting and Purpose on separate lines in the same label.
            lblReasonForVisit.Text = _Visit.Visiting + vbCrLf + _Visit.Purpose
            txtVisitID.Text = _Visit.VisitID

            If _User Is Nothing Then
                Dim u As libLockdown.User = _Users.Find(_Visit.UserID)
                If u Is Nothing Then
                    lblUser.Text = "Unknown User"
                Else
                    lblUser.Text = u.DisplayName
                End If
            Else
                lblUser.Text = _User.DisplayName
            End If

            If _Visit.IsDeleted Then
                lblDeleted.Visible = True
            Else
                lblDeleted.Visible = False
            End If


            TotalVisits += 1

        End If
    End Sub


    Private Sub rptVisits_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' EOF = False tells the report another record follows. At the end _Visit is cleared so
        ' Detail_Format skips it.
        If _VisitEnumerator.MoveNext Then
            eArgs.EOF = False
            _Visit = _VisitEnumerator.Current
        Else
            eArgs.EOF = True
            _Visit = Nothing
        End If
    End Sub


    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblTotalVisits.Text = TotalVisits
    End Sub


End Class
