''' <summary>
''' Runs automatic ACH settlement sweeps between pairs of bank accounts. ProcessAutoACHSettlement
''' takes every bank account as a source and each other account as a target. For each pair that has
''' entities in groups 2 or 4 needing settlement, LoadSettlements fills a shared hashtable of
''' per-entity balance arrays and a shared entity list, and ProcessAutoACHSettlement_Save checks
''' funds and asks the sweep fund entity to create the settlements. Each array holds three amounts
''' (main, savings, other savings) followed by day-by-day activity strings from GetAdjustedBalances,
''' which the save step splits into one settlement per date. The activity window runs from the
''' stored last-run time to _EndDate, and the stored time moves to _EndDate only when no save has
''' failed.
''' </summary>
Public Class AutoACHSettlements
    ''' <summary>
    ''' End of the settlement window, taken once when the instance is created. Every load, every day
    ''' split and the stored last-run time use this same value, so activity posted after it falls
    ''' into the next run.
    ''' </summary>
    Private _EndDate As Date = modMisc.DateNow()
    ''' <summary>
    ''' Cleared only by the catch in ProcessAutoACHSettlement_Save and never set back to True here,
    ''' so one failed pair keeps the last-run time from advancing for the whole batch.
    ''' </summary>
    Private _BatchSuccessful As Boolean = True

    Public Sub ProcessAutoACHSettlement()
        Try
            Dim dctBalances As New Hashtable
            Dim dctEntities As New FinancialEntityList
            Dim SweepFundList As New FinancialEntityList

            ' The sweep fund entity comes from the user option, and its CreateSettlement call
            ' issues every settlement below.
            SweepFundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.SettlementAchFundIdDefault(""))
            ' Without a configured fund nothing is processed and the last-run time is left
            ' unchanged, so the next run covers the same window.
            If SweepFundList.Count < 1 Then
                modMisc.EventLogEntry(Me.GetType, "Process Auto ACH Settlement: The ACH settlement fund will need to be selected in the options first.  This is only required once.", EventLogType.Error)
                Return
            End If

            Dim SweepFund As FinancialEntity = SweepFundList.Item(0)

            Dim allBankAccounts As New BankAccountList
            allBankAccounts.DBFind(BankAccountList.DBFindEnum.All, "0", False)
            ' Sorting by name fixes the order in which source accounts are settled.
            allBankAccounts.ActivateFilter("", "BankAccountName ASC", DataViewRowState.CurrentRows)

            For Each FromBankAcct As BankAccount In allBankAccounts

                Dim ToBankAcct As BankAccount
                Dim cashDrawers As New CashDrawerList
                cashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, GlobalSettings.UserOptions.SavingsCashDrawerID(""))

                ''Am I a primary bank account for any other bank account
                Dim blnSettlementEntitiesExist As New FinancialEntityList
                ' Entities needing settlement against this source account are loaded once per
                ' source and then refiltered for each target below.
                blnSettlementEntitiesExist.DBFind(True, FinancialEntityList.DBFindEnum.NeedsSettlement, FromBankAcct.BankAccountID, False)

                ''Only process sweeps for bank accounts that are not user bank
                ''accounts (that are not resident bank accounts, not cash drawer bank accounts)
                ''loop through all bank accounts that you want to ACH or Sweep to
                For Each ToAcct As BankAccount In GlobalSettings.BankAccountsAll
                    ' This is the same filter LoadSettlements applies: entity groups 2 or 4 whose
                    ' main or primary savings bank account is the target. A pair is processed only
                    ' when LoadSettlements will have entities to work on.
                    blnSettlementEntitiesExist.ActivateFilter("(EntityGroup=4 OR EntityGroup=2) AND (BankAccountID = " & ToAcct.BankAccountID & " OR PrimarySavingsBankAccountID = " & ToAcct.BankAccountID & ")", "", DataViewRowState.CurrentRows)
                    ' A source is never settled to itself, even when its own entities match the
                    ' filter.
                    If blnSettlementEntitiesExist.Count > 0 AndAlso ToAcct.BankAccountID <> FromBankAcct.BankAccountID Then
                        ToBankAcct = ToAcct

                        ' Load and save must run back to back. Both share dctBalances and
                        ' dctEntities, and LoadSettlements clears them, so the next pair
                        ' overwrites what this one built.
                        LoadSettlements(FromBankAcct, ToBankAcct, dctBalances, dctEntities)

                        ProcessAutoACHSettlement_Save(FromBankAcct, ToBankAcct, SweepFund, dctBalances, dctEntities)
                    End If
                Next
            Next

            ''Update Last Batch Date
            If _BatchSuccessful = True Then
                ' Reached only when the loops finish without an exception escaping. An error
                ' inside a save is caught there and only clears _BatchSuccessful, while any other
                ' error skips this line through the outer Catch.
                GlobalSettings.UserOptions.LastAutoACHSettlementDateTime("") = _EndDate
            End If
        Catch ex As Exception
            modMisc.EventLogEntry(Me.GetType, "Process Auto ACH Settlement: An error was encountered:", EventLogType.Error, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills dctBalances with an ArrayList per EntityID and fills Entities with the entities to
    ''' settle from FromBankAccount to ToBankAccount. Each ArrayList has three slots in whole units
    ''' (0 main, 1 savings, 2 other savings), followed by the day strings that GetAdjustedBalances
    ''' appends. A second pass adds entities with a negative resident liability balance whose
    ''' savings sit on the source bank while their main bank is the target.
    ''' </summary>
    Public Sub LoadSettlements(ByRef FromBankAccount As BankAccount, ByRef ToBankAccount As BankAccount, ByRef dctBalances As Hashtable, ByRef Entities As FinancialEntityList)
        Dim EntityList As New FinancialEntityList(), Entity As FinancialEntity
        Dim BalanceArray As ArrayList
        Dim acct As Account
        Dim accts As AccountList

        ' Both outputs are emptied first so nothing from the previous pair leaks into this one. A
        ' Nothing or zero-ID target leaves them empty.
        Entities.Clear()
        dctBalances.Clear()
        EntityList.Clear()

        If Not (ToBankAccount Is Nothing) AndAlso ToBankAccount.BankAccountID <> 0 Then
            ' This uses the same query and filter the caller used to decide that this pair has
            ' work.
            EntityList.DBFind(True, FinancialEntityList.DBFindEnum.NeedsSettlement, FromBankAccount.BankAccountID, False)
            EntityList.ActivateFilter("(EntityGroup=4 OR EntityGroup=2) AND (BankAccountID = " & ToBankAccount.BankAccountID & " OR PrimarySavingsBankAccountID = " & ToBankAccount.BankAccountID & ")", "", DataViewRowState.CurrentRows)
            ''get all journal entries for the EntityIDs
            Dim JournalsForEntities As New JournalList
            Dim AccountsForEntities As New AccountList
            ' LastDate is the start of the activity window. The day strings cover LastDate through
            ' _EndDate.
            Dim LastDate As Date = GlobalSettings.UserOptions.LastAutoACHSettlementDateTime("")
            Dim MaxDayDate As Date = modMisc.MaxDayDate(LastDate)

            ' Journals and accounts are fetched only when MaxDayDate of the last run is before
            ' _EndDate. Otherwise both lists stay empty, and journal filtering below sees no
            ' entries.
            If MaxDayDate < _EndDate Then
                MaxDayDate = MaxDayDate.AddDays(1).Date
                JournalsForEntities.DBFind(JournalList.DBFindEnum.ByEntityIDList, EntityList.BuildEntityIDListString(), LastDate)
                ' The account list is built from the accounts the journals touch and is passed to
                ' GetPrimaryAccountFromList below.
                AccountsForEntities.DBFind(True, AccountList.DBFindEnum.AccountIDList, JournalsForEntities.BuildList(JournalList.BuildListEnum.AccountID))
            End If

            For Each Entity In EntityList
                ''Now balance is actually credit balance 
                ''calculate settlement amount for 3 balances (main, savings 1, savings2

                ''Get what each entity says
                BalanceArray = New ArrayList()
                ' The three slots start at zero: 0 main, 1 savings, 2 other savings. Day strings
                ' are appended after them.
                BalanceArray.Add(0)
                BalanceArray.Add(0)
                BalanceArray.Add(0)
                accts = Nothing

                ''get main balance
                If ToBankAccount.BankAccountID <> Entity.PrimarySavingsBankAccountID OrElse (Entity.PrimarySavingsBankAccountID = Entity.PrimaryBankAccountID) Then
                    ' Dividing by 100 turns the stored balance into whole units, matching the *100
                    ' in BalanceVerificationBeforeSettlement and GetSweepAmount. Example: a
                    ' balance of -500 gives -5, which the next line clamps to 0.
                    BalanceArray(0) = Entity.GetPrimaryAccountBalance(FromBankAccount.BankAccountID) / 100
                    ''Make sure they aren't short on the main account
                    If BalanceArray(0) < 0 Then BalanceArray(0) = 0

                    acct = Entity.GetPrimaryAccountFromList(FromBankAccount.BankAccountID, AccountsForEntities)
                    ' Appends this account's day strings, tagged slot 0, after the three slots.
                    GetAdjustedBalances(acct, JournalsForEntities, LastDate, _EndDate, BalanceArray, ResidentBalanceType.ResidentBalanceTypeEnum.Main)
                End If

                ''Get savings for checking, savings1 and savings2 -- that's if they don't hit both the checking account for checking and savings on both.

                ' get savings 1 and 2
                ' get primary savings bank account for savings
                ' get balance on primary savings account
                If ToBankAccount.BankAccountID <> Entity.PrimaryBankAccountID OrElse (Entity.PrimarySavingsBankAccountID = Entity.PrimaryBankAccountID) Then
                    accts = Entity.GetAllResidentSavingsAccounts(False)   ' savings1 and 2 account with balances and ...if balacne   > 0
                    Dim cnt As Integer = 0
                    For Each acct In accts
                        If acct.BankAccountID = FromBankAccount.BankAccountID Then
                            Dim ResidentAccountType As ResidentBalanceType.ResidentBalanceTypeEnum = ResidentBalanceType.ResidentBalanceTypeEnum.Savings
                            ' SubAccountKey Savings goes to slot 1 and any other key to slot 2.
                            ' Several accounts with the same key add into one slot.
                            If acct.SubAccountKey = ResidentBalanceType.ResidentBalanceTypeEnum.Savings Then
                                cnt = 1
                            Else
                                cnt = 2
                            End If

                            ' Negative savings balances are ignored instead of lowering the slot.
                            ' Example: a balance of 2500 adds 25.
                            If acct.Balance > 0 Then
                                BalanceArray(cnt) += acct.Balance / 100
                            End If

                            ' ResidentAccountType stays Savings for every account here, so each
                            ' day string from this loop carries slot 1.
                            GetAdjustedBalances(acct, JournalsForEntities, LastDate, _EndDate, BalanceArray, ResidentAccountType)
                        End If
                    Next
                End If

                ''Make sure that the master account has balances..
                If (BalanceArray(0) = 0 AndAlso BalanceArray(1) = 0 AndAlso BalanceArray(2) = 0) Then
                    EntityList.RemoveRow(Entity.DataRow)
                Else
                    dctBalances.Add(Entity.EntityID, BalanceArray)
                End If
            Next

            ''Copy only the ACH entities to Entites
            EntityList.CopyInto(Entities.BaseDataset, "(EntityGroup=4 OR EntityGroup=2) AND (BankAccountID = " & ToBankAccount.BankAccountID & " OR PrimarySavingsBankAccountID = " & ToBankAccount.BankAccountID & ")", DataViewRowState.CurrentRows)

            ''calculate amount you owe to other users
            Dim ResidentEntityBalance As AccountList = New AccountList
            Dim ResidentEntityAccount As FinancialEntityList = New FinancialEntityList

            ' Loads resident liability accounts with a negative balance; each one is checked
            ' against this pair.
            ResidentEntityBalance.DBFind(True, AccountList.DBFindEnum.AllByNumberNegativeBalance, AccountList.AccountType.LIAB_RESIDENT_BALANCES)
            For Each resident As Account In ResidentEntityBalance
                ''Get both the main and savings balance to check
                BalanceArray = New ArrayList()
                BalanceArray.Add(0)
                BalanceArray.Add(0)
                BalanceArray.Add(0)

                ' Reloads the list with just this resident's entity, so Item(0) is that entity.
                ResidentEntityAccount.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, resident.EntityID)
                Entity = ResidentEntityAccount.Item(0)
                ' A resident is settled here only when its liability sits on the entity's main
                ' bank, that main bank is the target, and the entity's savings bank is the source.
                If resident.BankAccountID = Entity.PrimaryBankAccountID Then
                    If ToBankAccount.BankAccountID = Entity.PrimaryBankAccountID And FromBankAccount.BankAccountID = Entity.PrimarySavingsBankAccountID Then
                        ''FROM Entity Owns FromBankAccount -- not necessary but probably should check settlement based on bankAccounts
                        If EntityList.Find(Entity.EntityID) Is Nothing AndAlso Entities.Find(Entity.EntityID) Is Nothing Then

                            ''there is no settlement right now. This might be done twice.
                            accts = New AccountList
                            accts = Entity.GetAllResidentSavingsAccounts(False)
                            Dim cnt As Integer = 0
                            For Each acct In accts
                                If acct.BankAccountID = FromBankAccount.BankAccountID AndAlso acct.SubAccountKey = resident.SubAccountKey Then

                                    If acct.SubAccountKey = ResidentBalanceType.ResidentBalanceTypeEnum.Savings Then
                                        cnt = 1
                                    Else
                                        cnt = 2
                                    End If

                                    ' Each slot is capped at the owed amount. Example: a savings
                                    ' balance of 8000 gives 80, and a resident balance of -5000
                                    ' owes 50. Since 80 > 50, the slot becomes 80 - 80 + 50 = 50.
                                    If acct.Balance > 0 Then
                                        BalanceArray(cnt) += acct.Balance / 100
                                        If BalanceArray(cnt) > Math.Abs(resident.Balance / 100) Then
                                            BalanceArray(cnt) -= (acct.Balance / 100)
                                            BalanceArray(cnt) += Math.Abs(resident.Balance / 100)
                                        End If
                                    End If
                                End If
                            Next
                            ''If I owe them anything settlements is real
                            If BalanceArray(0) > 0 OrElse BalanceArray(1) > 0 OrElse BalanceArray(2) > 0 Then
                                dctBalances.Add(Entity.EntityID, BalanceArray)
                                Entities.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, Entity.EntityID)
                            End If
                        Else
                            ''There is a settlement now you need to find it.
                            BalanceArray = dctBalances.Item(Entity.EntityID)
                            accts = New AccountList
                            accts = Entity.GetAllResidentSavingsAccounts(False)
                            Dim cnt As Integer = 0
                            For Each acct In accts
                                If acct.BankAccountID = FromBankAccount.BankAccountID AndAlso acct.SubAccountKey = resident.SubAccountKey Then
                                    If acct.SubAccountKey = ResidentBalanceType.ResidentBalanceTypeEnum.Savings Then
                                        cnt = 1
                                    Else
                                        cnt = 2
                                    End If

                                    If acct.Balance > 0 Then
                                        BalanceArray(cnt) += acct.Balance / 100
                                        If BalanceArray(cnt) > Math.Abs(resident.Balance / 100) Then
                                            BalanceArray(cnt) -= (acct.Balance / 100)
                                            BalanceArray(cnt) += Math.Abs(resident.Balance / 100)
                                        End If
                                        dctBalances.Item(Entity.EntityID) = BalanceArray
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
            Next
        End If

    End Sub


    ''' <summary>
    ''' Appends one "date|slot|activity" string per day to Balances, after its three numeric slots.
    ''' The days run from LastACHDate's date through EndDate's date, oldest first.
    ''' Each holds that day's net change in cents, signed so that a rise in the account's normal
    ''' balance is positive.
    ''' </summary>
    Private Sub GetAdjustedBalances(ByVal Acct As Account,
                                    ByVal JournalEntries As JournalList,
                                    ByVal LastACHDate As DateTime,
                                    ByVal EndDate As DateTime,
                                    ByRef Balances As ArrayList,
                                    ByVal BalanceType As ResidentBalanceType.ResidentBalanceTypeEnum
                               )
        ' A Nothing account appends nothing, but the journal filter is still cleared below.
        If IsNothing(Acct) = False Then
            Dim currentStartDate As DateTime = EndDate.Date
            Dim currentEndDate As DateTime = currentStartDate.AddDays(1)
            Dim acctBalanceList As New ArrayList
            Dim TotalActivity As Integer = 0
            Dim FilterString As String, Activity As Integer
            ' The day holding LastACHDate is read from LastACHDate on. With LastACHDate on the
            ' 3rd and EndDate on the 5th, the 5th, the 4th and the 3rd are read.
            ' The day holding EndDate is read only up to EndDate, where the next run starts.
            While currentEndDate > LastACHDate
                FilterString = String.Format("AccountID = {0} AND (DatePosted >= '{1}' AND DatePosted < '{2}')", Acct.AccountID, If(currentStartDate > LastACHDate, currentStartDate, LastACHDate), If(currentEndDate > EndDate, EndDate, currentEndDate))
                JournalEntries.ActivateFilter(FilterString, String.Empty, DataViewRowState.CurrentRows)
                Activity = 0
                If JournalEntries.Count > 0 Then
                    For Each JE As JournalEntry In JournalEntries
                        ' Debit-balance accounts count debits up and credits down; other accounts
                        ' do the reverse. Example: a credit-balance account with CR 1500 and DB
                        ' 200 gives 1300.
                        If Acct.IsDebitBalance = True Then
                            Activity += JE.DBAmount
                            Activity -= JE.CRAmount
                        Else
                            Activity -= JE.DBAmount
                            Activity += JE.CRAmount
                        End If
                    Next
                End If

                TotalActivity += Activity

                ' Main maps to slot 0, Savings to 1 and any other type to 2. The save step writes
                ' the day amount into this slot.
                Dim BalanceTypeCatagory As Integer = 0
                If BalanceType = ResidentBalanceType.ResidentBalanceTypeEnum.Main Then
                    BalanceTypeCatagory = 0
                ElseIf BalanceType = ResidentBalanceType.ResidentBalanceTypeEnum.Savings Then
                    BalanceTypeCatagory = 1
                Else
                    BalanceTypeCatagory = 2
                End If

                Dim strProcessDetails As String = String.Empty
                ' The day holding EndDate is stamped with EndDate itself, and earlier days with
                ' MaxDayDate of their start. These stamps become the settlement dates in
                ' ProcessAutoACHSettlement_Save.
                If modMisc.MaxDayDate(currentStartDate) > EndDate Then
                    ' Dates are turned into text with the current culture and parsed back with
                    ' CDate in the save step, so both must run under the same culture.
                    strProcessDetails = String.Format("{0}|{1}|{2}", EndDate, BalanceTypeCatagory, Activity)
                Else
                    strProcessDetails = String.Format("{0}|{1}|{2}", modMisc.MaxDayDate(currentStartDate), BalanceTypeCatagory, Activity)
                End If

                acctBalanceList.Add(strProcessDetails)

                ' Steps back one day. The loop stops once a day's end is no later than
                ' LastACHDate.
                currentEndDate = currentStartDate
                currentStartDate = currentStartDate.AddDays(-1)
            End While

            ' acctBalanceList was built newest first, so walking it backwards appends the strings
            ' oldest first.
            For q As Integer = acctBalanceList.Count - 1 To 0 Step -1
                Balances.Add(acctBalanceList(q))
            Next
        End If

        ' JournalEntries is shared across every call for the pair, so its filter must be cleared
        ' before the next account applies its own.
        JournalEntries.DeactivateFilter()

    End Sub

    ''' <summary>
    ''' dctBalances is a hashtable that has EntityID as key and a array of 3 values {main balance, retail balance, other resident account)
    ''' </summary>
    Private Sub ProcessAutoACHSettlement_Save(ByRef FromAccount As BankAccount, ByRef ToAccount As BankAccount, ByRef SweepFund As FinancialEntity, ByRef dctBalances As Hashtable, Entities As FinancialEntityList)

        ' BalanceVerificationBeforeSettlement fills this list with the entities from Entities, one
        ' DBFind per entity, and it is the list handed to SweepFund.CreateSettlement.
        Dim SettlementEntities As New FinancialEntityList
        Dim bBalanceVerification As Boolean = False
        Dim SettlementID As Int64 = 0
        Dim FailedToDraftCount As Boolean = False
        Dim t As TransactionList
        Dim Type As Transaction.SettlementTypeEnum
        Dim Cnt As Integer

        ' Nothing is saved unless automatic ACH settlements are switched on. Skipping here leaves
        ' _BatchSuccessful untouched, so the last-run time still advances.
        If GlobalSettings.UserOptions.SettlementUseAutomaticAchSettlements("") Then
            ' Verification must pass for the whole pair. One entity short of funds stops every
            ' settlement from this source to this target.
            bBalanceVerification = BalanceVerificationBeforeSettlement(SettlementEntities, dctBalances, FromAccount, Entities)
            If bBalanceVerification = True AndAlso SettlementEntities.Count > 0 Then
                t = New TransactionList
                ' Type and Cnt are set only here. Cnt stays 0 and is passed to CreateSettlement
                ' unchanged.
                If GlobalSettings.UserOptions.SettlementUseAchSettlements("") Then
                    Type = Transaction.SettlementTypeEnum.Ach
                    Cnt = 0
                End If
                If Type = Transaction.SettlementTypeEnum.Ach Then
                    Try
                        ' CreateSettlement maps a settlement date to a Hashtable of EntityID to a
                        ' three-slot array. KeyDateTime keeps the dates in first-seen order.
                        ' dctSaveMessageWithDate keeps, for each date, the entity IDs as text such
                        ' as " 12, 15".
                        Dim CreateSettlement As New Dictionary(Of DateTime, Hashtable)
                        Dim KeyDateTime As New List(Of DateTime)
                        Dim dctSaveMessageWithDate As New Dictionary(Of DateTime, String)

                        Dim lastSettlementDay As DateTime = modMisc.MaxDayDate(GlobalSettings.UserOptions.LastAutoACHSettlementDateTime(""))
                        ' Splits into daily settlements when MaxDayDate of the last run is before
                        ' now. Otherwise one settlement dated _EndDate carries the whole
                        ' dctBalances, day strings included.
                        If lastSettlementDay < modMisc.DateNow() Then
                            Dim entity As FinancialEntity
                            For Each entity In SettlementEntities
                                Dim originalAmount As ArrayList = dctBalances.Item(entity.EntityID)
                                ' Process Account 1 = Main account.
                                Dim BalanceArray As New ArrayList()
                                ' Copies the three slots, so writing day amounts never changes the
                                ' array held in dctBalances.
                                BalanceArray.Add(originalAmount(0))
                                BalanceArray.Add(originalAmount(1))
                                BalanceArray.Add(originalAmount(2))
                                ' 0 = Main, 1 = Savings, 2 = Other

                                Dim processDate As DateTime = #1/1/1900#
                                ' Entries from index 3 on are the day strings from
                                ' GetAdjustedBalances, in account order and oldest first within
                                ' each account.
                                For i = 3 To originalAmount.Count - 1
                                    ' Process Date.  Process Account.  Process Amount.
                                    Dim processDetail() As String = CStr(originalAmount(i)).Split("|")
                                    Dim processDateD As DateTime = CDate(processDetail(0))
                                    Dim processAcct As Integer = CInt(processDetail(1))
                                    Dim processAmtLng As Int64 = CLng(processDetail(2))

                                    ' The day's activity in cents, scaled to units, replaces the
                                    ' slot's balance rather than adding to it.
                                    BalanceArray(processAcct) = processAmtLng / 100

                                    ' A snapshot is taken on the first entry and whenever the date
                                    ' differs from the previous entry. Example: slots {10,0,0}
                                    ' with "d1|0|500" then "d2|0|-200" store {5,0,0} under d1. At
                                    ' d2 the array is {-2,0,0} and nothing is positive, so d2 gets
                                    ' only a key with no IDs.
                                    If processDate = #1/1/1900# OrElse (processDate > #1/1/1900# AndAlso processDateD <> processDate) Then

                                        Dim createSettlementForEntity As Boolean = False
                                        If ((BalanceArray(0) > 0 OrElse BalanceArray(1) > 0 OrElse BalanceArray(2) > 0)) Then
                                            createSettlementForEntity = True
                                            ' An existing entry for this entity and date is
                                            ' replaced, not summed.
                                            If CreateSettlement.ContainsKey(processDateD) = True Then
                                                Dim entityForProcessDate As Hashtable = CreateSettlement.Item(processDateD)
                                                If entityForProcessDate.ContainsKey(entity.EntityID) = True Then
                                                    entityForProcessDate.Item(entity.EntityID) = BalanceArray
                                                Else
                                                    entityForProcessDate.Add(entity.EntityID, BalanceArray)
                                                End If

                                                CreateSettlement.Item(processDateD) = entityForProcessDate

                                            Else
                                                Dim entityForProcessDate As New Hashtable
                                                entityForProcessDate.Add(entity.EntityID, BalanceArray)
                                                CreateSettlement.Add(processDateD, entityForProcessDate)
                                            End If
                                        End If

                                        ' A new array is started so later entries don't change the
                                        ' stored snapshot.
                                        BalanceArray = New ArrayList()
                                        BalanceArray.Add(originalAmount(0))
                                        BalanceArray.Add(originalAmount(1))
                                        BalanceArray.Add(originalAmount(2))

                                        ''keeping track of need to create settlement for entity for date
                                        If KeyDateTime.Contains(processDateD) = True Then
                                            If createSettlementForEntity = True Then
                                                ''Making sure that I can skip things that don't need process
                                                If ("," & dctSaveMessageWithDate.Item(processDateD) & ",").Contains(String.Format(" {0},", entity.EntityID)) = False Then
                                                    If dctSaveMessageWithDate.Item(processDateD).Length > 0 Then
                                                        dctSaveMessageWithDate.Item(processDateD) &= String.Format(", {0}", entity.EntityID)
                                                    Else
                                                        dctSaveMessageWithDate.Item(processDateD) &= String.Format(" {0}", entity.EntityID)
                                                    End If
                                                End If
                                            End If
                                        Else
                                            KeyDateTime.Add(processDateD)

                                            If createSettlementForEntity = True Then
                                                dctSaveMessageWithDate.Add(processDateD, String.Format(" {0}", entity.EntityID))
                                            Else
                                                dctSaveMessageWithDate.Add(processDateD, String.Empty)
                                            End If
                                        End If
                                    End If

                                    ' The current entry's amount is carried into the new array so
                                    ' the next snapshot includes it.
                                    BalanceArray(processAcct) = processAmtLng / 100

                                    processDate = processDateD
                                Next i
                            Next
                        Else
                            ' This path adds no dctSaveMessageWithDate entry, so the loop below
                            ' sends all SettlementEntities.
                            CreateSettlement.Add(_EndDate, dctBalances)
                            KeyDateTime.Add(_EndDate)
                        End If

                        For Each creationDate As DateTime In KeyDateTime
                            ' Dates on which no entity had a positive slot have no
                            ' CreateSettlement entry and are skipped.
                            If CreateSettlement.ContainsKey(creationDate) = True AndAlso Not IsNothing(CreateSettlement.Item(creationDate)) Then

                                If dctSaveMessageWithDate.ContainsKey(creationDate) Then
                                    ' Create settlement
                                    Dim entityListForThisDateTime As New FinancialEntityList
                                    ''SweepFund.CreateSettlement returns the settlementID and if you have > 0 it means a settlement(s) is pending to go out on the ACH. 
                                    ''You will have to wait for them to go out before you can create another settlement for x entities, because you might create an error
                                    ''with the current balance and what is happening.

                                    ''Copy those entities that need to be sweeped
                                    SettlementEntities.CopyInto(entityListForThisDateTime.BaseDataset, String.Format("EntityID IN (-1,{0})", dctSaveMessageWithDate.Item(creationDate)), DataViewRowState.CurrentRows)
                                    ' entityListForThisDateTime holds only the entities listed for
                                    ' this date, and the leading -1 gives the IN list a first
                                    ' element for the IDs to follow. creationDate is passed as the
                                    ' last argument.
                                    SettlementID = SweepFund.CreateSettlement(entityListForThisDateTime, SweepFund, CreateSettlement.Item(creationDate), "Automatic Settlement", "", FromAccount.BankAccountID, "", "", ToAccount.BankAccountID, Cnt, Type, creationDate)
                                Else
                                    ' Reached in the _EndDate case, where every verified entity is
                                    ' passed.
                                    SettlementID = SweepFund.CreateSettlement(SettlementEntities, SweepFund, CreateSettlement.Item(creationDate), "Automatic Settlement", "", FromAccount.BankAccountID, "", "", ToAccount.BankAccountID, Cnt, Type, creationDate)
                                End If
                            End If
                        Next

                    Catch ex As Exception
                        ' Marks the batch as failed so ProcessAutoACHSettlement does not store
                        ' _EndDate.
                        _BatchSuccessful = False
                        modMisc.EventLogEntry(Me.GetType, "Process Auto ACH Settlement: An error was encountered in save:", EventLogType.Error, ex)
                    End Try
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Returns True only when the total sweep is positive and every entity in Entities has, on the
    ''' source bank, at least the amount drafted from each slot. It also fills SettlementEntities
    ''' one entity at a time, so after a failure the list holds the entities up to the one that
    ''' failed.
    ''' </summary>
    Private Function BalanceVerificationBeforeSettlement(ByRef SettlementEntities As FinancialEntityList, ByRef dctBalances As Hashtable, ByRef FromBankAccount As BankAccount, ByRef Entities As FinancialEntityList) As Boolean
        Dim FailedToDraftCount As Boolean = False
        Dim Entity As FinancialEntity, DraftAmount As Int64
        ' The sum over all entities must be above zero. Otherwise no entity is checked and
        ' SettlementEntities stays empty.
        DraftAmount = GetSweepAmount(dctBalances, Entities)

        If DraftAmount <= 0 Then
            FailedToDraftCount = True
        End If

        If FailedToDraftCount = False Then
            For Each Entity In Entities
                Dim BalanceArray As ArrayList, accts As AccountList = Nothing, acct As Account, Cnt As Integer

                BalanceArray = dctBalances.Item(Entity.EntityID)
                Cnt = 0
                SettlementEntities.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, Entity.EntityID)
                Dim SettlementEntity As FinancialEntity = SettlementEntities.Find(Entity.EntityID)

                ''now you know this entity has a balance lets make sure you can process the bank/account
                If CLng(BalanceArray(0) * 100) > 0 AndAlso CLng(BalanceArray(0) * 100) > SettlementEntity.GetPrimaryAccountBalance(FromBankAccount.BankAccountID) Then
                    FailedToDraftCount = True
                End If

                accts = SettlementEntity.GetAllResidentSavingsAccounts(False)
                ' Savings accounts on the source bank are matched to slots by SubAccountKey, as in
                ' LoadSettlements. Two accounts with the same key are each compared with the
                ' slot's whole amount.
                For Each acct In accts
                    If acct.BankAccountID = FromBankAccount.BankAccountID Then
                        If acct.SubAccountKey = ResidentBalanceType.ResidentBalanceTypeEnum.Savings Then
                            Cnt = 1
                        Else
                            Cnt = 2
                        End If
                        If CLng(BalanceArray(Cnt) * 100) > 0 AndAlso CLng(BalanceArray(Cnt) * 100) > acct.Balance Then
                            FailedToDraftCount = True
                        End If
                    End If
                Next

                If FailedToDraftCount = True Then
                    modMisc.EventLogEntry(Me.GetType, "Process Auto ACH Settlement: " & SettlementEntity.DisplayName & " does not have enough funds to complete an ACH transaction.", EventLogType.Error)
                    ' The first shortfall is logged and ends the checks.
                    Exit For
                End If
            Next
        End If
        Return Not FailedToDraftCount
    End Function

    ''' <summary>
    ''' Sums all three slots of every entity in Entities and converts the total from units to cents.
    ''' Example: {5,25,0} and {0,0,50} give 80, returned as 8000. Day strings past index 2 are not
    ''' counted, and an entity missing from dctBalances leaves BalanceArray as Nothing, so indexing
    ''' it throws.
    ''' </summary>
    Private Function GetSweepAmount(ByRef dctBalances As Hashtable, ByRef Entities As FinancialEntityList) As Int64
        Dim SweepAmount As Int64, SweepAmt As Double, BalanceArray As ArrayList
        ''Get all the entities (with associated bank accounts) that a user
        ''wants to sweep bases off of all bank accounts not just checking/savings
        ''Own Balance
        SweepAmt = 0
        For Each Entity As FinancialEntity In Entities
            BalanceArray = dctBalances.Item(Entity.EntityID)
            SweepAmt += BalanceArray(0)
            SweepAmt += BalanceArray(1)
            SweepAmt += BalanceArray(2)
        Next

        ' Assigning the Double to Int64 rounds to the nearest whole cent, with halves going to the
        ' even value.
        SweepAmount = SweepAmt * 100

        Return SweepAmount

    End Function

End Class
