' Extends the Transaction record with the checks and side effects that run around saving it, plus
' helpers that write ledger entries and rework an existing deposit. Validate rejects rows missing
' a station, user or GUID reference, waivers without a positive amount, and checks whose number
' clashes with another check in the same bank account; the clash test is the shared
' VerifyCheckNumberForIssue query. The insert and update hooks append the current user's auto
' comment to CommentOrig at most once, and inserting an Add transaction also takes the next
' site-wide add number from a database-backed setting. Ledger posting writes a matching debit and
' credit journal entry. The deposit split reverses a deposit and creates two replacement deposits
' inside one database transaction, posting each one.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports libLockdown.TransactionDetail
Imports clDatabase
Imports log4net

Partial Public Class Transaction
    Inherits TableBase

#Region "Fields"

#End Region

#Region "Properties"

    ''' <summary>
    ''' True only for a Bill transaction that has at least one linked financial interface whose type
    ''' is in the debit-time purchase, refund and upload group below. Any other transaction type
    ''' returns False without querying the database, and so does a Bill with no matching interface.
    ''' </summary>
    Public ReadOnly Property IsDebitTimeTransaction() As Boolean
        Get
            IsDebitTimeTransaction = False
            If Type = Transaction.TransactionType.Bill Then
                'get the fininterface object for this transaction
                'if it is one of the debit time methods return true
                'return false by default
                Dim FinIList As New FinancialInterfaceList
                ' Loads every financial interface row linked to this TransactionID. An empty
                ' result leaves the property at its default of False.
                FinIList.DBFind(True, FinancialInterfaceList.DBFindEnum.ByTransactionID, TransactionID)

                ' The loop does not stop at the first match, but once the property is True no
                ' later item can reset it, because Case Else does nothing.
                For Each FinIList_Item As FinancialInterface In FinIList
                    With FinIList_Item
                        Select Case FinIList_Item.Type
                            ' The property depends on this list alone. An interface type that is
                            ' not listed here, including any new debit-time type, makes no item
                            ' count as debit time.
                            Case FinancialInterface.FinancialInterfaceTypes.CysariaDebitTime, FinancialInterface.FinancialInterfaceTypes.CysariaDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.CysariaDebitRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.LatticeDebitTime, _
                                FinancialInterface.FinancialInterfaceTypes.RALSAVIADebitTime, FinancialInterface.FinancialInterfaceTypes.RALSAVIADebitRefund, FinancialInterface.FinancialInterfaceTypes.RALSAVIADebitTimeTFUpload, _
                                FinancialInterface.FinancialInterfaceTypes.LatticeDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.LatticeDebitRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.CTIDebitTime, _
                                FinancialInterface.FinancialInterfaceTypes.CTIDebitRefund, FinancialInterface.FinancialInterfaceTypes.CTIDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.DRABEVOPinDebitTime, _
                                FinancialInterface.FinancialInterfaceTypes.DRABEVOPinDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.DRABEVOPinDebitRefund, FinancialInterface.FinancialInterfaceTypes.DRABEVOPinDebitRefundTFUpload, _
                                FinancialInterface.FinancialInterfaceTypes.GTLVACIDebitTime, FinancialInterface.FinancialInterfaceTypes.GTLVACIRefund, FinancialInterface.FinancialInterfaceTypes.GTLVACITFUpload, _
                                FinancialInterface.FinancialInterfaceTypes.GTLVACIRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.TelmateDebitRefund, FinancialInterface.FinancialInterfaceTypes.TelmateDebitPurchase, _
                                FinancialInterface.FinancialInterfaceTypes.GTLICMPinDebitTime, FinancialInterface.FinancialInterfaceTypes.GTLICMPinDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.GTLICMPinDebitRefund, _
                                FinancialInterface.FinancialInterfaceTypes.GTLICMPinDebitRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.InfinityDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.InfinityDebitTime, _
                                FinancialInterface.FinancialInterfaceTypes.InfinityDebitTimeRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.CalbemexInterfaceTFUpload, FinancialInterface.FinancialInterfaceTypes.CalbemexInterfaceRefundTFUpload, _
                                FinancialInterface.FinancialInterfaceTypes.CalbemexDebitInterfaceTFUpload, FinancialInterface.FinancialInterfaceTypes.CalbemexDebitInterfaceRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.RALSAVIADebitTimeRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.TelmateDebitPurchaseTFUpload, FinancialInterface.FinancialInterfaceTypes.TelmateDebitRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.RentanexDebit, FinancialInterface.FinancialInterfaceTypes.RentanexDebitTFUpload, FinancialInterface.FinancialInterfaceTypes.LANVAVIOPhoneInterfaceDebit, FinancialInterface.FinancialInterfaceTypes.LANVAVIOPhoneInterfaceDebitTFUpload, FinancialInterface.FinancialInterfaceTypes.LANVAVIOPhoneInterfaceRefund, FinancialInterface.FinancialInterfaceTypes.LANVAVIOPhoneInterfaceRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.ICSPhoneTimeDebit, FinancialInterface.FinancialInterfaceTypes.ICSPhoneTimeDebitTFUpload, FinancialInterface.FinancialInterfaceTypes.ICSPhoneTimeRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.ICSPhoneTimeRefund, FinancialInterface.FinancialInterfaceTypes.CalbemexDebitInterface, FinancialInterface.FinancialInterfaceTypes.CalbemexDebitInterfaceRefund, FinancialInterface.FinancialInterfaceTypes.CTIDebitRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.CysariaDebitRefund, FinancialInterface.FinancialInterfaceTypes.RelianceDebitTime, FinancialInterface.FinancialInterfaceTypes.RelianceDebitTimeTF, FinancialInterface.FinancialInterfaceTypes.RelianceDebitRefund, FinancialInterface.FinancialInterfaceTypes.RelianceDebitRefundTF, _
                                FinancialInterface.FinancialInterfaceTypes.InfinityDebitTimeRefund, FinancialInterface.FinancialInterfaceTypes.LatticeDebitRefund, FinancialInterface.FinancialInterfaceTypes.LatticeDebitTimeRealTime, FinancialInterface.FinancialInterfaceTypes.LatticeDebitTimeRealTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.CalbemexServiceDebitTime, FinancialInterface.FinancialInterfaceTypes.CalbemexServiceDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.CalbemexServiceDebitRefund, FinancialInterface.FinancialInterfaceTypes.CalbemexServiceDebitRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.LegacyInmateDebitTime, FinancialInterface.FinancialInterfaceTypes.LegacyInmateDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.LegacyInmateRefund, FinancialInterface.FinancialInterfaceTypes.LegacyInmateRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.ZenriVioDebitUpload, FinancialInterface.FinancialInterfaceTypes.ZenriVioDebitTFUpload, FinancialInterface.FinancialInterfaceTypes.ZenriVioRefundUpload, FinancialInterface.FinancialInterfaceTypes.ZenriVioRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.RenmerenDebitRefund, FinancialInterface.FinancialInterfaceTypes.RenmerenDebitRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.RenmerenDebitTimeRealTime, FinancialInterface.FinancialInterfaceTypes.RenmerenDebitTimeRealTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.QuaviLiaPurchase, FinancialInterface.FinancialInterfaceTypes.QuaviLiaPurchaseTFUpload, FinancialInterface.FinancialInterfaceTypes.QuaviLiaRefund, FinancialInterface.FinancialInterfaceTypes.QuaviLiaRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.ComAppDebitPurchase, FinancialInterface.FinancialInterfaceTypes.ComAppDebitPurchaseTFUpload, FinancialInterface.FinancialInterfaceTypes.ComAppDebitRefund, FinancialInterface.FinancialInterfaceTypes.ComAppDebitRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.TALSALIADebitRefund, FinancialInterface.FinancialInterfaceTypes.TALSALIADebitTimePurchase, FinancialInterface.FinancialInterfaceTypes.TALSALIADebitRefundUpload, FinancialInterface.FinancialInterfaceTypes.TALSALIADebitTimePurchaseUpload, FinancialInterface.FinancialInterfaceTypes.HomeWAVDebitPurchase, FinancialInterface.FinancialInterfaceTypes.HomeWAVDebitPurchaseTFUpload, FinancialInterface.FinancialInterfaceTypes.HomeWAVDebitRefund, FinancialInterface.FinancialInterfaceTypes.HomeWAVDebitRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.CSGDebitTimePurchase, FinancialInterface.FinancialInterfaceTypes.CSGDebitTimePurchaseUpload, FinancialInterface.FinancialInterfaceTypes.CSGDebitRefund, FinancialInterface.FinancialInterfaceTypes.CSGDebitRefundUpload, FinancialInterface.FinancialInterfaceTypes.SyvedexDebitTimePurchase, FinancialInterface.FinancialInterfaceTypes.SyvedexDebitTimePurchaseUpload, FinancialInterface.FinancialInterfaceTypes.SyvedexDebitTimeRefund, FinancialInterface.FinancialInterfaceTypes.SyvedexDebitTimeRefundUpload, FinancialInterface.FinancialInterfaceTypes.EdovoDebitTimePurchase, FinancialInterface.FinancialInterfaceTypes.EdovoDebitTimePurchaseTFUpload, FinancialInterface.FinancialInterfaceTypes.EdovoDebitTimeRefund, FinancialInterface.FinancialInterfaceTypes.EdovoDebitTimeRefundTFUpload
                                IsDebitTimeTransaction = True
                            Case Else
                        End Select
                    End With
                Next
            End If
        End Get
    End Property


    ''' <summary>
    ''' Reading swallows any exception raised by the underlying row and reports False, so callers
    ''' never see a read failure. Writing goes straight to the row with no such guard.
    ''' </summary>
    Public Property SweepAmountChanged() As Boolean
        Get
            SweepAmountChanged = False
            Try
                SweepAmountChanged = _row.SweepAmountChanged
            Catch ex As System.Exception
                SweepAmountChanged = False
            End Try
        End Get
        Set(ByVal Value As Boolean)
            _row.SweepAmountChanged = Value
        End Set
    End Property

    ''' <summary>
    ''' Hashes a pipe-joined string of the ID, GUID reference, cleared and voided flags and check
    ''' number, so a change to any of the five changes the result. For example, ID 42, GUID "abc",
    ''' cleared, not voided and check 1001 give the input "42|abc|True|False|1001"; CalculateRowHash
    ''' does the hashing.
    ''' </summary>
    Public ReadOnly Property GetReconcileClearedTransHash() As String
        Get
            GetReconcileClearedTransHash = CalculateRowHash(String.Format("{0}|{1}|{2}|{3}|{4}", _
                TransactionID, _
                GUIDReference, _
                IsCleared, _
                IsVoided, _
                CheckNumber _
            ))
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Loads the detail lazily. When no detail row exists, _Detail stays Nothing and every later
    ''' call repeats the query. When several rows exist, only the first one returned is kept.
    ''' </summary>
    Public Sub LoadDetail()
        If _Detail Is Nothing Then
            Dim LTList As New TransactionDetailList
            LTList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
            If LTList.Count > 0 Then _Detail = LTList.Item(0)
        End If
    End Sub

    ''' <summary>
    ''' Throws at the first rule that fails, so a row with several problems reports only the first
    ''' one. The order is station, user, GUID reference, waiver amount, and then the check fields.
    ''' </summary>
    Protected Overrides Sub Validate()
        Dim tt As TransactionType

        'Check station, user.
        If _row.StationID < 1 Then Throw New System.ArgumentException("Station Number must be specified.")
        If _row.UserID < 1 Then Throw New System.ArgumentException("User must be specified.")
        If _row.GUIDReference.Length < 1 Then Throw New System.ArgumentException("GUIDReference must be specified.") '! this should have been done in PreventativeValidate (this causes a red caution triangle on the mainWnd)

        tt = _row.TransactionType
        ' Only AutoTransactionWaiver has an amount rule here. A WriteAmount of 0 or below throws,
        ' while other types accept any amount at this point.
        Select Case tt
            Case TransactionType.AutoTransactionWaiver
                If _row.WriteAmount <= 0 Then Throw New System.ArgumentException("Amount must be greater than zero")
            Case Else
        End Select

        ' A check needs a payee, a positive check number and a number that is free within its bank
        ' account. A nonzero ReissueNumber makes the uniqueness test apply the looser reissue
        ' rule.
        If _row.TransactionType = TransactionType.Check Then
            If _row.CheckPayableTo.Length < 1 Then Throw New System.ArgumentException("Check Pay To must be specified.")
            If _row.CheckNumber < 1 Then Throw New System.ArgumentException("Check number must be specified.")
            ' A clash is raised as DuplicateCheckException rather than ArgumentException.
            If VerifyCheckNumberForIssue(_row.CheckNumber, _row.TransactionID, _row.ReissueNumber <> 0, _row.BankAccountID) = False Then Throw New DuplicateCheckException
        End If
    End Sub

    ''' <summary>
    ''' Returns True when CheckNumber may be issued in BankAccountID. SkipTransactionID names the
    ''' transaction under validation, so that it is never counted as its own duplicate. IsReissue
    ''' chooses between the void-aware reissue rule and the strict rule for new checks.
    ''' </summary>
    Public Shared Function VerifyCheckNumberForIssue(ByVal CheckNumber As Long, ByVal SkipTransactionID As Long, ByVal IsReissue As Boolean, ByVal BankAccountID As Integer) As Boolean
        Dim ThisTrans As Transaction = Nothing
        Dim CheckTList As New TransactionList
        ' Loads every transaction carrying this check number. The filter below narrows the list to
        ' one bank account, so the same number in another account never conflicts.
        CheckTList.DBFind(True, TransactionList.DBFindEnum.CheckByNumber, CheckNumber)

        CheckTList.ActivateFilter("BankAccountID = " & BankAccountID, "", DataViewRowState.CurrentRows)

        'get THIS check first, so we can compare the voided status of the the
        'checknumber of this check to the voided status of the checknumbers of other checks
        For Each FoundTrans As Transaction In CheckTList
            ' When SkipTransactionID is not in the filtered list, for example 0 for a row not yet
            ' saved, ThisTrans stays Nothing and the reissue rule treats it as not voided.
            If FoundTrans.TransactionID = SkipTransactionID Then
                ThisTrans = FoundTrans
                Exit For
            End If
        Next

        ' Only other transactions with the same number are judged. The first one that conflicts
        ' returns False immediately.
        For Each theT As Transaction In CheckTList
            'for each transaction in the list, that simularly has the same check number
            'as the one in the TransactionRow submitted to validation. 
            'Insure the checknumber will also be unique if modifed bu the submitted transaction.
            If theT.CheckNumber = CheckNumber And theT.TransactionID <> SkipTransactionID Then
                'We have a previously existing transaction for this check number.
                'Issue the check anyway for Reissues only if the previous existing same check number has been voided
                'and this check is not void
                If IsReissue Then
                    ' Reissue rule: it conflicts only when both the other check and this one are
                    ' unvoided. For example, if check 500 already exists but is voided, a reissue
                    ' using 500 passes; if that earlier 500 is still live, the result is False.
                    If theT.IsVoided = False AndAlso (ThisTrans Is Nothing OrElse ThisTrans.IsVoided = False) Then Return False
                Else
                    'But if this transaction is not a reissue,
                    'does not have the same transaction ID as the one submitted to validation,
                    'and the original transaction ID of the one we found does not equal the SkipTransactionID, and is 
                    'not in the group to be skipped in this check
                    'then it is not a duplicate and validation is acceptable
                    If SkipTransactionID > 0 And theT.OrigTransactionID = SkipTransactionID Then Continue For
                    ' Non-reissue rule: any other check with this number is a duplicate. The one
                    ' exception is a check whose OrigTransactionID points back to a positive
                    ' SkipTransactionID. With SkipTransactionID 0, every other match returns
                    ' False.
                    Return False
                End If
            End If
        Next

        'no hits on dups
        Return True
    End Function

    ''' <summary>
    ''' Saves through the shared Transactions table adapter held in the global database settings.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.Transactions.DataAdapter, rows)
    End Sub

    ''' <summary>
    ''' Calculates the AddNumber, and checks for a comment.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub DBNewPrep()
        Dim lDatabase As Database
        lDatabase = Globals.GlobalSettings.Database
        'Step 1: Get the current add number, increment it, and write the new add number back.
        If Type = TransactionType.Add Then
            ' The counter lives in the setting "AddNumberSite" and defaults to "0" when absent;
            ' the string converts to Integer implicitly under Option Strict Off. A stored 41
            ' becomes 42, both in the setting and in AddNumber, and the first Add ever gets 1.
            Dim AddNum As Integer = Globals.GlobalSettings.Registry.GetSettingDBSafe("AddNumberSite", "0", lDatabase)
            AddNum += 1
            ' Passes the incremented value together with the value read before incrementing, both
            ' as strings.
            Globals.GlobalSettings.Registry.SaveSettingDBSafe("AddNumberSite", AddNum.ToString(), (AddNum - 1).ToString(), lDatabase, False)
            AddNumber = AddNum
        End If

        ' Runs for every transaction type, not just Add. The test is case-insensitive, so the
        ' comment is added only once: "refund" with auto comment "AUTO" becomes "refund AUTO", and
        ' a later save sees "AUTO" already present and leaves it unchanged.
        If Not String.IsNullOrEmpty(Globals.GlobalSettings.UserAutoComment) AndAlso Not _row.CommentOrig.ToUpper.Contains(Globals.GlobalSettings.UserAutoComment.ToUpper) Then
            _row.CommentOrig += " " & Globals.GlobalSettings.UserAutoComment
        End If
    End Sub

    ''' <summary>
    ''' Overrides the DBUpdatePrep to insert the UserAutoComment into the CommentOrig comment if necessary
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function DBUpdatePrep() As Object
        ' Applies the same once-only auto comment rule on update before the base preparation runs,
        ' and returns whatever the base returns.
        If Not String.IsNullOrEmpty(Globals.GlobalSettings.UserAutoComment) AndAlso Not _row.CommentOrig.ToUpper.Contains(Globals.GlobalSettings.UserAutoComment.ToUpper) Then
            _row.CommentOrig += " " & Globals.GlobalSettings.UserAutoComment
        End If
        Return MyBase.DBUpdatePrep()
    End Function

    ''' <summary>
    ''' Posts both sides of the transaction
    ''' </summary>
    ''' <remarks></remarks>
    Public Function DBUpdateLedger(ByRef Database As Database, ByVal DBAccount As Account, ByVal CRAccount As Account, ByVal Amount As Long, ByVal OrigTransactionID As Long) As Long
        ' Converts a whole-cent amount to currency units: Long divided by a Decimal literal yields
        ' a Decimal, so 12345 becomes exactly 123.45 with no rounding.
        Return DBUpdateLedgerPrecise(Database, DBAccount, CRAccount, Amount / 100D, OrigTransactionID)
    End Function

    ''' <summary>
    ''' Writes the debit entry and then the credit entry for the same Decimal amount, comment,
    ''' TransactionID and DatePosted, so the two sides balance. Each entry is taken fresh from the
    ''' global factory, inserted with DBNew, and then handed to JournalEntryFactoryDiscard.
    ''' </summary>
    Public Function DBUpdateLedgerPrecise(ByRef Database As Database, ByVal DBAccount As Account, ByVal CRAccount As Account, ByVal Amount As Decimal, ByVal OrigTransactionID As Long) As Long

        Dim newJournalEntry As JournalEntry = Nothing

        'Create the DB entry.
        newJournalEntry = Globals.GlobalSettings.JournalEntryFactory.NewEntry
        newJournalEntry.AccountID = DBAccount.AccountID
        newJournalEntry.Comment = CommentOrig
        newJournalEntry.DBAmountPrecise = Amount
        newJournalEntry.TransactionID = TransactionID()
        newJournalEntry.DatePosted = DatePosted
        newJournalEntry.DBSaveReload = False
        newJournalEntry.DBNew()
        ' After this call the same variable is pointed at a new factory entry for the credit side.
        Globals.GlobalSettings.JournalEntryFactoryDiscard(newJournalEntry)

        'Create the CR entry.
        newJournalEntry = Globals.GlobalSettings.JournalEntryFactory.NewEntry
        ' The credit side mirrors the debit; only the account and the use of CRAmountPrecise
        ' instead of DBAmountPrecise differ.
        newJournalEntry.AccountID = CRAccount.AccountID()
        newJournalEntry.Comment = CommentOrig()
        newJournalEntry.CRAmountPrecise = Amount
        newJournalEntry.TransactionID = TransactionID()
        newJournalEntry.DatePosted = DatePosted()
        newJournalEntry.DBSaveReload = False
        newJournalEntry.DBNew()
        Globals.GlobalSettings.JournalEntryFactoryDiscard(newJournalEntry)

    End Function

    ''' <summary>
    ''' Utility function to backdate a transaction
    ''' </summary>
    ''' <param name="TargetDate">The date to backdate this transaction to</param>
    ''' <remarks></remarks>
    Public Sub BackdateTransaction(ByVal TargetDate As Date)
        'Backdate a transaction (probably used in bank account correction)

        DateWritten = TargetDate
        ' All five date fields receive the same target, whether or not the transaction is cleared
        ' or voided. Only this object's values change; nothing here saves them.
        DatePosted = TargetDate
        DateReclaimed = TargetDate
        DateCleared = TargetDate
        DateVoided = TargetDate

    End Sub

    ''' <summary>
    ''' Utility function to split a bank deposit into two bank deposits.
    ''' </summary>
    ''' <param name="Comment">Reason for split</param>
    ''' <param name="FirstWriteAmount">Amount for first deposit transaction</param>
    ''' <param name="FirstDateWritten">DateWritten for first deposit transaction</param>
    ''' <param name="FirstDatePosted">DatePosted for first deposit transaction</param>
    ''' <param name="SecondWriteAmount">Amount for second deposit transaction</param>
    ''' <param name="SecondDateWritten">DateWritten for second deposit transactino</param>
    ''' <param name="SecondDatePosted">DatePosted for second deposit transaction</param>
    ''' <remarks></remarks>
    Public Sub SplitBankDeposit(ByVal Comment As String, ByVal FirstWriteAmount As Integer, ByVal FirstDateWritten As Date, ByVal FirstDatePosted As Date, ByVal SecondWriteAmount As Integer, ByVal SecondDateWritten As Date, ByVal SecondDatePosted As Date)
        Dim Database As Database = Globals.GlobalSettings.Database

        ' All three preconditions are checked before any database work. The deposit type must be
        ' Deposit, the halves must add up exactly (10000 split as 6000 + 4000 passes, 6000 + 3999
        ' throws), and the user needs Deposit permission or SecurityException is raised.
        If Not (Type = TransactionType.Deposit) Then Throw New System.ArgumentException("Attempting to split an invalid transaction type.")
        If Not ((FirstWriteAmount + SecondWriteAmount) = WriteAmount) Then Throw New System.ArgumentException("Invalid split amounts.")
        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.Deposit) = True Then Throw New SecurityException

        Try

            'Join an existing transaction to keep the change to one.
            Database.JoinTransaction()

            'Reverse this transaction
            Dim ReverseLT As New Transaction
            ' The reversing deposit keeps the original account and dates but negates the amount,
            ' so 10000 becomes -10000 and nets the deposit to zero. The original transaction row
            ' itself is not modified.
            ReverseLT.PrimaryEntityID = 0
            ReverseLT.Type = TransactionType.Deposit
            ReverseLT.IsCleared = False
            ReverseLT.BankAccountID = BankAccountID
            ReverseLT.DateWritten = DateWritten
            ReverseLT.DatePosted = DatePosted
            ReverseLT.WriteAmount = -1 * WriteAmount
            ReverseLT.ClrAmount = 0
            ReverseLT.IsPosted = True
            ReverseLT.CommentOrig = "REVERSING DEPOSIT TRANSACTION " & TransactionID() & " ON " & DatePosted.ToShortDateString() & " : " & Comment
            ReverseLT.DBNew()
            ' Each new row is inserted with DBNew before it is posted with Post(True), which uses
            ' the Savings balance type through the overload chain below.
            ReverseLT.Post(True)

            'Create a transaction for the first part of the split
            Dim FirstLT As New Transaction
            FirstLT.PrimaryEntityID = 0
            FirstLT.Type = TransactionType.Deposit
            FirstLT.IsCleared = False
            FirstLT.BankAccountID = BankAccountID
            FirstLT.DateWritten = FirstDateWritten
            FirstLT.DatePosted = FirstDatePosted
            FirstLT.WriteAmount = FirstWriteAmount
            FirstLT.ClrAmount = 0
            FirstLT.IsPosted = True
            ' Both halves store DepositID as OrigTransactionID. Their comments name the source
            ' TransactionID and its original post date along with the caller's reason.
            FirstLT.OrigTransactionID = DepositID
            FirstLT.CommentOrig = "SPLIT DEPOSIT TRANSACTION " & TransactionID() & " ON " & DatePosted.ToShortDateString() & " : " & Comment
            FirstLT.DBNew()
            FirstLT.Post(True)

            'Create a transaction for the second part of the split
            Dim SecondLT As New Transaction
            SecondLT.PrimaryEntityID = 0
            SecondLT.Type = TransactionType.Deposit
            SecondLT.IsCleared = False
            SecondLT.BankAccountID = BankAccountID
            ' The second half may take different dates from the first, so a split can move part of
            ' a deposit to another day.
            SecondLT.DateWritten = SecondDateWritten
            SecondLT.DatePosted = SecondDatePosted
            SecondLT.WriteAmount = SecondWriteAmount
            SecondLT.ClrAmount = 0
            SecondLT.IsPosted = True
            SecondLT.OrigTransactionID = DepositID
            SecondLT.CommentOrig = "SPLIT DEPOSIT TRANSACTION " & TransactionID() & " ON " & DatePosted.ToShortDateString() & " : " & Comment
            SecondLT.DBNew()
            SecondLT.Post(True)

            'Commit the transaction.
            Database.CommitTransaction()

        Catch ex As System.Exception
            ' Any failure in the reversal or in either half rolls back the joined database
            ' transaction, and the innermost exception is rethrown to the caller.
            Database.RollbackTransaction()
            Throw ex.GetBaseException
        End Try
    End Sub

#Region "Transaction Post Functions"
    Public Sub SetMaxPostDate(ByVal DatePosted As Date)
        ' And binds tighter than Or. PostDateChange is called when the transaction is posted later
        ' than the given date, or when DateWritten differs from DatePosted and the posted day
        ' differs from the given day. Posted and written on day 10 with day 12 given: no change.
        ' Posted on day 15 with day 12 given: change.
        If Me.DatePosted > DatePosted Or DateWritten <> Me.DatePosted And Me.DatePosted.Date <> DatePosted.Date Then
            PostDateChange(DatePosted, -1, False)
        End If
    End Sub

    ''' <summary>
    ''' Posts against the Savings balance type by default; with no argument it is a top-level post.
    ''' </summary>
    Public Sub Post(Optional ByVal TopLevelPost As Boolean = True)
        ' Fills in the Savings balance type and forwards to the two-argument overload, which in
        ' turn forwards to the four-argument overload.
        Post(TopLevelPost, ResidentBalanceType.ResidentBalanceTypeEnum.Savings)
    End Sub

    ''' <summary>
    ''' Posts a transaction.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Post(ByVal TopLevelPost As Boolean, ByVal SavingsReference As ResidentBalanceType.ResidentBalanceTypeEnum)
        ' Forwards with the last two arguments set to Nothing.
        Post(TopLevelPost, SavingsReference, Nothing, Nothing)
    End Sub
#End Region

#End Region

End Class
