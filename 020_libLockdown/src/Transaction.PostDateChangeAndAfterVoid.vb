Imports clDatabase
Partial Public Class Transaction
    Inherits TableBase

#Region "Post Date Change"
    Public Function PostDateChange(ByVal DateRequested As Date, ByVal Type As PostingChangeType, ByVal VoidDateChange As Boolean) As Long
        'This function will loop through all transactions from the 'parent' transaction and through all child transactions (i.e. transactions based off of the original transaction). It will update the void and/or posted date accordingly
        Dim db As Database
        db = GlobalSettings.Database
        Dim tl As TransactionList
        tl = New TransactionList
        Dim t As Transaction
        Dim jl As JournalList
        jl = New JournalList
        Dim j As JournalEntry
        Dim PassNo As Integer
        Dim LastTransCount As Integer
        Dim TempTransList As TransactionList
        Dim tds As DataSet

        ' Under RestoreOrig this call can already replace DateRequested with this row's written
        ' date. VoidDateChange forces the tree walk even when this row's post date already fits.
        If IsUpdateNeeded(Type, DateRequested) Or VoidDateChange Then
            tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
            'Loop through other passes to find child transaction until the number of transactions in the list stabilizes
            PassNo = 1
            LastTransCount = 0
            TempTransList = New TransactionList
            ' PassNo holds the list size before a pass and LastTransCount the size after it. The
            ' loop ends on the first pass that finds no new related rows. Starting at 1 and 0
            ' forces at least one pass.
            While PassNo <> LastTransCount
                TempTransList.Clear()
                tds = TempTransList.BaseDataset
                tl.CopyInto(tds, "", DataViewRowState.CurrentRows)
                PassNo = TempTransList.Count
                For Each t In tl
                    ' And binds tighter than Or, so this reads IsUpdateNeeded Or (VoidDateChange
                    ' And (...)). And and Or do not short-circuit, so IsUpdateNeeded always runs
                    ' first. For RestoreOrig it may already have changed DateRequested before the
                    ' void and post dates are compared.
                    If t.IsUpdateNeeded(Type, DateRequested) Or VoidDateChange And (t.DateVoided > DateRequested Or t.DatePosted > DateRequested) Then
                        ' DBFind with False adds to the list instead of replacing it. Children,
                        ' reissues, voids and the original of every qualifying row accumulate in
                        ' TempTransList.
                        TempTransList.DBFind(False, TransactionList.DBFindEnum.ChildTransactions, t.TransactionID)
                        TempTransList.DBFind(False, TransactionList.DBFindEnum.ReissuesForTransaction, t)
                        TempTransList.DBFind(False, TransactionList.DBFindEnum.VoidsForTransaction, t)
                        If t.OrigTransactionID > 0 Then
                            TempTransList.DBFind(False, TransactionList.DBFindEnum.TransactionByID, t.OrigTransactionID)
                        End If
                    End If
                Next
                LastTransCount = TempTransList.Count
                tl.Clear()
                tds = tl.BaseDataset
                TempTransList.CopyInto(tds, "", DataViewRowState.CurrentRows)
            End While
            For Each t In tl
                If t.IsUpdateNeeded(Type, DateRequested) Or VoidDateChange Then
                    'Found a transaction that needs to be updated
                    Try
                        ' The transaction row and its journal rows are written between one
                        ' JoinTransaction and CommitTransaction, so a failure in either rolls both
                        ' back.
                        db.JoinTransaction()
                        If t.DateVoided > DateRequested AndAlso VoidDateChange Then
                            'Post Date should be >= Void date.  Fix things for possibility that the date changing has to have the void date changed, as well
                            t.DateVoided = DateRequested
                            ' The void date is pulled back to the target first. The post date
                            ' follows only when the change type calls for it.
                            If t.IsUpdateNeeded(Type, DateRequested) Then t.DatePosted = DateRequested
                        Else
                            If t.IsUpdateNeeded(Type, DateRequested) Then
                                t.DatePosted = DateRequested
                                If t.IsVoided And Type = PostingChangeType.RestoreOrig Then
                                    'Restoring the original posted date of a voided bill, so void date needs to be set to the date the void transaction was actually written
                                    Dim vl As TransactionList
                                    vl = New TransactionList
                                    vl.DBFind(True, TransactionList.DBFindEnum.VoidsForTransaction, t)
                                    Dim ttemp As Transaction
                                    ' Assumes a voided transaction has at least one void row. The
                                    ' first one found supplies the void date.
                                    ttemp = vl.Item(0)
                                    t.DateVoided = ttemp.DateWritten
                                Else
                                    t.DateVoided = DateRequested
                                End If
                            End If
                        End If
                        t.DBUpdate()
                        'Now that TRANSACTIONS table has been updated, time to update the JOURNAL table...
                        jl.DBFind(True, JournalList.DBFindEnum.ByTransactionID, t.TransactionID)
                        For Each j In jl
                            ' Journal rows always take the transaction's final post date, even
                            ' when only the void date changed.
                            j.DatePosted = t.DatePosted
                            j.DBUpdate()
                        Next
                        db.CommitTransaction()
                    Catch ex As Exception
                        db.RollbackTransaction()
                        ' GetBaseException rethrows the innermost exception. The caller sees the
                        ' root cause but not this method's stack trace.
                        Throw ex.GetBaseException
                    End Try
                End If
            Next
        End If
    End Function
    Private Function IsUpdateNeeded(ByVal Type As PostingChangeType, ByRef DateRequested As Date) As Boolean
        'See if the type of posted date change made requires that the particular "node" of the transaction tree be updated
        Dim Result As Boolean
        Result = False
        Select Case Type
            Case PostingChangeType.MakeDateEqualTarget
                ' Compares full date and time, so a difference in time of day alone triggers an
                ' update.
                If DatePosted <> DateRequested Then
                    Result = True
                End If
            Case PostingChangeType.MakeDateGreaterThanTarget
                ' And binds tighter than Or. An update is needed when the row is posted before the
                ' target, or when its post date was already moved off its written date onto a
                ' different calendar day than the target. E.g. written day 1, posted day 5, target
                ' day 9: update. Posted day 9 at 8:00 with a target of day 9 at 17:00: no update.
                If DatePosted < DateRequested Or DateWritten <> DatePosted And DatePosted.Date <> DateRequested.Date Then
                    Result = True
                End If
            Case PostingChangeType.MakeDateLessThanTarget
                ' Mirror of the greater-than case. An update is needed when the row is posted
                ' after the target, or when it was moved off its written date onto a different day
                ' than the target.
                If DatePosted > DateRequested Or DateWritten <> DatePosted And DatePosted.Date <> DateRequested.Date Then
                    Result = True
                End If
            Case PostingChangeType.RestoreOrig
                If DatePosted <> DateWritten Then
                    Result = True
                    ' DateRequested is ByRef, so a RestoreOrig check overwrites the caller's
                    ' variable with this row's DateWritten. PostDateChange relies on that to give
                    ' each row its own written date.
                    DateRequested = DateWritten
                End If
        End Select
        Return Result
    End Function
