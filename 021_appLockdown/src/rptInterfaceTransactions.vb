' Prints one detail row per interface transaction, looking up the linked transaction and its
' primary resident by ID, with a grand total amount and a transaction count in the report footer.
' Assigning InterfaceTransactions creates the enumerator that FetchData advances once per row.
' FetchData stores the current item in a field that Detail_Format reads next. ReportStart resets
' the page counter and totals, the detail rows add to the totals, and ReportFooter_Format prints
' them. InterfaceTransactions must be assigned before the report runs, because FetchData calls
' MoveNext on that enumerator.
Imports libLockdown

Partial Public Class rptInterfaceTransactions
    Private _InterfaceTransactions As New InterfaceTransactionDetailList()
    Private _InterfaceTransaction As InterfaceTransactionDetail
    Private _InterfaceTransactionEnumerator As InterfaceTransactionDetailList.InterfaceTransactionDetailEnumerator
    Private _Transactions As New TransactionList()
    Private _Transaction As Transaction
    Private _Residents As New FinancialEntityList()
    Private _Resident As FinancialEntity

    ''' <summary>
    ''' Running sums built only from detail rows that were actually shown, so hidden rows never
    ''' count.
    ''' </summary>
    Private _TotalAmount As Int64 = 0
    Private _TotalNumOfTransactions As Int64 = 0

    ''' <summary>
    ''' Incremented in PageFooter_Format, so it is 0 while the first page header is formatted and 1
    ''' while the first footer is formatted.
    ''' </summary>
    Private _iPageNumber As Int64 = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property InterfaceTransactions() As InterfaceTransactionDetailList
        Get
            Return _InterfaceTransactions
        End Get

        Set(ByVal Value As InterfaceTransactionDetailList)
            _InterfaceTransactions = Value
            ' The enumerator is taken here, so any later change of list starts iteration again
            ' from its first item.
            _InterfaceTransactionEnumerator = _InterfaceTransactions.GetEnumerator
        End Set
    End Property

    Public Property Title() As String
        Get
            Return (_sTitle)
        End Get

        Set(ByVal Value As String)
            _sTitle = Value

            ' Also used as the document's name.
            Document.Name = Value

        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return (_sSubTitle)
        End Get

        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "

        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString


    End Sub

    Private Sub rptInterfaceTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' Reset so that a rerun numbers pages from 1 and totals from zero.
        _iPageNumber = 0
        _TotalAmount = 0
        _TotalNumOfTransactions = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub


    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' On the first page the counter is still 0, so the header always shows there; later pages
        ' follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' From the second page on, the per-page title is switched on; nothing here hides it again.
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

        ' A row is hidden when there is no current item, no transaction with that ID, or no
        ' resident for the transaction; in each case the totals are left unchanged.
        If _InterfaceTransaction Is Nothing = False Then

            _Transactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _InterfaceTransaction.TransactionID)

            If _Transactions.Count > 0 Then
                ' Only the first match is used if the lookup returns several.
                _Transaction = _Transactions.Item(0)

                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)

                If _Residents.Count > 0 Then
                    _Resident = _Residents(0)

                    lblDate.Text = _Transaction.DatePosted.ToShortDateString
                    lblLockdownReceiptNum.Text = CStr(_InterfaceTransaction.TransactionID)
                    lblInterfaceReceiptNum.Text = _InterfaceTransaction.InterfaceTransactionID
                    lblResidentID.Text = _Residents(0).ResidentIDString
                    lblInmateName.Text = _Resident.Name
                    lblComment.Text = _Transaction.CommentOrig
                    lblAmount.Text = _Transaction.DisplayAdjustAmount(_Resident)

                    ' Uses the resident-adjusted amount, the same basis as the displayed text. For
                    ' example, rows of 500 and 250 give a footer total of 750 and a count of 2.
                    _TotalAmount += _Transaction.AdjustAmount(_Resident)
                    _TotalNumOfTransactions += 1

                    Detail.Visible = True
                Else
                    Detail.Visible = False

                End If

            Else
                Detail.Visible = False
            End If

        Else
            Detail.Visible = False
        End If

    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData

        ' EOF is set to False only when another item exists. When the enumerator runs out, EOF is
        ' left alone, which ends the data.
        If _InterfaceTransactionEnumerator.MoveNext = True Then
            eArgs.EOF = False
            _InterfaceTransaction = _InterfaceTransactionEnumerator.Current
        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format

        ' Totals are final here because this footer is formatted after every detail row.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        lblNumOfTransactions.Text = _TotalNumOfTransactions & " transactions"

    End Sub
End Class
