' Builds a bank-analysis section report that lists transactions grouped by category and then by
' product, with a count and an amount total for each group. The report is unbound: DataInitialize
' registers two fields, and FetchData steps an enumerator that is created when Transactions is
' assigned. FetchData copies each transaction's Qty and ProductID into those fields and keeps the
' current record in _Transaction, which every Format handler reads. ReportStart first reclassifies
' voids dated after EndDate as processed, so this must run before any record is fetched.
' Detail_Format adds to two pairs of running sums, and each group footer prints its pair and
' resets it.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown

Public Class rptBankAnalysisDetails
    Private _Entities As FinancialEntityList = New FinancialEntityList
    Private _Transactions As TransactionList = New TransactionList
    Private _Transaction As Transaction
    ''' <summary>
    ''' Created only in the Transactions setter, so Transactions must be assigned before the report
    ''' runs; FetchData advances it once per record.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' The Total pair holds sums for the current category and the unprefixed pair for the current
    ''' product sub-group; Detail_Format increments both pairs together, and each is cleared by its
    ''' own footer.
    ''' </summary>
    Private _TotalAmountProcessed As Long = 0
    Private _TotalCountProcessed As Integer = 0
    Private _AmountProcessed As Long = 0
    Private _CountProcessed As Integer = 0
    Private _StartDate As Date
    Private _EndDate As Date
    ''' <summary>
    ''' Flips after every visible detail row, so rows alternate between light grey and white.
    ''' </summary>
    Private _Shade As Boolean = False
    ''' <summary>
    ''' Stays 0 until the first page footer formats, which lets PageHeader_Format tell the first
    ''' page apart.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' These numbers are compared directly against Transaction.Qty, which FetchData also uses as
    ''' the Category field value.
    ''' </summary>
    Public Enum TransactionCategory
        ChecksWithdrawalsProcessed = 0
        ChecksWithdrawalsVoided = 1
        DepositsCreditsProcessed = 2
        DepositsCreditsVoided = 3
    End Enum

    Public Property StartDate As Date
        Get
            Return _StartDate
        End Get
        Set(value As Date)
            _StartDate = value
        End Set
    End Property

    Public Property EndDate As Date
        Get
            Return _EndDate
        End Get
        Set(value As Date)
            _EndDate = value
        End Set
    End Property

    Public Property Transactions As TransactionList
        Get
            Return _Transactions
        End Get
        Set(value As TransactionList)
            _Transactions = value
            ' Assigning a new list also replaces the enumerator, so the next run starts from that
            ' list's first record.
            _TransactionEnumerator = _Transactions.GetEnumerator
        End Set
    End Property

    Public Property Entities As FinancialEntityList
        Get
            Return _Entities
        End Get
        Set(value As FinancialEntityList)
            _Entities = value
        End Set
    End Property

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also names the report document, in addition to feeding the header label.
            Me.Document.Name = value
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

    ''' <summary>
    ''' Changes Qty on the caller's Transaction objects. A void recorded after the range end did not
    ''' exist during the range, so it is reported as processed. For example, Qty 1 with DateVoided
    ''' one day after EndDate becomes Qty 0. The test is strictly greater, so a void at exactly
    ''' EndDate stays voided. Running it again changes nothing, because reclassified items no longer
    ''' match.
    ''' </summary>
    Private Sub PrepareTransactionData()
        ' Go through transactions that are voided, but that were voided after the Banking Date Range End Date
        For Each oTransaction As Transaction In _Transactions
            If oTransaction.Qty = TransactionCategory.ChecksWithdrawalsVoided AndAlso oTransaction.DateVoided > _EndDate Then
                oTransaction.Qty = TransactionCategory.ChecksWithdrawalsProcessed
            End If
            If oTransaction.Qty = TransactionCategory.DepositsCreditsVoided AndAlso oTransaction.DateVoided > _EndDate Then
                oTransaction.Qty = TransactionCategory.DepositsCreditsProcessed
            End If
        Next
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The counter is incremented before the label is built, so the first footer reads "Page
        ' 1".
        Me._iPageNumber += 1
        ReportFooterSettings(Me.lblSiteName)
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
        Me.lblPrintTime.Text = "at " & Date.Now.ToShortTimeString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        ' Must come before any FetchData call so the Category field values reflect the
        ' reclassified Qty.
        Call PrepareTransactionData()
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' The first page always shows its header; later pages follow the user's
        ' ShowReportHeaderFooter option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        ' An empty subtitle hides the box so it takes no visible text in the header.
        If _sSubTitle.Length > 0 Then
            Me.txtSubTitle.Text = _sSubTitle
            Me.txtSubTitle.Visible = True
        Else
            Me.txtSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' FetchData sets _Transaction to Nothing at the end of data, so a format call after that
        ' does nothing.
        If _Transaction Is Nothing Then Exit Sub
        ' Reclaimed transactions are hidden and return before the counters, so they add nothing to
        ' any count, total, or shading change.
        If _Transaction.IsReclaimed Then
            Me.Detail.Visible = False
            Exit Sub
        Else
            Me.Detail.Visible = True
        End If
        _CountProcessed += 1
        _TotalCountProcessed += 1
        _AmountProcessed += _Transaction.WriteAmount
        _TotalAmountProcessed += _Transaction.WriteAmount

        ' Checks are identified by check number and all other types by transaction ID.
        If _Transaction.Type = Transaction.TransactionType.Check Then
            Me.lblNumber.Text = _Transaction.CheckNumber
        Else
            Me.lblNumber.Text = _Transaction.TransactionID
        End If
        Me.lblDate.Text = _Transaction.DatePosted.ToString("MM/dd/yyyy")
        Me.lblTime.Text = _Transaction.DatePosted.ToString("HH:mm:ss")
        ' A positive entity ID is looked up in Entities. Resident entities get a generic label,
        ' other entities show their name, and an ID of zero or less gets the fixed label.
        If _Transaction.PrimaryEntityID > 0 Then
            Dim oEntity As FinancialEntity = _Entities.Find(_Transaction.PrimaryEntityID)
            If oEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                Me.txtFund.Text = "Inmate"
            Else
                Me.txtFund.Text = oEntity.Name
            End If
        Else
            Me.txtFund.Text = "CDC"
        End If
        Me.lblAmount.Text = _Transaction.WriteAmount
        Me.txtComment.Text = _Transaction.CommentOrig
        ' Products from WithdrawalCheck up to, but not including, DebitRelease,
        ' and the matching Void range, also show the payee on a second line. This depends on the
        ' order of the BankAnalysisTypes values.
        If (_Transaction.ProductID >= BankAnalysisTypes.WithdrawalCheck AndAlso _
            _Transaction.ProductID < BankAnalysisTypes.DebitRelease) OrElse _
            (_Transaction.ProductID >= BankAnalysisTypes.WithdrawalCheckVoid AndAlso _
            _Transaction.ProductID < BankAnalysisTypes.DebitReleaseVoid) Then
            Me.txtComment.Text &= vbCrLf & _Transaction.PayableTo
        End If

        ' The amount is shown in money format.
        Me.lblAmount.Text = MoneyFormat(_Transaction.WriteAmount)
        If _Shade Then
            Me.Detail.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
        Else
            Me.Detail.BackColor = System.Drawing.Color.White
        End If
        ' Toggling happens only for rows that passed the reclaimed check, so hidden rows do not
        ' break the alternation.
        _Shade = Not _Shade
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' Fetch data
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
            ' These field values are what the engine compares between records to decide where
            ' category and product groups break.
            Me.Fields("Category").Value = _Transaction.Qty
            Me.Fields("SubCategory").Value = _Transaction.ProductID
        Else
            ' no more records in recordset, so indicate to activereports engine
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub


    ''' <summary>
    ''' At header time _Transaction holds the first record of the new group. A Qty outside 0 to 3
    ''' leaves the previous caption in place.
    ''' </summary>
    Private Sub CategoryHeader_Format(sender As Object, e As EventArgs) Handles CategoryHeader.Format
        If _Transaction.Qty = TransactionCategory.ChecksWithdrawalsProcessed Then
            Me.lblCategory.Text = "Checks/Withdrawals Processed:"
        ElseIf _Transaction.Qty = TransactionCategory.ChecksWithdrawalsVoided Then
            Me.lblCategory.Text = "Checks/Withdrawals Voided:"
        ElseIf _Transaction.Qty = TransactionCategory.DepositsCreditsProcessed Then
            Me.lblCategory.Text = "Deposits/Credits Processed:"
        ElseIf _Transaction.Qty = TransactionCategory.DepositsCreditsVoided Then
            Me.lblCategory.Text = "Deposits/Credits Voided:"
        End If
    End Sub

    ''' <summary>
    ''' The Void products reuse the same captions. Because the group key is ProductID, they still
    ''' form separate groups that carry the same heading.
    ''' </summary>
    Private Sub SubCategoryHeader_Format(sender As Object, e As EventArgs) Handles SubCategoryHeader.Format
        ' Each product value maps to one caption. A ProductID not listed here leaves the label
        ' text from the previous group.
        If _Transaction.ProductID = BankAnalysisTypes.WithdrawalCheck Then
            Me.lblSubCategory.Text = "Withdrawal - Check"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.ReceivableDisbursementCheck Then
            Me.lblSubCategory.Text = "Receivable Disbursement Check"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.CommissaryCheck Then
            Me.lblSubCategory.Text = "Sales Check to Commissary"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.ReleaseCheck Then
            Me.lblSubCategory.Text = "Close - Check"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.DebitRelease Then
            Me.lblSubCategory.Text = "Close - Payment Card ACH"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.OtherWithdrawals Then
            Me.lblSubCategory.Text = "Withdrawal - Other"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.CashCheckMODeposit Then
            Me.lblSubCategory.Text = "Deposit - Cash/Check/MO"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.OtherDeposits Then
            Me.lblSubCategory.Text = "Deposit - Other"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.OtherCredits Then
            Me.lblSubCategory.Text = "Credit - Other"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.WithdrawalCheckVoid Then
            Me.lblSubCategory.Text = "Withdrawal - Check"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.ReceivableDisbursementCheckVoid Then
            Me.lblSubCategory.Text = "Receivable Disbursement Check"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.CommissaryCheckVoid Then
            Me.lblSubCategory.Text = "Sales Check to Commissary"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.ReleaseCheckVoid Then
            Me.lblSubCategory.Text = "Close - Check"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.DebitReleaseVoid Then
            Me.lblSubCategory.Text = "Close - Payment Card ACH"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.OtherWithdrawalsVoid Then
            Me.lblSubCategory.Text = "Withdrawal - Other"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.CashCheckMODepositVoid Then
            Me.lblSubCategory.Text = "Deposit - Cash/Check/MO"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.OtherDepositsVoid Then
            Me.lblSubCategory.Text = "Deposit - Other"
        ElseIf _Transaction.ProductID = BankAnalysisTypes.OtherCreditsVoid Then
            Me.lblSubCategory.Text = "Credit - Other"
        End If

    End Sub


    ''' <summary>
    ''' Shows the category's accumulated count and amount, then clears them so the next category
    ''' starts from zero.
    ''' </summary>
    Private Sub CategoryFooter_Format(sender As Object, e As EventArgs) Handles CategoryFooter.Format
        Me.lblCategoryCount.Text = _TotalCountProcessed
        Me.lblCategoryAmount.Text = MoneyFormat(_TotalAmountProcessed)
        _TotalCountProcessed = 0
        _TotalAmountProcessed = 0
    End Sub

    Private Sub SubCategoryFooter_Format(sender As Object, e As EventArgs) Handles SubCategoryFooter.Format
        ' Same as the category footer, but for the product sub-group sums.
        Me.lblSubCategoryCount.Text = _CountProcessed
        Me.lblSubCategoryAmount.Text = MoneyFormat(_AmountProcessed)
        _CountProcessed = 0
        _AmountProcessed = 0
    End Sub

    ''' <summary>
    ''' Registers the field names that FetchData writes to for every record.
    ''' </summary>
    Private Sub rptBankAnalysis_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        ' Add Fields to the Fields collection
        Me.Fields.Add("Category")
        Me.Fields.Add("SubCategory")
    End Sub
End Class
