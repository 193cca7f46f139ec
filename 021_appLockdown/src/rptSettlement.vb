' Builds a settlement report for one sweep or credit settlement transaction, with one detail row
' per resident. Assigning SweepTransaction loads the related child transactions and their
' residents, sorted by SSN string. ActiveReports then raises FetchData to step through those
' residents. The Detail handler sorts each resident's grandchild transactions into primary,
' savings and voluntary savings amounts and adds them to report-wide totals, which the report
' footer prints. SweepTransaction must be set before the report runs, because the header, Fetch
' and Detail handlers all read the state it builds.
Imports DDCssLib
Imports GrapeCity.ActiveReports
Imports libLockdown
Imports libLockdown.AccountList
Imports libLockdown.BankAccount
Imports libLockdown.Globals
Imports libLockdown.JournalEntry
Imports libLockdown.JournalList
Imports libLockdown.Transaction
Imports libLockdown.TransactionDetail
Imports libLockdown.TransactionList
Imports libLockdown.TransactionDetailList
Imports libLockdown.BankAccountList
Imports libLockdown.FinancialEntity
Imports libLockdown.FinancialEntityList

Public Class rptSettlement

#Region " Properties "
   Dim _sTitle As String = ""
   Property Title() As String
      Get
         Return _sTitle
      End Get
      Set(ByVal Value As String)
         _sTitle = Value
      End Set
   End Property
   Dim _sSubTitle As String = ""
   Property SubTitle() As String
      Get
         Return _sSubTitle
      End Get
      Set(ByVal Value As String)
         _sSubTitle = Value
      End Set
   End Property
   ''' <summary>
   ''' Also used as the loop variable in the setter and in Detail, so after either runs it holds the
   ''' last transaction iterated, not the one assigned.
   ''' </summary>
   Dim _SweepTransaction As Transaction
   Dim _SweepTransactions As New TransactionList
   Dim _Residents As New FinancialEntityList
   Dim _Resident As FinancialEntity
   Dim _ResidentEnumerator As FinancialEntityList.EntityEnumerator
   Dim _iPageNumber As Integer = 0
   Dim _TotalPrimary As Long = 0
   Dim _TotalSavings As Long = 0
   Dim _SettlementRcpt As Boolean = False
   Dim _SettlementTransaction As Transaction

   Property SweepTransaction() As Transaction
      Get
         Return _SweepTransaction
      End Get
      Set(ByVal Value As Transaction)
         _SweepTransaction = Value
         ' The assigned transaction is kept here because the loops below overwrite
         ' _SweepTransaction; the report header reads this copy.
         _SettlementTransaction = Value
         'this is for paying off credit accounts.  This gets the debit transaction.
         If _SweepTransaction.Type = libLockdown.Transaction.TransactionType.CreditSettlementReceipt Then
            _SettlementRcpt = True
         End If
         ' This loads the children of the assigned transaction; every DBFind call made after this
         ' one in the setter depends on this result.
         _SweepTransactions.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, _
          _SweepTransaction.TransactionID)
         If Not _SettlementRcpt Then
            ' For a debit sweep, the first DebitCredit child replaces the list with its own
            ' children, and the loop stops there.
            For Each _SweepTransaction In _SweepTransactions
               If _SweepTransaction.Type = libLockdown.Transaction.TransactionType.DebitCredit Then
                  _SweepTransactions.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, _
                       _SweepTransaction.TransactionID)
                  Exit For
               End If
            Next
         End If
         ' Each DBFind below passes False, unlike the other calls, after this explicit Clear, so
         ' residents are gathered across every sweep transaction.
         _Residents.Clear()
         For Each _SweepTransaction In _SweepTransactions
            _Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, _
             _SweepTransaction.PrimaryEntityID)
         Next
         ' Sorting by SSN string sets the order of detail rows; the enumerator taken afterwards is
         ' what Fetch walks.
         _Residents.ActivateFilter("", "SSNString ASC", DataViewRowState.CurrentRows)
         _ResidentEnumerator = _Residents.GetEnumerator
      End Set
   End Property
