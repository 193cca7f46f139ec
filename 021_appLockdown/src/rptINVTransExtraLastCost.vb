' Builds a GrapeCity section report that lists the inventory transactions of one product, one
' detail row per transaction, with their adjusted quantities totalled in the report footer.
' Setting Transactions creates the enumerator that FetchData advances and loads the customer,
' vendor and user lists used for names, so it must be assigned before the report runs. FetchData
' puts each transaction in _Transaction, Detail_Format fills the row from it and adds to
' _TotalAmount, and ReportFooter_Format prints that sum. AccountType sets the balance column
' heading and tells BalanceAfter which accounts to use, and BalanceAfter reads Product and
' Journal.
Imports libLockdown

Public Class rptINVTransExtraLastCost
    Private _Transactions As New TransactionList
    Private _Journal As New JournalList
    Private _Transaction As Transaction
    ''' <summary>
    ''' Created only in the Transactions setter; FetchData calls MoveNext on it, so the report
    ''' depends on that setter having run.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _Product As Product
    ''' <summary>
    ''' Reused on every detail row to fetch a parent transaction by ID; only its first item is read.
    ''' </summary>
    Private _tempTransactions As New TransactionList
    Private _CustomersVendors As New FinancialEntityList
    Private _Users As New UserList
    ''' <summary>
    ''' Sum of DisplayAdjustQty over all printed rows; ReportStart does not reset it, only the page
    ''' counter.
    ''' </summary>
    Private _TotalAmount As Long
    Private _AccountType As AccountList.AccountType = AccountList.AccountType.INVENTORY_QTY_ONHAND
    ''' <summary>
    ''' Raised in PageFooter_Format and reset in ReportStart, so PageHeader_Format sees 0 while the
    ''' first page is being built.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Product As Product
        Get
            Return _Product
        End Get
        Set
            _Product = Value
        End Set
    End Property
    Public Property Journal As JournalList
        Get
            Return _Journal
        End Get
        Set(ByVal value As JournalList)
            _Journal = value
        End Set
    End Property
    Public Property Transactions As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As TransactionList)
            _Transactions = value
            _TransactionEnumerator = _Transactions.GetEnumerator
            ' Customers are loaded with a first argument of True and vendors with False, into the
            ' same list, which Detail_Format searches for both groups by PrimaryEntityID.
            _CustomersVendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
            _CustomersVendors.DBFind(False, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)
            _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)  'so we can find inactive users that have permanently set their status to inactive
        End Set
    End Property
    Public Property AccountType As AccountList.AccountType
        Get
            Return _AccountType
        End Get
        Set(ByVal value As AccountList.AccountType)
            _AccountType = value
        End Set
    End Property
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The title is also copied to the document name, not just the header labels.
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

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        ' The text is built from the running page counter, which counts footers formatted so far.
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows the page header; later pages follow the user's
        ' ShowReportHeaderFooter option.
        If Me._iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        If Me._iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
        If _Product IsNot Nothing Then
            txtName.Text = _Product.OrderCode & " : " & _Product.ShortDescription
        End If

        ' Average cost, sales and asset value hide the available column; the other cases leave its
        ' visibility as it was, since this code only ever sets it to False.
        Select Case Me._AccountType
            Case AccountList.AccountType.INVENTORY_AVERAGE_COST
                lblBalanceHdr.Text = "Avg Cost"
                Me.lblAvailableHdr.Visible = False
                Me.lblAvailable.Visible = False
            Case AccountList.AccountType.INCOME_CUSTOMERSITE_SALES
                lblBalanceHdr.Text = "Sales"
                Me.lblAvailableHdr.Visible = False
                Me.lblAvailable.Visible = False
            Case AccountList.AccountType.INVENTORY_QTY_ONHAND
                lblBalanceHdr.Text = "OnHand"
            Case AccountList.AccountType.INVENTORY_QTY_ONORDER
                lblBalanceHdr.Text = "OnOrder"
            Case AccountList.AccountType.ASSET_INVENTORY
                lblBalanceHdr.Text = "Value"
                Me.lblAvailableHdr.Visible = False
                Me.lblAvailable.Visible = False
            Case Else
                lblBalanceHdr.Text = "Amount"
        End Select
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If _Transaction IsNot Nothing Then
            lblAmount.ForeColor = Color.Black
            ' The transaction type picks which of three columns gets the quantity: cash discounts
            ' go to the order column, cancelled pick orders to the backorder column, and every
            ' other type to the amount column.
            Select Case _Transaction.Type
                Case Transaction.TransactionType.CashDiscountGiven, Transaction.TransactionType.CashDiscountReceived, Transaction.TransactionType.CashDiscountGiven_POSDebit, Transaction.TransactionType.CashDiscountReceived_POSDebit,
                     Transaction.TransactionType.CashDiscountGiven_Undeposited, Transaction.TransactionType.CashDiscountReceived_Undeposited, Transaction.TransactionType.CashDiscountGiven_UndepositedPOSDebit, Transaction.TransactionType.CashDiscountReceived_UndepositedPOSDebit
                    lblAmount.Text = ""
                    lblOrderQty.Text = _Transaction.DisplayAdjustQty
                    lblBackorderQty.Text = ""
                Case Transaction.TransactionType.PartialCancelledPickOrderFromSales, Transaction.TransactionType.PartialCancelledPickOrderFromSales_VoidEcheck, Transaction.TransactionType.FullCancelledPickOrderFromSales, Transaction.TransactionType.FullCancelledPickOrderFromSales_VoidEcheck,
                     Transaction.TransactionType.CancelledPickOrderFromMO, Transaction.TransactionType.CancelledPickOrderFromMO_VoidEcheck, Transaction.TransactionType.FullyCancelledPickOrderFromMO, Transaction.TransactionType.FullyCancelledPickOrderFromManOrder_VoidEcheck,
                     Transaction.TransactionType.CancelledPickOrderFromRMA, Transaction.TransactionType.CancelledPickOrderFromRMA_VoidEcheck
                    lblAmount.Text = ""
                    lblOrderQty.Text = ""
                    lblBackorderQty.Text = _Transaction.DisplayAdjustQty
                Case Else
                    lblAmount.Text = _Transaction.DisplayAdjustQty
                    lblOrderQty.Text = ""
                    lblBackorderQty.Text = ""
            End Select

            lblDate.Text = _Transaction.DatePosted.ToShortDateString

            ' Only for ASSET_INVENTORY: on-hand minus backorder as they stood right after this
            ' transaction, both scaled by 100 in BalanceAfter; e.g. on-hand 12 and backorder 2
            ' give 1200 - 200 = 1000.
            Dim dBalanceBefore As Integer
            Select Case Me._AccountType
                Case AccountList.AccountType.ASSET_INVENTORY
                    dBalanceBefore = CInt(BalanceAfter(_Transaction.InventoryID, _Transaction, AccountList.AccountType.INVENTORY_QTY_ONHAND))
                    dBalanceBefore -= CInt(BalanceAfter(_Transaction.InventoryID, _Transaction, AccountList.AccountType.INVENTORY_QTY_BACKORDER))
            End Select


            'use the standard transaction if the AR, AP, or PartialCancelledReceiveOrderFrom__ transaction
            If _Transaction.Type = Transaction.TransactionType.AR Or _Transaction.Type = Transaction.TransactionType.AR_POSDebit Or
                    _Transaction.Type = Transaction.TransactionType.AP Or _Transaction.Type = Transaction.TransactionType.AP_POSDebit Or
                    _Transaction.Type = Transaction.TransactionType.PartialCancelledReceiveOrderFromPurchase Or _Transaction.Type = Transaction.TransactionType.PartialCancelledReceiveOrderFromPurchase_VoidEcheck Or
                    _Transaction.Type = Transaction.TransactionType.CancelOrderReceiveFromRMA Or _Transaction.Type = Transaction.TransactionType.CancelOrderReceiveFromRMA_VoidEcheck Then

                ' For these types the displayed type comes from the parent transaction, loaded by
                ' ParentTransactionID into the shared temp list.
                _tempTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Transaction.ParentTransactionID)
                Dim oTrans As Transaction = _tempTransactions(0)
                lblType.Text = oTrans.DisplayType
            Else
                lblType.Text = _Transaction.DisplayType
            End If

            ' A matching customer or vendor gives the name; otherwise the name comes from the user
            ' who posted the transaction, looked up among all users including inactive ones.
            Dim oEntity As FinancialEntity = _CustomersVendors.Find(_Transaction.PrimaryEntityID)
            If oEntity IsNot Nothing Then
                lblCustomer.Text = oEntity.DisplayName
            Else
                Dim oUser As User = _Users.Find(CInt(_Transaction.UserID))
                lblCustomer.Text = oUser.DisplayName
            End If
            ' Shows the part of CustomerInvoiceReference after its first "-", e.g. "INV-1042"
            ' gives "1042"; with no "-", IndexOf returns -1 and the whole string is shown.
            If _Transaction.Reference > 0 Then lblRef.Text = _Transaction.CustomerInvoiceReference.Substring(_Transaction.CustomerInvoiceReference.IndexOf("-") + 1, _Transaction.CustomerInvoiceReference.Length - _Transaction.CustomerInvoiceReference.IndexOf("-") - 1) Else lblRef.Text = ""
            _TotalAmount += _Transaction.DisplayAdjustQty
        End If
    End Sub

    ''' <summary>
    ''' Gives an account balance as it stood just after the given transaction, times 100. It starts
    ''' from the current balance of each product account whose number equals AccountType and whose
    ''' EntityID matches, or of all entities when InventoryEntityID is 0, then backs out journal
    ''' entries posted later: a later date with a different TransactionID, or the same date with a
    ''' higher TransactionID.
    ''' </summary>
    Private Function BalanceAfter(InventoryEntityID As Integer, Transaction As Transaction, AccountType As AccountList.AccountType) As Decimal
        Dim dTotalCreditAmounts As Decimal = 0
        Dim dTotalDebitAmounts As Decimal = 0
        Dim oJournalEntry As JournalEntry
        Dim sExpression As String
        Dim Balance As Decimal
        Dim oAccount As Account
        Dim oAccounts As AccountList
        ' Accounts are reloaded from the product on every call, so Product must be set before any
        ' detail row needs a balance.
        oAccounts = _Product.LoadAccounts(0)
        For Each oAccount In oAccounts
            If oAccount.AccountNumber = AccountType And (oAccount.EntityID = InventoryEntityID Or InventoryEntityID = 0) Then
                Balance += oAccount.BalancePrecise  'so this is the latest balance as of Now
                'determine Expression applied to Collection
                'At the same time calculate totalDebits - Totalcredits after this point.
                sExpression = "AccountID = '" & oAccount.AccountID.ToString & "' AND ((DatePosted > '" & Transaction.DatePosted.ToString & "' AND TransactionID <> '" & Transaction.TransactionID & "') OR " &
                    "(DatePosted = '" & Transaction.DatePosted.ToString & "' AND TransactionID > '" & Transaction.TransactionID.ToString & "'))"
                For Each oJournalEntry In _Journal
                    If oJournalEntry.AccountID = oAccount.AccountID And ((oJournalEntry.DatePosted > Transaction.DatePosted And oJournalEntry.TransactionID <> Transaction.TransactionID) Or
                                        (oJournalEntry.DatePosted = Transaction.DatePosted And oJournalEntry.TransactionID > Transaction.TransactionID)) Then
                        If oAccount.AccountNumber = AccountType Then
                            ' For a debit-balance account a later debit adds to the amount backed
                            ' out and a later credit subtracts; for a credit-balance account the
                            ' signs flip, so the balance moves back the right way for either kind.
                            If oAccount.IsDebitBalance Then
                                dTotalDebitAmounts += oJournalEntry.DBAmountPrecise
                                dTotalCreditAmounts -= oJournalEntry.CRAmountPrecise
                            Else
                                dTotalDebitAmounts -= oJournalEntry.DBAmountPrecise
                                dTotalCreditAmounts += oJournalEntry.CRAmountPrecise
                            End If
                        End If
                    End If
                Next
            End If
        Next
        ' e.g. current balance 10 and one later debit of 3 on a debit account: 10 - (0 + 3) = 7,
        ' returned as 700.
        Return (Balance - (dTotalCreditAmounts + dTotalDebitAmounts)) * 100
    End Function
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' While the enumerator yields items the report keeps fetching; at the end _Transaction is
        ' set to Nothing, so Detail_Format writes nothing for that last call.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' Prints the quantity total gathered by Detail_Format over every row of the report.
        lblTotalAmount.Text = _TotalAmount
    End Sub



End Class
