Imports libLockdown
''' <summary>
''' Lists visitors as the visitation log service returns them, one row each with the user who added
''' the visitor, laid out like rptAllVisits.
''' </summary>
Public Class rptVisitors
    Private _Visitors As VisitationLogService.RemoteVisitor()
    Private _Visitor As VisitationLogService.RemoteVisitor
    Private _VisitorEnumerator As IEnumerator
    Private _Users As New libLockdown.UserList
    Private _User As libLockdown.User

    Private TotalVisitors As Integer = 0

    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
    End Sub

    Private Sub rptVisitors_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        Call modReports.FormatHeader(ReportHeader)
        Call modReports.FormatPageFooter(PageFooter)
        Call modReports.FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        lblTitlePerPage.Visible = _iPageNumber > 0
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
        If Not _Visitor Is Nothing Then
            Detail.Visible = True
            lblBadgeNumber.Text = _Visitor.DLNumber
            lblDate.Text = _Visitor.DateAdded.ToShortDateString
            lblName.Text = (_Visitor.LastName & ", " & _Visitor.FirstName & " " & _Visitor.MiddleName).Trim
            lblReasonForVisit.Text = _Visitor.Representing
            txtVisitID.Text = _Visitor.VisitorID

            ' A single User set by the caller names every row; otherwise the row's UserID is looked
            ' up in Users.
            If _User Is Nothing Then
                Dim u As libLockdown.User = _Users.Find(_Visitor.UserID)
                If u Is Nothing Then
                    lblUser.Text = "Unknown User"
                Else
                    lblUser.Text = u.DisplayName
                End If
            Else
                lblUser.Text = _User.DisplayName
            End If

            lblDeleted.Visible = False
            TotalVisitors += 1
        End If
    End Sub

    Private Sub rptVisitors_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If _VisitorEnumerator.MoveNext Then
            eArgs.EOF = False
            _Visitor = _VisitorEnumerator.Current
        Else
            eArgs.EOF = True
            _Visitor = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblTotalVisits.Text = TotalVisitors
    End Sub

End Class
