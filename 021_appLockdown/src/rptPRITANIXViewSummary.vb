' Lays out a section report that totals debits and credits per account for each month of a posting
' range. ReportStart counts how many month windows the posted transactions reach and primes the
' first window. The report runs unbound: FetchData hands out one sorted account per detail row,
' and when the accounts run out it moves to the next month window and calls GetMonthlyTotals to
' rebuild the account list and both total hashtables. Detail_Format reads the current account's
' totals from those hashtables. PRITANIXViewItems and the _DateStart/_DateEnd fields must be set
' before the report runs.
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class rptPRITANIXViewSummary

    Private _TotalHash As New Hashtable
    Private _PRITANIXViewItem As PRITANIXTransaction
    Private _PRITANIXViewItems As PRITANIXTransactionList
    Public Property PRITANIXViewItems() As PRITANIXTransactionList
        Get
            Return _PRITANIXViewItems
        End Get
        Set(value As PRITANIXTransactionList)
            _PRITANIXViewItems = value
            _PRITANIXViewEnumerator = _PRITANIXViewItems.GetLockedEnumerator
        End Set
    End Property
    Private _PRITANIXViewEnumerator As PRITANIXTransactionList.PRITANIXTransactionEnumerator
    ''' <summary>
    ''' Distinct account keys for the current month window, sorted; FetchData walks it using
    ''' _LastAccountIndex.
    ''' </summary>
    Private _GLAccounts As New ArrayList
    ''' <summary>
    ''' Per-account sums for the current window. Both tables get a zero entry for every debit and
    ''' credit account, so a lookup in Detail_Format always finds its key.
    ''' </summary>
    Private _GLDebitHash As New Hashtable
    Private _GLCreditHash As New Hashtable
    ''' <summary>
    ''' The account for the next detail row. Detail_Format clears it after each row, so a fetch that
    ''' only moves to a new month leaves it empty and that row is hidden.
    ''' </summary>
    Private _PRITANIXAccount As String = ""
    Private _LastAccountIndex As Integer = -1
    ''' <summary>
    ''' Month windows still to be fetched, counted in ReportStart.
    ''' </summary>
    Private _Months As Integer = 0
    Private _FilterStart As Date
    Private _FilterEnd As Date
    Public _DateStart As Date
    Public _DateEnd As Date

    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Sub New()
        InitializeComponent()
        Me.Fields.Add("DatePosted")
        Me.Fields.Add("Location1")
    End Sub

    'Properties
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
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

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The counter goes up in the footer, so it is still 0 while the first page's header
        ' formats.
        Me._iPageNumber += 1
        Call ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Now
    End Sub

    Private Sub CommAdj_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Me._iPageNumber = 0
        Call FormatHeader(Me.ReportHeader)
        Call FormatPageFooter(Me.PageFooter)
        Call FormatPageHeader(Me.PageHeader)
        '<<FILTER
        _PRITANIXViewItems.ActivateFilter("", "DatePosted ASC", DataViewRowState.CurrentRows)
        ' Counts month steps from _DateStart until they pass each posting date. For example, start
        ' Jan 1 with postings on Jan 15 and Mar 3: Jan 15 moves the period to Feb 1 (1 step); Mar
        ' 3 moves it to Mar 1 and then Apr 1 (3 steps). Rows are sorted ascending, so the total
        ' reflects the latest date.
        Dim dPeriod As Date = Me._DateStart
        For Each Me._PRITANIXViewItem In Me._PRITANIXViewItems
            Do While dPeriod <= Me._PRITANIXViewItem.DatePosted
                dPeriod = dPeriod.AddMonths(1)
                Me._Months += 1
            Loop
        Next
        Me._FilterStart = Me._DateStart
        Me._FilterEnd = Me._DateEnd
        ' A single month is totalled over the full range at once and needs no further window.
        If Me._Months = 1 Then
            Call GetMonthlyTotals(_DateStart, _DateEnd)
            _Months -= 1
        Else
            ' One day before the start is a marker: the first month fetch sees it and sets the
            ' start to _DateStart without forcing a page break.
            Me._FilterStart = Me._DateStart.AddDays(-1)
        End If
    End Sub

    Private Sub GetMonthlyTotals(ByVal StartDate As Date, ByVal EndDate As Date)
        Me._GLAccounts.Clear()
        Me._GLDebitHash.Clear()
        Me._GLCreditHash.Clear()
        ' Narrows the list to the window, from StartDate up to MaxDayDate(EndDate), before the
        ' loop below rebuilds the totals.
        Me._PRITANIXViewItems.ActivateFilter("DatePosted >= '" & StartDate.ToShortDateString & "' AND DatePosted <= '" & MaxDayDate(EndDate) & "'", "", DataViewRowState.CurrentRows)
            For Each Me._PRITANIXViewItem In Me._PRITANIXViewItems
                If Not Me._GLAccounts.Contains(Me._PRITANIXViewItem.CreditAccount) Then
                    Me._GLAccounts.Add(Me._PRITANIXViewItem.CreditAccount)
                End If
                If Not Me._GLAccounts.Contains(Me._PRITANIXViewItem.DebitAccount) Then
                    Me._GLAccounts.Add(Me._PRITANIXViewItem.DebitAccount)
                End If
                If Not Me._GLDebitHash.ContainsKey(Me._PRITANIXViewItem.DebitAccount) Then
                    Me._GLDebitHash.Add(Me._PRITANIXViewItem.DebitAccount, 0)
                End If
                If Not Me._GLDebitHash.ContainsKey(Me._PRITANIXViewItem.CreditAccount) Then
                    Me._GLDebitHash.Add(Me._PRITANIXViewItem.CreditAccount, 0)
                End If
                If Not Me._GLCreditHash.ContainsKey(Me._PRITANIXViewItem.DebitAccount) Then
                    Me._GLCreditHash.Add(Me._PRITANIXViewItem.DebitAccount, 0)
                End If
                If Not Me._GLCreditHash.ContainsKey(Me._PRITANIXViewItem.CreditAccount) Then
                    Me._GLCreditHash.Add(Me._PRITANIXViewItem.CreditAccount, 0)
                End If
                ' Debits add and credits subtract, so the credit total is zero or negative. For
                ' example, an account debited 500 and credited 200 holds 500 and -200, and the net
                ' shown is 300.
                Me._GLDebitHash(Me._PRITANIXViewItem.DebitAccount) += Me._PRITANIXViewItem.WriteAmount
                Me._GLCreditHash(Me._PRITANIXViewItem.CreditAccount) -= Me._PRITANIXViewItem.WriteAmount
            Next

        ' Sorting fixes the row order for FetchData.
        Me._GLAccounts.Sort()
    End Sub


    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = Me._sTitle
        ' The first page always shows its header. Later pages follow the user option.
        If Me._iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        If Me._iPageNumber > 0 Then Me.lblTitlePerPage.Visible = True

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        If Me._sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub

    Public Sub PRITANIXViewSummary_DetailFormat(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' An empty account marks a fetch that only changed the month, so the row is hidden.
        If Me._PRITANIXAccount.Trim.Length > 0 Then
            Dim GLDebit As Long = Me._GLDebitHash(Me._PRITANIXAccount)
            Dim GLCredit As Long = Me._GLCreditHash(Me._PRITANIXAccount)
            Dim sFundNumber As String = ""
            Dim sAcctNumber As String = ""
            Dim s As String = Me._PRITANIXAccount.Trim
            ' The account key needs at least three dash-separated parts: part 0 is shown as the
            ' fund and part 2 as the account.
            Dim t() As String = s.Split("-"c)
            sFundNumber = t(0)
            sAcctNumber = t(2)

            lblYear.Text = Me._FilterStart.Year
            lblMonth.Text = Me._FilterStart.ToString("MMM")
            ' A window that runs past _DateEnd is shown ending at _DateEnd.
            If _FilterEnd > _DateEnd Then
                lblDateRange.Text = Me._FilterStart.ToShortDateString & "-" & _DateEnd.ToShortDateString
            Else
                lblDateRange.Text = Me._FilterStart.ToShortDateString & "-" & _FilterEnd.ToShortDateString
            End If
            lblAccount.Text = sAcctNumber
            lblFund.Text = sFundNumber
            lblDebit.Text = MoneyFormatShort(GLDebit)
            lblCredit.Text = MoneyFormatShort(GLCredit)
            lblNetAmount.Text = MoneyFormatShort(GLDebit + GLCredit)
            Me.Detail.Visible = True
        Else
            Me.Detail.Visible = False
        End If
        ' Cleared so that a later fetch that sets no account produces a hidden row.
        Me._PRITANIXAccount = ""
    End Sub

    Public Sub PRITANIXViewSummary_FetchData(ByVal sender As Object, ByVal e As FetchEventArgs) Handles Me.FetchData
        ' Hands out the next account of the current window while any remain.
        If Me._LastAccountIndex < Me._GLAccounts.Count - 1 Then
            Me._LastAccountIndex += 1
            Me._PRITANIXAccount = Me._GLAccounts(Me._LastAccountIndex)
            e.EOF = False
            ' Only the first account of a window keeps any page break set by the month change.
            If Me._LastAccountIndex > 0 Then
                Me.Detail.NewPage = SectionReportModel.NewPage.None
            End If
        Else
            ' With the accounts used up, this starts the next month window. The row it returns
            ' carries no account and is hidden. When no months remain, e.EOF is left unchanged.
            If Me._Months > 0 Then

                Me._Months += -1

                Me._LastAccountIndex = -1
                ' On the first window, the marker start becomes _DateStart. Later windows move on
                ' by one month and start a new page.
                If Me._FilterStart < Me._DateStart Then
                    Me._FilterStart = Me._DateStart
                Else
                    Me._FilterStart = Me._FilterStart.AddMonths(1)
                    Me.Detail.NewPage = SectionReportModel.NewPage.Before
                End If
                ' The window ends the day before the next month's start, for example Jan 15 to Feb
                ' 14.
                Me._FilterEnd = Me._FilterStart.AddMonths(1).AddDays(-1)
                Call GetMonthlyTotals(_FilterStart, _FilterEnd)
                e.EOF = False
            End If
        End If

    End Sub


End Class
