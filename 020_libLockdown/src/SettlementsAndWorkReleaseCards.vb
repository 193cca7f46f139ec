''' <summary>
''' Settlements (AutoACHSettlements, the UnitTest harness's settlement steps) and the Caldenex
''' work-release card moves (the service's auto top-off, the harness's Caldenex steps).
''' </summary>
Partial Public Class FinancialEntity

    ''' <summary>
    ''' Settles the balances of EntitiesToPay (Balances holds by EntityID the dollar amounts its callers
    ''' list: primary, Savings1, Savings2) into PayFromEntity under one Settlement transaction, in one database transaction: each entity
    ''' is billed its amount payable to PayFromEntity, and the settlement goes out from
    ''' FromBankAccountID to ToBankAccountID by check (numbered SettlementNumber) or ACH. Returns the
    ''' settlement's transaction ID.
    ''' </summary>
    Public Function CreateSettlement(ByVal EntitiesToPay As FinancialEntityList, ByVal PayFromEntity As FinancialEntity, ByVal Balances As Hashtable, ByVal Comment As String,
                                     ByVal PayTo As String, ByVal FromBankAccountID As Integer, ByVal Memo As String, ByVal Title As String, ByVal ToBankAccountID As Integer,
                                     ByVal SettlementNumber As Integer, ByVal SettlementType As Transaction.SettlementTypeEnum, Optional ByVal CreationDate As Date = Nothing) As Long
        If CreationDate = Nothing Then CreationDate = DateNow()
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim Settlement As New Transaction
            With Settlement
                .Type = Transaction.TransactionType.Settlement
                .PrimaryEntityID = PayFromEntity.EntityID
                .CommentOrig = If(Title.Length > 0, Title & ": ", "") & Comment
                .BankAccountID = FromBankAccountID
                .DateWritten = CreationDate
                .DatePosted = CreationDate
                .IsPosted = True
                .SettlementType = SettlementType
                If SettlementType = Transaction.SettlementTypeEnum.Check Then .CheckNumber = SettlementNumber
                .PayableTo = PayTo
                .DBNew(Nothing)
            End With
            ' The account it goes to, which the history and the settlement report read from its detail.
            Dim Detail As New TransactionDetail With {.TransactionID = Settlement.TransactionID, .TargetBankAccountID = ToBankAccountID}
            Detail.DBNew()
            ' A check settlement takes the From account's check number, as a written check does.
            If SettlementType = Transaction.SettlementTypeEnum.Check Then GlobalSettings.UserOptions.SetLastCheckNumber(SettlementNumber, FromBankAccountID)
            ' The bills hang under one DebitCredit entry, where the settlement report reads the
            ' residents (its receipts stay the settlement's own children).
            Dim Billed As Transaction = NewSettlementEntry(Transaction.TransactionType.DebitCredit, Settlement.TransactionID, 0, CreationDate)
            Dim Total As Long = 0
            For Each Entity As FinancialEntity In EntitiesToPay
                Dim Amounts As ArrayList = CType(Balances(Entity.EntityID), ArrayList)
                If Amounts Is Nothing Then Continue For
                For Slot As Integer = 0 To 2
                    Dim Amount As Long = CLng(CDec(Amounts(Slot)) * 100)
                    If Amount <= 0 Then Continue For
                    Dim BillID As Long = Entity.BillInternal(Billed, PayFromEntity, Amount, Comment, {Transaction.BillTypeEnum.PrimaryBalanceSettlement, Transaction.BillTypeEnum.SavingsMainSettlement, Transaction.BillTypeEnum.SavingsSecondSettlement}(Slot), FromBankAccountID, 0, CreationDate, CreationDate, "",
                                        0, 0, 0, True, 0, True, True, Nothing, 0)
                    ' The amount as the report reads it under the bill: the main balance a
                    ' ManualAdjustment, a savings amount an OpeningCollected over its bucket's bill type.
                    Dim Settled As Transaction = NewSettlementEntry(If(Slot = 0, Transaction.TransactionType.ManualAdjustment, Transaction.TransactionType.OpeningCollected), BillID, Amount, CreationDate)
                    If Slot > 0 Then NewSettlementEntry(Transaction.TransactionType.OpeningCollected, Settled.TransactionID, 0, CreationDate, {Transaction.BillTypeEnum.SavingsMain, Transaction.BillTypeEnum.SavingsSecond}(Slot - 1))
                    Total += Amount
                Next
            Next
            Settlement.WriteAmount = Total
            Settlement.DBUpdate(Nothing)
            GlobalSettings.Database.CommitTransaction()
            Return Settlement.TransactionID
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' An entry of a settlement that posts nothing (no entity's), under ParentID, for the
    ''' settlement report to read.
    ''' </summary>
    Private Shared Function NewSettlementEntry(ByVal Type As Transaction.TransactionType, ByVal ParentID As Long, ByVal Amount As Long, ByVal PostDate As Date,
                                               Optional ByVal BillType As Transaction.BillTypeEnum = Transaction.BillTypeEnum.SalesFees) As Transaction
        Dim Entry As New Transaction With {.Type = Type, .ParentTransactionID = ParentID, .WriteAmount = Amount, .ClrAmount = Amount, .BillType = BillType,
                                           .DateWritten = PostDate, .DatePosted = PostDate, .IsPosted = True}
        Entry.DBNew(Nothing)
        Return Entry
    End Function

    ''' <summary>
    ''' Records the receipt of a settlement (by its check number, 0 for ACH) of Amount dollars as a
    ''' SettlementReceipt child of the settlement, into the account the settlement was sent to; an
    ''' empty Amount (the receive dialog's) is the settlement's own amount. Returns the receipt's
    ''' transaction ID.
    ''' </summary>
    Public Shared Function ReceiveSettlement(ByVal CheckNumber As Long, ByVal Amount As Object, ByVal SettlementTransactionID As Long) As Long
        Dim Settlements As New TransactionList
        Settlements.DBFind(True, TransactionList.DBFindEnum.TransactionByID, SettlementTransactionID)
        If Settlements.Count = 0 Then Throw New Exception("Unable to find settlement " & SettlementTransactionID & ".")
        Dim Receipt As New Transaction
        With Receipt
            .Type = Transaction.TransactionType.SettlementReceipt
            .PrimaryEntityID = Settlements(0).PrimaryEntityID
            .ParentTransactionID = SettlementTransactionID
            .OrigTransactionID = SettlementTransactionID
            .WriteAmount = If(CStr(Amount) = "", Settlements(0).WriteAmount, CLng(CDec(Amount) * 100))
            .CheckNumber = CheckNumber
            .BankAccountID = Settlements(0).BankAccountID
            .CommentOrig = "Settlement receipt"
            .DateWritten = DateNow()
            .DatePosted = DateNow()
            .IsPosted = True
            .DBNew(Nothing)
        End With
        Return Receipt.TransactionID
    End Function

    ''' <summary>
    ''' Moves up to Amount cents of the resident's balance onto his active work-release (per diem)
    ''' card: billed payable to the work-release card fund, then loaded on the card. Returns the
    ''' amount moved (no more than the balance).
    ''' </summary>
    Public Function MoveMoneyToWorkReleaseCardCaldenex(ByVal ViewTransactionID As Long, ByVal Amount As Long, ByVal CurrentCardBalance As Long) As Long
        Dim Cards As ResidentPropertyList = GetActivePropertyByGroup(GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID(""))
        If Cards Is Nothing OrElse Cards.Count = 0 Then Throw New Exception("The resident has no active work release card.")
        Dim Moved As Long = Math.Min(Amount, Math.Max(0, CLng(GetPrimaryAccountBalance())))
        If Moved <= 0 Then Return 0
        Dim CardFund As FinancialEntity = GlobalSettings.SiteFunds.Find(CLng(GlobalSettings.UserOptions.WRDebitCardBillingFund("")))
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim TransactionID As Long = BillInternal(Nothing, CardFund, Moved, "Work release card load " & Cards(0).ItemNumber, Transaction.BillTypeEnum.WRAchTransfer,
                                                      0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            If Not GlobalSettings.UserOptions.DebitDemoMode Then DebitCardsTokenized.SetPINAndLoad(CInt(TransactionID), Me, Cards(0).ItemNumber, CInt(Moved))
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
        Return Moved
    End Function

    ''' <summary>
    ''' Unloads the resident's work-release (per diem) card, the one given or his active one, back to
    ''' his balance: the card's balance is credited from the work-release card fund and the card is
    ''' unloaded for that transaction.
    ''' </summary>
    Public Sub UnloadWorkReleaseCardCaldenex(ByVal PerDiemCard As ResidentProperty)
        If PerDiemCard Is Nothing Then
            Dim Cards As ResidentPropertyList = GetActivePropertyByGroup(GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID(""))
            If Cards Is Nothing OrElse Cards.Count = 0 Then Exit Sub
            PerDiemCard = Cards(0)
        End If
        Dim Balance As Long = DebitCardsTokenized.GetCardBalanceLong(PerDiemCard.ItemNumber)
        If Balance <= 0 Then Exit Sub
        Dim CardFund As FinancialEntity = GlobalSettings.SiteFunds.Find(CLng(GlobalSettings.UserOptions.WRDebitCardBillingFund("")))
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim TransactionID As Long = CardFund.BillInternal(Nothing, Me, Balance, "Work release card unload " & PerDiemCard.ItemNumber, Transaction.BillTypeEnum.WRAchTransfer,
                                                               0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
            DebitCardsTokenized.UnloadAndVoidCard(PerDiemCard.ItemNumber, Balance, TransactionID, GUIDRef.ToString)
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
    End Sub

End Class
