' Works out how much money a financial entity (resident, site fund, vendor or customer site) may
' be paid out, and what it owes, by reading its ledger accounts. Release and disbursement amounts
' are built from balance and debt lookups. Debt lookups filter the entity's loaded account list
' with a DataView filter and then clear that filter again. Site funds that may not collect at that
' moment are left out of the debt, using a comma list of their ledger references. Total lookups
' borrow a pooled list from GlobalSettings and hand it back by clearing it and setting PoolLock to
' False.
Imports libDebitCards

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem

#Region " Declarations "

    ''' <summary>
    ''' Gets the calculated amount that will be disbursed when player presses the RELEASE button on the vending unit.
    ''' </summary>
    '''
    Public Function GetReleaseBalance(BankAccountID As Integer, ByRef AmountUnpaid As Integer, IgnoreDebt As Boolean,
                                      IgnoreExcludeFunds As Boolean) As Long
        ' Callers must be residents, because the GetResidentAccountBalance calls below throw for
        ' any other group. This starting value is replaced before it is used.
        Dim releaseBalance As Integer = GetTotalBalance()
        Dim releaseBalanceSavings As Integer
        Dim releaseAmountDebt As Integer
        Dim perDiemBalance As Integer
        Dim MinRelease As Integer = GlobalSettings.UserOptions.MinReleaseBalance
        Dim totalResDebt As Integer = 0
        Dim resbalance As Integer
        Dim resbalance2 As Integer
        Dim resbalance3 As Integer
        ' The exclusion list starts with -1 so that GetTotalDebt's NOT IN clause is never empty.
        ' Funds with ledger references 4 and 7 would give "-1,4,7".
        Dim excludeString As String = "-1"
        Dim excludedAccounts As New FinancialEntityList
        Dim perDiems As PerDiemList

        'Go through accounts that don't permit release collection.
        'Add them to a list for excluding from our balance
        For Each ent As FinancialEntity In GlobalSettings.SiteFunds
            ' When IgnoreExcludeFunds is set, a fund that collects on release is kept even if it
            ' only collects while closed. Funds that do not collect on release are still excluded.
            If IgnoreExcludeFunds AndAlso ent.CollectOnRelease Then Continue For
            If ent.CollectOnlyWhileClosed OrElse Not ent.CollectOnRelease Then
                excludeString &= "," & ent.LedgerReference.ToString()
            End If
        Next

        If Not IgnoreDebt Then
            ' Debt owed to the excluded funds is left out of the total, so only collectible debt
            ' reduces the release amount.
            releaseAmountDebt = GetTotalDebt(excludeString)
        Else
            releaseAmountDebt = 0
        End If

        resbalance = GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, BankAccountID)
        resbalance2 = GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, BankAccountID)
        resbalance3 = GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical, BankAccountID)
        releaseBalanceSavings = GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Main, BankAccountID)
        ' totalResDebt holds the Main balance at this point. It is used later only as the ceiling
        ' when the minimum release is applied.
        totalResDebt = releaseBalanceSavings

        perDiems = New PerDiemList
        ' Only open per diem records for this entity are loaded. The day count comes from the
        ' first record in the list once any record matches this entity, and it is multiplied by
        ' the per-diem self rate.
        perDiems.DBFind(True, PerDiemList.DBFindEnum.OpenByEntityID, EntityID)
        If perDiems.Count > 0 Then
            For Each pd As PerDiem In perDiems
                If pd.PerDiemEntityID = EntityID Then
                    perDiemBalance = perDiems(0).GetDaysCharged() * GlobalSettings.UserOptions.PerDiemSelfRate
                    Exit For
                End If
            Next
        End If

        If AmountUnpaid > 0 Then
            ' A positive value passed in through AmountUnpaid replaces the debt worked out above.
            ' This holds even when IgnoreDebt is True.
            releaseAmountDebt = AmountUnpaid
        End If

        ' Each savings balance whose option is on is pooled with Main to pay the debt. Balances
        ' whose option is off are added back in full after the debt is settled.
        If GlobalSettings.UserOptions.MandatorySavingsPayDebt Then
            releaseBalanceSavings += resbalance
        End If
        If GlobalSettings.UserOptions.VoluntarySavingsPayDebt Then
            releaseBalanceSavings += resbalance2
        End If
        If GlobalSettings.UserOptions.MedicalSavingsPayDebt Then
            releaseBalanceSavings += resbalance3
        End If

        'amount unpaid should be charged to the normal account
        AmountUnpaid = CInt(releaseAmountDebt - releaseBalanceSavings)

        ' Negative means the pooled balance covers the debt, so nothing stays unpaid and the debt
        ' is taken out of the pool. Otherwise the whole pool is used up and AmountUnpaid carries
        ' the shortfall back to the caller.
        If AmountUnpaid < 0 Then
            AmountUnpaid = 0
            releaseBalanceSavings -= releaseAmountDebt
        Else
            releaseBalanceSavings = 0

        End If

        ' Example: Main 1000, mandatory savings 500 (option on), voluntary 200 (option off), debt
        ' 1200, per diem 0. The pool is 1500, AmountUnpaid becomes 0 and the pool leaves 300.
        ' Adding voluntary savings then gives 500.
        releaseBalance = CInt(releaseBalanceSavings - perDiemBalance)

        If GlobalSettings.UserOptions.MandatorySavingsPayDebt = False Then
            releaseBalance += resbalance
        End If
        If GlobalSettings.UserOptions.VoluntarySavingsPayDebt = False Then
            releaseBalance += resbalance2
        End If
        If GlobalSettings.UserOptions.MedicalSavingsPayDebt = False Then
            releaseBalance += resbalance3
        End If


        ' Continuing the example with MinRelease 1000: 500 is below it and Main (1000) reaches it,
        ' so 1000 is returned. If Main were 800, then 800 would be returned.
        If releaseBalance < MinRelease Then
            If totalResDebt >= MinRelease Then
                releaseBalance = MinRelease
            Else
                releaseBalance = totalResDebt
            End If
        End If

        ' A negative or zero result is reported as 0.
        If releaseBalance > 0 Then
            Return releaseBalance

        End If

        Return 0

    End Function
    ''' <summary>
    ''' Gets the current available balance for this entity.
    ''' </summary>
    ''' <param name="BankAccountID">The ID of the bank account to get the balance from.</param>
    Public Function GetMaxDisbursement(BankAccountID As Integer) As Integer
        ' Uses the non-release rules, so only funds that collect only while closed are excluded
        ' from the debt.
        Return GetMaxDisbursement(BankAccountID:=BankAccountID, IgnoreDebt:=False)
    End Function

    ''' <summary>
    ''' Gets the current available balance for this entity.
    ''' </summary>
    ''' <param name="BankAccountID">The ID of the bank account to get the balance from.</param>
    ''' <param name="IgnoreDebt">If true, pretends that this entity owes no money.  (Use with caution as some non-negative fund entities don't want overdrafts.)</param>
    Public Function GetMaxDisbursement(BankAccountID As Integer, IgnoreDebt As Boolean) As Integer
        ' IsRelease False means CollectOnRelease does not affect which funds are excluded.
        Return GetMaxDisbursement(BankAccountID:=BankAccountID, IgnoreDebt:=IgnoreDebt, IsRelease:=False)
    End Function

    ''' <summary>
    ''' Gets the current available balance for this entity.
    ''' </summary>
    ''' <param name="BankAccountID">The ID of the bank account to get the balance from.</param>
    ''' <param name="IgnoreDebt">If true, pretends that this entity owes no money.  (Use with caution as some non-negative fund entities don't want overdrafts.)</param>
    Public Function GetMaxDisbursement(BankAccountID As Integer, IgnoreDebt As Boolean, IsRelease As Boolean) As Integer
        Dim dbal As Long
        Dim excludeString As String = "-1"
        Dim excludedAccounts As New FinancialEntityList
        'Go through accounts that don't permit self collection.
        'Add them to a list for excluding from our balance
        For Each ent As FinancialEntity In GlobalSettings.SiteFunds
            ' A fund that collects only while closed is always excluded. A fund that does not
            ' collect on release is excluded only when IsRelease is True.
            If ent.CollectOnlyWhileClosed OrElse (IsRelease AndAlso Not ent.CollectOnRelease) Then
                excludeString &= "," & ent.LedgerReference.ToString()
            End If
        Next

        If IgnoreDebt Then
            dbal = GetPrimaryAccountBalance(BankAccountID)
        Else
            ' Example: primary balance 500 and collectible debt 800 give -300, which is clamped to
            ' 0 below.
            dbal = GetPrimaryAccountBalance(BankAccountID) - GetTotalDebt(excludeString)
        End If

        ' dbal is a Long, so it is clamped here and then narrowed to Integer for the return value.
        If (dbal < 0) Then dbal = 0
        Return CInt(dbal)
    End Function

    Public Function GetMaxSavingsDisbursement(BankAccountID As Integer, IgnoreDebt As Boolean) As Integer
        ' Non-release rules apply here, as in the two-argument GetMaxDisbursement.
        Return GetMaxSavingsDisbursement(BankAccountID, IgnoreDebt, False)
    End Function

    ''' <summary>
    ''' Gets the current available balance for this entity.
    ''' </summary>
    ''' <param name="BankAccountID">The ID of the bank account to get the balance from.</param>
    ''' <param name="IgnoreDebt">If true, pretends that this entity owes no money.  (Use with caution as some non-negative fund entities don't want overdrafts.)</param>
    ''' <param name="IsRelease">Used to determine if an entity is included in the balance based on pay on release setting.  Release flag set to false by default.</param>
    ''' <remarks>Savings includes mandatory savings, voluntary savings, and medical savings balances.</remarks>
    Public Function GetMaxSavingsDisbursement(BankAccountID As Integer, IgnoreDebt As Boolean, IsRelease As Boolean) As Integer
        Dim dbal As Long
        Dim excludeString As String = "-1"
        dbal = GetPrimaryAccountBalance(BankAccountID)

        ' Only residents have the three savings balances added. For other groups the result
        ' matches GetMaxDisbursement with the same arguments.
        If (EntityGroup = EntityGroupEnum.Resident) Then
            dbal += GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, BankAccountID)
            dbal += GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, BankAccountID)
            dbal += GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical, BankAccountID)
        End If

        'Go through accounts that don't permit self collection.
        'Add them to a list for excluding from our balance
        For Each ent As FinancialEntity In GlobalSettings.SiteFunds
            If ent.CollectOnlyWhileClosed OrElse (IsRelease AndAlso Not ent.CollectOnRelease) Then
                excludeString &= "," & ent.LedgerReference.ToString()
            End If
        Next

        ' Unlike GetReleaseBalance, the savings balances are all added in full, whatever the
        ' savings-pay-debt options say, before debt is subtracted.
        If Not IgnoreDebt Then dbal -= GetTotalDebt(excludeString)

        If (dbal < 0) Then dbal = 0
        Return CInt(dbal)
    End Function

    ''' <summary>
    ''' When PrimaryBankAccountID is 0 it falls back to the cash drawer's bank account. The result
    ''' is whatever the Find on BankAccountsAll returns for that ID.
    ''' </summary>
    Public Function GetPrimaryBankAccount() As BankAccount

        'if no bank account is set for this player, then use
        'the cash drawer's bank account.
        If PrimaryBankAccountID = 0 Then
            Return GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, GlobalSettings.CashDrawer.BankAccountID)
        Else
            Return GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, PrimaryBankAccountID)
        End If

    End Function

    Public Function GetPrimaryAccountBalance(BankAccountID As Integer) As Integer
        Dim acct As Account
        Dim rslt As Long

        ' GetPrimaryAccount throws if no account exists, and it returns a blank Account for an
        ' entity whose EntityID is below 1.
        acct = GetPrimaryAccount(BankAccountID)
        rslt = acct.Balance
        ' The balance is read into rslt before Remove is called on the fetched account.
        acct.Remove()

        Return CInt(rslt)
    End Function

    'Is resident card balance
    Public Function GetVirtualCardBalance() As Integer
        ' The balance comes from a remote debit-card service call. It needs the site and agent
        ' settings from UserOptions, this entity's GUIDRef, and an access token that
        ' WSTokenManager builds from GetCreds.
        Return ModGeneral.GetvirtualCardBalance(GlobalSettings.UserOptions.CreditCardSiteCode, GUIDRef, GlobalSettings.UserOptions.TransysaClientID,
                                                GlobalSettings.UserOptions.TransysaVirtualANI, GlobalSettings.UserOptions.TransysaVirtualAgentNumber,
                                                WSTokenManager.GetServiceAnswerComponents(Of SecureDebitCards.AccessTokenAnswerComponents)(GetCreds()))
    End Function

    Public Function GetPrimaryAccountBalance() As Integer
        ' This uses the entity's own PrimaryBankAccountID, not the cash-drawer fallback that
        ' GetPrimaryBankAccount applies.
        Return GetPrimaryAccountBalance(PrimaryBankAccountID)
    End Function

    Public Function GetTotalBalance() As Integer
        ' Passes 0 as the bank account ID. That 0 goes through to the resident and site-fund
        ' lookups in GetTotalBalance.
        Return GetTotalBalance(0)
    End Function

    Public Function GetResidentAccountBalance(Type As ResidentBalanceType.ResidentBalanceTypeEnum, BankAccountID As Integer) As Integer
        ' Passing Nothing makes the overload below query the database instead of searching a list
        ' the caller already has.
        Return GetResidentAccountBalance(Type, BankAccountID, Nothing)
    End Function

    Public Function GetResidentAccountBalance(Type As ResidentBalanceType.ResidentBalanceTypeEnum, BankAccountID As Integer, SearchAccounts As AccountList) As Integer
        ' Only resident entities have these balance accounts, so any other group raises an
        ' exception.
        If Not Me.EntityGroup = EntityGroupEnum.Resident Then
            Throw New Exception("GetResidentAccountBalance called on a type other than resident.")
        End If

        Dim acct As Account
        Dim acctList As AccountList

        If SearchAccounts Is Nothing Then
            acctList = New AccountList
            ' When several accounts match, only the first one's balance is used.
            acctList.DBFindAccount(True, AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, Type, BankAccountID, False)
            If acctList.Count > 0 Then acct = acctList.Item(0)
        Else
            acct = SearchAccounts.Find(AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, Type, BankAccountID, False)
        End If

        ' A missing account counts as a zero balance rather than an error.
        If acct Is Nothing Then Return 0

        Return CInt(acct.Balance)
    End Function

    ''' <summary>
    ''' No As clause is given, so the sum comes back as Object. BankAccountID 0 is passed, and no
    ''' resident-group check is made.
    ''' </summary>
    Public Function GetTotalResidentBalance2(Type As ResidentBalanceType.ResidentBalanceTypeEnum)
        Dim total As Integer = 0
        ' The list comes from a shared pool. It must be cleared and unlocked before returning, as
        ' the lines below do.
        Dim phList As AccountList = GlobalSettings.GetAccountList()

        'Add all resident balance accounts
        phList.DBFindAccount(False, AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, Type, 0, False)

        Dim acct As Account
        For Each acct In phList
            total += acct.Balance
        Next

        phList.Clear()
        ' Unlocking hands the list back to the pool for the next GetAccountList caller.
        phList.PoolLock = False
        Return total
    End Function

    Public Function GetTotalBalance(BankAccountID As Integer) As Integer
        Dim total As Integer = 0
        Dim phList As AccountList = GlobalSettings.GetAccountList()

        'Add all types of resident accounts.
        If Me.EntityGroup = EntityGroupEnum.Resident Then
            ' Every member of the balance-type enum is looked up. The False first argument is the
            ' same one GetAllResidentSavingsAccounts uses after its first lookup, so each type's
            ' accounts gather in phList.
            For Each ltype As ResidentBalanceType.ResidentBalanceTypeEnum In [Enum].GetValues(GetType(ResidentBalanceType.ResidentBalanceTypeEnum))
                phList.DBFindAccount(False, AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, ltype, BankAccountID, False)
            Next
        ElseIf Me.EntityGroup = EntityGroupEnum.SiteFund Then
            phList.DBFindAccount(False, AccountList.AccountType.LIAB_FUND_BALANCE, Me, Nothing, 0, BankAccountID, False)
        ElseIf Me.EntityGroup = EntityGroupEnum.Vendor Then
            ' Vendor and customer-site lookups pass 0 rather than BankAccountID, so the parameter
            ' has no effect for those groups.
            phList.DBFindAccount(False, AccountList.AccountType.LIAB_VENDOR_PAYABLES, Me, Nothing, 0, 0, False)
        ElseIf Me.EntityGroup = EntityGroupEnum.CustomerSite Then
            phList.DBFindAccount(False, AccountList.AccountType.LIAB_CUSTOMERSITE_PAYABLES, Me, Nothing, 0, 0, False)
        End If

        Dim acct As Account
        For Each acct In phList
            total += acct.Balance
        Next

        ' Clearing and unlocking put the pooled list back in the same state
        ' GetTotalResidentBalance2 leaves it in.
        phList.Clear()
        phList.PoolLock = False
        Return total

    End Function

    Public Function GetCollectAllowanceAccounts() As AccountList
        Dim accts As New AccountList
        ' The fixed account number 88200 selects the accounts, and the list's first argument is
        ' True. GetTotalCollectAllowances looks up the same number.
        accts.DBFindByEntityAcctNumber(True, Me, 88200)

        Return accts
    End Function

    Public Function GetTotalCollectAllowances() As Integer
        ' The message names GetTotalCollectBalance, but it is raised from this method for any
        ' entity that is not a resident.
        If Not (Me.EntityGroup = EntityGroupEnum.Resident) Then
            Throw New Exception("GetTotalCollectBalance is only valid for residents.")
        End If
        Dim total As Integer = 0
        Dim accts As New AccountList

        accts.DBFindAccount(False, 88200, Me, Nothing, 0, 0, False)

        If accts.Count > 0 Then
            ' Only the first matching account's balance is returned. If none match, the result is
            ' 0.
            total = accts.Item(0).Balance
        End If

        Return total

    End Function

    ''' <summary>
    ''' Gets the total resident balance.  Includes savings ( regular, medical, secondary).
    ''' </summary>
    ''' <param name="Type">Indicates the type of balance to return.  <c>ALL</c> all types will be summed.  <c>MAIN</c> regular, everything but vol./med. savings.</param>
    Public Function GetTotalResidentBalance(Type As ResidentBalanceType.ResidentBalanceTypeEnum)
        ' With no As clause the method returns Object, which holds the Integer total.
        Dim total As Integer = 0
        Dim phList As AccountList

        If Not (Me.EntityGroup = EntityGroupEnum.Resident) Then
            Throw New Exception("GetTotalResidentbalance called on an entity that is not a resident.")
        End If

        'Add all balance types for resident
        phList = GlobalSettings.GetAccountList()
        ' BankAccountID 0 is passed, so the list covers the resident's accounts for the requested
        ' type.
        phList.DBFindAccount(False, AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, Type, 0, False)

        'Search for any accounts paid off with VISA card.  For DEMO mode the amount is stored in balance table,
        'for live the amount is stored on a VISA card.
        For Each bal As Account In phList
            Dim ba As BankAccount = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, bal.BankAccountID)

            ' In VB, And binds tighter than AndAlso. This reads as: the bank account exists
            ' AndAlso (it is ACHOnly And the type is Main). Any other account adds its ledger
            ' Balance.
            If ba IsNot Nothing AndAlso ba.ACHOnly And Type = ResidentBalanceType.ResidentBalanceTypeEnum.Main Then
                Try
                    ' Outside demo mode the balance comes from the remote card service. Any
                    ' exception it raises is swallowed, so that account adds nothing to the total.
                    If Not GlobalSettings.UserOptions.DebitDemoMode Then
                        total += ModGeneral.GetvirtualCardBalance(GlobalSettings.UserOptions.CreditCardSiteCode, Me.GUIDRef, GlobalSettings.UserOptions.TransysaClientID,
                                                                  GlobalSettings.UserOptions.TransysaVirtualANI, GlobalSettings.UserOptions.TransysaVirtualAgentNumber,
                                           WSTokenManager.GetServiceAnswerComponents(Of SecureDebitCards.AccessTokenAnswerComponents)(GetCreds()))

                    Else
                        ' In demo mode the primary account balance is used in place of the card
                        ' balance.
                        total += GetPrimaryAccountBalance(Me.PrimaryBankAccountID)
                    End If
                Catch ex As Exception

                End Try
            Else
                total += bal.Balance
            End If

        Next

        ' The pooled list is released after use, the same way as in GetTotalBalance.
        phList.Clear()
        phList.PoolLock = False
        Return total

    End Function

    Public Function GetPrimaryAccount() As Account
        If Me.EntityGroup = EntityGroupEnum.Resident Then
            ' Residents use their own primary bank account. Every other group uses the cash
            ' drawer's bank account.
            Return GetPrimaryAccount(PrimaryBankAccountID)
        Else
            Return GetPrimaryAccount(Globals.GlobalSettings.CashDrawer.BankAccountID)
        End If

    End Function


    Public Function GetPrimaryAccount(BankAccountID As Integer) As Account
        Dim accts As AccountList
        Dim acct As Account

        ' An entity that has not been saved (EntityID below 1) gets a new blank Account, and no
        ' lookup is made.
        If Me.EntityID < 1 Then
            Return New Account
        End If

        accts = New AccountList()

        If Me.EntityGroup = EntityGroupEnum.Resident Then
            ' For residents the balance type 1 is passed. Other groups pass 0. The final True sits
            ' in the position GetResidentSavingsAccount fills with its CreateIfNotFound flag.
            accts.DBFindAccount(True, AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, 1, BankAccountID, True)
        ElseIf Me.EntityGroup = EntityGroupEnum.SiteFund Then
            accts.DBFindAccount(True, AccountList.AccountType.LIAB_FUND_BALANCE, Me, Nothing, 0, BankAccountID, True)
        ElseIf Me.EntityGroup = EntityGroupEnum.Vendor Then
            accts.DBFindAccount(True, AccountList.AccountType.LIAB_VENDOR_PAYABLES, Me, Nothing, 0, BankAccountID, True)
        ElseIf (Me.EntityGroup = EntityGroupEnum.CustomerSite) Then
            accts.DBFindAccount(True, AccountList.AccountType.LIAB_CUSTOMERSITE_PAYABLES, Me, Nothing, 0, BankAccountID, True)
        End If

        ' The list is unlocked before any check is made, so it is released even when the exception
        ' below is raised.
        accts.PoolLock = False

        ' Entities of a group not handled above end up here too, because no lookup was made for
        ' them.
        If (accts.Count < 1) Then
            Throw New Exception("Missing Primary Balance Account for entity #" & Me.EntityID)
        End If
        acct = accts(0)

        Return acct

    End Function

    ''' <summary>
    ''' Searches a list the caller already holds, instead of the database. Returns Nothing for an
    ''' empty list, a blank Account for an unsaved entity, and otherwise the first row that matches
    ''' the filter or Nothing.
    ''' </summary>
    Public Function GetPrimaryAccountFromList(BankAccountID As Integer, Accts As AccountList) As Account

        Dim searchString As String
        Dim process As Boolean
        Dim ledgerRef As Long
        Dim acctNum As AccountList.AccountType

        If Accts.Count = 0 Then Return Nothing

        If Me.EntityID < 1 Then
            Return New Account
        End If

        searchString = String.Empty
        process = True
        ledgerRef = 0
        Dim val As Long = 0

        If Me.EntityGroup = EntityGroupEnum.Resident Then
            acctNum = AccountList.AccountType.LIAB_RESIDENT_BALANCES
            ' Only residents use balance type 1 when the ledger reference is worked out. Other
            ' groups use 0.
            val = 1
        ElseIf Me.EntityGroup = EntityGroupEnum.SiteFund Then
            acctNum = AccountList.AccountType.LIAB_FUND_BALANCE
        ElseIf Me.EntityGroup = EntityGroupEnum.Vendor Then
            acctNum = AccountList.AccountType.LIAB_VENDOR_PAYABLES
        ElseIf (Me.EntityGroup = EntityGroupEnum.CustomerSite) Then
            acctNum = AccountList.AccountType.LIAB_CUSTOMERSITE_PAYABLES
        Else
            process = False
        End If

        If process Then
            'Convert 'Table Name'.<AccountID>  field to AcctNumber.SubAcctKey
            'And pick a new SubAcctKey if this is a new entity, or lookup existing one
            ledgerRef = Accts.LedgerRef(acctNum, Me, Nothing, val)
            ' The "D" format writes the enum's numeric value, so the filter compares AccountNumber
            ' with a number rather than with the member name.
            searchString = $"EntityID = {EntityID} AND AccountNumber = {acctNum.ToString("D")} AND SubAccountKey = {ledgerRef} AND BankAccountID = {BankAccountID}"

        Else
            ' For a group not handled above, no account has AccountID -1, so the filter leaves no
            ' rows and Nothing is returned.
            searchString = "AccountID = -1"

        End If

        Accts.ActivateFilter(searchString, String.Empty, DataViewRowState.CurrentRows)

        Dim CurAcct As Account = Nothing

        If Accts.Count > 0 Then
            CurAcct = Accts(0)
        End If

        ' The filter is removed before returning, so the caller's list shows all its rows again.
        Accts.DeactivateFilter()

        Return CurAcct

    End Function

    Public Function GetPricelist() As PriceList
        Dim priceLists As New PriceListList

        ' The ID comes from GetCustomerDetail. Nothing is returned when no price list has that ID.
        priceLists.DBFind(PriceListList.DBFindEnum.ByID, Me.GetCustomerDetail.PriceListID)

        If priceLists.Count > 0 Then
            Return priceLists(0)
        End If

        Return Nothing

    End Function

    Public Function GetBulkPricelist() As PriceList
        Dim priceLists As New PriceListList

        ' Same as GetPricelist, but it uses the customer detail's bulk price list ID.
        priceLists.DBFind(PriceListList.DBFindEnum.ByID, Me.GetCustomerDetail.BulkPricelistID)

        If priceLists.Count > 0 Then
            Return priceLists(0)
        End If

        Return Nothing
    End Function

    Public Function GetVendingLocation() As VendingLocation
        Dim vendingLocations As New VendingLocationList

        ' Returns the first location that matches the customer detail's VendingLocationID, or
        ' Nothing when there is none.
        vendingLocations.DBFind(True, VendingLocationList.DBFindEnum.ByVendingLocationID, Me.GetCustomerDetail.VendingLocationID)

        If vendingLocations.Count > 0 Then
            Return vendingLocations(0)
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' There is no As clause, so the result is an Object holding an Integer. It is 0 for an unsaved
    ''' entity or when no account of sub-type 3 exists for the bank account.
    ''' </summary>
    Public Function GetHeldFundsBalance(BankAccountID As Integer)
        Dim balance As Integer = 0
        If Me.EntityID > 0 Then
            Dim frList As New AccountList
            frList.DBFindAccount(True, AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, 3, BankAccountID, False)

            If frList.Count > 0 Then
                balance = frList(0).Balance
            End If
        End If
        Return balance
    End Function

    Public Function GetResidentSavingsAccount(BankAccountID As Integer, CreateIfNotFound As Boolean) As Account
        Dim accts As AccountList
        Dim acct As Account

        If Me.EntityID < 1 Then
            Return New Account
        End If

        accts = New AccountList()

        If Me.EntityGroup = EntityGroupEnum.Resident Then
            ' Non-residents skip the lookup, so the list stays empty. They get Nothing, or the
            ' exception below when CreateIfNotFound is True.
            accts.DBFindAccount(True, AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, 2, BankAccountID, CreateIfNotFound)
        End If

        If (accts.Count < 1) Then
            If (CreateIfNotFound) Then
                Throw New Exception("Missing Savings Balance Account for entity #" & Me.EntityID)
            Else
                Return Nothing
            End If
        End If
        acct = accts(0)

        Return acct

    End Function

    Public Function GetAllResidentSavingsAccounts(CreateIfNotFound As Boolean) As AccountList

        Dim accts As AccountList

        If Me.EntityID < 1 Then
            Return New AccountList
        End If

        accts = New AccountList()

        ' The first call passes True and the next two pass False, so sub-types 2, 5 and 6 for all
        ' bank accounts (ID 0) end up in one list. No resident-group check is made here.
        accts.DBFindAccount(True, AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, 2, 0, CreateIfNotFound)
        accts.DBFindAccount(False, AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, 5, 0, CreateIfNotFound)
        accts.DBFindAccount(False, AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, 6, 0, CreateIfNotFound)

        If (accts.Count < 1) Then
            If (CreateIfNotFound) Then
                Throw New Exception("Missing Savings Balance Accounts for entity #" & Me.EntityID)
            Else
                ' When nothing is found and creation was not requested, an empty list is returned
                ' rather than Nothing.
                Return New AccountList
            End If
        End If

        Return accts
    End Function

    Public Function GetCashReceiptAccount(BankAccountID As Integer) As Account
        'Get Payments received from the resident (cash residue)
        Return GetAccounts().Find(AccountList.AccountType.INCOME_CASH_RECEIPTS, Me, Nothing, EntityGroup, BankAccountID, True)

    End Function

    Public Function GetACHDepositAccount(BankAccountID As Integer) As Account
        'Get Payments received from the resident (cash residue)
        Return GetAccounts().Find(AccountList.AccountType.INCOME_ACH_RECEIPTS, Me, Nothing, EntityGroup, BankAccountID, True)

    End Function

    Public Function GetDebtAccount(OweToEntity As FinancialEntity) As Account
        Dim acct As Account

        If (Me.EntityGroup = EntityGroupEnum.Resident) Then
            ' The owing entity's account is matched against the OweToEntity counterpart. A site
            ' fund owed by a resident uses the stop-loss receivable, and any other creditor uses
            ' the inter-entity receivable.
            acct = GetAccounts.Find(AccountList.AccountType.ASSET_RESIDENT_DEBT, Me, OweToEntity, 0, 0, True)
        ElseIf (Me.EntityGroup = EntityGroupEnum.SiteFund) Then
            If (OweToEntity.EntityGroup = EntityGroupEnum.Resident) Then
                acct = GetAccounts.Find(AccountList.AccountType.AR_STOP_LOSS_RECV, Me, OweToEntity, 0, 0, True)
            Else
                acct = GetAccounts.Find(AccountList.AccountType.AR_INTER_ENTITY_AR, Me, OweToEntity, 0, 0, True)
            End If
        ElseIf (Me.EntityGroup = EntityGroupEnum.Vendor) Then
            acct = GetAccounts.Find(AccountList.AccountType.ASSET_VENDOR_RECEIVABLES, Me, OweToEntity, 0, 0, True)
        ElseIf (Me.EntityGroup = EntityGroupEnum.CustomerSite) Then
            acct = GetAccounts.Find(AccountList.AccountType.ASSET_CUSTOMERSITE_RECEIVABLES, Me, OweToEntity, 0, 0, True)
        End If

        ' acct starts as Nothing, so a group not handled above also ends up here and raises the
        ' exception.
        If (acct Is Nothing) Then
            Throw New Exception("Missing Debt Balance Account for entity #" & Me.EntityID)
        End If

        Return acct

    End Function

    Public Function GetTotalDebt() As Long
        ' "-1" matches no ledger reference, so no fund's debt is excluded.
        Return GetTotalDebt("-1")
    End Function

    Public Function GetTotalDebt(ExcludeString As String) As Long
        Dim acct As Account
        Dim rslt As Long
        Dim searchStr As String = ""

        ' Loads the accounts first, so the filter below runs against this entity's current account
        ' list.
        LoadAccounts()

        If Me.EntityGroup = EntityGroupEnum.Resident Then
            ' Only residents use ExcludeString. An empty string drops the NOT IN clause. With
            ' "-1,4" the filter becomes "AccountNumber = <debt number> AND SubAccountKey NOT IN
            ' (-1,4)".
            If ExcludeString.Length > 0 Then
                searchStr = "AccountNumber = " & AccountList.AccountType.ASSET_RESIDENT_DEBT & " AND SubAccountKey NOT IN (" & ExcludeString & ")"
            Else
                searchStr = "AccountNumber = " & AccountList.AccountType.ASSET_RESIDENT_DEBT
            End If
            ' Concatenating the enum with & writes its numeric value into the filter text.
            GetAccounts().ActivateFilter(searchStr, "", DataViewRowState.CurrentRows)

            For Each acct In GetAccounts()
                rslt += acct.Balance
            Next

            ' The filter is removed so later GetAccounts callers see every account again. Each
            ' branch below does the same.
            GetAccounts().DeactivateFilter()
        ElseIf Me.EntityGroup = EntityGroupEnum.SiteFund Then

            ' Site fund debt adds up both receivable types: stop-loss and inter-entity.
            GetAccounts().ActivateFilter(
                "AccountNumber = " & AccountList.AccountType.AR_STOP_LOSS_RECV & " OR " &
                "AccountNumber = " & AccountList.AccountType.AR_INTER_ENTITY_AR,
                                    "", DataViewRowState.CurrentRows)

            For Each acct In GetAccounts()
                rslt += acct.Balance
            Next

            GetAccounts().DeactivateFilter()
        ElseIf Me.EntityGroup = EntityGroupEnum.Vendor Then
            GetAccounts().ActivateFilter("AccountNumber = " & AccountList.AccountType.ASSET_VENDOR_RECEIVABLES,
                  "", DataViewRowState.CurrentRows)

            For Each acct In GetAccounts()
                rslt += acct.Balance
            Next

            GetAccounts().DeactivateFilter()
        ElseIf (Me.EntityGroup = EntityGroupEnum.CustomerSite) Then
            GetAccounts().ActivateFilter("AccountNumber = " & AccountList.AccountType.ASSET_CUSTOMERSITE_RECEIVABLES,
                  "", DataViewRowState.CurrentRows)

            For Each acct In GetAccounts()
                rslt += acct.Balance
            Next

            GetAccounts().DeactivateFilter()
        End If


        Return rslt

    End Function

    ''' <summary>
    ''' Builds a bracketed array with one object per site fund the resident owes money to. Each
    ''' object has FundName and DebtBalance, and only residents are supported.
    ''' </summary>
    Public Function GetJsonDebtTotals() As String

        LoadAccounts()
        Dim sb As New Text.StringBuilder

        sb.Append("[")

        Select Case Me.EntityGroup
            Case EntityGroupEnum.Resident
                Dim searchStr As String = "AccountNumber = " & AccountList.AccountType.ASSET_RESIDENT_DEBT

                GetAccounts().ActivateFilter(searchStr, "", DataViewRowState.CurrentRows)

                Dim debtAccount As Account
                For Each debtAccount In GetAccounts()

                    ' The debt account's SubAccountKey is matched to a site fund by its ledger
                    ' reference. Accounts with no matching fund, or with a zero balance, are left
                    ' out.
                    Dim siteFund As FinancialEntity = GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByLedgerReference, debtAccount.SubAccountKey)
                    If siteFund Is Nothing OrElse debtAccount.Balance = 0 Then
                        Continue For
                    End If

                    ' The builder holds only "[" until the first object is added. A length above 1
                    ' means a comma separator is needed.
                    If sb.Length > 1 Then sb.Append(",")
                    sb.Append("{")

                    sb.Append("FundName:")
                    sb.Append("""")
                    ' Backslashes are escaped first, so the backslashes added by the later
                    ' replacements are not doubled.
                    sb.Append(siteFund.Name.Replace("\", "\\").Replace(vbNewLine, "\n").Replace(vbTab, "\t").Replace("""", "\""").Replace("/", "\/"))
                    sb.Append("""")
                    sb.Append(",")

                    sb.Append("DebtBalance:")
                    ' Dividing by 100.0 turns a stored balance of 1250 into 12.5.
                    sb.Append(debtAccount.Balance / 100.0)

                    sb.Append("}")

                Next
                GetAccounts().DeactivateFilter()

            Case Else
                ' Every group except Resident raises this exception, so callers must check the
                ' entity group first.
                Throw New NotImplementedException("Json Debt Totals not implemented for entity group " & Me.EntityGroup)
        End Select

        sb.Append("]")

        Return sb.ToString()
    End Function

#End Region

#Region "Database-generated Properties"

    ''' <summary>
    ''' Each property below reads or writes a column of the row this entity wraps directly.
    ''' </summary>
    Public Property IsBondFund As Boolean
        Get
            Return _row.IsBondFund
        End Get
        Set(value As Boolean)
            _row.IsBondFund = value
        End Set
    End Property

    Public Property MinDiscretionaryBalance As Integer
        Get
            Return _row.MinDiscretionaryBalance
        End Get
        Set(value As Integer)
            _row.MinDiscretionaryBalance = value
        End Set
    End Property

    Public Property AllowNegativeBalance As Boolean
        Get
            Return _row.AllowNegativeBalance
        End Get
        Set(value As Boolean)
            _row.AllowNegativeBalance = value
        End Set
    End Property

    Public Property AutoTransactionDebtWriteOff As Boolean
        Get
            Return _row.AutoTransWriteOffDebt
        End Get
        Set(value As Boolean)
            _row.AutoTransWriteOffDebt = value
        End Set
    End Property

    ''' <summary>
    ''' The property is typed Long but the column is set through CInt. A value outside the Integer
    ''' range raises OverflowException on set.
    ''' </summary>
    Public Property MinimumShippingBalance As Long
        Get
            Return _row.MinimumShippingBalance
        End Get
        Set(value As Long)
            _row.MinimumShippingBalance = CInt(value)
        End Set
    End Property

    Public Property IgnoreNSFCheckDisburse As Boolean
        Get
            Return _row.IgnoreCheckDisbNSF
        End Get
        Set(value As Boolean)
            _row.IgnoreCheckDisbNSF = value
        End Set
    End Property

    Public Property HeldForAgency As String
        Get
            Return _row.HeldForAgency
        End Get
        Set(value As String)
            ' TruncateStringForDB fits the value to the HeldForAgency column before it is stored.
            _row.HeldForAgency = TruncateStringForDB(_row, "HeldForAgency", value, False)
        End Set
    End Property

    Public Property BillingCode As String
        Get
            Return _row.BillingCode
        End Get
        Set(value As String)
            ' The value is fitted to the BillingCode column's size the same way as HeldForAgency.
            _row.BillingCode = TruncateStringForDB(_row, "BillingCode", value, False)
        End Set
    End Property

    ''' <summary>
    ''' The release logic in GetReleaseBalance, GetMaxDisbursement and GetMaxSavingsDisbursement
    ''' reads this flag to decide whether a site fund's debt is collected on release.
    ''' </summary>
    Public Property CollectOnRelease As Boolean
        Get
            Return _row.CollectOnRelease
        End Get
        Set(value As Boolean)
            _row.CollectOnRelease = value
        End Set
    End Property

#End Region

#Region "Database-generated Property Helper functions"

    ''' <summary>
    ''' Returns the _Baserow field, which is separate from the _row used by the properties above.
    ''' </summary>
    Public ReadOnly Property BaseRow As DataRow

        Get
            Return _Baserow
        End Get
    End Property

#End Region

End Class
