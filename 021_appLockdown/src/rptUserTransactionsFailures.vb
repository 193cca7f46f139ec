' Builds a printable list of transactions in which each transaction ID missing between listed
' transactions is printed as a zero-amount "Failed Transaction" row. FetchData drives the rows by
' walking the list with an enumerator. When it meets a jump in IDs, it counts through the missing
' IDs in _DummyTransactionID before going back to the list. Detail_Format reads the state that
' FetchData left in _Transaction and _DummyTransactionID to choose between a real row and a failed
' row. ReportStart seeds the leading gap, the report header loads the entity lookup used by detail
' rows, and the report footer prints the running total.
Option Explicit On
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown
Imports libLockdown.Globals

Public Class rptUserTransactionsFailures
    ''' <summary>
    ''' Gaps are found by comparing each ID with the previous ID plus one, so only upward jumps in
    ''' this list produce failed rows.
    ''' </summary>
    Public _Transactions As New TransactionList
    Dim _Transaction As Transaction
    Dim _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Sums WriteAmount over real rows only, because failed rows add nothing.
    ''' </summary>
    Dim _TotalAmount As Long
    Dim _AllEntities As New FinancialEntityList
    Dim _Shade As Boolean = False ' shade every other line
    ''' <summary>
    ''' A value of -1 means the next fetch reads from the enumerator. Any other value means failed
    ''' rows are being produced, and a positive value is the ID printed on the current failed row.
    ''' </summary>
    Dim _DummyTransactionID As Long = -1
    Dim _iPageNumber As Long = 0
    Dim _sTitle As String = ""
    Dim _sSubTitle As String = ""

    Public Property Transactions As TransactionList
        Get
            Return _Transactions
        End Get

        Set(ByVal value As TransactionList)
            _Transactions = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set
            _sTitle = Value
            ' Also copies the title into the document's name.
            Document.Name = Value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set
            _sSubTitle = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        ' The page is counted here, so PageHeader_Format still sees 0 while the first page's
        ' header is formatted.
        _iPageNumber += 1

        modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToString("MM/dd/yyyy") & " " & Date.Now.ToShortTimeString()
        lblPrintedBy.Text = "Printed By: " & GlobalSettings.CurrentUser.UserName
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        ' Reset so that running the report again counts pages from one.
        _iPageNumber = 0

        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)

        ' An empty list leaves _DummyTransactionID at -1, so the first fetch finds no enumerator
        ' and ends the report at once.
        If _Transactions.Count > 0 Then
            Dim oTrans As New TransactionList
            ' The first ID this lookup returns is an exclusive lower bound: IDs between it and the
            ' first listed ID print as failures. When nothing is found, 0 makes them start at 1.
            oTrans.DBFind(True, TransactionList.DBFindEnum.TransactionIDPlus, _Transactions(0).TransactionID)
            If oTrans.Count > 0 Then
                _DummyTransactionID = oTrans(0).TransactionID
            Else
                _DummyTransactionID = 0
            End If
        End If
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page's header is always shown. Later pages follow the user's option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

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

        'This part gathers large amounts of data and must be done here rather than the more efficient fetch_data.
        'If done at report start, then the wait is before the viewer is shown and taints the appearance of the program
        _AllEntities.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' A real row is printed only when a transaction is current and no failed ID is pending.
        ' Right after a gap is found, _Transaction still holds the transaction before the gap, so
        ' the other branch runs.
        If _Transaction IsNot Nothing AndAlso _DummyTransactionID < 1 Then
            lblReceipt.Text = _Transaction.TransactionID
            lblType.Text = _Transaction.DisplayType
            lblAmount.Text = MoneyFormat(_Transaction.WriteAmount)

            Dim oEntity As FinancialEntity
            ' An ID of 0 or less, or an ID missing from _AllEntities, prints a blank account.
            If _Transaction.PrimaryEntityID > 0 Then
                oEntity = _AllEntities.Find(_Transaction.PrimaryEntityID)
                If oEntity Is Nothing Then
                    lblPrimaryAcct.Text = ""
                Else
                    lblPrimaryAcct.Text = oEntity.DisplayName
                End If
            Else
                lblPrimaryAcct.Text = ""
            End If

            If _Transaction.SecEntityID > 0 Then
                oEntity = _AllEntities.Find(_Transaction.SecEntityID)
                If oEntity Is Nothing Then
                    lblSecAccount.Text = ""
                Else
                    lblSecAccount.Text = oEntity.DisplayName
                End If
            Else
                lblSecAccount.Text = ""
            End If

            txtComment.Text = _Transaction.DisplayComment(_Transaction.PrimaryEntityID)
            lblDate.Text = _Transaction.DatePosted.ToShortDateString

            _TotalAmount += _Transaction.WriteAmount

            ' Real and failed rows both toggle _Shade, so the shading alternates across the mixed
            ' rows.
            If _Shade Then
                Me.Detail.BackColor = Color.FromArgb(245, 245, 245)
            Else
                Me.Detail.BackColor = Color.White
            End If
            _Shade = Not _Shade
        Else
            If _DummyTransactionID > 0 Then
                lblReceipt.Text = _DummyTransactionID
                lblType.Text = ""
                lblAmount.Text = MoneyFormat(0)
                lblPrimaryAcct.Text = ""
                lblSecAccount.Text = ""
                txtComment.Text = "Failed Transaction"
                ' Leading failed rows come before any real row is fetched, so they take the first
                ' listed transaction's date. Gap rows take the date of the transaction before the
                ' gap.
                If _Transaction Is Nothing Then
                    lblDate.Text = _Transactions(0).DatePosted.ToShortDateString
                Else
                    lblDate.Text = _Transaction.DatePosted.ToShortDateString
                End If

                If _Shade Then
                    Me.Detail.BackColor = Color.FromArgb(245, 245, 245)
                Else
                    Me.Detail.BackColor = Color.White
                End If
                _Shade = Not _Shade
            End If
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        If _DummyTransactionID = -1 Then
            If _TransactionEnumerator IsNot Nothing AndAlso _TransactionEnumerator.MoveNext Then
                eArgs.EOF = False

                ' Example with previous ID 10 and next ID 13: the dummy becomes 11, _Transaction
                ' stays at 10 and the enumerator stays on 13, so record 13 is not skipped.
                If _Transaction IsNot Nothing AndAlso _TransactionEnumerator.Current.TransactionID > _Transaction.TransactionID + 1 Then
                    _DummyTransactionID = _Transaction.TransactionID + 1
                Else
                    _Transaction = _TransactionEnumerator.Current
                End If

            Else
                eArgs.EOF = True
                ' Clearing both leaves no current or pending row once the data ends.
                _Transaction = Nothing
                _DummyTransactionID = -1
            End If
        Else
            ' This mode always yields a row. Its target is the enumerator's current item, or the
            ' first listed item before the enumerator exists.
            eArgs.EOF = False

            Dim iStartID As Long = -1
            If _TransactionEnumerator IsNot Nothing Then
                iStartID = _TransactionEnumerator.Current.TransactionID
            Else
                iStartID = _Transactions(0).TransactionID
            End If

            ' Continuing 10 then 13: row 11 was printed, then 11 ≠ 12 so 12 is printed, then 12 =
            ' 12 so transaction 13 becomes current and the mode returns to -1.
            If _DummyTransactionID = iStartID - 1 Then
                If _TransactionEnumerator Is Nothing Then
                    ' The enumerator is created only here, after any leading failed rows, and is
                    ' moved onto the first item.
                    _TransactionEnumerator = CType(_Transactions.GetEnumerator, TransactionList.TransactionsEnumerator)
                    _TransactionEnumerator.MoveNext()
                End If

                _Transaction = _TransactionEnumerator.Current
                _DummyTransactionID = -1
            Else
                _DummyTransactionID += 1
            End If
        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' Shows the total of real rows only.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub
End Class