#End Region

#Region "After Void Functions"

    ''' <summary>
    ''' Detaches the transactions this check swept, remitted or forfeited. For bond refunds and
    ''' forfeitures it also takes the check amount back off the bond's refunded total.
    ''' </summary>
    Private Sub AfterCheckVoid()
        Dim tl As TransactionList
        tl = New TransactionList
        If CheckType = CheckTypes.AccountForfeitureCheck Then
            tl.DBFind(True, TransactionList.DBFindEnum.AccountForfeitureByCheckID, TransactionID)
        ElseIf CheckType = CheckTypes.RemittanceCheck Then
            tl.DBFind(True, TransactionList.DBFindEnum.AllTransactionsByRemittedID, TransactionID)
        Else
            tl.DBFind(True, TransactionList.DBFindEnum.BondsSweptByCheckID, TransactionID)
        End If
        tl.LoadDetailList()
        Dim td As TransactionDetail
        For Each td In tl.Details
            If CheckType = CheckTypes.AccountForfeitureCheck Then
                td.DisburseTransactionID = 0
            ElseIf CheckType = CheckTypes.RemittanceCheck Then
                td.RemittanceTransID = 0
            Else
                td.DisburseTransactionID = 0
            End If
        Next
        tl.Details.DBUpdate()
        'Decrease the bond amount refunded on bond
        If CheckType = CheckTypes.BondForfeiture Or CheckType = CheckTypes.BondRefund Then
            Dim tdl As TransactionDetailList
            tdl = New TransactionDetailList
            tdl.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
            If tdl.Count = 0 Then
                Throw New Exception("Could not find check detail during void")
            End If
            Dim tdcheck As TransactionDetail
            tdcheck = tdl.Item(0)
            ' False appends the bond's detail after the check's detail, so the bond row is
            ' Item(1). A count still at 1 means no bond detail was found.
            tdl.DBFind(False, TransactionDetailList.DBFindEnum.ByTransactionID, tdcheck.RefundedBondID)
            If tdl.Count = 1 Then
                Throw New Exception("Could not find bond detail for bond associated with check refund/forfeiture")
            End If
            Dim tdbond As TransactionDetail
            tdbond = tdl.Item(1)
            ' Keeps the refunded amount from going negative. E.g. refunded 100 and a voided check
            ' of 40 leaves 60. A 120 check is refused.
            If tdbond.BondRefundAmount < ClrAmount Then
                Throw New Exception("Bond refund amount is less than the check being voided.")
            Else
                tdbond.BondRefundAmount -= ClrAmount
            End If
            tdbond.DBUpdate()
        End If
    End Sub
    Private Sub AfterBondCancelVoid()
        Dim tl As TransactionList
        tl = New TransactionList
        tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTransactionID)
        Dim tdl As TransactionDetailList
        tdl = New TransactionDetailList
        tdl.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, tl.Item(0).TransactionID)
        ' Assumes the original bond and its detail exist. A bond already disbursed is not
        ' reopened. Otherwise it goes back to uncleared and Unpaid.
        If tdl.Item(0).DisburseTransactionID > 0 Then
            Throw New Exception("This bond cancel cannot be voided because the bond has already been disbursed to the agency.")
        Else
            tl.Item(0).IsCleared = False
            tl.Item(0).DBUpdate()
            tdl.Item(0).BondStatus = TransactionDetail.BondStatuses.Unpaid
            tdl.Item(0).DBUpdate()
        End If
    End Sub
    Private Sub AfterPOReceiptItemVoid()
        Dim tl As TransactionList
        tl = New TransactionList
        ' The chain runs from this item's parent, to the parent's original receipt, to that
        ' receipt's inventory row for this product. If any lookup finds nothing, the variable
        ' stays Nothing and the subtraction below throws.
        tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, ParentTransactionID)
        Dim t As Transaction
        If tl.Count > 0 Then
            t = tl.Item(0)
        End If
        Dim tlRecp As TransactionList
        tlRecp = New TransactionList
        tlRecp.DBFind(True, TransactionList.DBFindEnum.TransactionByID, t.OrigTransactionID)
        Dim tr As Transaction
        If tlRecp.Count > 0 Then
            tr = tlRecp.Item(0)
        End If
        Dim idl As InventoryDetailList
        idl = New InventoryDetailList
        idl.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionIDProductID, tr.TransactionID, ProductID)
        Dim i As InventoryDetail
        If idl.Count > 0 Then
            i = idl.Item(0)
        End If
        Dim idlVoid As InventoryDetailList
        idlVoid = New InventoryDetailList
        idlVoid.DBFind(True, InventoryDetailList.DBFindEnum.ByID, InventoryDetailID)
        Dim iVoid As InventoryDetail
        If idlVoid.Count > 0 Then
            iVoid = idlVoid.Item(0)
        End If
        ' E.g. 10 units received and a voided line of 4 leaves 6. The amount drops the same way.
        i.UnitsReceived -= iVoid.UnitsReceived
        i.UnitRcvTotalAmount -= iVoid.UnitRcvTotalAmount
        i.DBUpdate()
    End Sub
    Private Sub AfterDebtTransferVoid()
        Dim tl As TransactionList
        tl = New TransactionList
        tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTransactionID)
        Dim t As Transaction
        If tl.Count > 0 Then
            t = tl.Item(0)
        End If
        ' Unlike the other void handlers, a missing original is skipped without an error.
        If Not t Is Nothing Then
            ' E.g. cleared 50 and transfer 20 leaves 30, and the original is open again.
            t.ClrAmount -= WriteAmount
            t.IsCleared = False
            t.DBUpdate()
        End If
    End Sub
    Private Sub AfterCloseEntityVoid()
        Dim fel As FinancialEntityList
        fel = New FinancialEntityList
        fel.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
        If fel.Count > 0 Then
            Dim fe As FinancialEntity
            fe = fel.Item(0)
            ' The closed entity is made active again. A missing entity throws.
            fe.IsActive = True
            fe.DBUpdate()
        Else
            Throw New Exception("Can't find original entity for this close.")
        End If
    End Sub
    Private Sub AfterBondsmanBondPayVoid()
        Dim tl As TransactionList
        tl = New TransactionList
        tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTransactionID)
        If tl.Count = 0 Then
            Throw New Exception("Could not find original bond for bondsman pay transaction void")
        End If
        ' Details must be loaded before Item(0).Detail is read.
        tl.LoadDetailList()
        tl.Item(0).IsCleared = False
        tl.Item(0).DBUpdate()
        tl.Item(0).Detail.BondStatus = TransactionDetail.BondStatuses.Unpaid
        tl.Item(0).Detail.DBUpdate()
    End Sub
    Private Sub AfterBillVoid(ByRef VoidTrans As Transaction)
        'Kill the phone call if DEBIT TIME is enabled
        Dim FIL As FinancialInterfaceList
        FIL = New FinancialInterfaceList
        FIL.DBFind(True, FinancialInterfaceList.DBFindEnum.ByTransactionID, TransactionID)
        If FIL.Count > 0 Then
            'Find the interface with the debit time interface type
            Dim FI As FinancialInterface
            Dim FIDebitTime As FinancialInterface = Nothing
            Dim FIUpload As FinancialInterface = Nothing
            ' If several interfaces match, the last one in the list wins.
            For Each FI In FIL
                If FI.IsDebitTimeInterface AndAlso Not FI.IsDebitTimeTFUpload Then
                    FIDebitTime = FI
                ElseIf FI.IsDebitTimeTFUpload Then
                    FIUpload = FI
                End If
            Next
            If Not FIDebitTime Is Nothing Then
                'The phone call must be marked complete so that a voiding entry can be made in the finacial interface table
                If FIDebitTime.IsComplete Then
                    ' Already complete means already processed, so the void is refused before
                    ' anything is written.
                    Throw New Exception("This Debit Time transaction has already been processed by the phone company and cannot be voided.")
                End If
                FIDebitTime.IsComplete = True
                FIDebitTime.DBUpdate()
                'Add the void entry to create a backout on the debit time side.
                Dim FID As FinancialInterfaceDetail = Nothing
                Dim FIDL = New FinancialInterfaceDetailList
                FIDL.DBFind(True, FinancialInterfaceDetailList.DBFindEnum.ByFinancialInterfaceID, FIDebitTime.FinancialInterfacesID)
                ' The first existing detail row is reused and its response appended to. A new row
                ' is created only when none exists.
                If FIDL.Count > 0 Then
                    FID = FIDL.Item(0)
                Else
                    FID = New FinancialInterfaceDetail
                    FID.Success = True
                End If
                FID.AttemptDate = Date.Now
                FID.FinancialInterfaceID = CStr(FIDebitTime.FinancialInterfacesID)
                If String.IsNullOrEmpty(FID.Response) Then
                    FID.Response = "The debit time purchase was voided and the financial interface was canceled."
                Else
                    FID.Response &= " The debit time purchase was voided and the financial interface was canceled."
                End If
                FID.DBUpdate()
                If Not FIUpload Is Nothing Then
                    ' An upload already complete gets a separate reversal row of type
                    ' DebitTimeVoidTFUpload on the void transaction. One still pending is marked
                    ' complete and logged instead.
                    If FIUpload.IsComplete Then
                        'Add the void entry to create a backout on the T&F upload side
                        Dim fi2 As FinancialInterface = New FinancialInterface
                        ' CInt throws if the ID does not fit in an Integer.
                        fi2.TransactionID = CInt(VoidTrans.TransactionID)
                        fi2.Type = FinancialInterface.FinancialInterfaceTypes.DebitTimeVoidTFUpload
                        fi2.DBNew()
                    Else
                        'Add the void entry to create a backout on the T&F upload side
                        FIUpload.IsComplete = True
                        FIUpload.DBUpdate()
                        Dim fidUpload As FinancialInterfaceDetail = New FinancialInterfaceDetail
                        fidUpload.AttemptDate = Date.Now
                        fidUpload.FinancialInterfaceID = CStr(FIUpload.FinancialInterfacesID)
                        fidUpload.Success = True
                        fidUpload.Response = "The debit time purchase was voided and the financial interface was canceled."
                        fidUpload.DBUpdate()
                    End If
                End If
            End If
        End If
        'Copy the tag to the void transaction and set the for re-processing bit on orig transaction if it is a auto-transactionwaiver type
        Dim TL As TransactionList
        TL = New TransactionList
        TL.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTransactionID)
        Dim OrigTrans As Transaction = Nothing
        If TL.Count > 0 Then
            OrigTrans = TL.Item(0)
        End If
        If Not OrigTrans Is Nothing Then
            ' The void takes the original's tag when the original is found, else this
            ' transaction's own tag.
            VoidTrans.Tag = OrigTrans.Tag
            VoidTrans.DBUpdate()
            'If its an automatic waiver, set that transaction to be able to be reprocessed
            If OrigTrans.Type = TransactionType.AutoTransactionWaiver Then
                ' E.g. waiver cleared 30 and bill 10 leaves 20. The waiver is uncleared so it can
                ' be reprocessed.
                OrigTrans.ClrAmount -= WriteAmount
                OrigTrans.IsCleared = False
                OrigTrans.DBUpdate()
            End If
        Else
            VoidTrans.Tag = Tag
            VoidTrans.DBUpdate()
        End If
    End Sub
    Private Sub AfterAutoTransactionWaiverVoid(ByRef VoidTrans As Transaction)
        'Do nothing but copy the tag for an transaction auto transaction waiver
        VoidTrans.Tag = Tag
        VoidTrans.DBUpdate()
    End Sub
    Private Sub AfterBillPaymentVoid(ByRef VoidTrans As Transaction, ByVal Comment As String, ByVal UseOrigPostDate As Boolean, ByVal DateWritten As Date, ByVal DatePosted As Date)

        Dim tl As TransactionList
        tl = New TransactionList
        tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTransactionID)
        Dim t As Transaction
        If tl.Count > 0 Then
            t = tl.Item(0)
        End If
        If Not t Is Nothing Then
            Dim tl1 As TransactionList
            Dim tdl As TransactionDetailList
            Try
                'The bill was above 0, so there must have been an offsetting credit.  (calls were charged to the account)
                'Kill the parent transaction
                GlobalSettings.Database.JoinTransaction()
                ' Everything through the forfeiture copy runs in one database transaction. Any
                ' throw, including the disbursed-bond refusal below, rolls back the bill already
                ' reopened here.
                t.IsCleared = False
                ' E.g. bill cleared 75 and payment 25 leaves 50, and the bill is open again.
                t.ClrAmount -= WriteAmount
                t.DBUpdate()
                'Check for a bond and restore/cancel the bond amount
                VoidTrans.Tag = t.Tag
                VoidTrans.DBUpdate()
                If BillType = BillTypeEnum.Bond Then
                    tl1 = New TransactionList
                    tl1.DBFind(True, TransactionList.DBFindEnum.TransactionByID, t.OrigTransactionID)
                    tdl = New TransactionDetailList
                    ' Assumes the bond exists. The two fee branches below skip quietly when their
                    ' original is missing.
                    tdl.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, tl1.Item(0).TransactionID)
                    If tdl.Item(0).DisburseTransactionID > 0 Then
                        Throw New Exception("This bond has already been disbursed to the Agency.  It cannot be voided.")
                    Else
                        ' The bond is reduced by this payment's ClrAmount, while the bill above
                        ' was reduced by WriteAmount.
                        tl1.Item(0).ClrAmount -= ClrAmount

                        tl1.Item(0).IsCleared = False
                        tl1.Item(0).DBUpdate()
                        tdl.Item(0).BondStatus = TransactionDetail.BondStatuses.Unpaid
                        tdl.Item(0).DBUpdate()
                    End If
                End If
                If BillType = BillTypeEnum.BondFee Then
                    tl1 = New TransactionList
                    tl1.DBFind(True, TransactionList.DBFindEnum.TransactionByID, t.OrigTransactionID)
                    If tl1.Count > 0 Then
                        tdl = New TransactionDetailList
                        tdl.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, tl1.Item(0).TransactionID)
                        tdl.Item(0).BondStatus = TransactionDetail.BondStatuses.Unpaid
                        tdl.Item(0).BondFeeCollected -= WriteAmount
                        tdl.Item(0).DBUpdate()
                        tl1.Item(0).IsCleared = False
                        tl1.Item(0).DBUpdate()
                    End If
                End If
                If BillType = BillTypeEnum.SecondBondFee Then
                    tl1 = New TransactionList
                    tl1.DBFind(True, TransactionList.DBFindEnum.TransactionByID, t.OrigTransactionID)
                    If tl1.Count > 0 Then
                        tdl = New TransactionDetailList
                        tdl.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, tl1.Item(0).TransactionID)
                        tdl.Item(0).BondStatus = TransactionDetail.BondStatuses.Unpaid
                        tdl.Item(0).SecondBondFeeCollected -= WriteAmount
                        tdl.Item(0).DBUpdate()
                        tl1.Item(0).IsCleared = False
                        tl1.Item(0).DBUpdate()
                    End If
                End If
                'Need to see if it's either a Sales Tax transfer or a Sales Tax Credit taken out from
                'a bill of type "Bill".
                If (BillType = BillTypeEnum.SalesTaxXFER Or BillType = BillTypeEnum.SalesTaxCredit) And
                    ParentTransactionID > 0 Then
                    'Need to get the parent transaction of this credit/transfer transaction, then
                    'get it's parent transaction, BUT we need to check its type for either Bill or
                    'Payment.  If it is a bill, then we have the orig transaction and can find the
                    'TransactionDetail to credit the tax.  If it's a "Payment" tran, then we need to
                    'get it's parent transaction, but still check its type for either Bill or Payment.
                    Dim tlTaxTran As TransactionList
                    tlTaxTran = New TransactionList
                    Dim ParentID As Integer
                    ' The walk goes from this row's parent to that parent's parent. From there a
                    ' transfer follows OrigTransactionID and a credit follows CreditOrigTransID to
                    ' reach the bill. CInt throws if an ID does not fit in an Integer.
                    ParentID = CInt(ParentTransactionID)
                    tlTaxTran.DBFind(True, TransactionList.DBFindEnum.TransactionByID, ParentID)
                    Dim GrandParentID As Integer
                    GrandParentID = CInt(tlTaxTran.Item(0).ParentTransactionID)
                    tlTaxTran.DBFind(True, TransactionList.DBFindEnum.TransactionByID, GrandParentID)
                    Dim PossibleBillTran As Transaction
                    Dim OrigID As Integer
                    If BillType = BillTypeEnum.SalesTaxXFER Then
                        OrigID = CInt(tlTaxTran.Item(0).OrigTransactionID)
                    ElseIf BillType = BillTypeEnum.SalesTaxCredit Then
                        OrigID = CInt(tlTaxTran.Item(0).CreditOrigTransID)
                    End If
                    tlTaxTran.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigID)
                    PossibleBillTran = tlTaxTran.Item(0)
                    If PossibleBillTran.Type = TransactionType.Bill And
                        PossibleBillTran.BillType = BillTypeEnum.SalesFeesWithSalesTax Then
                        'This should be a bill with sales fees WITH sales tax on it...
                        'Now, remove the tax amount from the tax cleared amount.
                        Dim tdlTax As TransactionDetailList
                        tdlTax = New TransactionDetailList
                        tdlTax.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, PossibleBillTran.TransactionID)
                        If tdlTax.Count > 0 Then
                            ' Only a transfer reduces TaxClrAmount. For a credit the row is
                            ' written back unchanged.
                            If BillType = BillTypeEnum.SalesTaxXFER Then
                                'The bill would have received a sales tax TRANSFER.
                                tdlTax.Item(0).TaxClrAmount -= WriteAmount
                            End If
                            tdlTax.DBUpdate()
                        End If
                    End If
                End If
                'Need to refund the WRMaintenanceFee at the SC if applicable...
                If t.BillType = BillTypeEnum.WRMaintenanceFee Then
                    ' Tests the bill's type, not this payment's BillType. The refund upload row is
                    ' keyed to the void transaction and its primary entity.
                    Dim FI As FinancialInterface
                    FI = New FinancialInterface
                    FI.Type = FinancialInterface.FinancialInterfaceTypes.WRDebitCardRefundTFUpload
                    FI.TransactionID = CInt(VoidTrans.TransactionID)
                    FI.EntityID = CInt(VoidTrans.PrimaryEntityID)
                    FI.DBNew()
                End If
                LoadDetail()
                ' The forfeiture ID is carried to the void's detail, creating a detail row when
                ' the void has none.
                If Not Detail Is Nothing AndAlso Detail.ForfeitureID > 0 Then
                    VoidTrans.LoadDetail()
                    Dim TD As TransactionDetail
                    If VoidTrans.Detail Is Nothing Then
                        TD = New TransactionDetail
                        TD.TransactionID = CInt(VoidTrans.TransactionID)
                        TD.DBNew()
                    Else
                        TD = VoidTrans.Detail
                    End If
                    TD.ForfeitureID = Detail.ForfeitureID
                    TD.DBUpdate()
                End If
                GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                GlobalSettings.Database.RollbackTransaction()
                ' A bare Throw keeps the original stack trace.
                Throw
            End Try
        Else
            Throw New Exception("Can't find bill for this bill payment.")
        End If
    End Sub
    Private Sub BillPaymentVoidComplete(ByRef VoidTrans As Transaction, ByVal Comment As String, ByVal UseOrigPostDate As Boolean, ByVal DateWritten As Date, ByVal DatePosted As Date)
        'If this payment is off a bill that has bill credits taken out of it, reprocess the credits now
        Dim tl As New TransactionList
        Dim t As Transaction
        Dim tl1 As TransactionList = New TransactionList
        tl1.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTransactionID)
        Dim t1 As Transaction = Nothing
        If tl1.Count > 0 Then t1 = tl1.Item(0)
        If Not t1 Is Nothing Then
            Try
                GlobalSettings.Database.JoinTransaction()
                If t1.BillType = BillTypeEnum.SalesFeesWithSalesTax Then
                    tl.DBFind(True, TransactionList.DBFindEnum.BillCreditsForBillID, t1.TransactionID)
                    If tl.Count > 0 Then
                        ' The newest credits are voided first.
                        tl.ActivateFilter("", "TransactionID DESC", DataViewRowState.CurrentRows)
                        Dim tdl As TransactionDetailList = New TransactionDetailList
                        ' All other credits are voided before any is re-applied. The credit whose
                        ' ID equals this payment's ParentTransactionID is neither voided nor
                        ' re-applied.
                        For Each t In tl
                            'Now re-process all of the credits
                            If ParentTransactionID <> t.TransactionID Then
                                'Don't reprocess credits write with this transaction
                                t.Void(VoidTrans, Comment, UseOrigPostDate, DateWritten, DatePosted, "", True, Nothing)
                            End If
                        Next
                        'After the void, we need to use the information that was saved off the void transaction to re-BillCredit it back to the bill.
                        'However, we won't be using the post dates of the void/re-credit transaction, we'll be using the orig credit post dates.
                        For Each t In tl
                            'Want to rerun each transaction except the credit from the transfer flow, that credit is just being overwritten with this transaction
                            If ParentTransactionID <> t.TransactionID Then
                                ' True replaces the list contents on each pass, so Item(0) is the
                                ' current credit's detail.
                                tdl.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, t.TransactionID)
                                If tdl.Count > 0 Then
                                    ' Each re-applied credit keeps the old write amount, tax
                                    ' credit amount, DateWritten and DatePosted of the original
                                    ' credit.
                                    t1.BillCredit(t1, _
                                        VoidTrans, _
                                        t.WriteAmount, _
                                        tdl.Item(0).TaxCreditAmount, _
                                        "REPROCESSING OF " & tdl.Item(0).TransactionID & " DUE TO VOID: " & t.CommentOrig, _
                                        CInt(t.InvoiceID), _
                                        t.DateWritten, _
                                        t.DatePosted, _
                                        "", _
                                        True, _
                                        False)

                                End If
                            End If
                        Next
                        'Put the filter back on
                        tl.DeactivateFilter()
                    End If
                End If
                ' The voids and re-credits commit or roll back together.
                GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                GlobalSettings.Database.RollbackTransaction()
                Throw
            End Try
        Else
            Throw New Exception("Can't find bill for this bill payment.")
        End If
    End Sub
    Private Sub AfterBackOrderFillVoid()
        Dim tl As TransactionList
        tl = New TransactionList
        tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTransactionID)
        Dim t As Transaction
        If tl.Count > 0 Then
            t = tl.Item(0)
        End If
        If Not t Is Nothing Then
            t.IsCleared = False
            t.ClrAmount -= WriteAmount
            t.DBUpdate()
        Else
            Throw New Exception("Can't find backorder for this backorder item fill.")
        End If
    End Sub
    ''' <summary>
    ''' NoDebtNumber is only ever set to True here, so the flag accumulates across calls that share
    ''' the variable.
    ''' </summary>
    Private Sub AfterBillWriteoffVoid(ByRef NoDebtNumber As Boolean)
        Dim tl As TransactionList
        tl = New TransactionList
        tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTransactionID)
        Dim t As Transaction
        If tl.Count > 0 Then
            t = tl.Item(0)
        End If
        If Not t Is Nothing Then
            t.IsCleared = False
            t.ClrAmount -= WriteAmount
            If GlobalSettings.UserOptions.TripOrSDCEnabled Then
                ' With no original, nothing is certified. Only resident debt write-offs written
                ' before the TRIP merge upgrade date are flagged and logged.
                If t.OrigTransactionID = 0 Then
                    'The Orig Debt # should = 0.  Now, for upgraded data that is actually older than the upgrade date, any debts that weren't certified prior to the TRIP/Convert upgrade can't be worked on with the new TRIP/CONVERT functionality.
                    If Type = TransactionType.ResidentDebtWriteoff AndAlso DateWritten < GlobalSettings.UserOptions.TRIPMergeUpgradeDate("") Then
                        'The debt couldn't be uncertified, so alert the treasurer to this problem.
                        NoDebtNumber = True
                        EventLogEntry(Me.GetType(), "It is possible that one or more TRIP Debts were missing a Debt Number and must be manually certified.", EventLogType.Information)
                    End If
                Else
                    Dim tl1 As New TransactionList
                    tl1.LoadDetailList()
                    tl1.DBFind(True, TransactionList.DBFindEnum.TransactionByID, t.OrigTransactionID)
                    If tl1.Count > 0 Then
                        Dim t1 As Transaction = tl1.Item(0)
                        ' Certification runs only when the original's secondary entity is the debt
                        ' collection fund.
                        If t1.SecEntityID = GlobalSettings.UserOptions.DebtCollectionFundID("") Then
                            CertifyTRIPDebt(t, t1.Detail.DebtNumber)
                        End If
                    End If
                End If
            End If
            ' The bill is saved after any certification call, carrying the IsCleared and ClrAmount
            ' changes from above.
            t.DBUpdate()
        Else
            Throw New Exception("Can't find bill for this bill writeoff.")
        End If
    End Sub
#End Region


End Class
