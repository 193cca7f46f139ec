' Builds a balance-sheet style report over a filtered set of accounts, which are fed one row at a
' time from an enumerator instead of from a bound data source. Setting Accounts applies the filter
' and sort and creates that enumerator, so it must be assigned before the report runs. FetchData
' advances the enumerator and fills the grouping fields, and Detail adds each printable balance,
' optionally reduced by changes since SinceDate, to a sub-account total. Each group footer then
' adds its total into the next level and zeroes its own: sub-account to account, account to the
' type's debit or credit total, and type to the grand totals printed in the report footer.
Imports libLockdown

Partial Public Class rptBalanceSheet

   ''' <summary>
   ''' Public field also exposed by the Accounts property; only assignment through the property
   ''' applies the filter and creates the enumerator.
   ''' </summary>
   Public _Accounts As New AccountList
   Private _Account As Account
   ''' <summary>
   ''' Created in the Accounts setter and consumed only by FetchData, so FetchData needs Accounts to
   ''' have been set first.
   ''' </summary>
   Private _AccountEnumerator As AccountList.AccountsEnumerator
   Private _Funds As New FinancialEntityList
   Private _Journal As JournalEntry
   ''' <summary>
   ''' Running totals form a chain: each footer adds its level into the next one up, then resets its
   ''' own to zero.
   ''' </summary>
   Private _SubAccountTotal As Long
   Private _AccountTotal As Long
   Private _TypeDBTotal As Long
   Private _TypeCRTotal As Long
   Private _DBTotal As Long
   Private _CRTotal As Long
   ''' <summary>
   ''' Copies of the last printed account's attributes, captured in Detail so the group footers can
   ''' label totals without keeping the account object.
   ''' </summary>
   Private _IsDBAccount As Boolean
   Private _LastAcctNumber As Long
   Private _LastSubAcctKey As Long
   Private _LastEntityID As Long
   Private _LastBankAccountID As Integer

   Private BankAccounts As New BankAccountList
   Private CashDrawers As New CashDrawerList
   Private SiteFunds As New FinancialEntityList
   Private Vendors As New FinancialEntityList
   Private CustomerSites As New FinancialEntityList
   Private Products As New ProductList

   ''' <summary>
   ''' Filled at ReportStart only when UseSinceDate is set; Detail subtracts its per-account change
   ''' from each balance.
   ''' </summary>
   Private _AccountChanges As New clDatabase.AccountChanges

   Private _bShowSubAccounts As Boolean = True
   Private _bUseSinceDate As Boolean
   Private _SinceDate As Date
   ''' <summary>
   ''' Incremented in the page footer, so a page header that sees 0 is formatting the first page.
   ''' </summary>
   Private _iPageNumber As Long = 0

   Private _sTitle As String = ""
   Private _sSubTitle As String = ""

   Public Property SinceDate() As Date
      Get
         Return _SinceDate
      End Get
      Set(ByVal Value As Date)
         _SinceDate = Value
      End Set
   End Property

   Public Property UseSinceDate() As Boolean
      Get
         Return _bUseSinceDate
      End Get
      Set(ByVal Value As Boolean)
         _bUseSinceDate = Value
      End Set
   End Property


   Public Property ShowSubAccounts() As Boolean
      Get
         Return _bShowSubAccounts
      End Get
      Set(ByVal Value As Boolean)
         _bShowSubAccounts = Value
      End Set
   End Property

   Public Property Accounts() As AccountList
      Get
         Return _Accounts
      End Get
      Set(ByVal Value As AccountList)
         _Accounts = Value

         Dim sFilter As String
         Dim sSort As String

         ' Filter to display only the 1000, 1100, 1050, 2100 and 2000 accounts
         sFilter = "AccountNumber = " & AccountList.AccountType.ASSET_BANK_ACCOUNT & " OR AccountNumber = 1100 OR AccountNumber = " & AccountList.AccountType.ASSET_CASH_IN_TRANSIT & " OR AccountNumber = 2100 OR AccountNumber = " & AccountList.AccountType.LIAB_RESIDENT_BALANCES
         ' Sort order matches the grouping field order (Type, AccountNumber, SubAccountKey,
         ' EntityID) so that each group's rows arrive contiguously.
         sSort = "Type ASC, AccountNumber ASC, SubAccountKey ASC, EntityID ASC"
         _Accounts.ActivateFilter(sFilter, sSort, DataViewRowState.CurrentRows)

         _AccountEnumerator = _Accounts.GetLockedEnumerator()
      End Set

   End Property

   Public Property Title() As String
      Get
         Return _sTitle
      End Get
      Set(ByVal Value As String)
         _sTitle = Value
         ' The title also names the report document.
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

   Public Sub New()
      MyBase.New()

      'This call is required by the designer.
      InitializeComponent()
      ' Fund list used by Detail to decide whether a zero-balance account belongs to an inactive
      ' fund.
      _Funds.DBFind(True, FinancialEntityList.DBFindEnum.ALL, 0)

   End Sub

   Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

      'Set the page number
      _iPageNumber += 1
      Call ReportFooterSettings(lblSiteName)

      ' Set the page number
      lblPage.Text = "Page " & _iPageNumber & " of "

      ' Set print date
      lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
   End Sub


   Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

      ' Reset so that running the report again restarts page numbering.
      _iPageNumber = 0
      ' Lookup lists passed to GetAccountSubGroupName when naming sub-accounts; the entity lists
      ' are each selected by an entity group number.
      BankAccounts.DBFind(BankAccountList.DBFindEnum.All, 0, True)
      CashDrawers.DBFind(CashDrawerList.DBFindEnum.All, 0, True)
      SiteFunds.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 2)
      Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 3)
      CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 5)
      Products.DBFind(True, ProductList.DBFindEnum.All, 0)


      ' Load AccountChange Object
      If _bUseSinceDate Then
         ' The since-date must be set before the changes are loaded.
         _AccountChanges.SinceDate = _SinceDate
         _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 0)
         _AccountChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)
      End If

      ' With sub-accounts hidden, the sub-account header and footer collapse and the account
      ' footer carries debit/credit header labels instead.
      If _bShowSubAccounts Then
         gfSubAccount.Visible = True
         lblAccountDBTotalHDR.Visible = False
         lblAccountCRTotalHDR.Visible = False
         gfAccount.Visible = True
      Else
         ghSubAccount.Visible = False
         gfSubAccount.Visible = False
         lblAccountDBTotalHDR.Visible = True
         lblAccountCRTotalHDR.Visible = True
         gfAccount.Visible = True
         ghAccount.Visible = False
         lblTotalLabel.Visible = False
         Line2.Visible = False

      End If

      FormatHeader(Me.ReportHeader)
      FormatPageFooter(Me.PageFooter)
      FormatPageHeader(Me.PageHeader)

   End Sub

   Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

      lblTitlePerPage.Text = _sTitle
      ' The first page always shows its header; later pages follow the user's report header/footer
      ' option.
      If _iPageNumber = 0 Then
         PageHeader.Visible = True
      Else
         PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
      End If

      ' Only page headers after the first make the per-page title visible.
      If _iPageNumber > 0 Then lblTitlePerPage.Visible = True

   End Sub

   Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
      lblTitle.Text = _sTitle
      If _sSubTitle.Length > 0 Then
         lblSubTitle.Text = _sSubTitle
         lblSubTitle.Visible = True
      Else
         lblSubTitle.Visible = False
      End If

   End Sub

   Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

      Dim lBalance As Long
      Dim bIsFundAccount As Boolean = True

      ' Reset on every detail row, because a zero-balance 2100 row below may have hidden the
      ' footer.
      gfSubAccount.Visible = _bShowSubAccounts

      If Not _Account Is Nothing Then

         ' For example, a balance of 5000 with a recorded change of 1200 since the date prints as
         ' 3800.
         lBalance = _Account.Balance - _AccountChanges.GetBalanceChangeByID(_Account.AccountID, _Account.IsDebitBalance)

         ' Zero balances are checked against their fund. bIsFundAccount starts True, so a nonzero
         ' balance, or an entity with no matching fund, is always printed and summed.
         If lBalance = 0 Then

            ' Suppress printing of empty subaccounts for 2100(Due From Schools) accounts
            If _Account.AccountNumber = 2100 Then gfSubAccount.Visible = False
            Dim Fund As FinancialEntity = _Funds.Find(_Account.EntityID)
            If Not Fund Is Nothing Then
               ' An inactive fund's zero-balance account is skipped: it is not printed or added to
               ' totals, and the captured Last* values keep the previous account's values.
               bIsFundAccount = Fund.IsActive
            End If
         End If

         If bIsFundAccount Then

            lblDetailBalance.Text = MoneyFormat(lBalance)

            _SubAccountTotal += lBalance

            '  Store certain attributes of this account for use in the groupfooters.
            '  We have to assign them here because storing this particular account itself
            '  would hold onto it in memory forever.
            _IsDBAccount = IsDebitBalance(_Account)
            _LastAcctNumber = _Account.AccountNumber
            _LastSubAcctKey = _Account.SubAccountKey
            _LastEntityID = _Account.EntityID
            _LastBankAccountID = _Account.BankAccountID
         End If
      End If

   End Sub

   ''' <summary>
   ''' Feeds the report one account per call; setting EOF to True ends the detail loop.
   ''' </summary>
   Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
      '  If we can move forward in the enumerator...
      If _AccountEnumerator.MoveNext() Then

         '  Set the EOF flag to false
         eArgs.EOF = False

         '  Assign the item to a class variable
         _Account = _AccountEnumerator.Current

         ' Fill the required fields
         Me.Fields("Type").Value = _Account.Type
         Me.Fields("AccountNumber").Value = _Account.AccountNumber

         Select Case _Account.AccountNumber
            ' For bank, cash-in-transit, cash-drawer and over/short accounts the sub-account group
            ' breaks on BankAccountID, so each bank account gets its own subtotal.
            Case AccountList.AccountType.ASSET_BANK_ACCOUNT, AccountList.AccountType.ASSET_CASH_IN_TRANSIT,
                  AccountList.AccountType.ASSET_CASH_DRAWER, AccountList.AccountType.EXPENSE_CASH_OVERSHORT

               Me.Fields("SubAccountKey").Value = _Account.BankAccountID
            Case Else
               Me.Fields("SubAccountKey").Value = _Account.SubAccountKey
         End Select

         Me.Fields("EntityID").Value = _Account.EntityID
      Else
         '  No more records, so indicate end of the file
         eArgs.EOF = True
         ' Clearing the account makes the header handlers' null checks skip work once the data has
         ' run out.
         _Account = Nothing
      End If

   End Sub

   ''' <summary>
   ''' The fields must be registered here before FetchData assigns their values.
   ''' </summary>
   Private Sub rptReconcile_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize

      ' Add Fields
      Me.Fields.Add("Type")
      Me.Fields.Add("AccountNumber")
      Me.Fields.Add("SubAccountKey")
      Me.Fields.Add("EntityID")

   End Sub

   Private Sub ghType_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ghType.Format
      If Not _Account Is Nothing Then
         lblTypeName.Text = _Account.Type.ToString()
      End If
   End Sub

   Private Sub ghAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ghAccount.Format
      If Not _Account Is Nothing Then
         lblAccountNumber.Text = _Account.AccountNumber
         lblAccountName.Text = _Accounts.GetAccountTypeGroupName(_Account.AccountNumber)
      End If
   End Sub

   ''' <summary>
   ''' Bank, cash-in-transit and 1100 accounts go to the credit column and every other account
   ''' number to the debit column; gfAccount uses this choice.
   ''' </summary>
   Private Function IsDebitBalance(Account As Account) As Boolean
      Select Case Account.AccountNumber

         Case AccountList.AccountType.ASSET_BANK_ACCOUNT, AccountList.AccountType.ASSET_CASH_IN_TRANSIT,
            1100
            Return False
         Case Else
            Return True
      End Select

   End Function

   ''' <summary>
   ''' Labels come from the values captured in Detail rather than from _Account.
   ''' </summary>
   Private Sub gfSubAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gfSubAccount.Format

      ' Write the fields
      lblSubAccountNumber2.Text = _LastSubAcctKey
      lblSubAccountName2.Text = _Accounts.GetAccountSubGroupName(_LastAcctNumber, _LastSubAcctKey, _LastEntityID, _LastBankAccountID,
                                                                       CashDrawers, SiteFunds, Vendors, CustomerSites, Products)
      lblSubTotal.Text = MoneyFormat(_SubAccountTotal)

      ' Rolls the subtotal up. For example, sub-accounts of 300 and 200 leave _AccountTotal at 500
      ' before the account footer.
      _AccountTotal += _SubAccountTotal
      _SubAccountTotal = 0
   End Sub

   Private Sub gfAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gfAccount.Format

      ' Set the name of the last created record
      lblAccountName2.Text = _Accounts.GetAccountTypeGroupName(_LastAcctNumber)

      ' Without sub-account rows, the account number itself labels the total line.
      If Not _bShowSubAccounts Then lblTotalLabel.Text = _LastAcctNumber

      ' The account total goes into exactly one of the two type totals, and only the matching
      ' column label is shown.
      If _IsDBAccount Then

         lblAccountCRTotal.Visible = False
         lblAccountDBTotal.Visible = True
         lblAccountDBTotal.Text = MoneyFormat(_AccountTotal)
         _TypeDBTotal += _AccountTotal
      Else
         lblAccountCRTotal.Visible = True
         lblAccountDBTotal.Visible = False
         lblAccountCRTotal.Text = MoneyFormat(_AccountTotal)
         _TypeCRTotal += _AccountTotal

      End If

      _AccountTotal = 0

   End Sub

   ''' <summary>
   ''' Prints the type's debit and credit totals, adds them to the grand totals, and clears them for
   ''' the next type group.
   ''' </summary>
   Private Sub gfType_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles gfType.Format

      lblTypeDBTotal.Text = MoneyFormat(_TypeDBTotal)
      lblTypeCRTotal.Text = MoneyFormat(_TypeCRTotal)
      _DBTotal += _TypeDBTotal
      _CRTotal += _TypeCRTotal
      _TypeDBTotal = 0
      _TypeCRTotal = 0

   End Sub

   Private Sub ghSubAccount_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ghSubAccount.Format
      If Not _Account Is Nothing Then
         ' Shows SubAccountKey even when the group was formed on BankAccountID.
         lblSubAccountNumber.Text = _Account.SubAccountKey
         lblSubAccountName.Text = _Accounts.GetAccountSubGroupName(_Account.AccountNumber, _Account.SubAccountKey, _Account.EntityID, _Account.BankAccountID,
                                                                    CashDrawers, SiteFunds, Vendors, CustomerSites, Products)
      End If
   End Sub


   ''' <summary>
   ''' Grand totals hold the sum of every type footer that has formatted.
   ''' </summary>
   Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
      ' Format the DB/CR Total at the bottom of the report
      lblDBTotal.Text = MoneyFormat(_DBTotal)
      lblCRTotal.Text = MoneyFormat(_CRTotal)
   End Sub

End Class
