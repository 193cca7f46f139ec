' Adds check, tag and bond operations to Transaction. Shared entry points such as
' PettyCashReceipt, MassCheckVoid, CancelBond and BondPayment build or load transactions and save
' them. Instance methods act on a loaded bond to reset its fees, refund it, hand it to a bondsman
' or close it on release. Bond state is split between the Transaction row (WriteAmount, ClrAmount,
' IsCleared) and the bond's first TransactionDetail (status, fee amounts, collected amounts and
' refunds), and most bond methods write both. Multi-step writes run between JoinTransaction and
' CommitTransaction, and any exception calls RollbackTransaction before it is rethrown or
' replaced.
Imports libLockdown.Reports
Imports System.Text.RegularExpressions
Imports libLockdown.Extensions

Partial Public Class Transaction
    Inherits TableBase

    ''' <summary>
    ''' Only purchase orders can be exported, and they go to the main warehouse through
    ''' TFPurchaseOrderIO. Every other type raises ArgumentException.
    ''' </summary>
    Public Function [Export]()
        Select Case Type
            Case TransactionType.PurchaseOrder
                Dim [Interface] As New TFPurchaseOrderIO()
                [Interface].Type = TFPurchaseOrderIO.ExportType.ToMainWarehouse
                ' Nothing is cast to IO.Stream so that the call binds to an overload whose
                ' parameter is a Stream.
                [Interface].ExportPurchaseOrder(TransactionID, DirectCast(Nothing, IO.Stream))
            Case Else
                Throw New ArgumentException("Export is not supported for this transaction type.")
        End Select
    End Function

    ''' <summary>
    ''' Short form for receipts that have no separate payee or check number. Comment is reused as
    ''' the payee, and check number 0 leaves CheckNumber at the row default.
    ''' </summary>
    Public Shared Function PettyCashReceipt(ByVal CashDrawerID As Long, ByVal Amount As Integer, ByVal Comment As String, _
                                            ByVal DatePosted As Date, ByVal DateWritten As Date, _
                                            ByVal GUIDReference As String) As Long

        Return PettyCashReceipt(CashDrawerID, Amount, Comment, DatePosted, DateWritten, GUIDReference, Comment, 0)

    End Function

    ''' <summary>
    ''' Creates, inserts and posts a petty cash receipt for a cash drawer. It returns the
    ''' TransactionID, which is read only after DBNew has inserted the row.
    ''' </summary>
    Public Shared Function PettyCashReceipt(ByVal CashDrawerID As Long, ByVal Amount As Integer, ByVal Comment As String, _
                                            ByVal DatePosted As Date, ByVal DateWritten As Date, _
                                            ByVal GUIDReference As String, ByVal PayTo As String, _
                                                ByVal CheckNumber As Long) As Long

        Dim Transact As Transaction

        Transact = New Transaction

        ' An empty GUIDReference keeps the new row's default. Because Length is read directly, a
        ' GUIDReference of Nothing throws.
        If (GUIDReference.Length > 0) Then
            Transact.GUIDReference = GUIDReference
        End If

        Transact.Type = TransactionType.PettyCashReceipt

        Transact.CashDrawerID = CashDrawerID
        Transact.CommentOrig = Comment
        Transact.PayableTo = PayTo
        Transact.WriteAmount = Amount
        Transact.DatePosted = DatePosted
        Transact.DateWritten = DateWritten
        ' Zero or negative check numbers are skipped, so a receipt without a check keeps the
        ' default CheckNumber.
        If (CheckNumber > 0) Then Transact.CheckNumber = CheckNumber
        ' The row must be inserted before Post is called, and the returned TransactionID comes
        ' from this insert.
        Transact.DBNew()

        'this transaction is only done on cashdrawers.  All other receipts are created at other locations
        Transact.Post(True)

        Return Transact.TransactionID
    End Function

    ''' <summary>
    ''' Voids a batch of checks under one void combo. When CaptureFund is given, it also bills each
    ''' check's amount from the check's primary entity into that fund. Every check must be on
    ''' BankAccountID (0 by default), or the method throws before anything is written.
    ''' </summary>
    Public Shared Sub MassCheckVoid(ByVal Checks As TransactionList, ByVal GUIDReference As String, _
                                    Optional ByVal CaptureFund As FinancialEntity = Nothing, _
                                    Optional ByVal BankAccountID As Integer = 0)

        Dim Check, VoidCheck As Transaction
        Dim CheckVoidID As Long

        ' The combo is the parent passed to each Void call, so the whole batch appears as one void
        ' combo.
        VoidCheck = New Transaction
        VoidCheck.Type = TransactionType.ComboTransaction

        If (GUIDReference.Length > 0) Then VoidCheck.GUIDReference = GUIDReference
        VoidCheck.ComboType = ComboTypeEnum.VoidCombo
        VoidCheck.BankAccountID = BankAccountID

        'validate check FIRST
        For Each Check In Checks
            ' This loop runs before any insert, so one mismatched check stops the batch before the
            ' combo row exists.
            If (Check.BankAccountID <> BankAccountID) Then
                Throw New Exception("Mass Check Void contained checks that were not from the specified bank account.")
            End If
        Next

        Dim FundEntities As FinancialEntityList
        Dim CaptureEntity As FinancialEntity
        Dim Captures As New TransactionList
        Dim Capture As Transaction

        If (CaptureFund IsNot Nothing) Then
            'setup fund list for billing
            FundEntities = New FinancialEntityList
            ' All primary entities of the checks are loaded in one query up front. Inside the
            ' loop, each check's entity is looked up from this list.
            FundEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Checks.BuildPrimaryEntityIDList)

        End If

        Try
            ' The combo insert, every void and every capture bill share this database transaction,
            ' so a failure on any check rolls back the whole batch and rethrows.
            Globals.GlobalSettings.Database.JoinTransaction()
            VoidCheck.DBNew()
            ' Check.Void returns the ID of the void transaction it creates, and that ID is what
            ' the capture bill below is attached to.
            For Each Check In Checks
                'void each check and combine into one combo
                CheckVoidID = Check.Void(VoidCheck, "Old Check Void")

                'if necessary, capture funds to recover money
                If (CaptureFund IsNot Nothing) Then
                    ' Loads the void just created so that BillInternal receives a Transaction
                    ' object. Item(0) is taken as that void.
                    Captures.DBFind(True, TransactionList.DBFindEnum.TransactionByID, CheckVoidID)
                    Capture = Captures.Item(0)

                    ' The entity is matched by the check's PrimaryEntityID. The capture equals the
                    ' check's WriteAmount and is billed as a sales fee, with Now used for both
                    ' dates.
                    CaptureEntity = FundEntities.Find(Check.PrimaryEntityID)
                    CaptureEntity.BillInternal(Capture, CaptureFund, Check.WriteAmount, _
                        "Automatic Capture of Funds from Old Check Void Check # " & Check.CheckNumber, _
                        Transaction.BillTypeEnum.SalesFees, Check.BankAccountID, 0, Now, Now, "", 0, 0, _
                        0, True, 0, True, True, Nothing, 0)
                End If
            Next

            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try

    End Sub

#Region "Properties"

#Region "Check Properties"

    ''' <summary>
    ''' The value is trimmed on read. On write it passes through TruncateStringForDB, which is given
    ''' the row and the CheckPayableTo column name.
    ''' </summary>
    Public Property PayableTo() As String
        Get
            Return _row.CheckPayableTo.Trim
        End Get
        Set(ByVal Value As String)
            _row.CheckPayableTo = modMisc.TruncateStringForDB(_row, "CheckPayableTo", Value)
        End Set
    End Property

    Public Property CheckNumber() As Long
        Get
            Return _row.CheckNumber
        End Get
        Set(ByVal value As Long)
            _row.CheckNumber = value
        End Set
    End Property

    ''' <summary>
    ''' A reissued check shows as check-reissue. For example, check 1042 with ReissueNumber 2 gives
    ''' "1042-2", and with ReissueNumber 0 it gives "1042".
    ''' </summary>
    Public ReadOnly Property DisplayCheckNumber() As String
        Get
            If (_row.ReissueNumber > 0) Then
                Return _row.CheckNumber & "-" & _row.ReissueNumber
            Else
                ' The Long is converted to String implicitly here.
                Return _row.CheckNumber
            End If
        End Get
    End Property

    Public Property IsReclaimed() As Boolean
        Get
            Return _row.IsReclaimed
        End Get
        Set(ByVal Value As Boolean)
            _row.IsReclaimed = Value
        End Set
    End Property

    Public Property DateReclaimed() As Date
        Get
            Return _row.DateReclaimed
        End Get
        Set(ByVal Value As Date)
            _row.DateReclaimed = Value
        End Set
    End Property

#End Region

#Region " Tag Properties "

    ''' <summary>
    ''' Recorded by the Tag setter together with TagDate.
    ''' </summary>
    Public ReadOnly Property TagUserID() As Long
        Get
            Return _row.TagUser
        End Get
    End Property

    Public ReadOnly Property TagDate() As Date
        Get
            Return _row.TagDate
        End Get
    End Property

    ''' <summary>
    ''' Each assignment stamps the current user and time into TagUser and TagDate, even when the
    ''' value does not change.
    ''' </summary>
    Public Property Tag() As Integer
        Get
            Return _row.Tag
        End Get
        Set(ByVal Value As Integer)
            _row.Tag = Value
            ' If the current user cannot be read, any exception is swallowed and the tag is
            ' recorded under user 0 instead of failing the assignment.
            Try
                _row.TagUser = Globals.GlobalSettings.CurrentUser.UserID
            Catch ex As Exception
                _row.TagUser = 0
            End Try
            _row.TagDate = Now
        End Set
    End Property

    ''' <summary>
    ''' The purchase order statuses kept in Tag beside those DisplayStatus names by number; the
    ''' purchase order screen toggles between the two.
    ''' </summary>
    Public Enum TagEnum
        POTaggedOnHold = 5003
        POTaggedOwing = 5004
    End Enum

    ''' <summary>
    ''' Maps Tag to a screen label. A value that matches none of the cases returns an empty string,
    ''' the same as Unspecified.
    ''' </summary>
    Public ReadOnly Property DisplayStatus() As String
        Get
            Dim RetVal As String = ""

            Select Case Tag
                Case StatusType.Approved : RetVal = "Approved"
                Case StatusType.Processed : RetVal = "Processed"
                Case StatusType.Pulled : RetVal = "Pulled"
                Case StatusType.Shipped : RetVal = "Shipped"
                Case TagEnum.POTaggedOnHold : RetVal = "On Hold"
                Case TagEnum.POTaggedOwing : RetVal = "Owing"
                Case StatusType.Unspecified : RetVal = ""
            End Select

            Return RetVal
        End Get
    End Property

#End Region

#End Region

#Region "Bond Functions"
    ''' <summary>
    ''' Cancels an unpaid bond by posting a BondCancel transaction linked to it, marking the bond
    ''' cleared and giving the detail the requested status. Bond and Detail must share a
    ''' TransactionID, the bond must not be voided, and the detail must be Unpaid.
    ''' </summary>
    Public Shared Sub CancelBond(ByVal Bond As Transaction, ByVal Detail As TransactionDetail, _
                                 ByVal Type As TransactionDetail.BondStatuses, _
                                 ByVal DateWritten As Date, ByVal DatePosted As Date, Optional ByVal GUIDReference As String = "")
        Dim Voider As Transaction

        If (Bond.TransactionID <> Detail.TransactionID) Then Throw New BondException("Bond transaction and detail do not match.")
        If (Bond.IsVoided) Then Throw New BondException("This Bond has been voided.  It cannot be cancelled")
        If (Detail.BondStatus <> TransactionDetail.BondStatuses.Unpaid) Then Throw New BondException("This bond cannot be cancelled.  Only unpaid bonds can be cancelled.")

        'don't check bond status, let's them cancel on release, etc.
        If (Not Bond.IsCleared) Then
            ' A bond that is already cleared gets no cancel transaction and no status change. For
            ' such a bond, the updates at the end run only if the objects were already dirty.
            Voider = New Transaction
            Voider.Type = TransactionType.BondCancel
            Voider.PrimaryEntityID = Bond.PrimaryEntityID
            Voider.SecEntityID = Bond.SecEntityID
            Voider.OrigTransactionID = Bond.TransactionID
            Voider.CommentOrig = "Bond Cancelled"
            ' The cancel is flagged posted and cleared before it is inserted and posted.
            Voider.IsPosted = True
            Voider.IsCleared = True
            ' A GUIDReference of Nothing and an empty one are both accepted here.
            If (GUIDReference IsNot Nothing AndAlso GUIDReference.Length > 0) Then Voider.GUIDReference = GUIDReference
            Voider.DBNew()
            Voider.Post(True)

            Bond.IsCleared = True
            Detail.BondStatus = Type
        End If

        ' Only objects with unsaved changes are written back.
        If (Bond.IsDirty) Then Bond.DBUpdate()
        If (Detail.IsDirty) Then Detail.DBUpdate()

    End Sub

    ''' <summary>
    ''' Replaces the first bond fee with NewAmount. It voids every unvoided collection of that fee,
    ''' resets the collected amount to 0, and recomputes whether the bond is cleared. The decisions
    ''' read this instance's WriteAmount and ClrAmount, but the changes are written to a freshly
    ''' loaded copy of the bond.
    ''' </summary>
    Public Function ResetBondFee(ByVal NewAmount As Integer)
        Dim Details As New TransactionDetailList, Detail As TransactionDetail
        Dim Bonds As TransactionList
        Dim VFees, Bond As Transaction

        Bonds = New TransactionList
        ' The fee collections are fetched before the database transaction starts. The voids happen
        ' inside it, so they roll back together with the detail and bond updates.
        Bonds.DBFind(True, TransactionList.DBFindEnum.BondFeesForBondID, TransactionID)

        Try
            Globals.GlobalSettings.Database.JoinTransaction()
            For Each VFees In Bonds
                ' Each unvoided collection is voided with no parent transaction and a fixed
                ' comment.
                If (VFees.IsVoided = False) Then VFees.Void(Nothing, "Void on Bond Fee Change")
            Next

            Details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
            If (Details.Count = 0) Then Throw New BondException("Could not find detail for bond.")

            Detail = Details.Item(0)
            Detail.BondFeeAmount = NewAmount
            ' The collected amount drops to 0 because the earlier collections were just voided, so
            ' the new fee is owed in full.
            Detail.BondFeeCollected = 0

            Dim B As New TransactionList
            ' A fresh copy of the bond is loaded, and that copy is the one updated and saved.
            B.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
            Bond = B.Item(0)
            ' For a bondsman-paid bond the principal is already settled, so whether the bond is
            ' cleared depends only on the new fee being zero and the second fee being fully collected.
            If Detail.BondStatus = TransactionDetail.BondStatuses.BondsmanPay Then
                ' Example: a bondsman bond has a second fee of 500 with 500 collected. With
                ' NewAmount 0, the remainder is 500 - 500 = 0, so the bond is cleared. With
                ' NewAmount 300, it is left uncleared.
                If NewAmount = 0 AndAlso Detail.SecondBondFeeAmount - Detail.SecondBondFeeCollected = 0 Then
                    Bond.IsCleared = True
                Else
                    Bond.IsCleared = False
                End If
            Else
                ' A zero fee clears the bond only when its principal and the second fee are fully
                ' collected. A nonzero fee reopens a cleared bond as Unpaid.
                If NewAmount = 0 Then
                    ' Example: WriteAmount 1000, ClrAmount 1000 and a fully collected second fee.
                    ' A zero fee then clears the bond and sets PaidAtFacility. With ClrAmount 800,
                    ' nothing changes.
                    If WriteAmount = ClrAmount AndAlso Detail.SecondBondFeeAmount - Detail.SecondBondFeeCollected = 0 Then
                        Bond.IsCleared = True
                        Detail.BondStatus = TransactionDetail.BondStatuses.PaidAtFacility
                    End If
                Else
                    If Bond.IsCleared = True Then
                        Bond.IsCleared = False
                        Detail.BondStatus = TransactionDetail.BondStatuses.Unpaid
                    End If
                End If
            End If
            ' The bond and the detail are saved inside the same database transaction as the voids.
            Bond.DBUpdate()


            Detail.DBUpdate()
            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception

            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Does the same as ResetBondFee, but for the second fee. It voids the second fee's collections
    ''' and sets SecondBondFeeAmount to NewAmount with nothing collected. When deciding whether the
    ''' bond is cleared, it checks the first fee's remainder.
    ''' </summary>
    Public Function ResetSecondBondFee(ByVal NewAmount As Integer)
        Dim Details As New TransactionDetailList, Detail As TransactionDetail
        Dim Bonds As TransactionList
        Dim VFees, Bond As Transaction

        Bonds = New TransactionList
        Bonds.DBFind(True, TransactionList.DBFindEnum.SecondBondFeesForBondID, TransactionID)

        Try
            Globals.GlobalSettings.Database.JoinTransaction()
            For Each VFees In Bonds
                If (VFees.IsVoided = False) Then VFees.Void(Nothing, "Void on Additional Bond Fee Change")
            Next

            Details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
            If (Details.Count = 0) Then Throw New BondException("Could not find detail for bond.")

            Detail = Details.Item(0)
            Detail.SecondBondFeeAmount = NewAmount
            Detail.SecondBondFeeCollected = 0

            Dim B As New TransactionList
            B.DBFind(True, TransactionList.DBFindEnum.TransactionByID, TransactionID)
            Bond = B.Item(0)
            ' Example: a bondsman bond, NewAmount 0, and a first fee of 200 with 150 collected. 50
            ' is still owed, so the bond is left uncleared.
            If Detail.BondStatus = TransactionDetail.BondStatuses.BondsmanPay Then
                If NewAmount = 0 AndAlso Detail.BondFeeAmount - Detail.BondFeeCollected = 0 Then
                    Bond.IsCleared = True
                Else
                    Bond.IsCleared = False
                End If
            Else
                If NewAmount = 0 Then
                    If WriteAmount = ClrAmount AndAlso Detail.BondFeeAmount - Detail.BondFeeCollected = 0 Then
                        Bond.IsCleared = True
                        Detail.BondStatus = TransactionDetail.BondStatuses.PaidAtFacility
                    End If
                Else
                    ' A nonzero second fee reopens a cleared bond as Unpaid, while an uncleared
                    ' bond keeps its status.
                    If Bond.IsCleared = True Then
                        Bond.IsCleared = False
                        Detail.BondStatus = TransactionDetail.BondStatuses.Unpaid
                    End If
                End If
            End If
            Bond.DBUpdate()


            Detail.DBUpdate()
            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception

            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Pays out part or all of a cleared bond's collected principal as a check to CheckPayTo, drawn
    ''' on the account of the bond's SecEntityID. It then links the check to the bond and adds
    ''' Amount to the detail's BondRefundAmount. The new check's ID is returned through the ByRef
    ''' CheckTransID.
    ''' </summary>
    Public Function RefundBond(ByVal Amount As Integer, _
                               ByVal Comment As String, _
                               ByVal Type As CheckTypes, _
                               ByVal CheckPayTo As String, _
                               ByRef CheckTransID As Long, _
                               ByVal CheckNumber As String) As Long

        Dim Message As String

        ' When ValidateBondForRefund returns False, Message holds the reason, which becomes the
        ' exception text.
        If (Not ValidateBondForRefund(Message)) Then Throw New Exception(Message)
        If (Amount > ClrAmount) Then Throw New ArgumentException("Bond refund amount cannot be greater than the amount collected on the original bond.")
        If (CheckPayTo Is Nothing OrElse CheckPayTo.Length = 0) Then Throw New ArgumentException("Check PayTo information must be specified for Bond Refund.")
        ' Only BondForfeiture and BondRefund pass, because And over the two inequalities rejects
        ' every other value.
        If (Type <> CheckTypes.BondForfeiture And Type <> CheckTypes.BondRefund) Then Throw New ArgumentException("Bond Refund type cannot be unspecified.")

        Dim Details As New TransactionDetailList, Detail As TransactionDetail

        Details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
        If (Details.Count = 0) Then Throw New Exception("Could not find detail for bond transaction.")
        Detail = Details.Item(0)


        ' Refunds accumulate. Example: ClrAmount 1000 with 600 already refunded. A request of 500
        ' totals 1100 and is rejected, while 400 is allowed.
        If (Amount + Detail.BondRefundAmount > ClrAmount) Then _
            Throw New ArgumentException("Amount cannot be higher than the bond clear amount plus previous refunds")

        'Collect info about bond account
        Dim AccountList As New FinancialEntityList
        ' The bond's SecEntityID names the account that pays the refund, and its
        ' PrimaryBankAccountID funds the check.
        AccountList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, SecEntityID)
        If (AccountList.Count = 0) Then Throw New Exception("Could not find agency associated with bond")
        Dim Account As FinancialEntity = AccountList.Item(0)

        Try
            Globals.GlobalSettings.Database.JoinTransaction()
            ' CheckDisbursement returns the new check's ID, which is stored straight into the
            ' ByRef CheckTransID.
            CheckTransID = Account.CheckDisbursement(Globals.GlobalSettings.Database, Nothing, CheckPayTo, CheckNumber, Amount, Comment, False, True, _
                 DateNow, DateNow, "", 0, 0, Account.PrimaryBankAccountID, False, Type)

            Dim Transactions As New TransactionList
            ' LoadDetailList is called before DBFind, and the check's Detail is used right after
            ' the find.
            Transactions.LoadDetailList()
            Transactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, CheckTransID)
            Dim Check As Transaction = Transactions.Item(0)
            ' The check records which bond it refunds, and the bond's detail keeps the running
            ' refund total checked above.
            Check.Detail.RefundedBondID = TransactionID
            Detail.BondRefundAmount += Amount
            Check.DBUpdate()
            Check.Detail.DBUpdate()
            Detail.DBUpdate()
            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Checks the rules in this order: the bond must be cleared, not voided, not bondsman paid, not
    ''' already refunded up to ClrAmount, and not remitted to an agency (DisburseTransactionID 0).
    ''' The first rule that fails sets Message and returns False. On success, Message is left
    ''' unchanged.
    ''' </summary>
    Public Function ValidateBondForRefund(ByRef Message As String) As Boolean
        Dim Detail As TransactionDetail
        If (IsCleared = False) Then
            Message = "A bond must be fully paid before it can be refunded/forfeited."
            Return False
        Else
            If (IsVoided) Then
                Message = "A voided bond cannot be refunded/forfeited."
                Return False
            Else
                ' Uses the Detail already loaded on this instance if there is one; otherwise it
                ' uses the first detail found by TransactionID.
                If (Me.Detail Is Nothing) Then
                    Dim details As New TransactionDetailList
                    details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
                    If details.Count = 0 Then
                        Message = "Could not find detail for bond."
                        Return False
                    End If
                    Detail = details(0)
                Else
                    Detail = Me.Detail
                End If
                If Detail.BondStatus = TransactionDetail.BondStatuses.BondsmanPay Then
                    Message = "Bondsman Paid Bonds cannot be refunded/forfeited."
                    Return False
                Else
                    ' Only an exact match with ClrAmount counts as fully refunded. A partly
                    ' refunded bond passes, and RefundBond then limits the amount.
                    If Detail.BondRefundAmount = ClrAmount Then
                        Message = "This Bond has already been fully refunded/forfeited."
                        Return False
                    Else
                        If Detail.DisburseTransactionID <> 0 Then
                            Message = "This bond has been remitted to a bond agency.  It cannot be refunded/forfeited"
                            Return False
                        Else
                            Return True
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' A bond qualifies for bondsman payment only while it is uncleared and unvoided and has
    ''' received no payments at all (ClrAmount 0).
    ''' </summary>
    Public Function ValidateBondForBondsmanPay(ByRef Message As String) As Boolean
        If IsCleared = True Then
            Message = "This bond has already been cleared."
            Return False
        End If

        If IsVoided = True Then
            Message = "This Bond has been voided."
            Return False
        End If

        If ClrAmount <> 0 Then
            Message = "This bond has received payments and cannot be paid by a bondsman"
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Looks up the parent transaction and the bondsman by ID and passes them to the main overload
    ''' with an empty GUID reference. A ParentTransID of 0 or less skips the parent lookup, and if
    ''' the bondsman is not found, Bondsman stays Nothing.
    ''' </summary>
    Public Function BondsmanBondPay(ByVal ParentTransID As Integer, ByVal BondsmanID As Integer, ByVal DateWritten As Date, ByVal DatePosted As Date) As Long
        Dim BondsmanPayment As Transaction
        Dim Transactions As New TransactionList
        Dim EntityList As New FinancialEntityList
        If ParentTransID > 0 Then Transactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, ParentTransID)
        If Transactions.Count > 0 Then BondsmanPayment = Transactions.Item(0)
        EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, BondsmanID)
        Dim Bondsman As FinancialEntity
        If EntityList.Count > 0 Then Bondsman = EntityList.Item(0)

        Return BondsmanBondPay(BondsmanPayment, Bondsman, DateWritten, DatePosted, "")
    End Function

    ''' <summary>
    ''' Records that a bondsman paid the bond's full face value. It creates a cleared
    ''' BondsmanBondPay transaction for WriteAmount from the bondsman to the bond's resident and
    ''' sets the detail to BondsmanPay. The bond itself is cleared only if both fees are already
    ''' collected. Returns the new payment's TransactionID.
    ''' </summary>
    Public Function BondsmanBondPay(ByVal ParentTrans As Transaction, ByVal Bondsman As FinancialEntity, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDRef As String) As Long

        Dim Message As String

        If (Not ValidateBondForBondsmanPay(Message)) Then Throw New Exception(Message)

        Dim BondsmanPayment As New Transaction
        BondsmanPayment.Type = TransactionType.BondsmanBondPay
        BondsmanPayment.DateWritten = DateWritten
        BondsmanPayment.DatePosted = DatePosted
        BondsmanPayment.PrimaryEntityID = Bondsman.EntityID
        ' The payment's secondary entity is the bond's resident, and OrigTransactionID links the
        ' payment back to this bond.
        BondsmanPayment.SecEntityID = PrimaryEntityID
        BondsmanPayment.OrigTransactionID = TransactionID
        BondsmanPayment.WriteAmount = WriteAmount
        ' ClrAmount equals WriteAmount, so the payment is fully cleared when it is created.
        BondsmanPayment.ClrAmount = WriteAmount

        If ParentTrans IsNot Nothing Then BondsmanPayment.ParentTransactionID = ParentTrans.TransactionID

        If (GUIDRef IsNot Nothing AndAlso GUIDRef.Length > 0) Then BondsmanPayment.GUIDReference = GUIDRef

        BondsmanPayment.IsCleared = True

        'get Bond Detail
        Dim Details As New TransactionDetailList
        Details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
        If Details.Count = 0 Then Throw New Exception("Could not find detail for Bond")

        Dim BondDetail = Details.Item(0)
        ' Example: a first fee of 100 with 100 collected and a second fee of 0 leave both
        ' remainders at 0, so the bond is cleared. An unpaid fee leaves the bond open, and
        ' BondPayment can still collect that fee later.
        BondDetail.BondStatus = TransactionDetail.BondStatuses.BondsmanPay
        'Stated the principal of the bond has been fully recovered.  Close it out.
        If (BondDetail.BondFeeAmount - BondDetail.BondFeeCollected = 0 AndAlso BondDetail.SecondBondFeeAmount - BondDetail.SecondBondFeeCollected = 0) Then IsCleared = True

        'Save it all!
        Try
            ' The detail, the new payment and this bond are saved and the payment is posted, all
            ' in one database transaction.
            Globals.GlobalSettings.Database.JoinTransaction()
            BondDetail.DBUpdate()
            BondsmanPayment.DBNew()
            DBUpdate()

            BondsmanPayment.Post(False)
            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try

        Return BondsmanPayment.TransactionID

    End Function
    ''' <summary>
    ''' CheckForMissingPayments for a bond about to be swept to its bond fund (the bond sweep): the
    ''' resident is read from the bond, and a bond of another fund is reported too. ParentTrans, the
    ''' posting the sweep runs under, takes no part in the check.
    ''' </summary>
    Public Function CheckForMissingPayments(ByVal ParentTrans As Transaction, ByVal Fund As FinancialEntity) As String
        ' When Fund is Nothing, the fund check is skipped. Problems are reported as returned
        ' strings, and the result of the one-argument overload for the resident is returned as it
        ' is.
        If Fund IsNot Nothing AndAlso SecEntityID <> Fund.EntityID Then Return "Bond " & TransactionID & " does not belong to " & Fund.DisplayName & "."
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, PrimaryEntityID)
        If Residents.Count = 0 Then Return "Bond " & TransactionID & " has no resident."
        Return CheckForMissingPayments(Residents.Item(0))
    End Function

    ''' <summary>
    ''' What is still owed on this bond, as BondPayment splits a payment: the principal not yet
    ''' collected (a tenth of the bond for a percent-deposit bond, none once a bondsman paid it) plus
    ''' what is left of both fees. 0 for a cancelled bond and for a transaction that is no bond.
    ''' </summary>
    Public Function GetBondOwedAmount() As Long
        If Type <> TransactionType.Bond Then Return 0
        Dim details As New TransactionDetailList
        details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
        If details.Count = 0 Then Return 0
        Dim Detail As TransactionDetail = details.Item(0)
        If Detail.BondStatus = TransactionDetail.BondStatuses.Cancelled OrElse Detail.BondStatus = TransactionDetail.BondStatuses.CancelledOnRelease Then Return 0
        Dim Owed As Long = 0
        If Detail.BondStatus <> TransactionDetail.BondStatuses.BondsmanPay Then
            ' Example: a percent-deposit bond of 5000 has a principal of 500. With ClrAmount 200,
            ' a fee of 100 with 40 collected and an unpaid second fee of 50, the amount owed is
            ' 300 + 60 + 50 = 410. CInt rounds half to even, so a WriteAmount of 1005 gives 100.
            Dim Principal As Long = If(Detail.BondPercentDeposit, CInt(WriteAmount / 10), WriteAmount)
            Owed = Math.Max(0, Principal - ClrAmount)
        End If
        ' Math.Max stops an over-collected fee from lowering the total.
        Owed += Math.Max(0, Detail.BondFeeAmount - Detail.BondFeeCollected)
        Owed += Math.Max(0, Detail.SecondBondFeeAmount - Detail.SecondBondFeeCollected)
        Return Owed
    End Function

    ''' <summary>
    ''' Takes a payment of Amount from the bond's resident and splits it in order: principal first,
    ''' then the first fee, then the second fee, billing each part to its own fund. For a
    ''' percent-deposit bond the principal is a tenth of WriteAmount, and for a bondsman-paid bond
    ''' it is skipped. Amount is ByRef and comes back holding whatever was not applied. Returns the
    ''' principal bill's ID, or 0 if no principal was billed.
    ''' </summary>
    Public Shared Function BondPayment(ByVal Bond As Transaction, ByVal ParentTrans As Transaction, ByRef Amount As Long, _
                                        ByVal Comment As String, _
                                        ByVal DatePosted As DateTime, ByVal DateWritten As DateTime, _
                                        ByVal BankAccountID As Integer, ByVal GUIDReference As String) As Long

        Dim BillID As Long
        Dim NewBondAmount As Integer = 0
        Dim NewBondFee As Integer = 0
        Dim NewSecondBondFee As Integer = 0
        Dim ExcessFee As Integer = 0
        Dim CollectionComment As String = "Bond Fee 1"
        Dim CollectionComment2 As String = "Bond Fee 2"

        If (Bond.Type = TransactionType.Bond) Then

            Try
                ' The checks and writes below share one database transaction. Any exception,
                ' including the validation throws, is rolled back and rethrown.
                Globals.GlobalSettings.Database.JoinTransaction()

                If (Bond.IsVoided = True) Then Throw New BondException("This bond has been voided.  It cannot receive payments")
                If (Amount <= 0) Then Throw New BondException("Amount must be greater than zero")

                'Get the detail for the bond
                Dim details As New TransactionDetailList
                details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, Bond.TransactionID)
                ' The first detail holds the bond's status, its fee amounts and the amounts
                ' collected.
                Dim Detail As TransactionDetail = details.Item(0)

                ' Cancelled bonds reject payments. So do bondsman-paid bonds whose two fees are
                ' fully collected, while a bondsman-paid bond with a fee still owing can take
                ' payments toward that fee.
                If (Detail.BondStatus = TransactionDetail.BondStatuses.CancelledOnRelease Or Detail.BondStatus = TransactionDetail.BondStatuses.Cancelled Or (Detail.BondStatus = TransactionDetail.BondStatuses.BondsmanPay And Detail.BondFeeAmount - Detail.BondFeeCollected = 0 And Detail.SecondBondFeeAmount - Detail.SecondBondFeeCollected = 0)) Then
                    Throw New TransactionException("This bond has been paid or cancelled.  It cannot receive payments.")
                End If

                'Cleaned up the comment so it is not so cluttered and is descriptive
                Dim BondDetail As String = "Bond ID: " & Bond.TransactionID & " Facility: " & modMisc.GetFacilitiesNameFromEntityID(Bond.SecEntityID)
                ' For a bondsman-paid bond, the principal bill's comment shows this text in place
                ' of the bond ID and facility.
                If Detail.BondStatus = TransactionDetail.BondStatuses.BondsmanPay Then BondDetail = "Bondsman Paid Bond"
                Dim Comment2 = "Bond Payment " & Comment & " " & BondDetail

                'get main bond fund
                Dim fundlist As New FinancialEntityList
                ' SecEntityID is the fund that receives the principal, and PrimaryEntityID is the
                ' resident who pays.
                fundlist.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Bond.SecEntityID)
                Dim fund As FinancialEntity = fundlist.Item(0)

                Dim entitylist As New FinancialEntityList
                entitylist.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Bond.PrimaryEntityID)

                Dim BondPaymentAmount As Integer
                If Detail.BondPercentDeposit = True Then
                    ' The / operator yields a Double, which is rounded back to Integer. For
                    ' example, WriteAmount 2500 gives 250.
                    BondPaymentAmount = (Bond.WriteAmount / 10)
                Else
                    BondPaymentAmount = Bond.WriteAmount
                End If

                If (entitylist.Count > 0) Then

                    Dim entityResidentBalance As Integer = 0

                    ' With savings excluded, only the primary account balance at BankAccountID
                    ' must cover Amount. With savings included, the resident's total balance must
                    ' cover it.
                    If Globals.GlobalSettings.UserOptions.IncludeSavingsOnBondPayoff("") = False Then
                        entityResidentBalance = entitylist.Item(0).GetPrimaryAccountBalance(BankAccountID)
                    Else
                        entityResidentBalance = entitylist.Item(0).GetTotalBalance
                    End If


                    If Amount <= entityResidentBalance Then

                        'Check for funds in a savings account if 
                        'Null or False defer to previous stuff
                        'True: transfer the necessary funds to the primary account to pay for Bond.
                        If Globals.GlobalSettings.UserOptions.IncludeSavingsOnBondPayoff("") Then
                            ' Savings are drawn on only for the shortfall above the primary
                            ' balance, one savings account at a time.
                            If (Amount > entitylist.Item(0).GetPrimaryAccountBalance(BankAccountID)) Then
                                Dim SavingsAccounts As New AccountList
                                SavingsAccounts = entitylist.Item(0).GetAllResidentSavingsAccounts(True)
                                Dim remainingTotal As Integer = 0
                                Dim remainingMount As Integer = 0

                                For Each Account As Account In SavingsAccounts
                                    remainingTotal = 0
                                    ' The shortfall is recomputed from GetPrimaryAccountBalance on
                                    ' each pass. Each transfer is the smaller of the shortfall and
                                    ' the account's balance: a shortfall of 200 against 150 in
                                    ' savings transfers 150, and against 250 it transfers 200.
                                    remainingMount = (Amount - (entitylist.Item(0).GetPrimaryAccountBalance(BankAccountID)))
                                    If remainingMount <= 0 Then
                                        Exit For
                                    End If
                                    If (remainingMount > entitylist.Item(0).GetResidentAccountBalance(Account.SubAccountKey, Account.BankAccountID)) Then
                                        remainingTotal = entitylist.Item(0).GetResidentAccountBalance(Account.SubAccountKey, Account.BankAccountID)
                                    Else
                                        remainingTotal = remainingMount
                                    End If

                                    entitylist.Item(0).TransferFromSavings(Globals.GlobalSettings.Database, ParentTrans, remainingTotal, "Transferring money from savings to cover payment for bond " & Bond.TransactionID, DateWritten, DatePosted, Nothing, 0, 0, Account.BankAccountID, Account.SubAccountKey)
                                Next
                            End If
                        Else
                            ' Without savings, the primary account must cover Amount on its own.
                            If (Amount > entitylist.Item(0).GetPrimaryAccountBalance(BankAccountID)) Then
                                Throw New BondException("The Resident does not have enough money to make this bond payment.")
                            End If
                        End If

                        'calculate the amount of the payment that will go to each buckets
                        If Detail.BondStatus <> TransactionDetail.BondStatuses.BondsmanPay Then
                            ' Example: principal 500, ClrAmount 400, Amount 300. Only 100 goes to
                            ' principal, and 200 is left for the fees.
                            If (Bond.ClrAmount + Amount > BondPaymentAmount) Then 'See if the payment will put it over the amount of the Bond
                                NewBondAmount = BondPaymentAmount - Bond.ClrAmount
                            Else
                                NewBondAmount = Amount
                            End If
                            Amount -= NewBondAmount ' adjust remaining val
                        End If


                        If Amount > 0 Then
                            ' Continuing the example: with a first fee of 150 and 50 collected,
                            ' 100 goes to that fee. The other 100 spills into the second fee,
                            ' capped at what is left of it.
                            If (Detail.BondFeeCollected + Amount > Detail.BondFeeAmount) Then
                                NewBondFee = Detail.BondFeeAmount - Detail.BondFeeCollected
                            Else
                                NewBondFee = Amount
                            End If

                            ExcessFee = Amount - NewBondFee
                            If ExcessFee > 0 Then
                                If (Detail.SecondBondFeeCollected + ExcessFee > Detail.SecondBondFeeAmount) Then
                                    NewSecondBondFee = Detail.SecondBondFeeAmount - Detail.SecondBondFeeCollected
                                Else
                                    NewSecondBondFee = ExcessFee
                                End If
                            End If
                        End If

                        'Payment has been paid out by funds
                        'NOTE if adding a third Bond fee some adjusting is needed here
                        Amount -= NewBondFee
                        ' Amount now holds any overpayment. It is not billed, and the caller sees
                        ' it through the ByRef parameter.
                        Amount -= NewSecondBondFee

                        ' The fee bills use the configured comments when those are enabled, and
                        ' "Bond Fee 1" and "Bond Fee 2" otherwise.
                        If Globals.GlobalSettings.UserOptions.BondFee1CommentEnabled("") Then CollectionComment = Globals.GlobalSettings.UserOptions.BondFee1Comment("")
                        If Globals.GlobalSettings.UserOptions.BondFee2CommentEnabled("") Then CollectionComment2 = Globals.GlobalSettings.UserOptions.BondFee2Comment("")

                        'Bill the main bond payment first
                        If NewBondAmount > 0 Then
                            ' Only the principal bill's ID is kept as the return value. The bond's
                            ' ClrAmount grows by the same amount that was billed.
                            BillID = entitylist.Item(0).BillInternal(ParentTrans, fund, NewBondAmount, Comment2, Transaction.BillTypeEnum.Bond, BankAccountID, 0, DateWritten, DatePosted, GUIDReference, 0, Bond.TransactionID, 0, True, 0, True, True, Nothing, 0)
                            Bond.ClrAmount = Bond.ClrAmount + NewBondAmount
                        End If

                        'Engage and take the fee (if any)
                        If NewBondFee > 0 Then
                            Dim BondFeeList As New FinancialEntityList
                            ' The fee fund comes from the user options. If none is found, the
                            ' method throws, and the principal bill already made is rolled back
                            ' with the rest.
                            BondFeeList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.BondFeeFundID(""))
                            If (BondFeeList.Count = 0) Then Throw New BondException("Fee collection attempted, but no fee fund specified")
                            ' The fee bills use the caller's GUIDReference with "C" or "C2"
                            ' appended, so the three bills carry different references.
                            entitylist.Item(0).BillInternal(ParentTrans, BondFeeList.Item(0), NewBondFee, CollectionComment, Transaction.BillTypeEnum.BondFee, BankAccountID, 0, DateWritten, DatePosted, GUIDReference & "C", 0, Bond.TransactionID, 0, True, 0, False, False, Nothing, 0)

                            Detail.BondFeeCollected = Detail.BondFeeCollected + NewBondFee
                            Detail.DBUpdate()
                        End If

                        'Engage and take the Additional fee(if any)
                        If NewSecondBondFee > 0 Then
                            Dim BondFeeList As New FinancialEntityList
                            BondFeeList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Globals.GlobalSettings.UserOptions.SecondBondFeeFundID(""))
                            If (BondFeeList.Count = 0) Then Throw New BondException("Additional Fee collection attempted, but no additional fee fund specified")
                            entitylist.Item(0).BillInternal(ParentTrans, BondFeeList.Item(0), NewSecondBondFee, CollectionComment2, Transaction.BillTypeEnum.SecondBondFee, BankAccountID, 0, DateWritten, DatePosted, GUIDReference & "C2", 0, Bond.TransactionID, 0, True, 0, False, False, Nothing, 0)

                            Detail.SecondBondFeeCollected = Detail.SecondBondFeeCollected + NewSecondBondFee
                            Detail.DBUpdate()
                        End If

                        'Stated the principal of the bond has been fully recovered.  Close it out.
                        If (Bond.ClrAmount = BondPaymentAmount Or Detail.BondStatus = TransactionDetail.BondStatuses.BondsmanPay) Then
                            ' The bond clears only when its principal is reached (or a bondsman
                            ' paid it) and both fees are fully collected. An Unpaid status then
                            ' becomes PaidAtFacility, while BondsmanPay is left as it is.
                            If (Detail.BondFeeAmount - Detail.BondFeeCollected = 0 AndAlso Detail.SecondBondFeeAmount - Detail.SecondBondFeeCollected = 0) Then
                                Bond.IsCleared = True
                                Bond.DateCleared = DatePosted
                                If details.Count = 0 Then Throw New BondException("Could not find detail record for the bond.")
                                If Detail.BondStatus = TransactionDetail.BondStatuses.Unpaid Then
                                    Detail.BondStatus = TransactionDetail.BondStatuses.PaidAtFacility
                                    Detail.DBUpdate()
                                End If
                            End If
                        End If

                        'Save
                        Bond.DBUpdate()
                    Else
                        ' An insufficient balance throws before any transfer or bill is made.
                        Throw New BondException("The Resident does not have enough money to make this bond payment.")
                    End If

                Else
                    Throw New BondException("Could not find resident")
                End If

                Globals.GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                Globals.GlobalSettings.Database.RollbackTransaction()
                Throw
            End Try

        Else
            ' A non-bond transaction throws before any database transaction is joined.
            Throw New BondException("This transaction is not a bond")
        End If

        Return BillID
    End Function

    ''' <summary>
    ''' Marks the bond CancelledOnRelease and cleared as of today. Unlike CancelBond, it posts no
    ''' cancel transaction and does not check the current status. Any failure is rolled back and
    ''' replaced by a BondException that does not carry the original exception.
    ''' </summary>
    Public Function CloseBondOnRelease() As Long
        If Me.Type <> Transaction.TransactionType.Bond Then Throw New Exception("Cannot close a bond on a non-bond transaction")

        Try
            Globals.GlobalSettings.Database.JoinTransaction()

            Dim details As New TransactionDetailList
            details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
            Dim detail As TransactionDetail = details.Item(0)
            detail.BondStatus = TransactionDetail.BondStatuses.CancelledOnRelease
            detail.DBUpdate()
            IsCleared = True
            DateCleared = modMisc.DateNow()
            DBUpdate()

            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw New BondException("Cannot close bond")
        End Try
    End Function
#End Region

End Class
