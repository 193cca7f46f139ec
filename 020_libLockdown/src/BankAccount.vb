Imports libLockdown.ResidentBalanceType

Public Class BankAccount
    Inherits TableBase
    Implements ISecurityItem
    Protected _row As clDatabase.dsBankAccounts.BankAccountsRow
    ''' <summary>
    ''' This uses its own dataset. The other constructors wrap an existing row or add a row to a
    ''' given dataset.
    ''' </summary>
    Public Sub New()
        'This is for a new account
        NewPrep()
        Dim ds As New clDatabase.dsBankAccounts
        NewData(ds)
        NewPost()
    End Sub
    Public Sub New(ByRef row As clDatabase.dsBankAccounts.BankAccountsRow)
        'This for when you already have the row to be used to create the class
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub
    Public Sub New(ByRef ds As clDatabase.dsBankAccounts)
        'This is for a new record
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub
    Public Sub NewData(ByRef ds As clDatabase.dsBankAccounts)
        _row = ds.BankAccounts.NewBankAccountsRow
        _Baserow = _row
        _row.BankAccountName = "Checking"
        _row.BankAccountNumber = "0"
        _row.LedgerReference = 0
        _row.AllowedUserID = 0
        _row.InterestFundID = 0
        _row.InterestDistributionType = InterestDistributionMethods.Absolute
        _row.InterestDonationFundID = 0
        _row.ACHOnly = False
        _row.Routing = String.Empty
        _row.FacilityCheckPrintInfo = String.Empty
        _row.BankCheckPrintInfo = String.Empty
        _row.MicrAccount = String.Empty
        _row.DateLocked = "1900-01-01 00:00:00.000"
        ' The new row is added to the table at once, so it is part of the dataset before any
        ' property is set.
        ds.BankAccounts.AddBankAccountsRow(_row)
    End Sub
    'Beginning of properties -----------------
    Public ReadOnly Property BankAccountID() As Long
        Get
            Return _row.BankAccountID
        End Get
    End Property
    Public Property AccountNumber() As Long
        Get
            ' The number is stored as text and read with CLng, so the column must hold only
            ' digits. The default "0" does.
            Return CLng(_row.BankAccountNumber)
        End Get
        Set(ByVal Value As Long)
            _row.BankAccountNumber = TruncateStringForDB(_row, "BankAccountNumber", Value, False)
        End Set
    End Property
    Public Property Routing() As String
        Get
            Return _row.Routing
        End Get
        Set(ByVal Value As String)
            _row.Routing = TruncateStringForDB(_row, "Routing", Value, False)
        End Set
    End Property
    Public Property MicrAccount() As String
        Get
            Return _row.MicrAccount
        End Get
        Set(ByVal Value As String)
            _row.MicrAccount = TruncateStringForDB(_row, "MicrAccount", Value, False)
        End Set
    End Property
    Public Property AccountName() As String
        Get
            ' The name is trimmed on read but stored as given.
            Return _row.BankAccountName.Trim
        End Get
        Set(ByVal Value As String)
            _row.BankAccountName = TruncateStringForDB(_row, "BankAccountName", Value)
        End Set
    End Property
    Public ReadOnly Property LedgerReference() As Integer
        Get
            Return _row.LedgerReference
        End Get
    End Property
    Public ReadOnly Property PrimaryAccount() As Account
        Get
            'Formerly known as cashaccount.  This is the main account on the bank account. 
            'The original design allows for multiple accounts on the bank account to be created but 
            'this is not an exposed feature at this time. If you change this design (naming the primaryaccount here) you 
            'will have to relpace all references to the .cashaccount property with the basic account service.
            Accounts.ActivateFilter("AccountNumber = " & AccountList.AccountType.ASSET_BANK_ACCOUNT)
            Dim a As Account = Accounts(0)
            Accounts.DeactivateFilter()
            Return a
        End Get
    End Property
    Public ReadOnly Property CashInTransitAccount() As Account
        Get
            'Cash in transit is an account that holds money that has been taken from transactions but has not arrived in the
            'bank account that is moved in when a CIT report is run.  This account exists on each bank account.
            Accounts.ActivateFilter("AccountNumber = " & AccountList.AccountType.ASSET_CASH_IN_TRANSIT)
            Dim a As Account = Accounts(0)
            Accounts.DeactivateFilter()
            Return a
        End Get
    End Property
    Public ReadOnly Property Accounts() As AccountList
        Get
            If _Accounts Is Nothing Then LoadAccounts()
            Return (_Accounts)
        End Get
    End Property
    Public Property AllowedUserID() As Integer Implements ISecurityItem.AllowedUserID
        Get
            Return (_row.AllowedUserID)
        End Get
        Set(ByVal Value As Integer)
            _row.AllowedUserID = Value
        End Set
    End Property
    Public Property InterestFundID() As Integer
        Get
            Return (_row.InterestFundID)
        End Get
        Set(ByVal value As Integer)
            _row.InterestFundID = value
        End Set
    End Property
    Public Property InterestDistributionMethod() As InterestDistributionMethods
        Get
            Return (CType(_row.InterestDistributionType, InterestDistributionMethods))
        End Get
        Set(ByVal value As InterestDistributionMethods)
            _row.InterestDistributionType = CType(value, Integer)
        End Set
    End Property
    Public Property InterestDonationFundID() As Integer
        Get
            Return _row.InterestDonationFundID
        End Get
        Set(ByVal value As Integer)
            _row.InterestDonationFundID = value
        End Set
    End Property
    Public Property LastCheckNumber() As Integer
        Get
            ' The last check number is kept in user options keyed by BankAccountID, not in
            ' this row. Saving the row does not store it.
            Return GlobalSettings.UserOptions.CheckNumberLast(BankAccountID)
        End Get
        Set(ByVal value As Integer)
            GlobalSettings.UserOptions.SetLastCheckNumber(value, BankAccountID)
        End Set
    End Property
    Public Property ACHOnly() As Boolean
        Get
            Return _row.ACHOnly
        End Get
        Set(ByVal value As Boolean)
            _row.ACHOnly = value
        End Set
    End Property
    Public Property FacilityCheckPrintInfo() As String
        Get
            Return _row.FacilityCheckPrintInfo
        End Get
        Set(ByVal value As String)
            _row.FacilityCheckPrintInfo = TruncateStringForDB(_row, "FacilityCheckPrintInfo", value, False)
        End Set
    End Property
    Public Property BankCheckPrintInfo() As String
        Get
            Return _row.BankCheckPrintInfo
        End Get
        Set(ByVal value As String)
            _row.BankCheckPrintInfo = TruncateStringForDB(_row, "BankCheckPrintInfo", value, False)
        End Set
    End Property
    Public Property DateLocked() As Date
        Get
            Return _row.DateLocked
        End Get
        Set(ByVal value As Date)
            _row.DateLocked = value
        End Set
    End Property
    'End of properties -----------------
    Protected Overrides Sub Validate()
        ' An empty name is rejected before save.
        If (_row.BankAccountName.Length < 1) Then Throw New ArgumentException("Bank Account name must be specified.")
    End Sub

    Protected Overrides Sub DBNewPrep()

    End Sub
    ''' <summary>
    ''' This runs after the row is inserted, so BankAccountID is set. The four ledger accounts
    ''' share the row's LedgerReference and join this object's transaction.
    ''' </summary>
    Protected Overrides Sub DBNewPost()
        Dim mdatabase As clDatabase.Database
        mdatabase = GlobalSettings.Database

        Dim acclist As New AccountList
        'The cash account.
        Dim acc As Account = acclist.NewAccount(AccountList.AccountType.ASSET_BANK_ACCOUNT, _row.LedgerReference, CStr(_row.LedgerReference), _row.BankAccountID)
        acc.Transaction = Me.Transaction
        acc.DBNew()

        'The cash in transit account.
        acc = acclist.NewAccount(AccountList.AccountType.ASSET_CASH_IN_TRANSIT, _row.LedgerReference, CStr(_row.LedgerReference), _row.BankAccountID)
        acc.Transaction = Me.Transaction
        acc.DBNew()

        'The bank account interest account
        acc = acclist.NewAccount(AccountList.AccountType.INCOME_BANK_ACCOUNT, _row.LedgerReference, CStr(_row.LedgerReference), _row.BankAccountID)
        acc.Transaction = Me.Transaction
        acc.DBNew()

        'The bank account fees account
        acc = acclist.NewAccount(AccountList.AccountType.EXPENSE_BANK_ACCOUNT, _row.LedgerReference, CStr(_row.LedgerReference), _row.BankAccountID)
        acc.Transaction = Me.Transaction
        acc.DBNew()

        'Make a default check group
        Dim newCheckGroup As New CheckGroup
        newCheckGroup.BankAccountID = Me.BankAccountID
        newCheckGroup.GroupName = "Default"
        ' The default check group starts with LastCheck 999.
        newCheckGroup.LastCheck = 999
        newCheckGroup.DBNew()
    End Sub
    'Generates the update sql for data sent to the function
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.BankAccounts.DataAdapter, rows)

    End Sub
    'Loads the accounts into the collection for the specific bank account in question -- only access with a read lock
    Public Sub LoadAccounts()
        If (_Accounts Is Nothing) Then
            _Accounts = New AccountList
        End If

        ' Only the bank and cash in transit accounts are loaded. Those are the two that
        ' PrimaryAccount and CashInTransitAccount filter for. The interest and fees accounts
        ' made in DBNewPost are not in this list.
        _Accounts.DBFindAccount(True, AccountList.AccountType.ASSET_BANK_ACCOUNT, Nothing, Nothing, _row.LedgerReference, _row.BankAccountID)
        _Accounts.DBFindAccount(False, AccountList.AccountType.ASSET_CASH_IN_TRANSIT, Nothing, Nothing, _row.LedgerReference, _row.BankAccountID)

    End Sub
    Public Function GetRegisterBalance(ByVal OnDate As Date) As Long
        'This function backs up the register balance and calculates what
        'should have been balanced on that day for the bank account.
        Dim acctChanges As New clDatabase.AccountChanges()
        'Will get the balance of the cash account because all transactions go through this account.
        LoadAccounts()
        Dim acct As Account = Me.PrimaryAccount
        acctChanges.SinceDate = OnDate
        acctChanges.LoadChangesByAccountID(GlobalSettings.Database, True, acct.AccountID)
        acctChanges.LoadChangesByAccountNumber(GlobalSettings.Database)
        ' The balance on OnDate is the current balance minus the changes since then. Example:
        ' a balance of 5000 with 1200 of changes since OnDate gives 3800. IsDebitBalance sets
        ' the sign of the change.
        Dim CurrentBalance As Long = acct.Balance - acctChanges.GetBalanceChangeByID(acct.AccountID, acct.IsDebitBalance)
        Return (CurrentBalance)
    End Function

    Enum InterestDistributionMethods
        Donation
        Absolute
    End Enum
    ''' <summary>
    ''' Holds the fraction of a unit dropped when one resident's interest share is floored.
    ''' </summary>
    Private Class LeftoverCents
        Implements IComparable
        Public EntityID As Long
        Public Cents As Decimal
        Public Sub New(ByVal EntityID As Long, ByVal Cents As Decimal)
            Me.EntityID = EntityID
            Me.Cents = Cents
        End Sub
        ''' <summary>
        ''' The sort order puts the largest leftover fraction first. On equal fractions the
        ''' higher EntityID comes first, so the order is fixed for the same inputs. Comparing
        ''' with any other type throws.
        ''' </summary>
        Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
            'Compares cents and entity
            If Not obj.GetType Is GetType(LeftoverCents) Then Throw New Exception("LeftoverCents may only be compared to LeftoverCents")
            If CType(obj, LeftoverCents).Cents < Cents Then
                Return (-1)
            ElseIf CType(obj, LeftoverCents).Cents > Cents Then
                Return (1)
            ElseIf CType(obj, LeftoverCents).Cents = Cents AndAlso CType(obj, LeftoverCents).EntityID < EntityID Then
                Return (-1)
            ElseIf CType(obj, LeftoverCents).Cents = Cents AndAlso CType(obj, LeftoverCents).EntityID > EntityID Then
                Return (1)
            Else
                Return (0)
            End If
        End Function
    End Class
    Private _Accounts As AccountList
    ''' <summary>
    ''' Overload without a user comment.
    ''' </summary>
    Public Function InterestDistribution(ByVal InterestAmount As Integer, ByVal Comment As String, ByVal GUIDReference As String) As Long
        Return (InterestDistribution(InterestAmount, "", Comment, GUIDReference))
    End Function
    Public Function InterestDistribution(ByVal InterestAmount As Integer, ByVal UserComment As String, ByVal Comment As String, ByVal GUIDReference As String) As Long
        Dim ents As New FinancialEntityList
        Dim ent As FinancialEntity
        Dim entAmount As New Hashtable
        Dim leftoverList As New ArrayList
        ' UserComment is prepended with no separator. The two-argument overload passes an
        ' empty UserComment.
        Comment = UserComment & Comment

        Dim totalpayments As Integer
        Dim donationAmount As Integer
        Dim totalIntWithEntityBalance As Integer
        Dim LeftoverPayments As Integer
        'Here we want to disburse the interest for a bank account
        If Not GlobalSettings.AccountCache Is Nothing Then Throw New ApplicationException("AccountCache Concurrency problem.")
        Try
            'Do some setup of global variables to improve speed when doing a lot of other operations
            Dim al As New AccountList
            al.DBFind(True, AccountList.DBFindEnum.All, 0)
            GlobalSettings.AccountCache = al

            'Need to determine the total amount to distribute -- find entities with a balance.
            If InterestAmount = 0 Then Throw New Exception("Interest amount must be greater than zero.")
            ents.DBFind(True, FinancialEntityList.DBFindEnum.WithSavingsBalanceForBankAccountID, BankAccountID)
            If ents.Count = 0 Then Throw New Exception("There are no residents with savings balances.")
            For Each ent In ents
                totalIntWithEntityBalance += ent.GetResidentAccountBalance(ResidentBalanceTypeEnum.Savings, BankAccountID)
                totalIntWithEntityBalance += ent.GetResidentAccountBalance(ResidentBalanceTypeEnum.SavingsSecondary, BankAccountID)
                totalIntWithEntityBalance += ent.GetResidentAccountBalance(ResidentBalanceTypeEnum.SavingsMedical, BankAccountID)

            Next
            ' Balance units per one unit of interest. Example: savings balances of 100000 in
            ' total and InterestAmount 250 give 400, so a resident holding 30000 is due 30000
            ' / 400 = 75.
            Dim interestPerCent As Decimal = CDec(totalIntWithEntityBalance) / CDec(InterestAmount)

            'Calculate the amounts that according to the %balance algorithm have not exactly evenly divided $ amounts.
            'There will be a difference between the sum of these integers and the interest amount that will be distributed to
            'leftovers according to the % amounts left over by the algorithm.
            Dim entBalance As Integer
            For Each ent In ents
                entBalance = ent.GetResidentAccountBalance(ResidentBalanceTypeEnum.Savings, BankAccountID)
                entBalance += ent.GetResidentAccountBalance(ResidentBalanceTypeEnum.SavingsSecondary, BankAccountID)
                entBalance += ent.GetResidentAccountBalance(ResidentBalanceTypeEnum.SavingsMedical, BankAccountID)
                ' Each share is floored, and the dropped fraction is kept for the leftover
                ' pass. Example: three residents with 100 each and InterestAmount 10 give 30
                ' per unit, so each is due 3.333. Each is paid 3, the total is 9, and 1 unit
                ' plus three fractions of .333 remain.
                Dim intamount As Decimal = CDec(entBalance) / interestPerCent
                entAmount.Add(ent.EntityID, Math.Floor(intamount))
                totalpayments += CInt(entAmount(ent.EntityID))
                leftoverList.Add(New LeftoverCents(ent.EntityID, intamount - Math.Floor(intamount)))
            Next
            ' The floored shares can't add up to more than InterestAmount in exact arithmetic.
            ' The check stops a negative leftover from reaching the distribution below.
            LeftoverPayments = InterestAmount - totalpayments
            If LeftoverPayments < 0 Then Throw New Exception("Not enough interest to cover the calculated payments.")

            'Now we have to award extra cents according to the selected algorithm
            'Distribute interest
            If LeftoverPayments > 0 Then
                If InterestDistributionMethod = InterestDistributionMethods.Absolute Then
                    ' The leftover units go one at a time, in sorted order. Each fraction is
                    ' below 1 and together they add up to about the leftover, so no resident
                    ' gets more than one extra unit.
                    leftoverList.Sort()
                    For Each entID As LeftoverCents In leftoverList
                        entAmount(entID.EntityID) += 1
                        LeftoverPayments -= 1
                        If LeftoverPayments = 0 Then Exit For
                    Next
                ElseIf InterestDistributionMethod = InterestDistributionMethods.Donation Then
                    ' Under Donation no resident gets an extra unit. The whole leftover is set
                    ' aside for the donation fund.
                    donationAmount = LeftoverPayments
                End If
            End If

            'Create a comboTransaction for the disbursal.

            Try
                ' Everything from the combo transaction down to the cached account save is one
                ' database transaction. Any failure rolls it all back and rethrows to the
                ' outer handler.
                GlobalSettings.Database.JoinTransaction()
                Dim ctrans As New Transaction
                ctrans.BankAccountID = Me.BankAccountID
                ctrans.CommentOrig = Comment
                ctrans.DatePosted = DateNow()
                ctrans.DateWritten = DateNow()
                ctrans.Type = Transaction.TransactionType.ComboTransaction
                ctrans.ComboType = Transaction.ComboTypeEnum.BankInterestDistCombo
                ctrans.IsPosted = True
                ctrans.PrimaryEntityID = Me.InterestFundID
                ctrans.WriteAmount = InterestAmount
                ctrans.ClrAmount = InterestAmount
                If Not GUIDReference Is Nothing AndAlso GUIDReference.Length > 0 Then
                    ctrans.GUIDReference = GUIDReference
                End If
                ' The combo transaction is saved and posted first because every BillInternal
                ' below takes it as its parent.
                ctrans.DBUpdate()

                ctrans.Post(True)
                Dim interestFund As FinancialEntity = GlobalSettings.SiteFunds.Find(Me.InterestFundID)
                ' This check comes after the combo transaction is posted, so a missing
                ' interest fund is undone by the rollback.
                If interestFund Is Nothing Then Throw New Exception("No Interest fund specified on the bank account.")

                'Simulate a transfer from the interest fund to the residents.

                'Create a transfer data table.
                Dim trans As New TransactionList

                For Each ent In ents
                    ' A resident whose floored share is zero and who got no leftover unit gets
                    ' no transaction.
                    If entAmount(ent.EntityID) > 0 Then
                        Dim transID As Long = interestFund.BillInternal(ctrans, ent, entAmount(ent.EntityID), UserComment & vbNewLine & "Bank Interest transferred to main balance", Transaction.BillTypeEnum.InterestPayment, Me.BankAccountID, 0, ctrans.DateWritten, ctrans.DatePosted, "", 0, 0, 0, True, 0, False, False, Nothing, 0, 0)
                        ' The interest is billed to the main balance first. If that balance is
                        ' positive, the same amount then goes on to savings: Savings when
                        ' savings is enabled, otherwise SavingsSecondary.
                        If ent.GetPrimaryAccount(Me.BankAccountID).Balance > 0 Then
                            Dim savingsType As ResidentBalanceTypeEnum
                            If ent.SavingsEnabled Then
                                savingsType = ResidentBalanceTypeEnum.Savings
                            Else
                                savingsType = ResidentBalanceTypeEnum.SavingsSecondary
                            End If
                            ' The bill just created is reloaded by its ID so TransferToSavings
                            ' gets it as the source transaction.
                            trans.DBFind(True, TransactionList.DBFindEnum.TransactionByID, transID)
                            ent.TransferToSavings(GlobalSettings.Database, trans.Item(0), entAmount(ent.EntityID), UserComment & vbNewLine & "Bank interest transferred from balance to savings", True, ctrans.DatePosted, ctrans.DateWritten, "", 0, 0, Me.BankAccountID, False, savingsType)
                        End If
                    End If
                Next

                'We have leftover cents for the donation fund.
                If donationAmount > 0 Then
                    Dim donationfund As FinancialEntity = GlobalSettings.SiteFunds.Find(Me.InterestDonationFundID)
                    If donationfund Is Nothing Then Throw New Exception("No Interest donation fund specified on the bank account.")
                    ' If the donation fund is the interest fund, the leftover is simply left
                    ' where it is.
                    If donationfund.EntityID <> interestFund.EntityID Then 'Transfer from the interest fund to the donation fund -- do not do if same
                        interestFund.BillInternal(ctrans, donationfund, donationAmount, "Leftover Bank Interest Donated", Transaction.BillTypeEnum.InterestPayment, Me.BankAccountID, 0, ctrans.DateWritten, ctrans.DatePosted, "", 0, 0, 0, True, 0, False, False, Nothing, 0, 0)
                    End If
                End If

                ' The cached accounts are saved inside the same transaction, before commit,
                ' and the global is cleared first.
                If Not GlobalSettings.AccountCache Is Nothing Then
                    GlobalSettings.AccountCache = Nothing
                    al.DBSaveReload = False
                    al.DBUpdate()
                End If
                GlobalSettings.Database.CommitTransaction()
            Catch ex3 As Exception
                GlobalSettings.Database.RollbackTransaction()
                Throw
            End Try

        Catch ex2 As Exception
            'Do some cleanup of global variables related to improving speed when doing a lot of other operations
            GlobalSettings.AccountCache = Nothing

            Throw

        End Try

    End Function
    Public Function ConvertBankAccount(ByRef NewBankAccount As BankAccount) As String

        ' The purpose of this code is to preserve the cash on hand in a bank account after a merger or a name change that causes a conversion.
        ' The old bank account is locked, effectively disabling all activity in the account
        ' A new bank account is created and 
        'The old bank account and the new bank account are linked to make the bank account usable again.
        ' Might have to deal with the BAC
        ' Residents are not transferred over.
        ' UserOptions default funds need changing from the old bank account to the new bank account.
        ' Security breaches need fixing.
        ' Did not fix closeout report balance.
        ' Financial interfaces used in this conversion and not permitted do to it safety and integrity concerns.
        ' Over/short accounts transfered into new bank account
        ' Funds cannot be negative.

        'Make sure there are no open transactions in any cashdrawer.
        Dim csd As New CashDrawerList
        csd.DBFind(CashDrawerList.DBFindEnum.ByBankAccountID, BankAccountID)
        For Each cs As CashDrawer In csd
            If cs.UncountedAmount > 0 Then Throw New Exception(cs.Name & " has uncounted transactions.  All cash drawers must be counted before proceeding with this operation.")
        Next
        'Make sure there are no unresolved financial interfaces in this database.
        Dim finIntCol As New FinancialInterfaceList
        finIntCol.DBFind(True, FinancialInterfaceList.DBFindEnum.ByCompleteFlag, 0)
        If finIntCol.Count > 0 Then Throw New Exception("There are incomplete financial interfaces on this database.  These will need to be completed before the operation can continue.")
        'Find all funds in this facility -- but not from a bank account.
        Dim finents As New FinancialEntityList
        finents.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        Dim debitCardFund As FinancialEntity = finents.Find(GlobalSettings.UserOptions.DebitAgencyFundID())
        Dim OverShortFund As FinancialEntity = finents.Find(GlobalSettings.UserOptions.OverShortEntityID())
        Dim WRDDebitCardFund As FinancialEntity = finents.Find(GlobalSettings.UserOptions.WorkReleaseDirectDepositDebitCardFundID())
        Dim debitAmount As Long = 0
        Dim wrdDebitAmount As Long = 0
        ' Before the old account is renamed and locked, the debit card liability balance on it
        ' is moved into Over/Short. Positive and negative balances go in opposite directions.
        ' The same amounts are moved back on the new bank account near the end.
        If Not IsNothing(debitCardFund) AndAlso Not IsNothing(OverShortFund) Then
            Dim debitAcc As Account = debitCardFund.GetAccounts.Find(AccountList.AccountType.LIAB_FUND_BALANCE, debitCardFund, Nothing, Nothing, BankAccountID)
            debitAmount = debitAcc.Balance
            If debitAmount > 0 Then
                debitCardFund.BillInternal(Nothing, OverShortFund, debitAmount, "Moving money to Over/Short for Bank Account Conversion", Transaction.BillTypeEnum.SalesFees, BankAccountID)
            ElseIf debitAmount < 0 Then
                OverShortFund.BillInternal(Nothing, debitCardFund, Math.Abs(debitAmount), "Moving money from Over/Short for Bank Account Conversion", Transaction.BillTypeEnum.SalesFees, BankAccountID)
            End If
        End If
        If Not IsNothing(WRDDebitCardFund) AndAlso Not IsNothing(OverShortFund) Then
            Dim wrdDebitAcc As Account = WRDDebitCardFund.GetAccounts.Find(AccountList.AccountType.LIAB_FUND_BALANCE, WRDDebitCardFund, Nothing, Nothing, BankAccountID)
            wrdDebitAmount = wrdDebitAcc.Balance
            If wrdDebitAmount > 0 Then
                WRDDebitCardFund.BillInternal(Nothing, OverShortFund, wrdDebitAmount, "Moving money to Over/Short for Bank Account Conversion", Transaction.BillTypeEnum.SalesFees, BankAccountID)
            ElseIf wrdDebitAmount < 0 Then
                OverShortFund.BillInternal(Nothing, WRDDebitCardFund, Math.Abs(wrdDebitAmount), "Moving money from Over/Short for Bank Account Conversion", Transaction.BillTypeEnum.SalesFees, BankAccountID)
            End If
        End If

        ' The old account is renamed with "Old" and the current timestamp, and DateLocked is
        ' set. It is saved before the drawers and funds are moved.
        Me.AccountName = "Old " & AccountName & " " & DateNow.ToString
        Me.DateLocked = Date.Now
        DBUpdate()
        For Each cs As CashDrawer In csd
            'Duplicate the cash drawers in the new account.
            Dim ncs As CashDrawer = cs.DuplicateDrawer
            ncs.BankAccountID = NewBankAccount.BankAccountID
            cs.Name &= " OLD " & DateNow.ToString
            ' The suffix is added only when a kiosk code is set, so blank codes stay blank.
            If cs.KioskCode <> String.Empty Then cs.KioskCode &= " OLD " & DateNow.ToString
            cs.AllowedUserID = 1
            cs.DBUpdate()
            ncs.DBUpdate()
            cs.ReplaceCashDrawerSettings(ncs.CashDrawerID)
            cs.DBUpdate()
        Next
        'Replace the bank account in all funds.
        For Each fi As FinancialEntity In finents
            ' The primary and savings bank account references are each swapped separately.
            ' Funds not on this account are untouched, and all are saved in one batch.
            If fi.PrimaryBankAccountID = BankAccountID Then fi.PrimaryBankAccountID = NewBankAccount.BankAccountID
            If fi.PrimarySavingsBankAccountID = BankAccountID Then fi.PrimarySavingsBankAccountID = NewBankAccount.BankAccountID
        Next
        finents.DBSaveReload = False
        finents.DBUpdate()


        'Replace this bank account in all of the restrictions that have our name.
        'Make sure to convert primary saving bank account in restrictions.
        'Make sure that we are assigned to the new bank account.
        Dim rcol As New RestrictionList
        rcol.dbfind(RestrictionList.DBFindEnum.ByName, "BANK ACCOUNT OVERRIDE")
        ' Only the first restriction with this name is repointed.
        If rcol.Count > 0 Then
            rcol(0).PrimaryBankAccountID = NewBankAccount.BankAccountID
            rcol(0).PrimarySavingsBankAccountID = NewBankAccount.BankAccountID
            rcol(0).DBUpdate()
        Else
            'If we are using restrictions but the override isn't set up we need to set it up here and assign all the users to the 
            'new bank account.

            Dim newRes As New Restriction
            Dim newResRule As New RestrictionRule
            newRes.PrimaryBankAccountID = NewBankAccount.BankAccountID
            newRes.PrimarySavingsBankAccountID = NewBankAccount.BankAccountID
            newRes.IsManualAssign = False
            newRes.IsAutoAssign = True
            newRes.Name = "BANK ACCOUNT OVERRIDE"
            newRes.DBUpdate()
            newResRule.RestrictionID = newRes.RestrictionID
            newResRule.DBUpdate()
        End If


        'Change the bank account in UserOptions.
        'If the bank account to conver was specified as a trust bank account id, we must convert it here.
        If GlobalSettings.UserOptions.BankAccountIDTrustFund = BankAccountID Then GlobalSettings.UserOptions.BankAccountIDTrustFund = NewBankAccount.BankAccountID

        'Do not convert the user options for the default bank accunts -- this is a user setting and should not be automagically changed by the software.

        'Create the report for the Budgets that have spent 
        Dim ents As New FinancialEntityList
        Dim report As String = String.Empty
        ents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)
        ents.ActivateFilter("", "Name ASC")
        For Each ent As FinancialEntity In ents
            Dim al As AccountList = ent.GetAccounts
            Dim acc As Account = al.Find(AccountList.AccountType.LIAB_FUND_BALANCE, ent, Nothing, Nothing, BankAccountID)
            If acc.Balance < 0 Then
                report &= ent.Name & vbCrLf
            End If
        Next
        ' This reverses the move made before the lock, with the same amount and the direction
        ' flipped, on the new bank account. The debit card balance ends up on the new account.
        If Not IsNothing(debitCardFund) AndAlso Not IsNothing(OverShortFund) Then
            If debitAmount > 0 Then
                OverShortFund.BillInternal(Nothing, debitCardFund, debitAmount, "Moving money from Over/Short for Bank Account Conversion", Transaction.BillTypeEnum.SalesFees, NewBankAccount.BankAccountID)
            ElseIf debitAmount < 0 Then
                debitCardFund.BillInternal(Nothing, OverShortFund, Math.Abs(debitAmount), "Moving money to Over/Short for Bank Account Conversion", Transaction.BillTypeEnum.SalesFees, NewBankAccount.BankAccountID)
            End If
        End If
        If Not IsNothing(WRDDebitCardFund) AndAlso Not IsNothing(OverShortFund) Then
            If wrdDebitAmount > 0 Then
                OverShortFund.BillInternal(Nothing, WRDDebitCardFund, wrdDebitAmount, "Moving money from Over/Short for Bank Account Conversion", Transaction.BillTypeEnum.SalesFees, NewBankAccount.BankAccountID)
            ElseIf wrdDebitAmount < 0 Then
                WRDDebitCardFund.BillInternal(Nothing, OverShortFund, Math.Abs(wrdDebitAmount), "Moving money to Over/Short for Bank Account Conversion", Transaction.BillTypeEnum.SalesFees, NewBankAccount.BankAccountID)
            End If
        End If
        ' An empty string is returned when no fund is negative. Otherwise a header, after two
        ' line breaks, comes before the list.
        If report <> String.Empty Then
            report = vbCrLf & vbCrLf & "The following funds have a negative balance:" & vbCrLf & report
        End If

        Return report

    End Function


End Class
