''' <summary>
''' Lays out a gift card ACH report as an unbound ActiveReports section report, where the caller
''' supplies a transaction list instead of a data source. Setting GCTransactions loads that list's
''' details and creates the enumerator, so it must be set before the report runs. FetchData then
''' steps through the transactions one at a time, and Detail.Format writes one row per transaction
''' while adding to the running count and grand total. The report footer prints those totals, and
''' the page footer and page header share a page counter.
''' </summary>
Public Class rptGiftCardACH
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Goes up in the page footer, so it is still 0 while the first page header is formatted.
    ''' </summary>
    Private _iPageNumber As Int32 = 0
    Private _sSubTitle As String = ""
    Private _sTitle As String = ""

    Private _GCTransactions As New libLockdown.TransactionList
    Private _GCTransaction As libLockdown.Transaction
    Private _GCTransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    Private _GCOriginalTransactionDetails As New libLockdown.TransactionDetailList
    Private _GCTransCount As Integer = 0
    ''' <summary>
    ''' Sum of signed amounts for every row formatted so far; debit adjustments add a negative
    ''' amount.
    ''' </summary>
    Private _GrandTotal As Int64 = 0


    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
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

    Public Property GCTransactions() As libLockdown.TransactionList
        Get
            Return _GCTransactions
        End Get
        Set(ByVal Value As libLockdown.TransactionList)
            _GCTransactions = Value
            ' Loads the details before enumerating, so Detail.Format can look up each
            ' transaction's detail in memory through Details.Find.
            _GCTransactions.LoadDetailList()
            _GCTransactionEnumerator = _GCTransactions.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Fills one row from the current transaction; _GCTransaction stays Nothing until the first
    ''' successful FetchData.
    ''' </summary>
    Private Sub DebitReleases_DetailFormat(sender As Object, e As EventArgs) Handles Detail.Format
        Dim oDetail As libLockdown.TransactionDetail
        Dim oResident As libLockdown.FinancialEntity
        Dim oOriginalDetail As libLockdown.TransactionDetail = Nothing

        Detail.Visible = True

        If Not _GCTransaction Is Nothing Then
            ' The ACH number and depositor name for this row come from this detail.
            oDetail = _GCTransactions.Details.Find(libLockdown.TransactionDetailList.FindEnum.ByTransactionID, _GCTransaction.TransactionID)

            Dim oResidents As New libLockdown.FinancialEntityList

            lblDate.Text = _GCTransaction.DatePosted

            lblACHNumber.Text = oDetail.AchFundingTransID

            'Fill ID and Name fields based on the Resident ID associated with the debit
            oResidents.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, _GCTransaction.SecEntityID)
            ' When no entity matches, the ID and name labels keep whatever text they had.
            If oResidents.Count > 0 Then
                oResident = oResidents(0)

                lblID.Text = oResident.ResidentIDString
                lblName.Text = oResident.Name
            End If

            'Write the amount to the report and add amount to grand total 
            If _GCTransaction.Type = libLockdown.Transaction.TransactionType.enumDebitAdjustment Then

                ' Debit adjustments are shown and totalled with the sign flipped, so a WriteAmount
                ' of 2500 adds -2500 to the grand total.
                lblAmount.Text = modGeneral.MoneyFormat(_GCTransaction.WriteAmount * -1)
                _GrandTotal += _GCTransaction.WriteAmount * -1

                ' The original transaction's detail is queried from the database, because only the
                ' debit's own details were preloaded; it supplies the transaction and ACH numbers
                ' for the debit comment.
                _GCOriginalTransactionDetails.DBFind(False, libLockdown.TransactionDetailList.DBFindEnum.ByTransactionID, _GCTransaction.OrigTransactionID)
                oOriginalDetail = _GCOriginalTransactionDetails.Find(libLockdown.TransactionDetailList.FindEnum.ByTransactionID, _GCTransaction.OrigTransactionID)

            Else
                _GrandTotal += _GCTransaction.WriteAmount
                lblAmount.Text = modGeneral.MoneyFormat(_GCTransaction.WriteAmount)
            End If

            lblCardNumber.Text = _GCTransaction.TransactionID

            ' Counts each formatted row, including voided ones and debits.
            _GCTransCount += 1

            'replace comment field based on voided transaction status and debit status
            Select Case True
                ' The first true case wins, so a voided debit adjustment is labelled "Voided
                ' Transaction" and does not need the original detail.
                Case _GCTransaction.IsVoided
                    lblComment.Text = "Voided Transaction"
                Case _GCTransaction.Type = libLockdown.Transaction.TransactionType.enumDebitAdjustment
                    lblComment.Text = "Debit for voided transaction #" & oOriginalDetail.TransactionID & " on ACH #" & oOriginalDetail.AchFundingTransID
                Case Else
                    lblComment.Text = "Deposited By: " & oDetail.DepositorName
            End Select


        End If

    End Sub

    ''' <summary>
    ''' Sets EOF to True once the enumerator runs out, which ends the detail section; no row is
    ''' formed without a prior successful MoveNext.
    ''' </summary>
    Private Sub GiftCardACH_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        If _GCTransactionEnumerator.MoveNext Then
            _GCTransaction = _GCTransactionEnumerator.Current
            eArgs.EOF = False
        Else
            eArgs.EOF = True

        End If
    End Sub

    Private Sub GiftCardACH_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        ' Resets the counter so a rerun of the report numbers its pages from 1 again.
        _iPageNumber = 0
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)


    End Sub

    Private Sub GiftCardACH_ReportFooter(sender As Object, e As EventArgs) Handles ReportFooter.Format

        ' Runs after every detail row, so the total and count cover the whole list.
        lblTotalFTR.Text = MoneyFormat(_GrandTotal)

        lblResidentCount.Text = _GCTransCount & " Gift Card Transaction(s)"


    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Counts the page here, so the header of page N sees N-1.
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "

        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page header is always shown; later ones follow the user's show-header/footer
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        ' An empty subtitle hides its label instead of showing a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

End Class