#End Region
   
   Private Sub rptSettlement_Header(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    ReportHeader.Format
      Dim _BankAccounts As New BankAccountList
      Dim _ToTransactionDetails As New TransactionDetailList
      Dim _ToTransactionDetail As TransactionDetail
      Dim _blnOrig As Boolean = False

      Dim _FromTransaction As Transaction = Nothing
      Dim _TransactionList As New TransactionList
      ' Details are looked up on the settlement transaction first; if it has none, the original
      ' transaction's details are used and _blnOrig records that choice.
      _ToTransactionDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, _
       _SettlementTransaction.TransactionID)
      If _ToTransactionDetails.Count = 0 Then
         _ToTransactionDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, _
             _SettlementTransaction.OrigTransactionID)
         _blnOrig = True
      End If
      ' Only the first detail is used; its TargetBankAccountID supplies the "to" account.
      _ToTransactionDetail = _ToTransactionDetails.Item(0)
      If _blnOrig Then
         _TransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _
          _SettlementTransaction.OrigTransactionID)
         _FromTransaction = _TransactionList.Item(0)
      End If


      ' The "from" account comes from the original transaction when its details were used,
      ' otherwise from the settlement transaction itself.
      If _blnOrig Then
         _BankAccounts.DBFind(True, BankAccountList.DBFindEnum.ByID, _
          _FromTransaction.BankAccountID, True)
      Else
         _BankAccounts.DBFind(True, BankAccountList.DBFindEnum.ByID, _
          _SettlementTransaction.BankAccountID, True)
      End If
      ' False here keeps the "from" account already loaded, so index 0 is the source and index 1
      ' the target.
      _BankAccounts.DBFind(False, BankAccountList.DBFindEnum.ByID, _
       _ToTransactionDetail.TargetBankAccountID, True)

      lblTitle.Text = _sTitle
      ' When only one account row is present, its name is shown as both source and target.
      If _BankAccounts.Count > 1 Then
         lblSubTitle.Text = _sSubTitle & vbCrLf & "From " & _BankAccounts.Item(0).AccountName & " to " & _
          _BankAccounts.Item(1).AccountName
      Else
         lblSubTitle.Text = _sSubTitle & vbCrLf & "From " & _BankAccounts.Item(0).AccountName & " to " & _
          _BankAccounts.Item(0).AccountName
      End If
   End Sub

   Private Sub rptSettlement_Footer(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    ReportFooter.Format
      ' Footer totals are the running sums accumulated by each Detail pass.
      lblCreditMainFTR.Text = MoneyFormat(_TotalPrimary)
      lblCreditSavingsFTR.Text = MoneyFormat(_TotalSavings)
      lblVolSavingsFTR.Text = MoneyFormat(_TotalVolSavings)
   End Sub

   Dim _TotalVolSavings As Long = 0
   Dim _Shade As Boolean = False
   ''' <summary>
   ''' Runs once per fetched resident and sorts that resident's grandchild transactions into three
   ''' amounts. OpeningCollected goes to savings or voluntary savings by the bill type of its
   ''' children. A Fee goes the same way by the sub-account of the journal behind its first child,
   ''' and Fee or ManualAdjustment entries without children go to the main balance. Other types are
   ''' ignored.
   ''' </summary>
   Private Sub rptSettlement_Detail(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    Detail.Format
      Dim _tempSweepTransaction As Transaction
      Dim _SweepTransactionDetails As New TransactionList
      Dim _TotalSavingsLocal As Long = 0
      Dim _RemainderOpg As Long = 0
      Dim _TotalVolSavingsLocal As Long = 0

      If Not _Resident Is Nothing Then
         lblName.Text = _Resident.Name
         'set filter to see sweep transactions for this resident
         _SweepTransactions.ActivateFilter("PrimaryEntityID = " & _Resident.EntityID, "", DataViewRowState.CurrentRows)
         'for each transaction for this resident, find opening collected transactions
         For Each _SweepTransaction In _SweepTransactions
            ' Each of the resident's sweep transactions is expanded into its children, filtered by
            ' the PrimaryEntityID row filter set just above.
            _SweepTransactionDetails.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, _
             _SweepTransaction.TransactionID)
            For Each _tempSweepTransaction In _SweepTransactionDetails
               'if this is an opening collected, add amount to savings or voluntary savings
               If _tempSweepTransaction.Type = libLockdown.Transaction.TransactionType.OpeningCollected Then
                  Dim _AccountSavingsTransactions As New TransactionList
                  _AccountSavingsTransactions.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, _
                   _tempSweepTransaction.TransactionID)
                  ' The parent's ClrAmount is added once per child, so with 500 cleared and one
                  ' SavingsMain child, savings rises by 500; two children would add it twice.
                  For Each _AccountSavingsTransaction As Transaction In _AccountSavingsTransactions
                     If _AccountSavingsTransaction.BillType = libLockdown.Transaction.BillTypeEnum.SavingsMain Then
                        _TotalSavingsLocal += _tempSweepTransaction.ClrAmount
                     Else
                        _TotalVolSavingsLocal += _tempSweepTransaction.ClrAmount
                     End If
                  Next
               ElseIf _tempSweepTransaction.Type = libLockdown.Transaction.TransactionType.Fee Or _
                _tempSweepTransaction.Type = libLockdown.Transaction.TransactionType.ManualAdjustment Then
                  Dim _feeTransaction As New TransactionList
                  ' Only Fee loads children; a ManualAdjustment leaves the list empty and falls
                  ' through to the main-balance remainder.
                  If _tempSweepTransaction.Type = libLockdown.Transaction.TransactionType.Fee Then
                     _feeTransaction.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, _
                        _tempSweepTransaction.TransactionID)
                  End If
                  If _feeTransaction.Count > 0 Then
                     Dim _feeJournal As New JournalList
                     _feeJournal.DBFind(True, JournalList.DBFindEnum.ByTransactionID, _
                     _feeTransaction.Item(0).TransactionID)
                     If _feeJournal.Count > 0 Then
                        Dim _feeAccount As New AccountList
                        ' The account is taken from the second journal entry of the fee's first
                        ' child transaction.
                        _feeAccount.DBFind(True, AccountList.DBFindEnum.AccountID, _
                           _feeJournal.Item(1).AccountID)
                        If _feeAccount.Count > 0 Then
                           ' SubAccountKey 2 sends the fee to savings; any other key sends it to
                           ' voluntary savings.
                           If _feeAccount.Item(0).SubAccountKey = 2 Then
                              _TotalSavingsLocal += _tempSweepTransaction.ClrAmount
                           Else
                              _TotalVolSavingsLocal += _tempSweepTransaction.ClrAmount
                           End If
                        End If
                     End If
                  Else
                     _RemainderOpg += _tempSweepTransaction.ClrAmount
                  End If
               End If
            Next
         Next

         lblCreditMain.Text = MoneyFormat(_RemainderOpg)
         lblCreditSavings.Text = MoneyFormat(_TotalSavingsLocal)
         lblVoluntarySavings.Text = MoneyFormat(_TotalVolSavingsLocal)
         ' Row values are added to report-wide totals only when a resident is present, so hidden
         ' rows add nothing.
         _TotalPrimary += _RemainderOpg
         _TotalSavings += _TotalSavingsLocal
         _TotalVolSavings += _TotalVolSavingsLocal

      Else
         Detail.Visible = False
      End If
      ' Row shading is applied to every Detail pass, including hidden ones.
      Detail.BackColor = GetReportRowColor(Detail, _Shade)
   End Sub

   Private Sub rptSettlement_PageFooter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    PageFooter.Format
      lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
      ReportFooterSettings(lblSiteName)
      ' The page number is the count kept by the page header handler; the total comes from
      ' txtPageCount.
      lblPage.Text = "Page " & _iPageNumber & " of " & txtPageCount.Text
      If _iPageNumber = 0 Then
         PageHeader.Visible = True
      Else
         ' Page header visibility is forced on while the counter is 0 and otherwise follows the
         ' user's header/footer option.
         PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
      End If
   End Sub

   Private Sub rptSettlement_PageHeader(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    PageHeader.Format
      ' Counts pages as each page header formats; the title repeats only from page 2 onward.
      _iPageNumber += 1
      If _iPageNumber > 1 Then
         lblTitlePerPage.Visible = True
         lblTitlePerPage.Text = _sTitle
      Else
         lblTitlePerPage.Visible = False
      End If
      ' Debit sweeps relabel the balance columns; credit settlement receipts keep the designer's
      ' headings.
      If Not _SettlementRcpt Then
         lblCreditMainHDR.Text = "Debit Main Balance"
         lblSavingsHDR.Text = "Debit Savings Balance"
      End If
   End Sub

   Private Sub rptSettlement_Fetch(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
      ' Each FetchData call advances to the next sorted resident for one detail row; EOF ends the
      ' detail section when none remain.
      If _ResidentEnumerator.MoveNext Then
         _Resident = _ResidentEnumerator.Current
         eArgs.EOF = False
      Else
         eArgs.EOF = True
      End If
   End Sub

   Private Sub rptSettlement_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
      ' Shared formatting is applied to the report header, page footer and page header before any
      ' section formats.
      FormatHeader(Me.ReportHeader)
      FormatPageFooter(Me.PageFooter)
      FormatPageHeader(Me.PageHeader)
   End Sub

End Class
