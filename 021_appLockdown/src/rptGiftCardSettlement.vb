' Builds a section report of gift card transactions, pulling rows one at a time from an enumerator
' over the assigned TransactionList. Setting Transactions creates that enumerator and fills the
' resident list. FetchData advances the enumerator and stores the current transaction, which
' Detail_Format then writes into the row controls. Detail_Format also keeps a running total and
' alternates row shading, and ReportFooter_Format prints that total with the list count.
' Transactions must be set before the report runs, because FetchData depends on the enumerator it
' creates.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Controls
Imports libLockdown
Imports libLockdown.Globals

Partial Public Class rptGiftCardSettlement

    Public _Transactions As New TransactionList
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Flips on every Detail format and starts False, so the first row is white and later rows
    ''' alternate with Gainsboro.
    ''' </summary>
    Private _Shade As Boolean
    ''' <summary>
    ''' Running sum of WriteAmount: voids subtract and other transactions add. Only
    ''' ReportFooter_Format reads it.
    ''' </summary>
    Private _Totals As Integer = 0
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property Transactions As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As TransactionList)
            _Transactions = value
            ' The enumerator is created only here, so assigning the public field directly instead
            ' of this property leaves FetchData with nothing to enumerate.
            _TransactionEnumerator = _Transactions.GetEnumerator
            ' Fills _Residents, which Detail_Format searches by each transaction's SecEntityID.
            _Residents.DBFind(False, FinancialEntityList.DBFindEnum.All, 0)
        End Set
    End Property

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Also names the report document after the title.
            Me.Document.Name = value

        End Set
    End Property

    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Counts pages as their footers format, so the first footer shows "Page 1 of ".
        _iPageNumber = _iPageNumber + 1
        lblSiteName.Text = "Sample Vendor, Inc. / Deposit Kiosk Division"
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Resets the counter so a rerun of the report starts again at page 1.
        _iPageNumber = 0
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The counter is still 0 on the first page, so the per-page title only appears from page
        ' two on, where it stays visible.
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

        ' With depositor info enabled, the name column header gains "/Depositor" and detail rows
        ' keep full height for the extra depositor and address text.
        If GlobalSettings.UserOptions.GiftCardTransactionsDepositorInfoEnabled("") Then
            lblName.Text += "/Depositor"
            Detail.CanShrink = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        ' After the last row FetchData sets this to Nothing, so no fields are written, but shading
        ' still toggles below.
        If _Transaction IsNot Nothing Then

            lblGiftCardNumber.Text = _Transaction.TransactionID
            lblDate.Text = _Transaction.DatePosted.ToString("MM/dd/yyyy")

            Dim Entity As FinancialEntity
            Entity = _Residents.Find(_Transaction.SecEntityID)
            lblID.Text = Entity.ResidentIDString
            txtName.Text = Entity.LastName.Trim & ", " & Entity.FirstName.Trim & " " & Entity.MiddleName.Trim & " " & Entity.SurName.Trim

            If GlobalSettings.UserOptions.GiftCardTransactionsDepositorInfoEnabled("") AndAlso _Transaction.Detail IsNot Nothing Then
                txtDepositorInfo.Text = _Transaction.Detail.DepositorName.Trim
                txtAddressInfo.Text = _Transaction.Detail.DepositorAddress.Trim
                If _Transaction.Detail.DepositorZip.Trim <> "" Then
                    txtAddressInfo.Text += ", " + _Transaction.Detail.DepositorZip.Trim
                End If
                ' Blank depositor fields fall back to "N/A". An address with only a zip of 12345
                ' becomes ", 12345" and is kept as is.
                If txtDepositorInfo.Text.Trim = "" Then
                    txtDepositorInfo.Text = "N/A"
                End If
                If txtAddressInfo.Text.Trim = "" Then
                    txtAddressInfo.Text = "N/A"
                End If
            Else
                txtDepositorInfo.Text = ""
                txtAddressInfo.Text = ""
            End If

            If _Transaction.Detail IsNot Nothing Then
                txtACHID.Text = _Transaction.Detail.AchFundingTransID
            Else
                txtACHID.Text = String.Empty
            End If

            ' A void is subtracted and shown negative. For a WriteAmount of 25, the total drops by
            ' 25 and the row shows MoneyFormat(-25).
            If _Transaction.IsVoidTransaction() Then
                txtVoided.Text = "VOIDED: Trans ID #" & _Transaction.OrigTransactionID.ToString
                _Totals -= _Transaction.WriteAmount
                lblAmount.Text = MoneyFormat(0 - _Transaction.WriteAmount)
            Else
                txtVoided.Text = ""
                _Totals += _Transaction.WriteAmount
                lblAmount.Text = MoneyFormat(_Transaction.WriteAmount)
            End If
        End If
        If _Shade Then
            Detail.BackColor = System.Drawing.Color.Gainsboro
        Else
            Detail.BackColor = System.Drawing.Color.White
        End If
        _Shade = Not _Shade

    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Setting EOF to False asks the engine to format another Detail row for the transaction
        ' stored here.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_Totals)
        ' The count is the whole list, voids included.
        lblTransactionsTotal.Text = _Transactions.Count & " Transactions"
    End Sub

End Class
