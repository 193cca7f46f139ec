Imports GrapeCity.ActiveReports
Public Class rptDailyInvoices
    Private _StartDate As DateTime
    Private _EndDate As DateTime
    Private _CurrentDate As Date
    Private _TotalAmount As Long
    Private _Total As Integer
    Private _InvoiceDetails As New libLockdown.InvoiceDetailList
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property StartDate() As DateTime
        Get
            Return _StartDate
        End Get
        Set(ByVal Value As DateTime)
            _StartDate = Value
        End Set
    End Property
    Public Property EndDate() As DateTime
        Get
            Return _EndDate
        End Get
        Set(ByVal Value As DateTime)
            _EndDate = Value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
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

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Counts page footers formatted since ReportStart, so the first footer shows page 1, and
        ' PageHeader_Format sees 0 only while the first page's header is being laid out.
        _iPageNumber = _iPageNumber + 1

        modPrinting.ReportFooterSettings(lblSiteName)

        ' The text ends with "of " and this handler adds no total page count after it.
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub
    ''' <summary>
    ''' Resets the page counter and grand total so a rerun starts from zero, then loads the invoices
    ''' for the whole date range once before any rows are fetched.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        _TotalAmount = 0
        modReports.FormatHeader(Me.ReportHeader)
        modReports.FormatPageFooter(Me.PageFooter)
        modReports.FormatPageHeader(Me.PageHeader)

        _InvoiceDetails.DBFind(True, libLockdown.InvoiceDetailList.DBFindEnum.All, 0, 0, _StartDate, _EndDate)
        ' Starts one day before StartDate because each FetchData call advances the day first; with
        ' StartDate on day D, the first fetched row is day D.
        _CurrentDate = _StartDate.AddDays(-1)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows its header; later pages follow the user's
        ' ShowReportHeaderFooter option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' The per-page title is only switched on here, once a footer has been formatted, and is
        ' never switched off in this handler.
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
    ''' <summary>
    ''' Runs once for each fetched day and adds that day's _Total to the running grand total shown
    ''' in the report footer.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        lblDate.Text = _CurrentDate.ToShortDateString
        lblAmount.Text = MoneyFormat(_Total)
        _TotalAmount += _Total
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData
        ' Compares dates only, ignoring time of day; with a range from day 1 to day 3, rows are
        ' produced for days 1, 2 and 3, and the fourth call ends the data.
        If _CurrentDate.Date < _EndDate.Date Then
            _CurrentDate = _CurrentDate.AddDays(1)
            eArgs.EOF = False
            ' The upper bound of 23:59:59.999 takes in invoices finalized at any time during the
            ' day. Both bounds are # date literals, which the row filter reads month first
            ' whatever the machine's culture.
            _InvoiceDetails.GetTotals("DateFinalized >= #" & _CurrentDate.Date.ToString("MM/dd/yyyy HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture) & "# AND DateFinalized <= #" & (New Date(_CurrentDate.Year, _CurrentDate.Month, _CurrentDate.Day, 23, 59, 59, 999).ToString("MM/dd/yyyy HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture)) & "#", 0, 0, 0, _Total, 0, True, False, False)
        Else
            ' Setting EOF ends the detail rows, so the report footer is formatted next.
            eArgs.EOF = True
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Shows the sum of every daily total accumulated by Detail_Format.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub
End Class
