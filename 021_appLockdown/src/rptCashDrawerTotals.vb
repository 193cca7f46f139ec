' Builds a cash-drawer totals report in unbound mode. FetchData steps an index through the
' CashDrawers list, and each Detail pass prints that drawer's name and the amount from
' CashDrawerTransactions filtered to its ID. Amounts are integer cents, divided by 100 for
' display, and each drawer's amount is added to a running total shown in the report footer.
' ReportStart resets the index, page counter and total, so the lists, title and subtitle should be
' set before the report runs.
Imports libLockdown

Public Class rptCashDrawerTotals
    Public _CashDrawers As New CashDrawerList
    Public _StartDate As Date
    Public _EndDate As Date

    Public _MoneyCounts As New TransactionList
    Public _CashDrawerTransactions As New TransactionList

    ''' <summary>
    ''' A value of -1 means no row has been fetched yet. FetchData increments it before each record,
    ''' so the first detail row uses index 0.
    ''' </summary>
    Private _iIndex As Long = -1
    Private _TotalReceived As Int32 = 0
    Private _TotalEntered As Int32 = 0
    Private _TotalCounted As Int32 = 0
    ''' <summary>
    ''' Counted up in PageFooter_Format, so while a page's header formats it still holds the number
    ''' of pages already finished.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
        End Set
    End Property

    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Public Property CashDrawerTransactions() As TransactionList
        Get
            Return Me._CashDrawerTransactions
        End Get
        Set(ByVal value As TransactionList)
            Me._CashDrawerTransactions = value
        End Set
    End Property

    Public Property MoneyCounts() As TransactionList
        Get
            Return Me._MoneyCounts
        End Get
        Set(ByVal value As TransactionList)
            Me._MoneyCounts = value
        End Set
    End Property

    Public Property CashDrawers() As CashDrawerList
        Get
            Return Me._CashDrawers
        End Get
        Set(ByVal value As CashDrawerList)
            Me._CashDrawers = value
        End Set
    End Property

    Public Property StartDate() As Date
        Get
            Return Me._StartDate
        End Get
        Set(ByVal value As Date)
            Me._StartDate = value
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return Me._EndDate
        End Get
        Set(ByVal value As Date)
            Me._EndDate = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "

        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' Runs after all detail rows, so _TotalReceived holds every drawer's sum. For example,
        ' 12345 cents shows as 123.45 in currency with two decimals.
        lblTotalReceived.Text = FormatCurrency(_TotalReceived / 100, 2, TriState.True, TriState.False, TriState.False)
    End Sub

    ''' <summary>
    ''' Resets the shared state so that running the same instance again does not carry over the
    ''' index, pages or total.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        lblTitlePerPage.Visible = False
        _iIndex = -1
        _TotalReceived = 0
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.text = _sTitle

        ' Page 1's header formats while the counter is still 0, so the repeated title stays hidden
        ' there and appears from page 2 on.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim iCashDrawerCount As Int32 = 0
        Dim iCashDrawerAmount As Int32 = 0
        Dim iCashDrawerCountEdit As Int32 = 0

        ' Guards against an index past the end, which FetchData would already have reported as
        ' EOF.
        If _CashDrawers.Count > _iIndex Then
            lblName.text = _CashDrawers(_iIndex).Name

            ' The filter is set to this drawer's CashDrawerID before TotalCashDrawerAmount is
            ' read.
            _CashDrawerTransactions.ActivateFilter("CashDrawerID = " & _CashDrawers(_iIndex).CashDrawerID)

            iCashDrawerAmount = _CashDrawerTransactions.TotalCashDrawerAmount
            lblAmountReceived.Text = FormatCurrency(iCashDrawerAmount / 100, 2, TriState.True, TriState.False, TriState.False)

            ' Accumulates in cents, so the footer total avoids rounding from summing displayed
            ' values.
            _TotalReceived += iCashDrawerAmount
            _TotalEntered += iCashDrawerCountEdit
            _TotalCounted += iCashDrawerCount
        End If
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        _iIndex += 1
        ' With 3 drawers, fetches at index 0, 1 and 2 give EOF False, and the fourth fetch reaches
        ' index 3 and ends the report.
        If _CashDrawers.Count > _iIndex Then
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If
    End Sub
End Class
