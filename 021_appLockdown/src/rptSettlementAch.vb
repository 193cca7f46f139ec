''' <summary>
''' Renders a list of transactions as an ActiveReports section report, one detail row per
''' transaction showing its ID and write amount. FetchData advances the enumerator created when
''' Transactions is assigned and stores the current record in _Transaction, which Detail_Format then
''' writes into the row's text boxes. ReportStart resets the page counter, the page footer
''' increments it, and the page header reads it to decide its own visibility. Transactions must be
''' assigned before the report runs, because FetchData reads that enumerator.
''' </summary>
Public Class rptSettlementAch
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _bFirstPassComplete As Boolean

    Public Property Text As String
        Set(value As String)
            _Text = value
            ' Splits on carriage return only, so "a" CR LF "b" yields "a" and a second element
            ' that begins with the line feed.
            _SplitText = value.Split(New Char() {Chr(13)})
        End Set
        Get
            Return _Text
        End Get
    End Property

    Private _Text As String
    Private _SplitText() As String
    Private _SplitIndex As Integer = 0

    Public Property Transactions As libLockdown.TransactionList
        Set(value As libLockdown.TransactionList)
            _Transactions = value
            ' The enumerator is taken at assignment, so assigning a new list restarts iteration
            ' over that list.
            _TransactionEnumerator = _Transactions.GetLockedEnumerator()
        End Set
        Get
            Return _Transactions
        End Get
    End Property

    Private _Transactions As libLockdown.TransactionList
    Private _TransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    Private _Transaction As libLockdown.Transaction

    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Also names the generated document after the title.
            Document.Name = value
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

    Public Sub New()
        MyBase.New()

        ' This call is required by the ActiveReports designer.
        InitializeComponent()

    End Sub
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format

        ' The counter rises only here, so the page header of the first page still sees zero.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)
        ' The text ends after "of " with no total filled in.
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintedByUser.Text = "Printed By: " & libLockdown.Globals.GlobalSettings.CurrentUser.UserName
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub


    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' Resetting the counter lets a rerun of the report number its pages from 1 again.
        _iPageNumber = 0
        _bFirstPassComplete = False

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub


    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle

        ' The first page always shows its header; later pages follow the user's header/footer
        ' option.
        If (_iPageNumber = 0) Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format

        If _sTitle.Length > 0 Then
            lblTitle.Text = _sTitle
        End If
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

        ' After FetchData reports the end, _Transaction is Nothing and the text boxes are left
        ' unchanged.
        If Not _Transaction Is Nothing Then

            txtTransactionID.Text = _Transaction.TransactionID
            txtAmount.Text = _Transaction.DisplayWriteAmount

        End If

    End Sub


    Private Sub rptGeneric_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' Setting EOF to False makes ActiveReports format another detail row for the record just
        ' fetched.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            _Transaction = Nothing
            eArgs.EOF = True
        End If

    End Sub

End Class
