' Computes capped savings transfer amounts and records a resident entity's money movements as
' posted transactions: held funds, transfers into and out of savings, bank interest and deductions
' found at reconciliation, automatic bank deposits, purchase orders, and customer order imports.
' Most writers follow the same order: validate inputs before any database work, join the shared
' database transaction, build a Transaction, save it with DBNew, post it, attach a
' TransactionDetail carrying the booking ID when the options require one, then commit. Any
' exception inside that block rolls back and is rethrown. Many overloads only supply default
' values and forward to a longer signature.
Imports clDatabase

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem

    ''' <summary>
    ''' Returns how many pennies of IncomingAmount should go to savings: the savings percentage of
    ''' the amount, trimmed so that the sub-account 2 balances plus the transfer do not pass the
    ''' savings goal. For example, 10000 at 10 percent gives 1000; with a goal of 50000 and 49500
    ''' already saved, the result is 500, and with 51000 saved it is 0.
    ''' </summary>
    Public Function SavingsTransferAmount(ByVal IncomingAmount As Int64) As Int64
        ' CLng rounds halves to the nearest even number, so 1005 at 10 percent (100.5) becomes
        ' 100, not 101.
        Dim LocalAmount As Int64

        'Calculate the number of pennies to transfer
        LocalAmount = CLng(IncomingAmount * GlobalSettings.UserOptions.SavingsPercent("") / 100)

        'Only check the savings goal when there is an amount to transfer
        If LocalAmount > 0 Then
            'Do savings transfer amount check
            Dim Savings As AccountList
            Dim SavingsAccount As Account
            Dim CurrentMoneyInSavings As Integer
            ' Only accounts whose SubAccountKey is 2 count toward the goal. The other accounts
            ' returned here are skipped.
            Savings = Me.GetAllResidentSavingsAccounts(False)
            For Each SavingsAccount In Savings
                If SavingsAccount.SubAccountKey = 2 Then
                    CurrentMoneyInSavings = CInt(CurrentMoneyInSavings + SavingsAccount.Balance)
                End If
            Next

            ' The goal check applies only when the percentage gives a positive amount. A zero or
            ' negative result is returned as it is.
            If CurrentMoneyInSavings + LocalAmount > GlobalSettings.UserOptions.SavingsAmount("") Then
                LocalAmount = GlobalSettings.UserOptions.SavingsAmount("") - CurrentMoneyInSavings
                ' A balance already above the goal makes the difference negative, so it is clamped
                ' to zero rather than returned as a withdrawal.
                If LocalAmount < 0 Then
                    LocalAmount = 0
                End If
            End If
        End If
        Return LocalAmount

    End Function

    ''' <summary>
    ''' Works the same way as SavingsTransferAmount but uses the medical percentage and goal, and
    ''' counts only accounts with SubAccountKey 6. For example, 20000 at 5 percent gives 1000; with
    ''' a goal of 3000 and 2500 saved, the result is 500.
    ''' </summary>
    Public Function MedicalSavingsTransferAmount(ByVal IncomingAmount As Int64) As Int64
        Dim LocalAmount As Int64

        'Calculate the number of pennies to transfer
        LocalAmount = CLng(IncomingAmount * GlobalSettings.UserOptions.MedicalSavingsPercent("") / 100)

        'Only check the savings goal when there is an amount to transfer
        If LocalAmount > 0 Then
            'Do savings transfer amount check
            Dim Savings As AccountList
            Dim SavingsAccount As Account
            Dim CurrentMoneyInSavings As Integer
            Savings = Me.GetAllResidentSavingsAccounts(False)
            For Each SavingsAccount In Savings
                If SavingsAccount.SubAccountKey = 6 Then
                    CurrentMoneyInSavings = CInt(CurrentMoneyInSavings + SavingsAccount.Balance)
                End If
            Next

            If CurrentMoneyInSavings + LocalAmount > GlobalSettings.UserOptions.MedicalSavingsAmount("") Then
                LocalAmount = GlobalSettings.UserOptions.MedicalSavingsAmount("") - CurrentMoneyInSavings
                If LocalAmount < 0 Then
                    LocalAmount = 0
                End If
            End If
        End If
        Return LocalAmount

    End Function

    ''' <summary>
    ''' Convenience overload that forwards with VendingMachineID 0, so the hold is recorded as a
    ''' standard hold, not a vending hold.
    ''' </summary>
    Public Function HoldFunds(ByVal MainTransaction As Transaction, ByVal Amount As Integer, ByVal RemoveDays As Integer, _
        ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal BankAccountID As Integer) As Int64
        Return Me.HoldFunds(MainTransaction, Amount, RemoveDays, Comment, DateWritten, DatePosted, GUIDReference, BankAccountID, 0)
    End Function

    ''' <summary>
    ''' Places a hold on a resident's funds by posting a HeldFundsXFER transaction and a detail row
    ''' holding the date the hold ends. Returns the new transaction ID. The checks before the Try
    ''' block throw without touching the database, so nothing needs rolling back when they fail.
    ''' </summary>
    Public Function HoldFunds(ByVal MainTransaction As Transaction, ByVal Amount As Integer, ByVal RemoveDays As Integer, _
        ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal BankAccountID As Integer, _
        ByVal VendingMachineID As Integer) As Int64

        'Check amount and comment
        If Amount <= 0 Then
            Throw New Exception("Amount must be more than $0.")
        End If
        If Comment = "" Then
            Throw New Exception("Comment cannot be left blank.")
        End If
        ' Only residents can have holds. Any other entity group is refused before the funds check
        ' runs.
        If Me.EntityGroup <> FinancialEntity.EntityGroupEnum.Resident Then
            Throw New Exception("Funds may only be held for a resident account.")
        End If

        Dim NSFAmount As Integer
        Dim NSF As Boolean
        Dim Trans As Transaction
        Dim TransDetail As TransactionDetail
        Dim RemoveDate As Date
        Dim TransactionID As Int64

        'Get the remove date
        If RemoveDays = 0 Then
            ' A RemoveDays of zero stores this fixed 1900 date in place of a real removal date.
            RemoveDate = #1/1/1900#
        Else
            ' Otherwise the hold ends RemoveDays after today; for example, 14 on a given day gives
            ' a date two weeks later.
            RemoveDate = modMisc.DateToday().AddDays(RemoveDays)
        End If

        'Do sufficient funds check
        NSF = Me.SufficientFundsCheck(Amount, True, 0, BankAccountID, NSFAmount)
        ' SufficientFundsCheck returns False when the balance cannot cover Amount and fills
        ' NSFAmount with the shortfall. The True argument is passed as the IgnoreDebt position
        ' seen in TransferToSavings.
        If NSF = False Then
            ' Vending callers get the dedicated NSFException, so they can tell a shortfall apart
            ' from other errors. Everyone else gets a message showing the formatted shortfall.
            If VendingMachineID > 0 Then
                Throw New NSFException()
            End If

            Throw New Exception("Insufficient funds to complete this transaction.  Account is short " & modMisc.MoneyFormat(NSFAmount) & ".")


        End If

        Try
            ' Everything from here to CommitTransaction is one unit, so the hold, its detail, its
            ' mapping and its posting are either all saved or all rolled back.
            GlobalSettings.Database.JoinTransaction()

            'Enter the heldfund transaction
            Trans = New Transaction
            Trans.PrimaryEntityID = Me.EntityID
            Trans.Type = Transaction.TransactionType.HeldFundsXFER
            ' A positive VendingMachineID marks the hold as a vending hold, and the same ID is
            ' written into the interface mapping below.
            If VendingMachineID > 0 Then
                Trans.TransHoldType = Transaction.TransactionHoldTypes.VendingHold
            Else
                Trans.TransHoldType = Transaction.TransactionHoldTypes.Standard
            End If

            Trans.WriteAmount = Amount
            Trans.ClrAmount = Amount
            Trans.CommentOrig = Comment
            Trans.IsPosted = True
            Trans.BankAccountID = BankAccountID
            Trans.DateWritten = DateWritten
            Trans.DatePosted = DatePosted
            If GUIDReference.Length > 0 Then
                Trans.GUIDReference = GUIDReference
            End If
            ' When a parent transaction is given, the hold is linked to it through
            ' ParentTransactionID.
            If Not MainTransaction Is Nothing Then
                Trans.ParentTransactionID = MainTransaction.TransactionID
            End If

            Trans.DBNew()

            'Create a transaction detail with the remove date in properties
            TransDetail = New TransactionDetail
            ' The detail is keyed to the transaction ID read after DBNew, so it has to be created
            ' after the transaction row is saved.
            TransDetail.TransactionID = CInt(Trans.TransactionID)
            TransDetail.HoldRemoveDate = RemoveDate

            ' Booking IDs are enforced only when both options are on, only for residents, and
            ' never for the literal booking ID "NonResident". A non-numeric ID, or one equal to
            ' zero, throws inside the Try and rolls back the transaction.
            If GlobalSettings.UserOptions.DisplayBookingID("") AndAlso GlobalSettings.UserOptions.RequireBookingID("") Then
                If EntityGroup = FinancialEntity.EntityGroupEnum.Resident _
                    AndAlso BookingID <> "NonResident" _
                    Then
                    If Not IsNumeric(BookingID) OrElse BookingID = 0 Then
                        Throw New ZeroBookingIDException(DisplayName)
                    Else
                        TransDetail.BookingID = BookingID.Trim
                    End If
                End If
            End If

            ' Unlike the other writers here, the detail row is always saved, because it carries
            ' HoldRemoveDate whether or not a booking ID applies.
            TransDetail.DBUpdate()

            'Create the map
            Dim IM As New InterfaceMapping()
            IM.InterfaceType = 3 'VendingMachine
            IM.Mapping1ID = VendingMachineID
            IM.Mapping2ID = CInt(Trans.TransactionID)
            IM.DBNew()

            ' Posting happens only after the transaction, its detail and its mapping are saved.
            Trans.Post(True)

            'All done, get the transaction ID
            TransactionID = Trans.TransactionID

            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            ' On any failure, the returned ID is reset to zero, the transaction is rolled back and
            ' the original exception is rethrown to the caller.
            GlobalSettings.Database.RollbackTransaction()
            TransactionID = 0

            Throw
        End Try

        Return TransactionID
    End Function

    ''' <summary>
    ''' Forwards with the main savings balance type as the destination.
    ''' </summary>
    Public Function TransferToSavings(ByVal Database As Database, ByVal MainTransaction As Transaction, _
        ByVal Amount As Int64, ByVal Comment As String, ByVal IgnoreDebt As Boolean, ByVal DateWritten As Date, ByVal DatePosted As Date, _
        ByVal GUIDReference As String, ByVal ReissueNumber As Int64, ByVal OrigTransactionID As Int64, ByVal BankAccountID As Integer, ByVal IgnoreNSF As Boolean) As Int64

        Return TransferToSavings(Database, MainTransaction, Amount, Comment, IgnoreDebt, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, BankAccountID, IgnoreNSF, ResidentBalanceType.ResidentBalanceTypeEnum.Savings)

    End Function


    ''' <summary>
    ''' Forwards with IgnoreNegativeBalance set to False, so the sufficient funds check still runs.
    ''' </summary>
    Public Function TransferToSavings(ByVal Database As Database, ByVal MainTransaction As Transaction, _
    ByVal Amount As Int64, ByVal Comment As String, ByVal IgnoreDebt As Boolean, ByVal DateWritten As Date, ByVal DatePosted As Date, _
    ByVal GUIDReference As String, ByVal ReissueNumber As Int64, ByVal OrigTransactionID As Int64, ByVal BankAccountID As Integer, ByVal IgnoreNSF As Boolean, ByVal SavingsReference As ResidentBalanceType.ResidentBalanceTypeEnum) As Int64
        Return TransferToSavings(Database, MainTransaction, Amount, Comment, IgnoreDebt, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, BankAccountID, IgnoreNSF, SavingsReference, False)
    End Function
    ''' <summary>
    ''' Moves Amount from the resident's balance into the savings balance named by SavingsReference
    ''' by posting a SavingsXFER transaction. Returns the new transaction ID. Unlike HoldFunds, this
    ''' method works against the Database passed in, not the global one.
    ''' </summary>
    Public Function TransferToSavings(ByVal Database As Database, ByVal MainTransaction As Transaction, _
        ByVal Amount As Int64, ByVal Comment As String, ByVal IgnoreDebt As Boolean, ByVal DateWritten As Date, _
        ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal ReissueNumber As Int64, ByVal OrigTransactionID As Int64, ByVal BankAccountID As Integer, _
        ByVal IgnoreNSF As Boolean, ByVal SavingsReference As ResidentBalanceType.ResidentBalanceTypeEnum, ByVal IgnoreNegativeBalance As Boolean) As Int64
        Dim Trans As Transaction
        Dim NSF As Boolean
        Dim NSFAmount As Int64
        Dim TransactionID As Int64

        If Amount <= 0 Then
            Throw New Exception("Invalid amount.")
        End If

        'Check for sufficient funds
        If IgnoreNegativeBalance = False Then
            ' IgnoreNegativeBalance skips the funds check completely. IgnoreNSF runs the check but
            ' ignores its result.
            NSF = Me.SufficientFundsCheck(Amount, IgnoreDebt, ReissueNumber, BankAccountID, NSFAmount)
            If IgnoreNSF = False Then
                ' A shortfall is forgiven when ReissueNumber is 1 or more, so reissues go through
                ' even when funds are short. Only an original transfer (ReissueNumber 0 or less)
                ' is refused.
                If NSF = False And ReissueNumber < 1 Then
                    Throw New Exception("Insufficient funds to complete this savings transfer transaction.")
                End If
            End If
        End If

        Try
            Database.JoinTransaction()

            'Transfer the house portion
            Trans = New Transaction
            Trans.PrimaryEntityID = Me.EntityID
            Trans.Type = Transaction.TransactionType.SavingsXFER
            Trans.WriteAmount = Amount
            Trans.ClrAmount = Amount
            Trans.CommentOrig = Comment
            Trans.IsPosted = True
            Trans.ReissueNumber = ReissueNumber
            Trans.OrigTransactionID = OrigTransactionID
            Trans.BankAccountID = BankAccountID
            Trans.DateWritten = DateWritten
            Trans.DatePosted = DatePosted
            If GUIDReference.Length > 0 Then
                Trans.GUIDReference = GUIDReference
            End If
            If Not MainTransaction Is Nothing Then
                Trans.ParentTransactionID = MainTransaction.TransactionID
            End If
            ' Only the three savings types are mapped. For any other SavingsReference,
            ' SavingsTransferType is left unset, but the value is still passed to Post.
            If SavingsReference = ResidentBalanceType.ResidentBalanceTypeEnum.Savings Then
                Trans.SavingsTransferType = Transaction.SavingsTransferTypes.Savings
            ElseIf SavingsReference = ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary Then
                Trans.SavingsTransferType = Transaction.SavingsTransferTypes.SavingsSecondary
            ElseIf SavingsReference = ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical Then
                Trans.SavingsTransferType = Transaction.SavingsTransferTypes.SavingsMedical
            End If
            Trans.DBNew()
            ' The balance type is passed to Post along with the transaction, so the posting goes
            ' to that savings balance and not the default one.
            Trans.Post(True, SavingsReference)
            TransactionID = Trans.TransactionID
            ' The booking detail is added only when both options are on. A resident whose booking
            ' ID is non-numeric, zero or negative makes the method throw and roll back the
            ' transfer that was already posted.
            If GlobalSettings.UserOptions.DisplayBookingID("") AndAlso GlobalSettings.UserOptions.RequireBookingID("") Then
                If EntityGroup = FinancialEntity.EntityGroupEnum.Resident AndAlso BookingID <> "NonResident" Then
                    If IsNumeric(BookingID) AndAlso BookingID > 0 Then
                        Dim TranDetOut As New TransactionDetail
                        TranDetOut.TransactionID = CInt(TransactionID)
                        TranDetOut.BookingID = BookingID.Trim
                        TranDetOut.DBUpdate()
                    Else
                        Throw New ZeroBookingIDException(Me.DisplayName)
                    End If


                End If
            End If

            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            Throw
        End Try

        Return TransactionID

    End Function

    ''' <summary>
    ''' Forwards with the main savings balance type as the source.
    ''' </summary>
    Public Function TransferFromSavings(ByVal Database As Database, ByVal MainTransaction As Transaction, _
        ByVal Amount As Int64, ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, _
        ByVal ReissueNumber As Int64, ByVal OrigTransactionID As Int64, ByVal BankAccountID As Integer) As Int64

        Return TransferFromSavings(Database, MainTransaction, Amount, Comment, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, BankAccountID, ResidentBalanceType.ResidentBalanceTypeEnum.Savings)

    End Function

    ''' <summary>
    ''' Releases Amount from the chosen savings balance by posting a SavingsReleaseXFER transaction.
    ''' Returns the new transaction ID.
    ''' </summary>
    Public Function TransferFromSavings(ByVal Database As Database, ByVal MainTransaction As Transaction, _
        ByVal Amount As Int64, ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, _
        ByVal ReissueNumber As Int64, ByVal OrigTransactionID As Int64, ByVal BankAccountID As Integer, ByVal SavingsReference As ResidentBalanceType.ResidentBalanceTypeEnum) As Int64

        Dim Trans As Transaction
        Dim TransactionID As Int64


        If Amount <= 0 Then
            Throw New Exception("Invalid amount.")
        End If

        ' The limit is the current balance of the chosen savings type at BankAccountID. For
        ' example, with 4000 saved, a request of 4001 throws before any database work, while 4000
        ' is allowed.
        If Amount > Me.GetResidentAccountBalance(SavingsReference, BankAccountID) Then
            Throw New Exception("Insufficient savings to complete this transaction.")
        End If

        Try
            Database.JoinTransaction()

            'Transfer the house portion
            Trans = New Transaction
            Trans.PrimaryEntityID = Me.EntityID
            Trans.Type = Transaction.TransactionType.SavingsReleaseXFER
            Trans.WriteAmount = Amount
            Trans.ClrAmount = Amount
            Trans.CommentOrig = Comment
            Trans.IsPosted = True
            Trans.ReissueNumber = ReissueNumber
            Trans.OrigTransactionID = OrigTransactionID
            Trans.BankAccountID = BankAccountID
            Trans.DateWritten = DateWritten
            Trans.DatePosted = DatePosted
            If GUIDReference.Length > 0 Then
                Trans.GUIDReference = GUIDReference
            End If
            If Not MainTransaction Is Nothing Then
                Trans.ParentTransactionID = MainTransaction.TransactionID
            End If
            ' Uses the same mapping from balance type to transfer type as TransferToSavings.
            ' Unmatched values leave SavingsTransferType unset.
            If SavingsReference = ResidentBalanceType.ResidentBalanceTypeEnum.Savings Then
                Trans.SavingsTransferType = Transaction.SavingsTransferTypes.Savings
            ElseIf SavingsReference = ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary Then
                Trans.SavingsTransferType = Transaction.SavingsTransferTypes.SavingsSecondary
            ElseIf SavingsReference = ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical Then
                Trans.SavingsTransferType = Transaction.SavingsTransferTypes.SavingsMedical
            End If
            Trans.DBNew()
            Trans.Post(True, SavingsReference)
            TransactionID = Trans.TransactionID

            ' Uses the same booking ID rule as TransferToSavings. A failure here rolls back the
            ' release that was already posted.
            If GlobalSettings.UserOptions.DisplayBookingID("") AndAlso GlobalSettings.UserOptions.RequireBookingID("") Then
                If EntityGroup = FinancialEntity.EntityGroupEnum.Resident AndAlso BookingID <> "NonResident" Then
                    If IsNumeric(BookingID) AndAlso BookingID > 0 Then
                        Dim TranDetOut As New TransactionDetail
                        TranDetOut.TransactionID = CInt(TransactionID)
                        TranDetOut.BookingID = BookingID.Trim
                        TranDetOut.DBUpdate()
                    Else
                        Throw New ZeroBookingIDException(Me.DisplayName)
                    End If
                End If
            End If

            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            TransactionID = 0

            Throw
        End Try

        Return TransactionID

    End Function

    ''' <summary>
    ''' Records bank interest for a reconciliation without creating duplicates. If a live interest
    ''' entry for the reconciliation already matches the statement date and amount, nothing changes
    ''' and 0 is returned. Otherwise any differing entry is voided and replaced. Returns 0 when no
    ''' new transaction is written.
    ''' </summary>
    Public Function BankInterest(ByVal Database As Database, ByVal Amount As Int64, _
        ByVal Comment As String, ByVal Reconcile As Reconcile) As Int64

        Dim Trans As Transaction
        Dim TransactionID As Int64
        Dim Reconciles As New TransactionList
        Dim UseExist As Boolean

        If Not Reconcile Is Nothing Then
            ' Loads the interest transactions already linked to this reconciliation.
            Reconciles.DBFind(True, TransactionList.DBFindEnum.ReconcileInterest, Reconcile.ReconcileID)
            If Reconciles.Count > 0 Then
                For Each Trans In Reconciles
                    ' Voided entries are skipped. The first live entry decides the outcome, and
                    ' the loop stops there either way.
                    If Trans.IsVoided = False Then
                        If Trans.DatePosted = Reconcile.StatementDate And Trans.ClrAmount = Amount Then
                            ' An exact match on date and amount means the interest is already
                            ' recorded, so calling again with the same figures does nothing.
                            Return 0
                        Else
                            ' A live entry with a different date or amount is kept in Trans, so it
                            ' can be voided inside the database transaction below.
                            UseExist = True
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

        Try
            Database.JoinTransaction()

            If UseExist = True Then
                ' The void runs inside the same database transaction as the replacement, so a
                ' failure later in the method also undoes the void.
                Trans.Void(Nothing, "VOID BANK ADDITION ENTRY FOR " & Trans.DatePosted.ToLongDateString.ToUpper, True, modMisc.DateNow(), modMisc.DateNow(), "", False, Nothing)
            End If

            ' An Amount of zero only voids the old entry. No replacement is written, and 0 is
            ' returned.
            If Amount <> 0 Then
                Trans = New Transaction
                Trans.PrimaryEntityID = Me.EntityID
                Trans.Type = Transaction.TransactionType.BankInterest
                Trans.WriteAmount = Amount
                Trans.ClrAmount = Amount
                Trans.CommentOrig = Comment
                ' The new entry takes its reconciliation, statement date and bank account from
                ' Reconcile. It is marked cleared on the statement date, so it enters the
                ' reconciliation already cleared.
                Trans.ReconcileID = Reconcile.ReconcileID
                Trans.DatePosted = Reconcile.StatementDate
                Trans.BankAccountID = Reconcile.BankAccountID
                Trans.DateCleared = Reconcile.StatementDate
                Trans.IsCleared = True
                Trans.IsPosted = True

                Trans.DBNew()

                Trans.Post(True)

                TransactionID = Trans.TransactionID

                ' Uses the same booking ID rule as the savings transfers. A failure rolls back
                ' both the void and the new entry.
                If GlobalSettings.UserOptions.DisplayBookingID("") AndAlso GlobalSettings.UserOptions.RequireBookingID("") Then
                    If EntityGroup = FinancialEntity.EntityGroupEnum.Resident AndAlso BookingID <> "NonResident" Then
                        If IsNumeric(BookingID) AndAlso BookingID > 0 Then
                            Dim TranDetOut As New TransactionDetail
                            TranDetOut.TransactionID = CInt(TransactionID)
                            TranDetOut.BookingID = BookingID.Trim
                            TranDetOut.DBUpdate()
                        Else
                            Throw New ZeroBookingIDException(Me.DisplayName)
                        End If

                    End If
                End If
            End If

            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            TransactionID = 0

            Throw
        End Try

        Return TransactionID
    End Function

    ''' <summary>
    ''' Mirrors BankInterest for bank service charges, working with the reconciliation's deduction
    ''' entries. A matching live deduction returns 0 unchanged, a differing one is voided and
    ''' replaced, and a zero Amount only voids.
    ''' </summary>
    Public Function BankDeduction(ByVal Database As Database, ByVal Amount As Int64, _
        ByVal Comment As String, ByVal Reconcile As Reconcile) As Int64

        Dim Trans As Transaction
        Dim TransactionID As Int64
        Dim Reconciles As New TransactionList
        Dim UseExist As Boolean

        If Not Reconcile Is Nothing Then
            ' Searches the reconciliation's deduction entries, not its interest entries, so
            ' interest and charges are tracked separately.
            Reconciles.DBFind(True, TransactionList.DBFindEnum.ReconcileDeducts, Reconcile.ReconcileID)
            If Reconciles.Count > 0 Then
                For Each Trans In Reconciles
                    If Trans.IsVoided = False Then
                        If Trans.DatePosted = Reconcile.StatementDate And Trans.ClrAmount = Amount Then
                            Return 0
                        Else
                            UseExist = True
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

        Try
            Database.JoinTransaction()

            If UseExist = True Then
                Trans.Void(Nothing, "VOID BANK DEDUCTION ENTRY FOR " & Trans.DatePosted.ToLongDateString.ToUpper, True, modMisc.DateNow(), modMisc.DateNow(), "", False, Nothing)
            End If
            If Amount <> 0 Then
                Trans = New Transaction
                Trans.PrimaryEntityID = Me.EntityID
                ' The service charge is recorded with the same positive Amount. The transaction
                ' type, not the sign, marks it as a deduction.
                Trans.Type = Transaction.TransactionType.BankServiceCharge
                Trans.WriteAmount = Amount
                Trans.ClrAmount = Amount
                Trans.CommentOrig = Comment
                Trans.ReconcileID = Reconcile.ReconcileID
                Trans.DatePosted = Reconcile.StatementDate
                Trans.BankAccountID = Reconcile.BankAccountID
                Trans.DateCleared = Reconcile.StatementDate
                Trans.IsCleared = True
                Trans.IsPosted = True

                Trans.DBNew()

                Trans.Post(True)

                TransactionID = Trans.TransactionID


                If GlobalSettings.UserOptions.DisplayBookingID("") AndAlso GlobalSettings.UserOptions.RequireBookingID("") Then
                    If EntityGroup = FinancialEntity.EntityGroupEnum.Resident AndAlso BookingID <> "NonResident" Then
                        If IsNumeric(BookingID) AndAlso BookingID > 0 Then
                            Dim TranDetOut As New TransactionDetail
                            TranDetOut.TransactionID = CInt(TransactionID)
                            TranDetOut.BookingID = BookingID.Trim
                            TranDetOut.DBUpdate()
                        Else
                            Throw New ZeroBookingIDException(Me.DisplayName)
                        End If

                    End If
                End If


            End If

            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            TransactionID = 0

            Throw
        End Try

        Return TransactionID
    End Function

    ''' <summary>
    ''' Posts an uncleared deposit of Amount to the bank account behind PrimaryBankAccountID,
    ''' optionally linked to a parent transaction. Returns its ID. This method does not join, commit
    ''' or roll back a database transaction itself.
    ''' </summary>
    Public Function AutomaticBankTransfer(ByVal ParentTrans As Transaction, ByVal Amount As Integer, _
        ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date) As Int64

        Dim Trans As New Transaction


        If Not ParentTrans Is Nothing Then
            Trans.ParentTransactionID = ParentTrans.TransactionID
        End If
        ' PrimaryEntityID is 0, so the deposit belongs to no entity, including this one.
        Trans.PrimaryEntityID = 0
        Trans.Type = Transaction.TransactionType.Deposit
        Trans.WriteAmount = Amount
        Trans.IsCleared = False
        ' PrimaryBankAccountID is passed through GetActualBankAccountID, so the deposit goes to
        ' the account that the global settings resolve for it.
        Trans.BankAccountID = GlobalSettings.GetActualBankAccountID(PrimaryBankAccountID)
        Trans.DateWritten = DateWritten
        Trans.DatePosted = DatePosted
        Trans.CommentOrig = Comment

        Trans.DBNew()

        Trans.Post(True)

        Return Trans.TransactionID

    End Function


    ''' <summary>
    ''' Records a purchase order from this vendor into InventoryLocation. It posts one PurchaseOrder
    ''' transaction for the total, stamps and saves each line, creates the incoming inventory for
    ''' each line, records the vendor and date of the last purchase on each product, and stores the
    ''' PO number as the last one used. Returns the transaction ID.
    ''' </summary>
    Public Function PurchaseOrder(ByVal Database As Database, ByVal InventoryLocation As FinancialEntity, ByVal MainTransaction As Transaction, _
        ByVal PONumber As Integer, ByVal InvoiceID As Integer, ByRef PODetails As InventoryDetailList, _
        ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date, _
        ByVal GUIDReference As String, ByVal ReissueNumber As Int64, ByVal OrigTransactionID As Int64) As Int64

        Dim PQty As Int64
        Dim PCost As Int64
        Dim PAmount As Int64
        Dim PProfit As Int64
        Dim Product As Product
        Dim ProductList As New ProductList
        Dim Trans As Transaction
        Dim INDetSaved As InventoryDetailList
        Dim INDet As InventoryDetail
        Dim TransactionID As Int64

        ' An empty detail list is refused before the security check and before any database work.
        If PODetails.Count <= 0 Then
            Throw New Exception("Invalid inventory details.")
        End If

        'Check security rights
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PurchaseOrders) = False Then
            ' A user without the PurchaseOrders right is refused before the database transaction
            ' is joined.
            Throw New SecurityException()
        End If

        Try
            Database.JoinTransaction()

            ' Sums quantity, cost, amount and profit over the lines. Only the amount total is
            ' used, as the transaction's written and cleared amount.
            PODetails.GetResidentTotals("", PQty, PCost, PAmount, PProfit, True)

            Trans = New Transaction
            Trans.PrimaryEntityID = Me.EntityID
            Trans.InventoryID = CInt(InventoryLocation.EntityID)
            Trans.Type = Transaction.TransactionType.PurchaseOrder
            Trans.WriteAmount = PAmount
            Trans.ClrAmount = PAmount
            Trans.CommentOrig = Comment
            Trans.IsPosted = True
            Trans.ReissueNumber = ReissueNumber
            Trans.OrigTransactionID = OrigTransactionID
            ' PONumber is stored in Reference, and later saved from there as the last PO number
            ' used.
            Trans.Reference = PONumber
            Trans.InvoiceID = InvoiceID
            Trans.DateWritten = DateWritten
            Trans.DatePosted = DatePosted
            If GUIDReference.Length > 0 Then
                Trans.GUIDReference = GUIDReference
            End If
            If Not MainTransaction Is Nothing Then
                Trans.ParentTransactionID = MainTransaction.TransactionID
            End If


            Trans.DBNew()
            ' The transaction is saved and posted before the lines, because each line takes its
            ' TransactionID and order date from it. All products are then loaded once, so each
            ' line can look up its product without another query.
            Trans.Post(True)

            'Get all products
            ProductList.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)

            'Save products and set inventory details
            INDetSaved = New InventoryDetailList
            For Each INDet In PODetails
                ' Each line is stamped with the posted date and the PurchaseOrder type and saved.
                ' InventoryPurchaseOrderItem then creates the incoming stock for that line at
                ' InventoryLocation.
                INDet.TransactionID = CInt(Trans.TransactionID)
                INDet.DateOrdered = Trans.DatePosted
                INDet.Type = InventoryDetail.InventoryDetailType.PurchaseOrder
                INDet.DBUpdate()

                'Create the incoming inventory
                Trans.InventoryPurchaseOrderItem(Trans, InventoryLocation, INDet, "", Trans.DateWritten, Trans.DatePosted, "")

                'Save last purchase data
                Product = ProductList.Find(ProductList.FindEnum.ByProductID, INDet.ProductID)
                ' The product found for the line records this vendor (the PrimaryEntityID) and the
                ' written date as its last purchase.
                Product.LastPurchaseVendor = CInt(Trans.PrimaryEntityID)
                Product.LastPurchaseDate = Trans.DateWritten
                Product.DBUpdate()

            Next

            ' The last PO number option is updated inside the database transaction, before the
            ' commit.
            GlobalSettings.UserOptions.PONumberLast("") = CInt(Trans.Reference)

            Database.CommitTransaction()

            ' The ID is read after the commit. A failure at any earlier step rolls everything back
            ' and returns nothing, because the exception is rethrown.
            TransactionID = Trans.TransactionID

        Catch ex As Exception
            Database.RollbackTransaction()
            TransactionID = 0

            Throw
        End Try

        Return TransactionID
    End Function

    ''' <summary>
    ''' Forwards with UseInvoiceIdAsGuid set to False.
    ''' </summary>
    Public Function CustomerOrderImport( _
        ByVal FileName As String, _
        ByVal Format As TFOrderIO.OrderFormatEnum, _
        ByVal Inventory As FinancialEntity, ByVal CheckDuplicates As Boolean) As String
        Return CustomerOrderImport(FileName, Format, Inventory, CheckDuplicates, False)
    End Function

    ''' <summary>
    ''' Imports customer orders from a file for this entity as the customer, drawing stock from
    ''' Inventory, and returns the string produced by TFOrderIO.Import.
    ''' </summary>
    Public Function CustomerOrderImport( _
      ByVal FileName As String, _
      ByVal Format As TFOrderIO.OrderFormatEnum, _
      ByVal Inventory As FinancialEntity, ByVal CheckDuplicates As Boolean, _
        ByVal UseInvoiceIdAsGuid As Boolean) As String

        Dim FileOut As New TFOrderIO()

        Try

            'Set customer and inventory
            FileOut.Customer = Me
            FileOut.FileName = FileName
            FileOut.Format = Format
            FileOut.Inventory = Inventory
            FileOut.CheckForDuplicates = CheckDuplicates
            ' CheckForDuplicates and UseInvoiceIdAsGuid are handed to the importer unchanged. This
            ' method adds no checks of its own.
            FileOut.UseInvoiceIdAsGuid = UseInvoiceIdAsGuid

            'Import
            Return FileOut.Import()

        Finally
            ' The Finally block disposes the importer whether Import returns or throws.
            FileOut.Dispose()
        End Try

    End Function


    ''' <summary>
    ''' Forwards with IsCollect set to False and PostingID set to 0.
    ''' </summary>
    Public Function CustomerOrder(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal InventoryLocation As FinancialEntity, _
        ByVal Reference As Integer, ByRef Details As InventoryDetailList, ByVal CustomerEntities As CustomerEntityList, _
        ByVal Comment As String, _
        ByVal DateWritten As Date, _
        ByVal DatePosted As Date, _
        ByVal GUIDReference As String, ByVal ReissueNumber As Int64, _
        ByVal OrigTransactionID As Int64, ByRef Warnings As String, _
        ByVal InvoiceID As String, ByVal IsIndigent As Boolean, ByVal ImmediatePosting As Boolean) As Int64
        ' Details and Warnings are ByRef and passed straight through, so changes made further down
        ' reach the caller.
        Return CustomerOrder(Database, MainTransaction, InventoryLocation, Reference, Details, CustomerEntities, _
                            Comment, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
                            Warnings, InvoiceID, IsIndigent, ImmediatePosting, False, 0)
    End Function

    ''' <summary>
    ''' Forwards every argument unchanged and adds a trailing False to the longer signature.
    ''' </summary>
    Public Function CustomerOrder(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal InventoryLocation As FinancialEntity, _
        ByVal Reference As Integer, ByRef Details As InventoryDetailList, ByVal CustomerEntities As CustomerEntityList, _
        ByVal Comment As String, _
        ByVal DateWritten As Date, _
        ByVal DatePosted As Date, _
        ByVal GUIDReference As String, ByVal ReissueNumber As Int64, _
        ByVal OrigTransactionID As Int64, ByRef Warnings As String, _
        ByVal InvoiceID As String, ByVal IsIndigent As Boolean, ByVal ImmediatePosting As Boolean, _
          ByVal IsCollect As Boolean, ByVal PostingID As Integer) As Int64
        Return CustomerOrder(Database, MainTransaction, InventoryLocation, Reference, Details, CustomerEntities, _
             Comment, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
             Warnings, InvoiceID, IsIndigent, ImmediatePosting, IsCollect, PostingID, False)
    End Function

End Class
