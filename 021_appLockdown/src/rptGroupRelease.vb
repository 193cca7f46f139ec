' Builds an ActiveReports listing of group transactions, with totals and an optional split of each
' amount into a draw part and two savings parts. The Transactions setter reloads each incoming
' transaction by ID, keeps either the ttESDraw rows or the PayGroup rows (optionally narrowed to
' one bank account), and prepares an enumerator. FetchData walks that enumerator one row at a time
' and works out the split, Detail_Format prints the row and adds to the running totals, and
' ReportFooter_Format prints those totals. ShowReleases and BankAccountID are read inside the
' Transactions setter, so they must be set before Transactions is assigned.
Option Explicit On
Option Strict On

Imports libLockdown
Imports GrapeCity.ActiveReports

Public Class rptGroupRelease

    ''' <summary>
    ''' Filled by the Transactions setter with one DBFind per incoming transaction ID, then
    ''' filtered; the Transactions getter returns this list, not the list that was assigned.
    ''' </summary>
    Public _Transactions As New libLockdown.TransactionList
    Private _BillPaymentTransactions As New libLockdown.TransactionList
    ''' <summary>
    ''' Holds the list exactly as assigned; FetchData looks up each row's grandparent here.
    ''' </summary>
    Private _ReleaseTransactions As libLockdown.TransactionList
    Private _Transaction As libLockdown.Transaction
    Private _MoneyTransfers As New libLockdown.TransactionList
    Private _CheckTransaction As libLockdown.Transaction
    ''' <summary>
    ''' Created only by the Transactions setter; FetchData calls MoveNext on it, so Transactions
    ''' must be assigned before the report runs.
    ''' </summary>
    Private _TransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    Private _Residents As New libLockdown.FinancialEntityList
    Private _Resident As libLockdown.FinancialEntity
    Private _tempTransactions As New libLockdown.TransactionList
    Private _ShowReleases As Boolean = False
    ''' <summary>
    ''' Running totals added to row by row in Detail_Format and printed by ReportFooter_Format;
    ''' nothing in this class resets them.
    ''' </summary>
    Private _TotalAmount As Long
    Private _TotalManSavings As Long
    Private _TotalVolSavings As Long
    Private _BankAccountID As Integer
    ''' <summary>
    ''' Per-row split that FetchData sets and Detail_Format reads for the same row; the values are
    ''' truncated to Integer with CInt.
    ''' </summary>
    Private _DrawAmount As Integer
    Private _MandatorySavingsAmount As Integer
    Private _VoluntarySavingsAmount As Integer
    Private _ShowFedNum As Boolean

    Public Property BankAccountID() As Integer
        Get
            Return _BankAccountID
        End Get
        Set(value As Integer)
            _BankAccountID = value
        End Set
    End Property
    Public Property ShowFedNum() As Boolean
        Get
            Return _ShowFedNum
        End Get
        Set(value As Boolean)
            _ShowFedNum = value
        End Set
    End Property
    Public Property Resident() As libLockdown.FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As libLockdown.FinancialEntity)
            _Resident = value
        End Set
    End Property
    Public Property ShowReleases() As Boolean
        Get
            Return _ShowReleases
        End Get
        Set(ByVal Value As Boolean)
            ' In release mode the amount column is hidden, so its header is hidden too.
            _ShowReleases = Value
            If _ShowReleases = True Then
                lblAmountHDR.Visible = False
            Else
                lblAmountHDR.Visible = True
            End If
        End Set
    End Property
    Public Property Transactions() As libLockdown.TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal entityValue As libLockdown.TransactionList)

            Dim objTransaction As libLockdown.Transaction

            ' Kept before filtering so FetchData can still find parents that the filter below
            ' drops.
            _ReleaseTransactions = entityValue

            For Each objTransaction In entityValue
                _Transactions.DBFind(False, libLockdown.TransactionList.DBFindEnum.TransactionByID, objTransaction.TransactionID)
            Next

            If _ShowReleases Then
                _Transactions.ActivateFilter("TransactionType = " & CStr(libLockdown.Transaction.TransactionType.ttESDraw), "TransactionID ASC")
                _TransactionEnumerator = CType(_Transactions.GetEnumerator(), libLockdown.TransactionList.TransactionsEnumerator)
            Else
                _Transactions.ActivateFilter("TransactionType = " & CStr(libLockdown.Transaction.TransactionType.PayGroup), "TransactionID ASC")
                ' With a bank account set, the PayGroup rows are loaded a second time into their
                ' own list so they can be filtered by account without changing _Transactions.
                If BankAccountID <> 0 Then
                    For Each objTransaction In _Transactions
                        _BillPaymentTransactions.DBFind(False, libLockdown.TransactionList.DBFindEnum.TransactionByID, objTransaction.TransactionID)
                    Next
                    _BillPaymentTransactions.ActivateFilter("BankAccountID = " & CStr(_BankAccountID), "TransactionID ASC")
                    _TransactionEnumerator = CType(_BillPaymentTransactions.GetEnumerator(), libLockdown.TransactionList.TransactionsEnumerator)
                Else
                    _TransactionEnumerator = CType(_Transactions.GetEnumerator(), libLockdown.TransactionList.TransactionsEnumerator)
                End If
            End If
        End Set
    End Property

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal sValue As String)
            _sTitle = sValue
            ' Also names the generated document, not just the header label.
            Me.Document.Name = sValue
        End Set
    End Property
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal sValue As String)
            _sSubTitle = sValue
        End Set
    End Property

    ''' <summary>
    ''' Counts pages by incrementing in the page footer; ReportStart sets it back to zero for each
    ''' run.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The footer increments the counter, so it is still 0 while the first page header formats;
        ' that header is always shown, and later headers follow the user's option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
        ' ShowFedNum swaps the two savings columns for the federal ID column.
        lblManSavingsHDR.Visible = Not _ShowFedNum
        lblVolSavingsHDR.Visible = Not _ShowFedNum
        lblVolSavings.Visible = Not _ShowFedNum
        lblManSavings.Visible = Not _ShowFedNum
        lblFedNum.Visible = _ShowFedNum
        txtFedNum.Visible = _ShowFedNum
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

        ' FetchData sets this to Nothing at end of data, so nothing is printed or totalled then.
        If _Transaction IsNot Nothing Then

            ' Reset each row so values from the previous row never carry over.
            lblAmount.Text = MoneyFormat(0)
            lblVolSavings.Text = MoneyFormat(0)
            lblManSavings.Text = MoneyFormat(0)

            ' Check rows are hidden and only remembered; they add nothing to the totals.
            If _Transaction.Type <> libLockdown.Transaction.TransactionType.Check Then
                Detail.Visible = True
                _Residents.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
                lblReceipt.Text = CStr(_Transaction.TransactionID)
                lblAmount.ForeColor = Color.Black
                ' Reads the first match of the PrimaryEntityID lookup, so the lookup must find an
                ' entity.
                txtComment.Text = _Residents.Item(0).DisplayName
                txtFedNum.Text = _Residents.Item(0).FederalID

                If _ShowReleases = True Then
                    lblAmount.Visible = False
                Else

                    ' A zero split means either no bank account was set or no split was computed;
                    ' the row then shows the full WriteAmount with zero savings.
                    If _DrawAmount + _MandatorySavingsAmount + _VoluntarySavingsAmount = 0 Then
                        lblAmount.Text = MoneyFormat(_Transaction.WriteAmount)
                        lblVolSavings.Text = MoneyFormat(0)
                        lblManSavings.Text = MoneyFormat(0)
                        _TotalAmount += _Transaction.WriteAmount
                    Else
                        ' Once a row has a split, the headers change to draw and savings columns,
                        ' and the footer later copies the savings header visibility.
                        lblAmountHDR.Visible = False
                        lblDrawHDR.Visible = True
                        lblVolSavingsHDR.Visible = Not _ShowFedNum
                        lblManSavingsHDR.Visible = Not _ShowFedNum
                        lblVolSavings.Visible = Not _ShowFedNum
                        lblManSavings.Visible = Not _ShowFedNum
                        lblManSavings.Text = MoneyFormat(_MandatorySavingsAmount)
                        lblVolSavings.Text = MoneyFormat(_VoluntarySavingsAmount)
                        lblAmount.Text = MoneyFormat(_DrawAmount)
                        _TotalAmount += _DrawAmount
                        _TotalManSavings += _MandatorySavingsAmount
                        _TotalVolSavings += _VoluntarySavingsAmount
                    End If

                End If
            Else
                _CheckTransaction = _Transaction
                Detail.Visible = False
            End If
        End If


    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
        Dim Release As libLockdown.Transaction
        Dim Draw As libLockdown.Transaction
        Dim AdditionalTransactions As libLockdown.TransactionList
        Dim objTran As libLockdown.Transaction

        If _TransactionEnumerator.MoveNext() Then

            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current

            ' Swaps in a freshly loaded copy of the transaction when the ID lookup finds one.
            _MoneyTransfers.DBFind(True, libLockdown.TransactionList.DBFindEnum.TransactionByID, _Transaction.TransactionID)
            If _MoneyTransfers.Count > 0 Then _Transaction = _MoneyTransfers.Item(0)

            ' The split is worked out only for PayGroup rows filtered by bank account.
            If Not _ShowReleases And _BankAccountID <> 0 Then
                _DrawAmount = 0
                _MandatorySavingsAmount = 0
                _VoluntarySavingsAmount = 0

                ' Walks two levels up: the row's parent is looked up in _Transactions, and that
                ' parent's parent in the assigned list; either lookup must succeed before its
                ' properties are read.
                Release = _Transactions.Find(_Transaction.ParentTransactionID)
                Draw = _ReleaseTransactions.Find(Release.ParentTransactionID)
                AdditionalTransactions = New libLockdown.TransactionList
                AdditionalTransactions.DBFind(True, libLockdown.TransactionList.DBFindEnum.TransactionByID, Draw.TransactionID)
                ' Keeps only SavingsXFER transactions for the same bank account.
                AdditionalTransactions.ActivateFilter("TransactionType = " & CStr(libLockdown.Transaction.TransactionType.SavingsXFER) & " AND BankAccountID = " & CStr(_BankAccountID), "")

                If AdditionalTransactions.Count > 0 Then
                    For Each objTran In AdditionalTransactions
                        ' Each assignment replaces the previous one, so if several transfers of
                        ' one kind match, the last one wins.
                        If objTran.SavingsTransferType = libLockdown.Transaction.SavingsTransferTypes.stESMandatory Then
                            _MandatorySavingsAmount = CInt(objTran.WriteAmount)
                        ElseIf objTran.SavingsTransferType = libLockdown.Transaction.SavingsTransferTypes.stESVoluntary Then
                            _VoluntarySavingsAmount = CInt(objTran.WriteAmount)
                        End If
                    Next objTran
                End If

                ' The draw is what is left after the savings, for example a WriteAmount of 10000
                ' with savings of 1500 and 500 gives a draw of 8000.
                _DrawAmount = CInt(_Transaction.WriteAmount - _MandatorySavingsAmount - _VoluntarySavingsAmount)
            End If
        Else
            ' Setting EOF ends the detail loop; clearing _Transaction stops Detail_Format from
            ' printing.
            eArgs.EOF = True
            _Transaction = Nothing
        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        If _ShowReleases = True Then
            lblTotalAmount.Visible = False
        Else
            lblTotalAmount.Visible = True
            lblTotalAmount.Text = MoneyFormat(_TotalAmount)
            ' The total columns follow the header visibility that PageHeader_Format and
            ' Detail_Format last set.
            lblManSavingsTotal.Visible = lblManSavingsHDR.Visible
            lblManSavingsTotal.Text = MoneyFormat(_TotalManSavings)
            lblVolSavingsTotal.Visible = lblVolSavingsHDR.Visible
            lblVolSavingsTotal.Text = MoneyFormat(_TotalVolSavings)
        End If
    End Sub

End Class
