' Builds a bank analysis summary report that counts and totals transactions as processed, voided
' or reclaimed, grouped by category and then by transaction type. Assigning Transactions creates
' the enumerator that FetchData walks one row at a time, copying Qty into the Category field and
' ProductID into the SubCategory field. Detail_Format adds each row to both the per-type and the
' per-category accumulators. SubCategoryFooter prints and clears the per-type figures, and
' CategoryFooter prints and clears the category totals. Transactions must be assigned before the
' report runs, because only its setter creates the enumerator.
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export

Public Class rptBankAnalysisSummary

    Private _Transactions As New TransactionList
    Private _Transaction As Transaction
    ''' <summary>
    ''' Created only in the Transactions setter and advanced by FetchData, so it is Nothing until a
    ''' list has been assigned.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Category-level accumulators; they are printed and zeroed in CategoryFooter_Format.
    ''' </summary>
    Private _TotalAmountProcessed As Long = 0
    Private _TotalAmountVoided As Long = 0
    Private _TotalAmountReclaimed As Long = 0
    Private _TotalCountProcessed As Integer = 0
    Private _TotalCountVoided As Integer = 0
    Private _TotalCountReclaimed As Integer = 0
    ''' <summary>
    ''' Accumulators for one transaction type; they are printed and zeroed in
    ''' SubCategoryFooter_Format.
    ''' </summary>
    Private _AmountProcessed As Long = 0
    Private _AmountVoided As Long = 0
    Private _AmountReclaimed As Long = 0
    Private _CountProcessed As Integer = 0
    Private _CountVoided As Integer = 0
    Private _CountReclaimed As Integer = 0
    Public Property StartDate As Date
    Public Property EndDate As Date
    ''' <summary>
    ''' ProductID of the most recent detail row, which GetTransactionType turns into a label when
    ''' the type footer formats.
    ''' </summary>
    Private _CurrentTransactionType As Integer = 0

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal Value As TransactionList)
            _Transactions = Value
            ' A new enumerator is made on each assignment, so setting the list again restarts
            ' iteration at its first item.
            _TransactionEnumerator = CType(_Transactions.GetEnumerator, TransactionList.TransactionsEnumerator)
        End Set
    End Property

    ''' <summary>
    ''' Cleared in ReportStart and raised once each time the page footer formats, so it holds the
    ''' number of pages completed so far.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Also used as the document name.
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

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        Call ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
        lblPrintTime.Text = "at " & Date.Now.ToShortTimeString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        Call FormatHeader(ReportHeader)
        Call FormatPageFooter(PageFooter)
        Call FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        ' The counter only rises in the footer, so on the first page it is still 0 here and the
        ' header always shows; on later pages the user option decides.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides its text box instead of leaving a blank line.
        If _sSubTitle.Length > 0 Then
            txtSubTitle.Text = _sSubTitle
            txtSubTitle.Visible = True
        Else
            txtSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' Skips counting when no current row is held, as after FetchData reports EOF.
        If Not _Transaction Is Nothing Then
            _CurrentTransactionType = _Transaction.ProductID
            ' Void takes precedence over reclaim, but only when it happened on or before EndDate.
            ' A voided, unreclaimed row with DateVoided after EndDate is counted as processed.
            If _Transaction.IsVoided AndAlso _Transaction.DateVoided <= _EndDate Then
                _CountVoided += 1
                _TotalCountVoided += 1
                _AmountVoided += _Transaction.WriteAmount
                _TotalAmountVoided += _Transaction.WriteAmount
            ElseIf _Transaction.IsReclaimed Then
                _CountReclaimed += 1
                _TotalCountReclaimed += 1
                _AmountReclaimed += _Transaction.WriteAmount
                _TotalAmountReclaimed += _Transaction.WriteAmount
            Else
                _CountProcessed += 1
                _TotalCountProcessed += 1
                _AmountProcessed += _Transaction.WriteAmount
                _TotalAmountProcessed += _Transaction.WriteAmount
            End If
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each successful MoveNext keeps the report fetching; when the list is exhausted EOF ends
        ' the data and the current row is cleared.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
            ' Qty becomes the outer grouping value and ProductID the inner one.
            Fields("Category").Value = _Transaction.Qty
            Fields("SubCategory").Value = _Transaction.ProductID
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub
    Private Sub CategoryHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles CategoryHeader.Format
        ' Qty values other than 0 or 1 leave the previous label text in place.
        If _Transaction.Qty = 0 Then
            lblCategory.Text = "Checks/Withdrawals:"
        ElseIf _Transaction.Qty = 1 Then
            lblCategory.Text = "Deposits/Credits:"
        End If
    End Sub

    Private Sub CategoryFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles CategoryFooter.Format
        lblProcessedCountTotal.Text = _TotalCountProcessed
        lblProcessedAmountTotal.Text = MoneyFormat(_TotalAmountProcessed)

        lblVoidedCountTotal.Text = _TotalCountVoided
        lblVoidedAmountTotal.Text = MoneyFormat(_TotalAmountVoided)

        lblReclaimedCountTotal.Text = _TotalCountReclaimed
        lblReclaimedAmountTotal.Text = MoneyFormat(_TotalAmountReclaimed)

        ' Zeroing here makes the next category start its totals from nothing.
        _TotalCountProcessed = 0
        _TotalCountVoided = 0
        _TotalCountReclaimed = 0


        _TotalAmountProcessed = 0
        _TotalAmountVoided = 0
        _TotalAmountReclaimed = 0
    End Sub

    Private Sub SubCategoryFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles SubCategoryFooter.Format
        lblTransactionType.Text = GetTransactionType()
        lblProcessedCount.Text = _CountProcessed
        lblProcessedAmount.Text = MoneyFormat(_AmountProcessed)

        lblVoidedCount.Text = _CountVoided
        lblVoidedAmount.Text = MoneyFormat(_AmountVoided)

        lblReclaimedCount.Text = _CountReclaimed
        lblReclaimedAmount.Text = MoneyFormat(_AmountReclaimed)

        ' Zeroing here makes the next transaction type start its counts from nothing.
        _CountProcessed = 0
        _CountVoided = 0
        _CountReclaimed = 0


        _AmountProcessed = 0
        _AmountVoided = 0
        _AmountReclaimed = 0
    End Sub

    ''' <summary>
    ''' Registers the unbound fields that FetchData fills for each row.
    ''' </summary>
    Private Sub rptBankAnalysis_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize
        Fields.Add("Category")
        Fields.Add("SubCategory")
    End Sub

    ''' <summary>
    ''' ProductID values 0 through 7 each get their own label. Any other value, including negatives,
    ''' falls through to "Credit - Other".
    ''' </summary>
    Private Function GetTransactionType() As String
        If _CurrentTransactionType = 0 Then
            GetTransactionType = "Withdrawal - Check"
        ElseIf _CurrentTransactionType = 1 Then
            GetTransactionType = "Receivable Disbursement Check"
        ElseIf _CurrentTransactionType = 2 Then
            GetTransactionType = "Sales Check to Commissary"
        ElseIf _CurrentTransactionType = 3 Then
            GetTransactionType = "Close - Check"
        ElseIf _CurrentTransactionType = 4 Then
            GetTransactionType = "Close - Payment Card ACH"
        ElseIf _CurrentTransactionType = 5 Then
            GetTransactionType = "Withdrawal - Other"
        ElseIf _CurrentTransactionType = 6 Then
            GetTransactionType = "Deposit - Cash/Check/MO"
        ElseIf _CurrentTransactionType = 7 Then
            GetTransactionType = "Deposit - Other"
        Else
            GetTransactionType = "Credit - Other"
        End If
    End Function

End Class
