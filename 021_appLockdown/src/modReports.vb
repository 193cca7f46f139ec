' Builds the row lists for two reports: transactions grouped by category over a date range, and
' per-resident balances as of an end date. The first function loads resident balance accounts and
' their entities, transactions of several types, and phone card invoice details. It then walks the
' transactions in ascending ID order and turns each into one or more rows with a category name,
' direction, resident, officer and amount, sorted by name and date at the end. The second function
' rolls current account balances back to the end date using account changes, and gets each
' resident's active flag from the earliest matching transaction after that date. The fund, status
' and cash type lists it checks come from outside this file.
Imports libLockdown
Imports appLockdown.rptTransactionsByCategory
Partial Module modReports

    Public NonBankAccountTransactions As ArrayList

    ''' <summary>
    ''' Returns one row per reported transaction between StartDate and EndDate. TransactionTypes
    ''' selects which types produce rows, and a CheckWDraw selection also lets debit card reissue
    ''' voids reduce earlier rows. BookingIdSelected picks BookingID or ResidentIDString for the
    ''' resident column. ShowZeroDollarOpensAndReleases keeps zero-amount BVDeposit, OpenEntity and
    ''' ZerodBalanceWarrantAuto rows.
    ''' </summary>
    Public Function getTransactionsByCategoryReportData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal BookingIdSelected As Boolean, TransactionTypes As List(Of libLockdown.Transaction.TransactionType), ByVal ShowZeroDollarOpensAndReleases As Boolean) As List(Of TransactionsByCategoryReportData)

        ' SiteFunds starts from the cached global fund list and is then extended by an entity
        ' group and subgroup search; the Find calls inside the loop resolve fund entities against
        ' this list.
        Dim SiteFunds As New libLockdown.FinancialEntityList
        Dim GSiteFunds As FinancialEntityList = Globals.GlobalSettings.SiteFunds

        GSiteFunds.CopyInto(SiteFunds.BaseDataset)
        SiteFunds.DBFind(False, FinancialEntityList.DBFindEnum.EntityGroupAndSubGroup, 2, 1)

        ' The cached cash drawer list supplies drawer names for cash transaction rows.
        Dim CDList As CashDrawerList = Globals.GlobalSettings.CashDrawerCache

        ' Holds the EntityID of every resident-balance liability account. It is used both to load
        ' those entities and, at the resident test in the loop, to tell whether a transaction's
        ' primary entity is a daily balance account.
        Dim AccountEntityIDs As New List(Of Integer)
        Dim Accounts As New libLockdown.AccountList
        Accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_RESIDENT_BALANCES)

        For Each a As libLockdown.Account In Accounts
            AccountEntityIDs.Add(a.EntityID)
        Next

        ' Each ID becomes a separate entity lookup below, so the number of database calls grows
        ' with the number of resident balance accounts.
        Dim DailyBalanceIDs As String() = BuildIDArrayFromList(AccountEntityIDs)

        Dim DailyBalanceEntityList As New libLockdown.FinancialEntityList

        For Each EntityID As String In DailyBalanceIDs
            DailyBalanceEntityList.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, EntityID)
        Next


        ' The account list and ID array are no longer needed once the entities are loaded;
        ' AccountEntityIDs is kept for the loop.
        Accounts = New AccountList
        DailyBalanceIDs = Nothing

        ' TL collects every candidate transaction across the six DBFind calls that follow. UD is
        ' used only for the denial lookup on debit card reissue voids.
        Dim TL As New TransactionList
        Dim UD As New TransactionList
        ' The first query selects by account type and the next five select by transaction type,
        ' all over StartDate to EndDate with an entity of 0.
        TL.DBFind(False, TransactionList.DBFindEnum.CNPTallyReportAccountTrans, AccountList.AccountType.LIAB_RESIDENT_BALANCES, 0L, StartDate, EndDate)
        TL.DBFind(False, TransactionList.DBFindEnum.TransactionsByTypeEntityDate, Transaction.TransactionType.BVDeposit, 0L, StartDate, EndDate)
        TL.DBFind(False, TransactionList.DBFindEnum.TransactionsByTypeEntityDate, Transaction.TransactionType.ResidentRelease, 0L, StartDate, EndDate)
        TL.DBFind(False, TransactionList.DBFindEnum.TransactionsByTypeEntityDate, Transaction.TransactionType.OpenEntity, 0L, StartDate, EndDate)
        TL.DBFind(False, TransactionList.DBFindEnum.TransactionsByTypeEntityDate, Transaction.TransactionType.ZerodBalanceWarrantAuto, 0L, StartDate, EndDate)
        TL.DBFind(False, TransactionList.DBFindEnum.TransactionsByTypeEntityDate, Transaction.TransactionType.ZerodBalanceWarrantManual, 0L, StartDate, EndDate)

        '.. include the phone card revenue, as phone cards were added via Subscriber
        Dim phoneCardInvoices As New InvoiceList
        ' Phone card invoices are fetched only when the item filter option is set. Otherwise the
        ' detail list stays empty and no fee is ever split out of a transaction.
        If Not String.IsNullOrEmpty(Globals.GlobalSettings.UserOptions.CalbemexSCPPhoneCardItemFilter) Then
            phoneCardInvoices.DBFind(InvoiceList.DBFindEnum.CalbemexSCPPhonecard, StartDate, Globals.GlobalSettings.UserOptions.CalbemexSCPPhoneCardItemFilter)
        End If
        Dim phoneCardInvoiceDetails As New InvoiceDetailList
        ' Details are loaded only when at least one invoice matched, keyed by the invoice ID list
        ' and the same item filter.
        If phoneCardInvoices.Count > 0 Then
            Dim invoiceIds As String = phoneCardInvoices.BuildInvoiceIDList()
            phoneCardInvoiceDetails.DBFind(True, InvoiceDetailList.DBFindEnum.PhonecardsByInvoiceAndItemNumber, invoiceIds, Globals.GlobalSettings.UserOptions.CalbemexSCPPhoneCardItemFilter)
        End If
        ' Only the detail rows are needed from here on, so the invoice list is replaced with an
        ' empty one.
        phoneCardInvoices = New InvoiceList

        Dim ol As List(Of TransactionsByCategoryReportData) = New List(Of TransactionsByCategoryReportData)

        Dim residentInfoDictionary As New Dictionary(Of Integer, ResidentInfo)
        Dim residents As New List(Of FinancialEntity)

        ' Copies the loaded entities into a plain list so entities missing from it can be appended
        ' inside the loop and searched with LINQ.
        For Each R As FinancialEntity In DailyBalanceEntityList
            residents.Add(R)
        Next

        DailyBalanceEntityList = New FinancialEntityList


        'We need a user list
        Dim UserDictionary As New Dictionary(Of Integer, String)
        'Begins Code for Transactions By Category
        TL.ActivateFilter("TransactionType not in (24200,24201,24300,24301)", "TransactionID ASC", System.Data.DataViewRowState.CurrentRows)
        ' The filter set just above leaves out four transaction types and orders the view by
        ' TransactionID ascending. That order matters for the void adjustment that looks back into
        ' ol.
        For Each t As libLockdown.Transaction In TL

            '..if the transaction type is contained in the list of selected transaction types (based on returned keys from the parameters)...
            If TransactionTypes.Contains(t.Type) OrElse (t.Type = Transaction.TransactionType.BVAdjustment AndAlso (t.AddType = Transaction.AddTypeEnum.DebitCardReissueVoid OrElse t.AddType = Transaction.AddTypeEnum.VoidReissueFromBVAdjust) AndAlso TransactionTypes.Contains(Transaction.TransactionType.CheckWDraw)) Then
                '..find the issue card category fee from the invoice detail and add it if selected
                phoneCardInvoiceDetails.DeactivateFilter()
                ' Holds the phone card fee total for the current transaction and drives the Do
                ' loop below. 0 means one pass. A positive value means a first pass for the fee
                ' and then a second pass for the rest. -1 is the marker that the fee pass is done.
                ' The DeactivateFilter call just above clears the invoice detail filter left by
                ' the previous transaction.
                Dim DebitCardIssueCardFeeAmount As Long = 0
                ' Debit card reissue voids never get a row of their own. They only reduce the
                ' matching FromInmate row of the original transaction, and the whole row-building
                ' branch is skipped for them.
                If t.Type = Transaction.TransactionType.BVAdjustment AndAlso (t.AddType = Transaction.AddTypeEnum.DebitCardReissueVoid OrElse t.AddType = Transaction.AddTypeEnum.VoidReissueFromBVAdjust) Then
                    '..time to add into issue card fee, subtract out the value
                    If TransactionTypes.Contains(Transaction.TransactionType.CheckWDraw) Then
                        UD.DBFind(True, TransactionList.DBFindEnum.DenialsForITR, t.OrigTransactionID)
                        ' Adjusts the Navigation row for the original transaction only when it is
                        ' in ol already. The ascending TransactionID order set before the loop gives
                        ' that only when the original has the lower ID. The row is read, reduced
                        ' by the void amount and then written back, so the change lands in the
                        ' list.
                        Dim itrValue = ol.FindIndex(Function(ByVal feeTrans As TransactionsByCategoryReportData) feeTrans.TransactionID = t.OrigTransactionID AndAlso feeTrans.ToInmate = TransactionsByCategoryType.FromInmate)
                        If itrValue >= 0 Then
                            Dim transCategory = ol(itrValue)
                            transCategory.Amount -= t.WriteAmount
                            ol(itrValue) = transCategory
                        End If
                    End If
                Else
                    '..ignore this if it's a credit
                    If ((t.Type = Transaction.TransactionType.BVAdjustment OrElse t.Type = Transaction.TransactionType.BVTransfer) AndAlso (t.AddType = Transaction.AddTypeEnum.BVAdjustCredit OrElse t.AddType = Transaction.AddTypeEnum.BVTransferCredit)) OrElse
                       ((t.Type = Transaction.TransactionType.CheckWDraw OrElse t.Type = Transaction.TransactionType.CheckWDraw_BackOffice) AndAlso t.AddType = Transaction.AddTypeEnum.CheckBalanceDebit) Then
                        ' The credit side of BV adjustments and transfers, and CheckBalanceDebit
                        ' withdrawals, add no row at all.
                        Continue For
                    End If
                    '..also get value from invoice if not a withdrawl
                    If t.InvoiceID > 0 AndAlso phoneCardInvoiceDetails.Count > 0 Then
                        ' Narrows the phone card details to this transaction's invoice and
                        ' ordering entity, then sums their TotalAmount. For example, two matching
                        ' details of 150 each give a fee of 300.
                        phoneCardInvoiceDetails.ActivateFilter("InvoiceID = " & t.InvoiceID & " and OrderEntityID = " & t.PrimaryEntityID)
                        If phoneCardInvoiceDetails.Count > 0 Then
                            For Each ID As InvoiceDetail In phoneCardInvoiceDetails
                                DebitCardIssueCardFeeAmount += ID.TotalAmount
                            Next
                        End If
                    End If

                    If t.Type = Transaction.TransactionType.OpenEntity AndAlso t.ParentTransactionID > 0 Then
                        ' We currently do not log any information about BV Opens.
                        Continue For
                    End If

                    Do
                        Dim residentIndex As New Integer
                        If DebitCardIssueCardFeeAmount = -1 Then
                            DebitCardIssueCardFeeAmount = 0
                        End If
                        Dim transactionsByCategory As New TransactionsByCategoryReportData
                        transactionsByCategory.TransactionID = t.TransactionID
                        ' Stored as text to the minute; the final sort parses this string back
                        ' into a date.
                        transactionsByCategory.TransactionDate = t.DateWritten.ToString("MM/dd/yyyy hh:mm tt")
                        Dim writeAmount As Int64
                        Dim displayType As String
                        Dim oType As Transaction.TransactionType
                        oType = t.Type
                        ' Type is switched to the void's base type only long enough to read
                        ' DisplayType, then restored so the category checks below see the real
                        ' type.
                        t.Type = t.GetBaseTypeOfVoid(t.Type)
                        displayType = t.DisplayType
                        t.Type = oType
                        ' The resident side is the primary entity when there is no secondary
                        ' entity or the primary is a daily balance account; otherwise it is the
                        ' secondary entity.
                        If t.SecEntityID = 0 OrElse AccountEntityIDs.Contains(t.PrimaryEntityID) Then  'If PrimaryEntityID is a daily balance account
                            residentIndex = t.PrimaryEntityID
                        Else
                            residentIndex = t.SecEntityID
                        End If
                        ' A resident not among the loaded balance-account entities is logged. The
                        ' transaction's own entity object is then appended, so the lookup below
                        ' finds it and later transactions for that resident skip the warning.
                        If Not residents.Any(Function(ByVal predResident As FinancialEntity) predResident.EntityID = residentIndex) Then
                            EventLogEntry(GetType(modReports), "Couldn't find entity in list for entityid " + CStr(residentIndex), EventLogType.Warning)
                            residents.Add(If(residentIndex = t.PrimaryEntityID, t.PrimaryEntity, t.SecondaryEntity))
                        End If
                        Dim residentTransaction As FinancialEntity = (From r As FinancialEntity In residents
                                                                      Where r.EntityID = residentIndex).FirstOrDefault

                        ' Fund lookup tries the primary entity and then the secondary one. On a
                        ' fee pass the phone card fund from the options wins. Direction is
                        ' FromInmate when the resident is the primary entity.
                        If FundTransactions.Contains(t.Type) Then
                            Dim fund As FinancialEntity = SiteFunds.Find(t.PrimaryEntityID)
                            If fund Is Nothing Then fund = SiteFunds.Find(t.SecEntityID)
                            If DebitCardIssueCardFeeAmount > 0 Then fund = SiteFunds.Find(CLng(Globals.GlobalSettings.UserOptions.PhoneCardFund))
                            ' With no fund found, the row is named after the other party, or
                            ' "Resident" plus the type when that party is a resident, and a
                            ' warning is logged.
                            If fund Is Nothing Then
                                EventLogEntry(GetType(modReports), "Couldn't find fund " + t.TransactionID.ToString, EventLogType.Warning)
                                If t.PrimaryEntityID = residentIndex Then
                                    transactionsByCategory.TransactionName = String.Concat(t.SecondaryEntity.Name, " ", displayType)
                                    If t.SecondaryEntity.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Resident Then transactionsByCategory.TransactionName = String.Concat("Resident ", displayType)
                                    transactionsByCategory.ToInmate = TransactionsByCategoryType.FromInmate
                                Else
                                    transactionsByCategory.TransactionName = String.Concat(t.PrimaryEntity.Name, " ", displayType)
                                    If t.PrimaryEntity.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Resident Then transactionsByCategory.TransactionName = String.Concat("Resident ", displayType)
                                    transactionsByCategory.ToInmate = TransactionsByCategoryType.ToInmate
                                End If
                                EventLogEntry(GetType(modReports), String.Concat("Couldn't find fund ", t.TransactionID, vbCrLf, transactionsByCategory.TransactionName), EventLogType.Warning)
                            Else
                                transactionsByCategory.TransactionName = String.Concat(fund.Name, " ", displayType)
                                If t.PrimaryEntityID = residentIndex Then
                                    transactionsByCategory.ToInmate = TransactionsByCategoryType.FromInmate
                                Else
                                    transactionsByCategory.ToInmate = TransactionsByCategoryType.ToInmate
                                End If
                            End If
                        End If

                        ' Status and cash checks run after the fund block and overwrite its name
                        ' and direction, so the last matching list decides the row.
                        If StatusTransactionTypes.Contains(t.Type) Then
                            transactionsByCategory.TransactionName = displayType
                            transactionsByCategory.ToInmate = TransactionsByCategoryType.Neither
                        End If

                        ' Named after the cash drawer. The listed checkout and driver types count
                        ' as money leaving the resident; every other cash type counts as money
                        ' going to the resident.
                        If CashTransactionTypes.Contains(t.Type) Then
                            transactionsByCategory.TransactionName = String.Concat(CDList.Find(CashDrawerList.FindEnum.ByID, t.CashDrawerID).Name, " ", displayType)
                            If t.Type = Transaction.TransactionType.COCash OrElse t.Type = Transaction.TransactionType.COCheck OrElse t.Type = Transaction.TransactionType.COMoney_Order OrElse t.Type = Transaction.TransactionType.DriverCashExport OrElse t.Type = Transaction.TransactionType.DriverFundMoneyOrder Then
                                transactionsByCategory.ToInmate = TransactionsByCategoryType.FromInmate
                            Else
                                transactionsByCategory.ToInmate = TransactionsByCategoryType.ToInmate
                            End If
                        End If
                        transactionsByCategory.TransactionComment = t.CommentOrig
                        transactionsByCategory.ResidentName = residentTransaction.Name
                        transactionsByCategory.ResidentLocation = residentTransaction.DisplayLocation
                        transactionsByCategory.ResidentID = If(BookingIdSelected, residentTransaction.BookingID, residentTransaction.ResidentIDString)
                        transactionsByCategory.StationNumber = t.StationID
                        transactionsByCategory.TransactionType = t.Type
                        ' Caches display names by UserID so each user is queried once. IDs of 0 or
                        ' less are never queried and leave OfficerName unset. A positive ID with
                        ' no match is queried again on later rows.
                        If Not UserDictionary.ContainsKey(t.UserID) Then
                            If t.UserID > 0 Then
                                Dim user As New UserList
                                user.DBFind(libLockdown.UserList.DBFindEnum.ByUserID, t.UserID)
                                If user.Count > 0 Then
                                    UserDictionary.Add(t.UserID, user(0).DisplayName)
                                End If
                            End If
                        End If
                        If UserDictionary.ContainsKey(t.UserID) Then
                            transactionsByCategory.OfficerName = UserDictionary(t.UserID)
                        End If
                        '.. takes care of the amount invoice detail to the issue card category fee if necessary
                        writeAmount = t.WriteAmount
                        If DebitCardIssueCardFeeAmount > 0 Then
                            t.WriteAmount = DebitCardIssueCardFeeAmount
                        End If

                        transactionsByCategory.Amount = t.AdjustAmount(residentTransaction)
                        t.WriteAmount = writeAmount
                        ' Zero-amount rows with a direction are always dropped. Zero-amount rows
                        ' marked Neither pass this test but then face the inner test. For example,
                        ' a zero-amount OpenEntity marked Neither is dropped when
                        ' ShowZeroDollarOpensAndReleases is False and kept when it is True.
                        If Not (transactionsByCategory.Amount = 0 AndAlso transactionsByCategory.ToInmate <> TransactionsByCategoryType.Neither) Then
                            If Not (Not ShowZeroDollarOpensAndReleases AndAlso (transactionsByCategory.TransactionType = libLockdown.Transaction.TransactionType.BVDeposit OrElse transactionsByCategory.TransactionType = libLockdown.Transaction.TransactionType.OpenEntity OrElse transactionsByCategory.TransactionType = libLockdown.Transaction.TransactionType.ZerodBalanceWarrantAuto) AndAlso transactionsByCategory.Amount = 0) Then
                                ol.Add(transactionsByCategory)

                                '..if and we are transfering to another daily balance account (for a warrant)... add a negative amount to the same category.
                                If (transactionsByCategory.TransactionType = libLockdown.Transaction.TransactionType.BVAdjustment OrElse
                                   transactionsByCategory.TransactionType = libLockdown.Transaction.TransactionType.BVTransfer OrElse
                                   transactionsByCategory.TransactionType = libLockdown.Transaction.TransactionType.BVTransfer_Alternate) AndAlso
                                   t.AddType = Transaction.AddTypeEnum.WarrantTransfer Then

                                    ' The two flags are combined, so both the primary and the
                                    ' secondary entity must be residents for the extra row.
                                    Dim BothEntitiesAreFacilities As Boolean = t.PrimaryEntity IsNot Nothing AndAlso
                                                                                t.PrimaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

                                    Dim SecondaryEntityIsFacility As Boolean = t.SecondaryEntity IsNot Nothing AndAlso
                                                                                t.SecondaryEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

                                    Dim isWarrantTransfer As Boolean = BothEntitiesAreFacilities AndAlso SecondaryEntityIsFacility

                                    If isWarrantTransfer Then
                                        ' The second row mirrors the first for the secondary
                                        ' resident with the sign flipped. For example, a 1000 row
                                        ' becomes -1000, marked ToInmate.
                                        transactionsByCategory.Amount = -(transactionsByCategory.Amount)
                                        transactionsByCategory.ResidentID = If(BookingIdSelected, t.SecondaryEntity.BookingID, t.SecondaryEntity.ResidentIDString)
                                        transactionsByCategory.ResidentName = t.SecondaryEntity.Name
                                        transactionsByCategory.ResidentLocation = t.SecondaryEntity.DisplayLocation
                                        transactionsByCategory.ToInmate = TransactionsByCategoryType.ToInmate
                                        ol.Add(transactionsByCategory)
                                    End If
                                End If
                            End If
                        End If
                        ' After the first of two passes this leaves WriteAmount holding the
                        ' remainder for the second pass. The transaction keeps that reduced value
                        ' after the loop.
                        t.WriteAmount -= DebitCardIssueCardFeeAmount
                        If DebitCardIssueCardFeeAmount > 0 Then
                            DebitCardIssueCardFeeAmount = -1
                        End If
                    Loop While DebitCardIssueCardFeeAmount <> 0
                End If
            End If
        Next
        ' Sorted by category name, then by parsed date. LINQ ordering is stable, so rows with
        ' equal keys keep their order of insertion.
        Return (From F As TransactionsByCategoryReportData In ol
                Order By F.TransactionName,
               DateTime.Parse(F.TransactionDate)).ToList

    End Function

    ''' <summary>
    ''' Returns one row per resident with balances as of EndDate. When BankAccountID is greater than
    ''' 0, only accounts of that bank account are counted. Rows are kept only if they pass the test
    ''' at the end of the loop.
    ''' </summary>
    Public Function getResidentDetailedBalancesReportData(ByVal BankAccountID As Integer, ByVal EndDate As Date, ByVal BookingIdSelected As Boolean) As List(Of ResidentDetailedBalancesData)
        Dim ol As List(Of ResidentDetailedBalancesData) = New List(Of ResidentDetailedBalancesData)
        Dim residentList As FinancialEntityList = New FinancialEntityList
        Dim dailyBalanceAccountList As AccountList = New AccountList
        Dim reader As System.Data.IDataReader
        Dim transactionsInRange As System.Collections.Hashtable = New System.Collections.Hashtable
        Dim calculateTransactionsForPeriod As Boolean = False 'always use current dates to identify resident active / inactive status
        ' Changes recorded since EndDate are loaded once and subtracted from current balances
        ' below, which gives balances as of EndDate.
        Dim accountChanges As New clDatabase.AccountChanges
        accountChanges.SinceDate = EndDate
        accountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 0)

        ' Loads every resident entity. The filter with an empty row condition only sorts, by
        ' BookingID or by SSN prefix and SSN, matching the chosen ID column.
        residentList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        If BookingIdSelected Then
            residentList.ActivateFilter(String.Empty, "BookingID")
        Else
            residentList.ActivateFilter(String.Empty, "SSNPrefix ASC, SSN ASC")
        End If
        ' Writes each resident's name and ID to the console; this does not affect the result.
        For Each R As libLockdown.FinancialEntity In residentList
            Console.WriteLine(R.DisplayNameID)
        Next
        ' Accounts are found by the number passed here and narrowed per resident inside the loop;
        ' debt accounts are handled the same way.
        dailyBalanceAccountList.DBFind(True, AccountList.DBFindEnum.AllByNumber, "2000")
        Dim debts As New AccountList
        debts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.ASSET_RESIDENT_DEBT)

        ' Maps each entity to the type of its earliest matching transaction written at or after
        ' MaxDayDate(EndDate). If one entity returns two rows with the same earliest DateWritten,
        ' the first row read is kept.
        reader = Globals.GlobalSettings.Database.GetReader("SELECT EntityID, TransactionType FROM Transactions T1, Entities E1 where DateWritten >= '" & modGeneral.MaxDayDate(EndDate) & "' " & _
                                        "and EntityID = PrimaryEntityID and DateWritten = (Select MIN(DateWritten) from Transactions T2 where E1.EntityID = T2.PrimaryEntityID and TransactionType in (12000, 14000, 14001) " & _
                                        "and DateWritten >='" & modGeneral.MaxDayDate(EndDate) & "') and TransactionType in (12000, 12001, 14000, 14001)")
        ' The Finally block closes the reader even when reading throws.
        Try
            While reader.Read
                If Not transactionsInRange.ContainsKey(reader("EntityID")) Then
                    transactionsInRange.Add(reader("EntityID"), reader("TransactionType"))
                End If
            End While
        Finally
            reader.Close()
        End Try
        Dim pf As String
        For Each R As libLockdown.FinancialEntity In residentList
            Dim drrd As New ResidentDetailedBalancesData
            If R IsNot Nothing Then
                If transactionsInRange IsNot Nothing Then
                    If calculateTransactionsForPeriod Then
                        If (transactionsInRange(CInt(R.EntityID)) = Transaction.TransactionType.BVDeposit Or transactionsInRange(CInt(R.EntityID)) = Transaction.TransactionType.BVWDraw) Then
                            drrd.Active = "Yes"
                        ElseIf (transactionsInRange(CInt(R.EntityID)) = Transaction.TransactionType.OpenEntity Or transactionsInRange(CInt(R.EntityID)) = Transaction.TransactionType.ResidentRelease) Then
                            drrd.Active = "No"
                        Else
                            drrd.Active = "No"
                        End If
                    Else
                        ' Because calculateTransactionsForPeriod is always False, this branch
                        ' decides Active. An earliest later BVDeposit or BVWDraw gives "No". No
                        ' entry in the table falls back to the entity's IsActive. Any other type
                        ' gives "Yes".
                        If transactionsInRange(R.EntityID) = Transaction.TransactionType.BVDeposit Or transactionsInRange(R.EntityID) = Transaction.TransactionType.BVWDraw Then
                            drrd.Active = "No"
                        ElseIf transactionsInRange(R.EntityID) Is Nothing Then
                            drrd.Active = If(R.IsActive, "Yes", "No")
                        Else
                            drrd.Active = "Yes"
                        End If
                    End If
                Else
                    drrd.Active = "Yes"
                End If
                ' IIf evaluates both arguments before choosing one.
                drrd.ResidentID = IIf(BookingIdSelected, R.BookingID, R.ResidentIDString)
                drrd.FirstName = R.FirstName
                drrd.LastName = R.LastName
                drrd.Loc1 = R.Location1
                drrd.Loc2 = R.Location2
                drrd.Loc3 = R.Location3
                drrd.Loc4 = R.Location4
                drrd.Location = R.DisplayLocation

                Dim accountActiveFilter As String
                If (BankAccountID > 0) Then accountActiveFilter = " AND BankAccountID = " & BankAccountID Else accountActiveFilter = ""

                ' Limits the daily balance accounts to this resident's entity, and to the bank
                ' account when one was given.
                dailyBalanceAccountList.ActivateFilter("EntityID = " & R.EntityID.ToString() & pf & accountActiveFilter)

                Dim bal As Long = 0
                Dim pBal As Long = 0
                Dim sBal As Integer = 0
                Dim voluntary As Integer = 0
                Dim savings As Integer = 0
                Dim hardship As Integer = 0


                Dim bChanged As Boolean = False
                ' Every account's as-of balance adds into the total. Held sub-accounts also add
                ' into hardship, which becomes Held.
                For Each A As libLockdown.Account In dailyBalanceAccountList
                    ' As-of balance: a current balance of 5000 with 1200 of changes since EndDate
                    ' gives 3800. The sign handling is left to GetBalanceChangeByID through
                    ' IsDebitBalance.
                    Dim newBal As Long = A.Balance - accountChanges.GetBalanceChangeByID(A.AccountID, A.IsDebitBalance)

                    bal += newBal
                    bChanged = True

                    Select Case A.SubAccountKey
                        Case Is = libLockdown.ResidentBalanceType.ResidentBalanceTypeEnum.Main
                            sBal += newBal
                            pBal += newBal
                        Case Is = libLockdown.ResidentBalanceType.ResidentBalanceTypeEnum.Savings
                            voluntary += newBal
                            If Globals.GlobalSettings.UserOptions.IndigentBalanceIncludeMandatorySavings Then
                                pBal += newBal
                            End If
                        Case Is = libLockdown.ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary
                            savings += newBal
                            If Globals.GlobalSettings.UserOptions.IndigentBalanceIncludeVoluntarySavings Then
                                pBal += newBal
                            End If
                        Case Is = libLockdown.ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical
                            If Not Globals.GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports Then
                                voluntary += newBal
                            ElseIf Globals.GlobalSettings.UserOptions.ReplaceVolSavingsWithMedSavingsOnReports Then
                                savings += newBal
                            End If
                        Case Is = libLockdown.ResidentBalanceType.ResidentBalanceTypeEnum.Held
                            hardship += newBal
                    End Select
                Next

                drrd.Balance = bal
                drrd.Held = hardship
                ' Spendable balance is the total minus held. For example, 5000 with 1200 held
                ' gives 3800.
                drrd.SpendBal = drrd.Balance - drrd.Held

                ' Debt accounts get the same as-of rollback, summed into Debt.
                debts.ActivateFilter("EntityID = " & R.EntityID.ToString())
                Dim ttl As Long = 0
                For Each A As libLockdown.Account In debts
                    Dim newBal As Long = A.Balance - accountChanges.GetBalanceChangeByID(A.AccountID, A.IsDebitBalance)
                    ttl += newBal
                Next
                drrd.Debt = ttl
            End If

            ' A row is kept when the resident is active, when any of Balance, Held or SpendBal is
            ' positive, or when Debt is positive. An inactive resident with zero balances and 250
            ' of debt is kept; one with zero balances and no debt is dropped.
            If Not (drrd.Active.ToUpper.Trim <> "YES" AndAlso drrd.Balance <= 0 AndAlso drrd.Held <= 0 AndAlso drrd.SpendBal <= 0) OrElse
                drrd.Debt > 0 Then
                ol.Add(drrd)
            End If

        Next
        ' ToList hands back a new list built from ol.
        Return ol.ToList

    End Function

End Module
