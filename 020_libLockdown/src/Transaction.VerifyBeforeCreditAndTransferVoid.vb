' Voids a deposit and re-credits its money to another resident, and separately blocks voiding a
' bill tied to phone time, email or gold pass purchases. VerifyBeforeCredit reads the bill's
' financial interface records and throws when one of them marks such a purchase; neither method
' calls the other. TransferVoidAndTransaction looks up the resident and the first detail row,
' works out the hold-release state, and then runs everything else inside one database transaction.
' Inside it, the original is voided (through its stash when it has one), a replacement is created
' for ParamEntity according to the original's type, and the replacement joins the original's
' stash. The IDs produced are returned in order: void first, then the replacement.
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports clDatabase
Imports log4net

Partial Public Class Transaction
    Inherits TableBase

    ''' <summary>
    ''' Only Bill transactions are checked, and every other type passes. A bill is refused by
    ''' throwing an exception whose message says what was bought; bills with no interface rows, or
    ''' only unlisted interface types, pass without an exception.
    ''' </summary>
    Function VerifyBeforeCredit() As Boolean
        If Type = TransactionType.Bill Then
            Dim interfaceList As New FinancialInterfaceList
            ' Loads every financial interface record recorded against this transaction's ID. When
            ' the list is empty, the loop body never runs.
            interfaceList.DBFind(True, FinancialInterfaceList.DBFindEnum.ByTransactionID, TransactionID)
            For Each interfaceItem As FinancialInterface In interfaceList
                Select Case interfaceItem.Type
                    ' This list covers the phone-time debit, purchase and refund interface types,
                    ' each with its upload counterparts. Any of them makes the bill non-voidable,
                    ' so a new phone-time interface type must be added here, or bills that used it
                    ' will pass the check.
                    Case FinancialInterface.FinancialInterfaceTypes.CysariaDebitTime, FinancialInterface.FinancialInterfaceTypes.CysariaDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.CysariaDebitRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.LatticeDebitTime, FinancialInterface.FinancialInterfaceTypes.RALSAVIADebitTime, FinancialInterface.FinancialInterfaceTypes.RALSAVIADebitRefund,
                         FinancialInterface.FinancialInterfaceTypes.RALSAVIADebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.LatticeDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.LatticeDebitRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.CTIDebitTime, FinancialInterface.FinancialInterfaceTypes.CTIDebitRefund, FinancialInterface.FinancialInterfaceTypes.CTIDebitTimeTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.DRABEVOPinDebitTime, FinancialInterface.FinancialInterfaceTypes.DRABEVOPinDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.DRABEVOPinDebitRefund,
                         FinancialInterface.FinancialInterfaceTypes.DRABEVOPinDebitRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.GTLVACIDebitTime, FinancialInterface.FinancialInterfaceTypes.GTLVACIRefund,
                         FinancialInterface.FinancialInterfaceTypes.GTLVACITFUpload, FinancialInterface.FinancialInterfaceTypes.GTLVACIRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.TelmateDebitRefund, FinancialInterface.FinancialInterfaceTypes.TelmateDebitPurchase, FinancialInterface.FinancialInterfaceTypes.GTLICMPinDebitTime,
                         FinancialInterface.FinancialInterfaceTypes.GTLICMPinDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.GTLICMPinDebitRefund, FinancialInterface.FinancialInterfaceTypes.GTLICMPinDebitRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.InfinityDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.InfinityDebitTime, FinancialInterface.FinancialInterfaceTypes.InfinityDebitTimeRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.CalbemexInterfaceTFUpload, FinancialInterface.FinancialInterfaceTypes.CalbemexInterfaceRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.CalbemexDebitInterfaceTFUpload, FinancialInterface.FinancialInterfaceTypes.CalbemexDebitInterfaceRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.RALSAVIADebitTimeRefundTFUpload, FinancialInterface.FinancialInterfaceTypes.TelmateDebitPurchaseTFUpload, FinancialInterface.FinancialInterfaceTypes.TelmateDebitRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.RentanexDebit,
                         FinancialInterface.FinancialInterfaceTypes.RentanexDebitTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.LANVAVIOPhoneInterfaceDebit,
                         FinancialInterface.FinancialInterfaceTypes.LANVAVIOPhoneInterfaceDebitTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.LANVAVIOPhoneInterfaceRefund,
                         FinancialInterface.FinancialInterfaceTypes.LANVAVIOPhoneInterfaceRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.ICSPhoneTimeDebit,
                         FinancialInterface.FinancialInterfaceTypes.ICSPhoneTimeDebitTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.ICSPhoneTimeRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.ICSPhoneTimeRefund, FinancialInterface.FinancialInterfaceTypes.CalbemexDebitInterface,
                         FinancialInterface.FinancialInterfaceTypes.CalbemexDebitInterfaceRefund, FinancialInterface.FinancialInterfaceTypes.CTIDebitRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.CysariaDebitRefund, FinancialInterface.FinancialInterfaceTypes.RelianceDebitTime,
                         FinancialInterface.FinancialInterfaceTypes.RelianceDebitTimeTF, FinancialInterface.FinancialInterfaceTypes.RelianceDebitRefund, FinancialInterface.FinancialInterfaceTypes.RelianceDebitRefundTF, FinancialInterface.FinancialInterfaceTypes.InfinityDebitTimeRefund, FinancialInterface.FinancialInterfaceTypes.LatticeDebitRefund,
                         FinancialInterface.FinancialInterfaceTypes.LatticeDebitTimeRealTime, FinancialInterface.FinancialInterfaceTypes.LatticeDebitTimeRealTimeTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.CalbemexServiceDebitTime, FinancialInterface.FinancialInterfaceTypes.CalbemexServiceDebitTimeTFUpload, FinancialInterface.FinancialInterfaceTypes.CalbemexServiceDebitRefund, FinancialInterface.FinancialInterfaceTypes.CalbemexServiceDebitRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.LegacyInmateDebitTime, FinancialInterface.FinancialInterfaceTypes.LegacyInmateDebitTimeTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.LegacyInmateRefund, FinancialInterface.FinancialInterfaceTypes.LegacyInmateRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.ZenriVioDebitUpload, FinancialInterface.FinancialInterfaceTypes.ZenriVioDebitTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.ZenriVioRefundUpload, FinancialInterface.FinancialInterfaceTypes.ZenriVioRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.RenmerenDebitRefund, FinancialInterface.FinancialInterfaceTypes.RenmerenDebitRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.RenmerenDebitTimeRealTime, FinancialInterface.FinancialInterfaceTypes.RenmerenDebitTimeRealTimeTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.QuaviLiaPurchase, FinancialInterface.FinancialInterfaceTypes.QuaviLiaPurchaseTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.QuaviLiaRefund, FinancialInterface.FinancialInterfaceTypes.QuaviLiaRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.ComAppDebitPurchase, FinancialInterface.FinancialInterfaceTypes.ComAppDebitPurchaseTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.ComAppDebitRefund, FinancialInterface.FinancialInterfaceTypes.ComAppDebitRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.TALSALIADebitRefund, FinancialInterface.FinancialInterfaceTypes.TALSALIADebitTimePurchase, FinancialInterface.FinancialInterfaceTypes.TALSALIADebitRefundUpload, FinancialInterface.FinancialInterfaceTypes.TALSALIADebitTimePurchaseUpload,
                         FinancialInterface.FinancialInterfaceTypes.HomeWAVDebitPurchase, FinancialInterface.FinancialInterfaceTypes.HomeWAVDebitPurchaseTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.HomeWAVDebitRefund, FinancialInterface.FinancialInterfaceTypes.HomeWAVDebitRefundTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.CSGDebitTimePurchase, FinancialInterface.FinancialInterfaceTypes.CSGDebitTimePurchaseUpload,
                         FinancialInterface.FinancialInterfaceTypes.CSGDebitRefund, FinancialInterface.FinancialInterfaceTypes.CSGDebitRefundUpload,
                         FinancialInterface.FinancialInterfaceTypes.SyvedexDebitTimePurchase, FinancialInterface.FinancialInterfaceTypes.SyvedexDebitTimePurchaseUpload,
                         FinancialInterface.FinancialInterfaceTypes.SyvedexDebitTimeRefund, FinancialInterface.FinancialInterfaceTypes.SyvedexDebitTimeRefundUpload,
                         FinancialInterface.FinancialInterfaceTypes.EdovoDebitTimePurchase, FinancialInterface.FinancialInterfaceTypes.EdovoDebitTimePurchaseTFUpload,
                         FinancialInterface.FinancialInterfaceTypes.EdovoDebitTimeRefund, FinancialInterface.FinancialInterfaceTypes.EdovoDebitTimeRefundTFUpload
                        ' The first matching interface row ends the method, so later rows are not
                        ' examined.
                        Throw New Exception("This transaction was used to purchase phone time and cannot be voided.")
                    ' An email purchase confirmation attached to the bill blocks the void in the
                    ' same way.
                    Case FinancialInterface.FinancialInterfaceTypes.EmailBillConfirmation
                        Throw New Exception("This transaction was used to purchase email and cannot be voided.")
                    ' Either gold pass interface type, the plain one or its upload form, blocks
                    ' the void.
                    Case FinancialInterface.FinancialInterfaceTypes.GoldPassITS, FinancialInterface.FinancialInterfaceTypes.GoldPassITSTFUpload
                        Throw New Exception("This transaction was used to purchase gold pass and cannot be voided.")
                End Select
            Next
        End If
    End Function

    ''' <summary>
    ''' ParamEntity receives the replacement credit, and Comment is passed to the void. When
    ''' CreateNSF is False and the void yields child loan bills, everything is rolled back and
    ''' NSFException is thrown. The returned ArrayList holds Int64 IDs. It is empty when the
    ''' transaction has no detail row, since nothing is then voided or created.
    ''' </summary>
    Public Function TransferVoidAndTransaction(ParamEntity As FinancialEntity, Comment As String, CreateNSF As Boolean) As ArrayList
        Dim ItemList As New ArrayList
        Dim CheckTransactionID As Int64
        Dim ToEntityID As Integer

        Dim CashEntity As FinancialEntity
        Dim VoidTransactionID As Int64
        Dim NewTransactionID As Int64
        Dim DifferentName As Boolean = False
        Dim TempOldEntity As FinancialEntity = Nothing
        Dim TextComment As String
        ' Starts from the original transaction's comment, which later gets a check or money-order
        ' number prefix before the replacement is created.
        TextComment = CommentOrig

        ToEntityID = CInt(PrimaryEntityID)

        VoidTransactionID = TransactionID

        Dim SupportList As New FinancialEntityList
        ' For a pre-booking merge bill the resident is on the secondary entity; otherwise it is on
        ' the primary entity. A missing resident throws here, before any database transaction is
        ' joined.
        If Type = TransactionType.Bill AndAlso BillType = BillTypeEnum.PreBookingMerge Then
            SupportList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, SecEntityID)
        Else
            SupportList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
        End If

        If SupportList.Count > 0 Then
            CashEntity = SupportList.Item(0)
        Else
            Throw New Exception("Could not find resident")
        End If


        Dim Detail As TransactionDetail
        Dim DetailList As New TransactionDetailList
        ' Only the first detail row is used. With no detail row the whole void-and-recredit block
        ' is skipped.
        DetailList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
        If DetailList.Count > 0 Then
            Detail = DetailList.Item(0)
            ' The denomination counts are zeroed on this in-memory Detail before it is handed to
            ' CashReceipt, so the replacement carries no bill or coin breakdown.
            With Detail
                .Qty1 = 0
                .Qty2 = 0
                .Qty5 = 0
                .Qty10 = 0
                .Qty20 = 0
                .Qty50 = 0
                .Qty100 = 0
                .Qty1Cent = 0
                .Qty5Cent = 0
                .Qty10Cent = 0
                .Qty25Cent = 0
                .Qty50Cent = 0
                .Qty100Cent = 0
            End With

            ' These two values are forwarded to CashReceipt. releasedays stays 0 unless a past
            ' hold-remove date is found.
            Dim HoldReleaseStatement As Boolean = False
            Dim releasedays As Integer

            Dim TempTransactionList As New TransactionList
            ' Finds unreleased holds whose parent is this transaction. LoadDetailList is needed
            ' because the code below reads the first hold's Detail.
            TempTransactionList.DBFind(True, TransactionList.DBFindEnum.UnreleasedHoldsByParentTransactionID, TransactionID)
            TempTransactionList.LoadDetailList()
            If TempTransactionList.Count > 0 Then
                Dim TempTransactionItem As Transaction
                TempTransactionItem = TempTransactionList.Item(0)
                Dim TempTransactionDetail As TransactionDetail
                TempTransactionDetail = TempTransactionItem.Detail
                ' 1/1/1900 marks an unset hold-remove date and is excluded. Example: a hold-remove
                ' date three days before DateNow gives releasedays 3 and sets
                ' HoldReleaseStatement.
                If DateNow() >= TempTransactionDetail.HoldRemoveDate And TempTransactionDetail.HoldRemoveDate <> #1/1/1900# Then
                    releasedays = DateDiff(DateInterval.Day, TempTransactionDetail.HoldRemoveDate, DateNow())
                    HoldReleaseStatement = True
                Else

                    Dim TempReleaseTransactionList As New TransactionList
                    ' When the hold date has not passed or is unset, the flag is still set (with
                    ' releasedays 0) if no hold-release transaction exists for this transaction.
                    TempReleaseTransactionList.DBFind(True, TransactionList.DBFindEnum.HoldReleaseForHoldTransaction, TransactionID)
                    If (TempReleaseTransactionList.Count < 1) Then
                        HoldReleaseStatement = True
                    End If
                End If
            End If

            Dim BankingFee As Boolean = False
            ' This flag comes from SecondBankingFee. The separate Detail.BankingFee <> 0 argument
            ' to CashReceipt covers the first fee.
            If (Detail.SecondBankingFee > 0) Then
                BankingFee = True
            End If

            Try
                ' From this point on, any exception reaches the Catch below, which rolls back all
                ' database work done since the join.
                Globals.GlobalSettings.Database.JoinTransaction()

                Dim OverShortEntity As FinancialEntity
                Dim OverShortEntityList As New FinancialEntityList
                ' An unconfigured Over/Short fund aborts the operation before the void is made.
                OverShortEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.OverShortEntityID())
                If OverShortEntityList.Count > 0 Then
                    OverShortEntity = OverShortEntityList.Item(0)
                Else
                    Throw New Exception("Must set Over/Short fund")
                End If

                ' Stashed transactions are voided through TransactionGroup.VoidTransactionInStash;
                ' others through Void, with the current time as both dates. Either call returns
                ' the ID of the voiding transaction, which becomes the list's first entry.
                If StashID > 0 Then
                    CheckTransactionID = TransactionGroup.VoidTransactionInStash(Me, Comment)
                Else
                    CheckTransactionID = Void(Nothing, Comment, False, Date.Now, Date.Now, "", False, Nothing)
                End If

                ItemList.Add(CheckTransactionID)
                CashEntity.LoadAccounts()
                Dim CheckTransactionList As New TransactionList
                ' Looks for loan bills that are children of the void just made. Their presence
                ' decides whether the operation may continue when CreateNSF is False.
                CheckTransactionList.DBFind(True, TransactionList.DBFindEnum.ChildLoanBills, CheckTransactionID)

                ' With CreateNSF True, the process continues even when child loan bills exist.
                If CreateNSF = False Then
                    If CheckTransactionList.Count > 0 Then
                        Globals.GlobalSettings.Database.RollbackTransaction()
                        Throw New NSFException()
                    End If

                End If

                Dim EntityTo As FinancialEntity
                If DifferentName = True And Not TempOldEntity Is Nothing Then
                    EntityTo = TempOldEntity
                    TextComment = "Resident #" & ParamEntity.DisplayName & " DOC #" & ParamEntity.DOCNumber & " : " & TextComment
                Else
                    EntityTo = ParamEntity
                End If

                ' Example: a check with AddItemNumber 1234 and comment "Deposit" becomes "Check#
                ' 1234", a new line, then "Deposit". Other add types keep the comment unchanged.
                If AddType = AddTypeEnum.Check Then
                    TextComment = "Check# " & Detail.AddItemNumber & vbNewLine & TextComment
                ElseIf AddType = AddTypeEnum.MoneyOrder Then
                    TextComment = "MO# " & Detail.AddItemNumber & vbNewLine & TextComment
                End If

                ' A gift card deposit bill is recreated as a gift card deposit billed to the
                ' target entity. It comes from the site fund matching PrimaryEntityID when that ID
                ' is a site fund, and otherwise from the configured Gift Card fund.
                If BillType = BillTypeEnum.GiftCardDeposit AndAlso Type = TransactionType.Bill Then
                    Dim siteEntityItem As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(PrimaryEntityID)
                    If (siteEntityItem IsNot Nothing) Then
                        ' The original amount, tax, depositor details, bank account and cash
                        ' drawer are carried over, while both dates become the current date.
                        NewTransactionID = siteEntityItem.BillInternal(Nothing, EntityTo, WriteAmount, TextComment & "- " & CommentOrig, Transaction.BillTypeEnum.GiftCardDeposit, CInt(BankAccountID), 0, modMisc.DateNow, modMisc.DateNow, "",
                                                                       0, 0, 0, True, 0, True, True, Detail.TaxAmount, False, False, False, Nothing, "", True, Nothing,
                                                                       Detail.DepositorName, Detail.DepositorAddress, CashDrawerID, 0, 0, Nothing, "", 0, "", False, True)
                        ItemList.Add(NewTransactionID)
                    Else
                        ' CashEntity is reassigned to the Gift Card fund here, replacing the
                        ' resident looked up earlier.
                        Dim EntityList As New libLockdown.FinancialEntityList
                        EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.GiftCardEntityID)
                        If EntityList.Count > 0 Then
                            'Create the Deposit into Gift Card
                            CashEntity = EntityList.Item(0)
                        Else
                            Throw New Exception("Must set Gift Card fund")
                        End If
                        NewTransactionID = CashEntity.BillInternal(Nothing, EntityTo, WriteAmount, TextComment & "- " & CommentOrig, Transaction.BillTypeEnum.GiftCardDeposit, CInt(BankAccountID), 0, modMisc.DateNow, modMisc.DateNow, "",
                                                                   0, 0, 0, True, 0, True, True, Detail.TaxAmount, False, False, False, Nothing, "", True, Nothing,
                                                                   Detail.DepositorName, Detail.DepositorAddress, CashDrawerID, 0, 0, Nothing, "", 0, "", False, True)
                        ItemList.Add(NewTransactionID)
                    End If

                ElseIf BillType = BillTypeEnum.PreBookingMerge AndAlso Type = TransactionType.Bill Then
                    ' A pre-booking merge moves the pre-booking record onto ParamEntity instead of
                    ' creating a transaction, so only the void ID is added to the list.
                    Dim PreBookingList As New PreBookingList
                    PreBookingList.DBFind(True, PreBookingList.DBFindEnum.ByTransactionID, TransactionID)
                    If PreBookingList.Count > 0 Then
                        PreBookingList.Item(0).Merge(ParamEntity)
                    Else
                        Throw New Exception("Pre-Booking not found")
                    End If
                ElseIf Type = TransactionType.ACHDeposit AndAlso AddType = AddTypeEnum.ACH Then
                    ' ACH deposits are recreated as an ACH receipt on the cash drawer's bank
                    ' account. Unlike the cash receipt path, this keeps the original DateWritten
                    ' and DatePosted.
                    NewTransactionID = ParamEntity.ACHReceipt(Globals.GlobalSettings.Database, Nothing, Globals.GlobalSettings.CashDrawer.BankAccountID, WriteAmount, TextComment, DateWritten, DatePosted, Nothing, "", "", False)
                    ItemList.Add(NewTransactionID)
                Else
                    ' Every other case becomes a cash receipt on ParamEntity with the same amount,
                    ' add type, item number, drawer and depositor details. The hold-release and
                    ' banking-fee flags worked out above are passed along.
                    NewTransactionID = ParamEntity.CashReceipt(Globals.GlobalSettings.Database, Nothing, WriteAmount, TextComment, AddType, modMisc.DateNow, modMisc.DateNow, "", 0, 0, False, Nothing, "", CInt(CashDrawerID), Detail, Detail.AddItemNumber, True, False, Detail.DepositorName, Detail.DepositorAddress, Detail.BankingFee <> 0, 0, False, HoldReleaseStatement, releasedays, "", False, BankingFee, FinancialEntity.BondPaymentActivity.NotPayingBonds)
                    ItemList.Add(NewTransactionID)
                End If

                ' When the original was in a stash, the replacement is reloaded by ID and added to
                ' the same group. If the group or the transaction is not found, this step is
                ' skipped without error.
                If StashID > 0 Then
                    Dim TransactionGroupList As New TransactionGroupList
                    TransactionGroupList.DBFind(TransactionGroupList.DBFindEnum.ByTransactionGroupID, StashID)
                    If TransactionGroupList.Count > 0 Then
                        Dim MoveTransactionList As New TransactionList
                        MoveTransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, NewTransactionID)
                        If MoveTransactionList.Count > 0 Then
                            Dim MoveTransactionItem As Transaction = MoveTransactionList.Item(0)
                            Dim TransactionGroupItem As TransactionGroup = TransactionGroupList.Item(0)
                            TransactionGroup.AddTransactionToStash(TransactionGroupItem.TransactionGroupID, MoveTransactionItem)
                        End If
                    End If
                End If

                ' The commit is reached only after the void, the replacement and any stash move
                ' have all succeeded.
                Globals.GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                ' Any failure, including NSFException, rolls back the joined database transaction
                ' and is rethrown to the caller.
                Globals.GlobalSettings.Database.RollbackTransaction()
                Throw ex
            End Try
        End If

        ' Holds the void ID followed by the replacement ID. It holds only the void ID after a
        ' pre-booking merge, and is empty when no detail row was found.
        Return ItemList
    End Function
End Class
