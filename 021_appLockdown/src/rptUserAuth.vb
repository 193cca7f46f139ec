' Renders a list of user authorisations as a paged report with one detail row per entry. Assigning
' UserAuths stores the list's count and an enumerator. Each FetchData call moves that enumerator
' to the next entry and stores it in _CurrAuth, and Detail_Format then writes that entry into the
' row. ReportStart resets a page counter that the page footer increments and the page header
' reads. The report footer prints the count taken when the list was assigned.
Imports libLockdown

Public Class rptUserAuth
    Private _CurrAuth As UserAuth
    Private _UserAuthEnumerator As UserAuthList.UserAuthEnumerator
    Private _TotalCount As Integer = 0

    ''' <summary>
    ''' Flips after each shown row, so rows alternate starting with white, then Gainsboro.
    ''' </summary>
    Private _Shade As Boolean = False
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""


    ''' <summary>
    ''' Must be assigned before the report runs, because FetchData advances the enumerator stored
    ''' here. The count is read at assignment, so the footer total does not follow later changes to
    ''' the list.
    ''' </summary>
    Public WriteOnly Property UserAuths() As UserAuthList
        Set(ByVal value As UserAuthList)
            _TotalCount = value.Count
            _UserAuthEnumerator = value.GetEnumerator
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The document name is kept equal to the title.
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


    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Counts pages as their footers are formatted. PageHeader_Format relies on this still
        ' being 0 while the first page is laid out.
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub


    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        _iPageNumber = 0

        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)
    End Sub


    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' No footer has been formatted yet on the first page, so that page always shows its
        ' header, and later pages follow the user's option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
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


    Private Sub rptUserAuth_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Setting EOF to True ends the detail loop. Clearing _CurrAuth makes Detail_Format hide a
        ' row formatted after the list runs out.
        If _UserAuthEnumerator.MoveNext Then
            eArgs.EOF = False
            _CurrAuth = _UserAuthEnumerator.Current
        Else
            eArgs.EOF = True
            _CurrAuth = Nothing
        End If
    End Sub


    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        If (IsNothing(_CurrAuth)) Then
            Detail.Visible = False
        Else
            Detail.Visible = True

            If _Shade Then
                Detail.BackColor = Color.Gainsboro
            Else
                Detail.BackColor = Color.White
            End If
            _Shade = Not _Shade

            txtUsername.Text = _CurrAuth.Username
            txtStartDate.Text = _CurrAuth.DisplayStartDate
            txtEndDate.Text = _CurrAuth.DisplayEndDate

            ' The 2FA box is hidden when there is no response text to show.
            txt2FAResponse.Visible = Not String.IsNullOrEmpty(_CurrAuth.Display2FAResponse)
            txt2FAResponse.Text = _CurrAuth.Display2FAResponse

        End If

    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        lblTotalCount.Text = _TotalCount
    End Sub


End Class
