' Handles moving a deposit from the wrong resident to the right one, and checks whether a
' transaction may be voided. MoveTransactionBetweenResidents is the entry point for a transfer: it
' finds the original resident and calls the validating TransferTransactionBetweenResidents
' overload, which fills a WrongAccountStorageStruct. When a gift card number or an NSF decision is
' needed, events ask the user, and then the second overload or
' HandleNSFExceptionFromFixTransaction does the transfer. Every transfer path returns an ArrayList
' of transaction IDs, which TempTransactionTransferLoop prints, stamps with this TransactionID and
' reports as fixed. DoVoidChecker runs ordered checks and returns the first failure; GetGCNumber
' and CreateMyInterfaceTransaction read and write the gift card number links.
Partial Public Class Transaction
    Inherits TableBase

    ''' <summary>
    ''' Voids this transaction and moves only the net amount to ParamEntity: WriteAmount minus any
    ''' unpaid child loan bill and minus both banking fees. The loan portion goes back to the
    ''' original resident instead. For example, WriteAmount 10000, a loan child of 3000, BankingFee
    ''' 200 and SecondBankingFee 0 give 6800 to ParamEntity and 3000 to the resident. The returned
    ''' list holds the void's ID first, then each new transaction ID. If this transaction has no
    ''' detail row, nothing is done and an empty list is returned.
    ''' </summary>
    Public Function TransferPartial(ByVal ParamEntity As FinancialEntity, ByVal Comment As String) As ArrayList
        Dim TempString As String = CommentOrig
        Dim Tids As New ArrayList
        Dim Type As Integer = PrimaryEntityID
        Dim DonorID As Long = TransactionID
        'Set up and load resident object.
        Dim ResidentEntity As FinancialEntity
        Dim DebtEntity As FinancialEntity
        Dim tempEntityList As New FinancialEntityList
        Dim OverShortEntity As FinancialEntity
        Dim OverShortEntityList As FinancialEntityList
        Dim Amount As Double = 0

        'Set up and load resident object.
        tempEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
        If (tempEntityList.Count > 0) Then
            ResidentEntity = tempEntityList.Item(0)
        Else
            Throw New Exception("Could not find resident")
        End If

        Dim IsCOD As Boolean = False
        Dim CODGrantTo As FinancialEntity = Nothing

        Dim NumberOfMonths As Integer
        Dim MustPayNow As Boolean
        Dim BillIDs() As Long
        Dim DetailList As New TransactionDetailList
        ' The first detail row supplies the check or money order number, depositor name and
        ' address, tax and fees used by every bill below; without one the whole transfer is
        ' skipped.
        DetailList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
        Dim MyDetail As TransactionDetail
        Dim CurrentBond As Transaction
        Dim CurrentBondDetail As TransactionDetail

        'Setting to calculate gift card money
        Dim IsFromSecondBankingFee As Boolean = False
        Dim GiftCardEntity As FinancialEntity
        Dim GiftCardList As New FinancialEntityList

        If DetailList.Count > 0 Then
            MyDetail = DetailList.Item(0)

            Dim DTransactions As New TransactionList
            ' An unreleased hold child decides MustPayNow. If its HoldRemoveDate has passed and is
            ' not the 1/1/1900 placeholder, NumberOfMonths gets the day count since that date.
            ' Otherwise MustPayNow is set only when no hold release payment exists. Both values
            ' are passed to CashReceipt.
            DTransactions.DBFind(True, TransactionList.DBFindEnum.UnreleasedHoldsByParentTransactionID, TransactionID)
            DTransactions.LoadDetailList()
            If DTransactions.Count > 0 Then
                CurrentBond = DTransactions.Item(0)
                CurrentBondDetail = CurrentBond.Detail
                If DateNow() >= CurrentBondDetail.HoldRemoveDate _
                    And CurrentBondDetail.HoldRemoveDate <> #1/1/1900# Then
                    NumberOfMonths = DateDiff(DateInterval.Day, CurrentBondDetail.HoldRemoveDate, DateNow())
                    MustPayNow = True
                Else
                    Dim BondPaymentList As New TransactionList
                    BondPaymentList.DBFind(True, TransactionList.DBFindEnum.HoldReleaseForHoldTransaction, TransactionID)
                    If BondPaymentList.Count < 1 Then
                        MustPayNow = True
                    End If
                End If
            End If

            ' Records that a second banking fee was taken, so CashReceipt is told the deposit came
            ' from that fee path.
            If MyDetail.SecondBankingFee > 0 Then
                IsFromSecondBankingFee = True
            End If

            ' Every write from here on shares one database transaction. Any exception rolls it all
            ' back and is rethrown, so a void is never left without its matching transfers.
            Try
                '2. Get Over/Short Fund
                Globals.GlobalSettings.Database.JoinTransaction()

                OverShortEntityList = New FinancialEntityList
                ' The Over/Short fund is looked up before the void, so a missing setting aborts
                ' the method before anything is voided.
                OverShortEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.OverShortEntityID(""))
                If (OverShortEntityList.Count > 0) Then
                    OverShortEntity = OverShortEntityList.Item(0)
                Else
                    Throw New Exception("Must set Over/Short fund")
                End If

                '3. Void original transaction.
                Dim CurrentTID As Long
                ' A transaction in a stash is voided through TransactionGroup so the group records
                ' the void. The resulting ID becomes the first element of the returned list.
                If Me.StashID > 0 Then
                    CurrentTID = TransactionGroup.VoidTransactionInStash(Me, Comment)
                Else
                    CurrentTID = Void(Nothing, Comment, False, DateTime.Now, DateTime.Now, "", False, Nothing)
                End If
                'Add this transaction id to the list, it is a return value.
                Tids.Add(CurrentTID)

                ' Accounts are reloaded after the void so the resident's in-memory balances
                ' include it.
                ResidentEntity.LoadAccounts()

                '5. Transfer the money to debt entity plus over/ short
                Dim tempWriteAmount, LoanWriteAmount As Long
                tempWriteAmount = WriteAmount
                LoanWriteAmount = 0
                Dim LoanChildren As New TransactionList
                'Withdraw all the unpaid loans if exists
                LoanChildren.DBFind(True, TransactionList.DBFindEnum.ChildLoanBills, CurrentTID)

                If LoanChildren.Count > 0 Then
                    LoanWriteAmount = LoanChildren.Item(0).WriteAmount
                    tempWriteAmount -= LoanWriteAmount
                End If

                If IsCOD And CODGrantTo IsNot Nothing Then
                    DebtEntity = CODGrantTo
                    TempString = "Resident #" & ParamEntity.DisplayName & " DOC #" & ParamEntity.DOCNumber & " : " & TempString
                Else
                    DebtEntity = ParamEntity
                End If

                ' Prefixes the item number on its own line for checks and money orders, so the
                ' comment reads "Check# 1234", then a line break, then the original comment.
                If AddType = AddTypeEnum.Check Then
                    TempString = "Check# " & MyDetail.AddItemNumber & vbNewLine & TempString
                ElseIf AddType = AddTypeEnum.MoneyOrder Then
                    TempString = "MO# " & MyDetail.AddItemNumber & vbNewLine & TempString
                End If

                Dim tempNewTransactionId As Long

                'Get total subtracted banking fee
                Dim DTList As New TransactionDetailList
                ' Both fees are subtracted, so the destination receives only what was actually
                ' deposited after fees.
                DTList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
                If DTList.Count > 0 Then
                    tempWriteAmount -= DTList.Item(0).BankingFee
                    tempWriteAmount -= DTList.Item(0).SecondBankingFee
                End If

                ' A gift card deposit is billed straight out of the Gift Card fund with no
                ' Over/Short receipt. The net amount goes to DebtEntity and the loan portion to
                ' the resident, and each bill is made only when its amount is positive.
                If BillType = BillTypeEnum.GiftCardDeposit Then
                    'Get Gift Card Fund
                    GiftCardList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.GiftCardEntityID(""))
                    If GiftCardList.Count > 0 Then
                        GiftCardEntity = GiftCardList.Item(0)
                    Else
                        Throw New Exception("Must set Gift Card fund")
                    End If

                    If tempWriteAmount > 0 Then
                        tempNewTransactionId = GiftCardEntity.BillInternal(Nothing, DebtEntity, tempWriteAmount, TempString, BillTypeEnum.GiftCardDeposit, BankAccountID, 0, _
                                                    DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, MyDetail.TaxAmount, _
                                                    False, False, False, BillIDs, "", True, Nothing, _
                                                    MyDetail.DepositorName, MyDetail.DepositorAddress, CashDrawerID, 0, 0, _
                                                    Nothing, "", 0, "", False, True)
                        Tids.Add(tempNewTransactionId)
                    End If

                    If LoanWriteAmount > 0 Then
                        tempNewTransactionId = GiftCardEntity.BillInternal(Nothing, ResidentEntity, LoanWriteAmount, Comment, BillTypeEnum.GiftCardDeposit, BankAccountID, 0, _
                                                    DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, MyDetail.TaxAmount, _
                                                    False, False, False, BillIDs, "", True, Nothing, _
                                                    MyDetail.DepositorName, MyDetail.DepositorAddress, CashDrawerID, 0, 0, _
                                                    Nothing, "", 0, "", False, True)
                        Tids.Add(tempNewTransactionId)
                    End If

                Else
                    'For deposit
                    tempNewTransactionId = OverShortEntity.CashReceipt(Globals.GlobalSettings.Database, Nothing, WriteAmount, TempString, AddType, _
                                                    DateNow(), DateNow(), "", 0, 0, False, BillIDs, "", CashDrawerID, MyDetail, _
                                                    MyDetail.AddItemNumber, True, False, MyDetail.DepositorName, MyDetail.DepositorAddress, _
                                                    MyDetail.BankingFee <> 0, 0, False, MustPayNow, NumberOfMonths, "", False, _
                                                    IsFromSecondBankingFee, FinancialEntity.BondPaymentActivity.NotPayingBonds)
                    ' For an ordinary deposit, the full WriteAmount, before the loan and fee
                    ' deductions, is first received into Over/Short with bond payment turned off.
                    ' The new receipt is reloaded here so the bills below can name it as their
                    ' parent transaction.
                    Dim TempTrans As Transaction
                    Dim MyTransactionList As New TransactionList
                    MyTransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, tempNewTransactionId)
                    TempTrans = MyTransactionList.Item(0)

                    'Immediately transfer the remaining so we can disburse the bond properly.
                    If (tempWriteAmount > 0) Then
                        ' The net amount is billed from Over/Short to DebtEntity as an adjustment.
                        ' Whatever is neither moved here nor returned as a loan stays in
                        ' Over/Short. In the example above, 10000 is received, 6800 and 3000 go
                        ' out, and 200 remains.
                        tempNewTransactionId = OverShortEntity.BillInternal(TempTrans, DebtEntity, tempWriteAmount, TempString, BillTypeEnum.Adjustment, BankAccountID, 0, _
                                                    DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, MyDetail.TaxAmount, _
                                                    False, False, False, BillIDs, "", True, Nothing, _
                                                    MyDetail.DepositorName, MyDetail.DepositorAddress, CashDrawerID, 0, 0, _
                                                    Nothing, "", 0, "", False, True)
                        Tids.Add(tempNewTransactionId)
                    End If

                    'Bill the over-short his expense...not quite... we shouldnt need to do this transfer of money, only transfer it to get the resident out of debt and put it directly into the prepaid account
                    If (LoanWriteAmount > 0) Then
                        Dim AutoCreditMessage As String = "Automated credit created during transferring money to counter Over/Short debt."
                        ' The loan portion is credited to the original resident. After reloading
                        ' accounts, AttemptBillPayments applies exactly LoanWriteAmount, so the
                        ' credit pays down the resident's outstanding loan bills instead of
                        ' sitting as a balance.
                        tempNewTransactionId = OverShortEntity.BillInternal(TempTrans, ResidentEntity, LoanWriteAmount, AutoCreditMessage, BillTypeEnum.Adjustment, BankAccountID, 0, _
                                                    DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, MyDetail.TaxAmount, _
                                                    False, False, False, BillIDs, "", True, Nothing, _
                                                    MyDetail.DepositorName, MyDetail.DepositorAddress, CashDrawerID, 0, 0, _
                                                    Nothing, "", 0, "", False, True)
                        Tids.Add(tempNewTransactionId)
                        ResidentEntity.LoadAccounts()
                        Dim LoanTransactionList As New TransactionList
                        LoanTransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, tempNewTransactionId)
                        Dim LoanTransaction As Transaction = LoanTransactionList.Item(0)
                        ResidentEntity.AttemptBillPayments(LoanTransaction, FinancialEntity.BillPaymentTypeEnum.SpecifiedAmount, 0, False, False, True, 0, LoanWriteAmount, True)
                    End If
                End If

                'Add transaction to stash
                If Me.StashID > 0 Then
                    ' Only the most recently created transaction ID is added to the stash group,
                    ' not every ID in Tids.
                    Dim TransList As New TransactionGroupList
                    TransList.DBFind(TransactionGroupList.DBFindEnum.ByTransactionGroupID, Me.StashID)
                    If TransList.Count > 0 Then
                        Dim TransactionsList As New TransactionList
                        TransactionsList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, tempNewTransactionId)
                        If TransactionsList.Count > 0 Then
                            Dim AddTransaction As Transaction = TransactionsList.Item(0)
                            Dim MyTransGroup As TransactionGroup = TransList.Item(0)
                            TransactionGroup.AddTransactionToStash(MyTransGroup.TransactionGroupID, AddTransaction)
                        End If
                    End If
                End If

                ' The commit happens only after all bills and the stash update have succeeded.
                Globals.GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                Globals.GlobalSettings.Database.RollbackTransaction()
                Throw
            End Try
        End If

        Return Tids
    End Function

    ''' <summary>
    ''' Finds the gift card number linked to the transaction where the payment started.
    ''' ParentTransactionID is used when it is set. Otherwise, a numeric PayableTo is followed from
    ''' transaction to transaction. Otherwise, this transaction's own ID is used. Returns Nothing
    ''' when no interface record is linked to the ID that is found.
    ''' </summary>
    Public Function GetGCNumber() As String
        Dim TRID As Long
        Dim Result As String = Nothing

        'Get the original payment assigned tran id
        If Me.ParentTransactionID <> 0 Then
            TRID = Me.ParentTransactionID
        Else
            If Not Me.PayableTo.Equals("") AndAlso IsNumeric(Me.PayableTo) Then
                'ParentTransactionID was changed when merge so we check PayableTo
                Dim ConditionCheck As Boolean = True
                Dim LTList As New TransactionList
                ' Each pass replaces TRID with the next numeric PayableTo. For example, if this
                ' PayableTo is "500", transaction 500 has "420", and transaction 420 has an empty
                ' PayableTo, the loop stops with TRID = 420.
                Integer.TryParse(PayableTo, TRID)
                Do While ConditionCheck
                    LTList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TRID)
                    Dim ParTrans As Transaction = LTList.Item(0)
                    If Not ParTrans.PayableTo.Equals("") AndAlso IsNumeric(ParTrans.PayableTo) Then
                        Integer.TryParse(ParTrans.PayableTo, TRID)
                    Else
                        ConditionCheck = False
                    End If
                Loop
            Else
                TRID = Me.TransactionID
            End If

        End If

        'Get GC Number
        Dim CheckInterTransList As New InterfaceTransactionDetailList
        CheckInterTransList.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByTransactionID, TRID)
        If CheckInterTransList.Count > 0 Then
            ' The InterfaceTransactionID of the first linked interface row is taken as the gift
            ' card number.
            Result = CheckInterTransList.Item(0).InterfaceTransactionID
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Links GCNumber to this transaction by writing a new gift card interface row. Returns True
    ''' only when a row was written. Returns False when the number is already linked to any
    ''' transaction, when it is empty or not numeric, or when anything throws, which includes a
    ''' Nothing GCNumber.
    ''' </summary>
    Public Function CreateMyInterfaceTransaction(ByVal GCNumber As String) As Boolean
        Dim Result As Boolean = False

        Try
            Dim CheckInterTransList As New InterfaceTransactionDetailList
            CheckInterTransList.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, GCNumber)

            If CheckInterTransList.Count = 0 Then
                If GCNumber.Length > 0 AndAlso IsNumeric(GCNumber) Then
                    Dim NewInterTrans As InterfaceTransactionDetail = CheckInterTransList.NewInterfaceTransactionDetail()
                    NewInterTrans.InterfaceTransactionID = GCNumber
                    NewInterTrans.TransactionID = Me.Transaction.TransactionID
                    NewInterTrans.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.GiftCardTransaction
                    NewInterTrans.DBNew(Nothing)
                    Result = True
                Else
                    Result = False
                End If

            End If
        Catch ex As Exception
            Result = False
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' The original resident is SecEntityID for a PreBookingMerge bill and PrimaryEntityID
    ''' otherwise. The first pass runs with CreateNSF False. A RequestGCNumber result raises an
    ''' event for the number, then retries with the second overload using the same struct. An
    ''' NSFException result from either pass leads to the Yes/No/Cancel prompt below.
    ''' </summary>
    Public Function MoveTransactionBetweenResidents(ByVal NewResident As FinancialEntity, ByVal comment As String) As WrongAccountReturnEnum
        'We record getting a Yes/No/Cancel answer to a fix from a user.
        Dim NSFBoxString As String = "The resident who originally received this deposit does not have enough money to cover the amount of the deposit.  " & vbCrLf & vbCrLf & _
            "Press Yes to transfer the full amount of the deposit and put the resident into debt.  Press No to transfer the unspent portion of the deposit." & vbCrLf & _
            "Press Cancel to cancel fixing."

        Dim WatchStruct As WrongAccountStorageStruct
        Dim Result As WrongAccountReturnEnum
        Dim OriginalResidentList As New FinancialEntityList
        If Me.Type = TransactionType.Bill AndAlso BillType = BillTypeEnum.PreBookingMerge Then
            OriginalResidentList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, SecEntityID)
        Else
            OriginalResidentList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
        End If

        Dim OriginalResident As FinancialEntity = OriginalResidentList.Item(0)

        WatchStruct = TransferTransactionBetweenResidents(OriginalResident, NewResident, comment, False)

        Result = WatchStruct.ReturnEnum

        If Result = WrongAccountReturnEnum.RequestGCNumber Then
            RaiseEvent RequestGCNumberFromUser(WatchStruct)
            Result = TransferTransactionBetweenResidents(OriginalResident, NewResident, WatchStruct)
        End If

        ' CreateNSF stays Cancel unless an event handler changes it. Yes transfers the full amount
        ' with NSF handling, No transfers only part of it, and Cancel returns NSFMoveCancle
        ' without changing anything.
        If Result = WrongAccountReturnEnum.NSFException Then
            Dim CreateNSF As MsgBoxResult = MsgBoxResult.Cancel
            RaiseEvent RequestPermissionFromUser(CreateNSF, NSFBoxString)

            'We want to call this now, else the transaction will not appear with BankAccount.Resident
            Dim TrList As New TransactionList
            TrList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
            Dim MyTransaction As Transaction
            If TrList.Count > 0 Then
                MyTransaction = TrList.Item(0)
            End If

            If (Not MyTransaction Is Nothing) Then
                'If he wants to create an NSF instead of a debt...
                If CreateNSF = MsgBoxResult.Yes Then
                    ' The NSF handling runs on the freshly loaded copy rather than on Me, but
                    ' TransactionFixed is still raised for Me on success.
                    Result = MyTransaction.HandleNSFExceptionFromFixTransaction(True, NewResident, WatchStruct.Comment, WatchStruct.CurrentResidentBalance)
                ElseIf CreateNSF = MsgBoxResult.No Then
                    Result = MyTransaction.HandleNSFExceptionFromFixTransaction(False, NewResident, WatchStruct.Comment, WatchStruct.CurrentResidentBalance)
                Else
                    Result = WrongAccountReturnEnum.NSFMoveCancle
                End If
                'Check success here
                If Result = WrongAccountReturnEnum.Success Then
                    RaiseEvent TransactionFixed(Me)
                End If
            End If

        End If

        Return Result

    End Function

    ''' <summary>
    ''' Validates a move and returns a struct holding the outcome plus everything needed to resume:
    ''' the comment, the NSF flag, the gift card number, and the current resident's balance taken
    ''' before any change. Checks run in this order: bank accounts must match, the new resident must
    ''' accept money receipts, the residents must differ, and a gift card deposit needs void
    ''' privilege and a known number. Only then does it call the second overload. Exceptions become
    ''' ExceptionThrown.
    ''' </summary>
    Public Function TransferTransactionBetweenResidents(ByVal CurrentResident As FinancialEntity, ByVal NewResident As FinancialEntity, ByVal comment As String, ByVal CreateNSF As Boolean) As WrongAccountStorageStruct
        Dim Result As New WrongAccountStorageStruct

        'Set up Watch Structure
        Result.CurrentResidentBalance = CurrentResident.GetPrimaryAccountBalance()
        Result.Comment = comment
        Result.ReturnEnum = WrongAccountReturnEnum.Success
        Result.GCNumber = String.Empty
        Result.CreateNSF = CreateNSF

        If NewResident Is Nothing OrElse CurrentResident.PrimaryBankAccountID <> NewResident.PrimaryBankAccountID Then
            Result.ReturnEnum = WrongAccountReturnEnum.BankAccountsDoNotMatch
            Return Result
        End If

        If (Not (NewResident Is Nothing)) AndAlso NewResident.IsAllowed(FinancialEntity.RestrictableTasks.MoneyReceipts) Then
            Try
                If (Me.PrimaryEntityID <> NewResident.EntityID) Then

                    'If it is a gft card transaction
                    If (Me.Type = Transaction.TransactionType.Bill) And (Me.BillType = BillTypeEnum.GiftCardDeposit) Then

                        'Check limit to void
                        If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.GiftCardVoid) Then
                            Result.ReturnEnum = WrongAccountReturnEnum.InsufficientPrivilege
                            Return Result
                        End If

                        Dim GCNumber As String = Me.GetGCNumber()
                        If Not GCNumber Is Nothing Then
                            Result.GCNumber = GCNumber
                        Else
                            Result.ReturnEnum = WrongAccountReturnEnum.RequestGCNumber
                            Return Result
                        End If

                    End If

                    ' The struct is passed by value with GCNumber already set, and the inner
                    ' overload's result replaces the Success set above.
                    Result.ReturnEnum = TransferTransactionBetweenResidents(CurrentResident, NewResident, Result)

                Else
                    Result.ReturnEnum = WrongAccountReturnEnum.ResidentsAreTheSame
                End If
            Catch ex As System.Exception
                Result.ReturnEnum = WrongAccountReturnEnum.ExceptionThrown
            End Try
        Else
            Result.ReturnEnum = WrongAccountReturnEnum.ResidentNotAllowedReceive
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Does the transfer described by Storage. For a gift card deposit whose number has no
    ''' interface row yet, one is created and linked to this transaction, and a rejected number
    ''' returns InvalidGCNumber before anything moves. NSFException is returned as its own result so
    ''' the caller can ask the user how to proceed; any other exception becomes ExceptionThrown.
    ''' </summary>
    Public Function TransferTransactionBetweenResidents(ByVal CurrentResident As FinancialEntity, ByVal NewResident As FinancialEntity, ByVal Storage As WrongAccountStorageStruct) As WrongAccountReturnEnum
        Try
            'If it is a gft card transaction
            If (Me.Type = Transaction.TransactionType.Bill) AndAlso (Me.BillType = BillTypeEnum.GiftCardDeposit) Then
                'Check the Gift Card Interface transaction. If don't have, create one
                Dim CheckInterTransList As New InterfaceTransactionDetailList
                CheckInterTransList.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, Storage.GCNumber)

                If CheckInterTransList.Count = 0 Then
                    Dim NewInterTransComplete As Boolean = CreateMyInterfaceTransaction(Storage.GCNumber)

                    If Not NewInterTransComplete Then
                        'The GC Number is invalid
                        Return WrongAccountReturnEnum.InvalidGCNumber
                    End If
                End If
            End If

            Dim tids As ArrayList = TransferVoidAndTransaction(NewResident, Storage.Comment, Storage.CreateNSF)

            RaiseEvent TransactionFixed(Me)

            ' TransactionFixed is raised for this transaction before the new IDs are printed and
            ' stamped.
            TempTransactionTransferLoop(tids)

            Return WrongAccountReturnEnum.Success

        Catch cex As NSFException
            Return WrongAccountReturnEnum.NSFException
        Catch ex As System.Exception
            Return WrongAccountReturnEnum.ExceptionThrown
        End Try

    End Function

    ''' <summary>
    ''' Finishes a move after an NSF decision. CreateNSF True transfers the full amount with NSF
    ''' handling. False uses TransferPartial, but only when the balance captured before the first
    ''' attempt is positive. A balance of 0 or less returns PartialTransferCannotBeDone and nothing
    ''' is changed.
    ''' </summary>
    Public Function HandleNSFExceptionFromFixTransaction(ByVal CreateNSF As Boolean, ByVal NewResident As FinancialEntity, ByVal Comment As String, ByVal CurrentResidentBalance As Integer) As WrongAccountReturnEnum
        Dim ListForPrinting As TransactionList = New TransactionList()
        Dim tids As ArrayList

        Try
            If CreateNSF = True Then
                tids = TransferVoidAndTransaction(NewResident, Comment, CreateNSF)
                RaiseEvent TransactionFixed(Me)
            Else
                If CurrentResidentBalance > 0 Then
                    tids = TransferPartial(NewResident, Comment)
                    RaiseEvent TransactionFixed(Me)
                Else
                    Return WrongAccountReturnEnum.PartialTransferCannotBeDone
                End If

            End If

            TempTransactionTransferLoop(tids)

            Return WrongAccountReturnEnum.Success

        Catch cex As NSFException
            Return WrongAccountReturnEnum.NSFException
        Catch ex As System.Exception
            Return WrongAccountReturnEnum.ExceptionThrown
        End Try

    End Function

    ''' <summary>
    ''' For each ID, in list order, raises PrintTransaction, reloads the transaction and raises
    ''' TransactionFixed for it. Only non-void transactions get TransferID set to this transaction's
    ''' ID and saved, so the void produced by a transfer keeps no TransferID.
    ''' </summary>
    Public Sub TempTransactionTransferLoop(ByRef TransactionIds As ArrayList)
        Dim TempList As New TransactionList
        Dim CreditPaymentTemp As Transaction
        For Each Tid As Long In TransactionIds
            RaiseEvent PrintTransaction(Tid)

            TempList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Tid)
            CreditPaymentTemp = TempList.Item(0)
            If Not CreditPaymentTemp.IsVoidTransaction() Then
                CreditPaymentTemp.TransferID = TransactionID
                CreditPaymentTemp.DBUpdate(Nothing)
            End If
            RaiseEvent TransactionFixed(CreditPaymentTemp)
        Next
    End Sub

    ''' <summary>
    ''' Returns True only when this transaction belongs to a cash drawer other than the current one
    ''' and its type is OpenEntity, Add, AddReissue or OpenEntityReissue. Every other type returns
    ''' False whatever its drawer.
    ''' </summary>
    Public Function IssueCashDrawerWarning() As Boolean
        Dim Result As Boolean = False

        ' if the transaction for the Target bill is not in the current cash drawer then it cannot be voided competely.
        ' the bugzilla for this is 5619
        If (Me.CashDrawerID <> Globals.GlobalSettings.CashDrawer.CashDrawerID) Then
            Select Case Me.Type
                Case TransactionType.OpenEntity
                    Result = True
                Case TransactionType.Add
                    Result = True
                Case TransactionType.AddReissue
                    Result = True
                Case TransactionType.OpenEntityReissue
                    Result = True
            End Select

        End If

        Return Result
    End Function

    ''' <summary>
    ''' Runs void checks in a fixed order and returns at the first failure. The order is: disbursed
    ''' bond, which is checked only when bond voiding is off and the type is neither Check nor
    ''' CashDisbursement; no entity; inactive resident, when closed residents are restricted;
    ''' already voided; reconciled check or deposit; gift card privilege and number.
    ''' DifferentCashDrawers is checked last, so it is returned only when every other check passes.
    ''' </summary>
    Public Function DoVoidChecker() As DoVoidCheckerStruct
        Dim Result As New DoVoidCheckerStruct
        Result.ReturnEnum = DoVoidCheckerReturnEnum.Success
        Result.EntityName = String.Empty

        If Not Globals.GlobalSettings.UserOptions.EnableBondVoiding("") Then
            If Me.Type <> TransactionType.Check And Me.Type <> TransactionType.CashDisbursement Then
                Dim ChildTransactionList As New TransactionList
                ChildTransactionList.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, Me.TransactionID)
                ' Children are walked newest ID first. For each bond child, the transaction named
                ' by its OrigTransactionID is checked for a DisburseTransactionID. If none is
                ' found, one more hop through that transaction's own OrigTransactionID is checked,
                ' and no deeper.
                ChildTransactionList.ActivateFilter("", "TransactionID DESC", DataViewRowState.CurrentRows)
                Dim DisburseTransactionList As TransactionList

                For Each myTransaction As Transaction In ChildTransactionList
                    If myTransaction.BillType = BillTypeEnum.Bond Then
                        DisburseTransactionList = New TransactionList
                        DisburseTransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, myTransaction.OrigTransactionID)
                        DisburseTransactionList.LoadDetailList()
                        If DisburseTransactionList.Details.Count > 0 AndAlso DisburseTransactionList.Details.Item(0).DisburseTransactionID > 0 Then
                            Result.ReturnEnum = DoVoidCheckerReturnEnum.BondDisbursed
                            Return Result
                        ElseIf DisburseTransactionList.Item(0).OrigTransactionID > 0 Then
                            DisburseTransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, DisburseTransactionList.Item(0).OrigTransactionID)
                            DisburseTransactionList.LoadDetailList()
                            If DisburseTransactionList.Details.Count > 0 AndAlso DisburseTransactionList.Details.Item(0).DisburseTransactionID > 0 Then
                                Result.ReturnEnum = DoVoidCheckerReturnEnum.BondDisbursed
                                Return Result
                            End If

                        End If
                    End If
                Next
            End If
        End If

        Dim FinancialEntityList As New FinancialEntityList
        Dim SecondEntity As FinancialEntity
        Dim SecondEntityList As New FinancialEntityList
        FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
        If FinancialEntityList.Count < 1 Then
            Result.ReturnEnum = DoVoidCheckerReturnEnum.NoAssociatedEntity
            Return Result
        End If

        Dim MyEntity As FinancialEntity = FinancialEntityList.Item(0)
        ' When the primary entity is not a resident, a resident secondary entity replaces it for
        ' the inactive check. SecondEntity is loaded only in this case, so the secondary check
        ' below can run only when the primary entity is not a resident.
        If MyEntity.EntityGroup <> FinancialEntity.EntityGroupEnum.Resident Then

            SecondEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, SecEntityID)
            If SecondEntityList.Count > 0 Then
                SecondEntity = SecondEntityList.Item(0)
            End If

            If Not SecondEntity Is Nothing Then
                If SecondEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                    MyEntity = SecondEntity
                End If
            End If
        End If

        If (Not (MyEntity Is Nothing)) Then
            ' void open resident transaction would void the resident.
            If Not (Me.Type = TransactionType.OpenEntity) AndAlso Not (Me.Type = TransactionType.OpenEntityVoid) AndAlso Not (Me.Type = TransactionType.OpenEntityVoid) Then
                If (Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents("") AndAlso (MyEntity.IsActive = False) AndAlso (MyEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident)) Then
                    Result.ReturnEnum = DoVoidCheckerReturnEnum.PrimaryEntityInactive
                    Result.EntityName = MyEntity.DisplayNameID
                    Return Result
                End If
            End If
        End If

        If (Not (SecondEntity Is Nothing)) Then
            ' void open resident transaction would void the resident.
            If Not (Me.Type = TransactionType.OpenEntity) AndAlso Not (Me.Type = TransactionType.OpenEntityVoid) AndAlso Not (Me.Type = TransactionType.OpenEntityVoid) Then
                If (Globals.GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents("") AndAlso (SecondEntity.IsActive = False) AndAlso (SecondEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident)) Then
                    Result.ReturnEnum = DoVoidCheckerReturnEnum.SecEntityInactive
                    Result.EntityName = SecondEntity.DisplayNameID
                    Return Result
                End If
            End If
        End If

        ' True IsVoided means the transaction cannot be voided again.
        If Not Me.IsVoided = False Then
            Result.ReturnEnum = DoVoidCheckerReturnEnum.AlreadyVoided
            Return Result
        End If

        ' Only checks and deposits that have cleared reconciliation are refused; other cleared
        ' types pass this check.
        If (Me.Type = Transaction.TransactionType.Check Or Me.Type = Transaction.TransactionType.Deposit) And Me.IsCleared Then
            Result.ReturnEnum = DoVoidCheckerReturnEnum.Reconciled
            Return Result
        End If

        'If it is a gft card transaction
        If (Me.Type = Transaction.TransactionType.Bill) And (Me.BillType = BillTypeEnum.GiftCardDeposit) Then
            'Check limit to void
            If Not Globals.GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.GiftCardVoid) Then
                Result.ReturnEnum = DoVoidCheckerReturnEnum.InsufficientPrivilege
                Return Result
            End If

            ' A missing gift card number stops the checks here. DoVoidChecker_ReceiveGCNumber
            ' performs the one remaining check, the cash drawer check, after the number is
            ' recorded.
            Dim GCNumber As String = Me.GetGCNumber()
            If GCNumber Is Nothing Then
                Result.ReturnEnum = DoVoidCheckerReturnEnum.RequestGCNumber
                Return Result
            End If
        End If

        If (IssueCashDrawerWarning()) Then
            Result.ReturnEnum = DoVoidCheckerReturnEnum.DifferentCashDrawers
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Records GCNumber against this transaction, then repeats the final cash drawer check. A
    ''' number already linked to any transaction makes CreateMyInterfaceTransaction return False, so
    ''' it is reported as InvalidGCNumber.
    ''' </summary>
    Public Function DoVoidChecker_ReceiveGCNumber(ByVal GCNumber As String) As DoVoidCheckerReturnEnum
        If Me.CreateMyInterfaceTransaction(GCNumber) Then
            If (IssueCashDrawerWarning()) Then
                Return DoVoidCheckerReturnEnum.DifferentCashDrawers
            End If

            Return DoVoidCheckerReturnEnum.Success
        Else
            Return DoVoidCheckerReturnEnum.InvalidGCNumber
        End If
    End Function

End Class
