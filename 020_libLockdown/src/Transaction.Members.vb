Imports clDatabase.Database

''' <summary>
''' Raised when a transaction cannot take the operation asked of it, e.g. a payment on a bond
''' that is already paid or cancelled.
''' </summary>
Public Class TransactionException
    Inherits Exception

    Public Sub New(ByVal Message As String)
        MyBase.New(Message)
    End Sub
End Class

Partial Public Class Transaction
    Inherits TableBase

#Region " Bills: credits, write-offs, debt transfers "

    ''' <summary>
    ''' Credits Amount off Bill. The payee fund bills itself to the payer with CreditOrigTransID set
    ''' to the bill, and that credit bill is paid at once; the payer's payment on Bill, made under
    ''' the credit as its parent, then clears up to Amount of the bill (what the bill no longer
    ''' owes, e.g. a refund on a paid bill, stays on the payer's balance). TaxCreditAmount is recorded on
    ''' the credit's detail and added to the bill's detail, the figures the bill void reads back.
    ''' Returns the credit bill's TransactionID.
    ''' </summary>
    Public Function BillCredit(ByVal Bill As Transaction, ByVal ParentTrans As Transaction, ByVal Amount As Long, ByVal TaxCreditAmount As Integer, ByVal Comment As String,
                               Optional ByVal InvoiceID As Integer = 0, Optional ByVal DateWritten As Date = Nothing, Optional ByVal DatePosted As Date = Nothing,
                               Optional ByVal GUIDReference As String = "", Optional ByVal IgnoreNSF As Boolean = True, Optional ByVal NoBillPayment As Boolean = False) As Long
        If DateWritten = Nothing Then DateWritten = DateNow()
        If DatePosted = Nothing Then DatePosted = DateNow()
        If Amount <= 0 Then Throw New ArgumentException("A bill credit must be greater than zero.")

        Dim EL As New FinancialEntityList
        EL.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Bill.PrimaryEntityID)
        Dim Payer As FinancialEntity = EL.Item(0)
        Dim PayeeList As New FinancialEntityList
        PayeeList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Bill.SecEntityID)
        Dim Payee As FinancialEntity = PayeeList.Item(0)

        Dim db As clDatabase.Database = GlobalSettings.Database
        Try
            db.JoinTransaction()

            Dim Params As New BillInternalParameters
            With Params
                .PayToEntity = Payer
                .NonTaxableAmount = CInt(Amount)
                .Comment = "CREDIT: " & Comment
                .Type = Bill.BillType
                .BankAccountID = CInt(Bill.BankAccountID)
                .InvoiceID = InvoiceID
                .DateWritten = DateWritten
                .DatePosted = DatePosted
                .GUIDReference = GUIDReference
                .CreditOrigTransID = CInt(Bill.TransactionID)
                .AttemptCollection = True
                .FullPayment = True
                .IgnoreNSF = IgnoreNSF
            End With
            Dim CreditID As Long = Payee.BillInternal(ParentTrans, Params)

            Dim CL As New TransactionList
            CL.DBFind(True, TransactionList.DBFindEnum.TransactionByID, CreditID)
            Dim Credit As Transaction = CL.Item(0)

            If TaxCreditAmount <> 0 Then
                Dim CreditDetails As New TransactionDetailList
                CreditDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, CreditID)
                Dim CreditDetail As TransactionDetail
                If CreditDetails.Count > 0 Then CreditDetail = CreditDetails.Item(0) Else CreditDetail = New TransactionDetail With {.TransactionID = CInt(CreditID)}
                CreditDetail.TaxCreditAmount = TaxCreditAmount
                CreditDetail.DBUpdate()

                Dim BillDetails As New TransactionDetailList
                BillDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, Bill.TransactionID)
                Dim BillDetail As TransactionDetail
                If BillDetails.Count > 0 Then BillDetail = BillDetails.Item(0) Else BillDetail = New TransactionDetail With {.TransactionID = CInt(Bill.TransactionID)}
                BillDetail.TaxCreditAmount += TaxCreditAmount
                BillDetail.DBUpdate()
            End If

            If Not NoBillPayment Then
                Dim AmountPaid As Long
                Bill.BillPayment(Bill, Credit, Amount, DateWritten, DatePosted, AmountPaid, CInt(Bill.BankAccountID), True, True, GUIDReference, Payer, Payee)
            End If

            db.CommitTransaction()
            Return CreditID
        Catch ex As Exception
            db.RollbackTransaction()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Writes off what is left of Bill: a ResidentDebtWriteoff for the open amount, with the bill
    ''' as its original, posted Dr 5350 / Cr 1200, and the bill cleared. A DebtNumber (from a
    ''' decertified TRIP debt) is kept on the write-off's detail. Returns the write-off's ID, or 0
    ''' when nothing is left to write off.
    ''' </summary>
    Public Function BillWriteoff(ByVal Bill As Transaction, ByVal ParentTrans As Transaction, ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date,
                                 Optional ByVal GUIDReference As String = "", Optional ByVal DebtNumber As Object = Nothing) As Long
        Dim Outstanding As Long = Bill.WriteAmount - Bill.ClrAmount
        If Outstanding <= 0 Then Return 0

        Dim db As clDatabase.Database = GlobalSettings.Database
        Try
            db.JoinTransaction()

            Dim Writeoff As Transaction = GlobalSettings.TransactionFactory.NewTransaction()
            Writeoff.Type = TransactionType.ResidentDebtWriteoff
            Writeoff.PrimaryEntityID = Bill.PrimaryEntityID
            Writeoff.SecEntityID = Bill.SecEntityID
            Writeoff.OrigTransactionID = Bill.TransactionID
            Writeoff.BillType = Bill.BillType
            Writeoff.BankAccountID = Bill.BankAccountID
            Writeoff.InvoiceID = Bill.InvoiceID
            Writeoff.Tag = Bill.Tag
            Writeoff.WriteAmount = Outstanding
            Writeoff.ClrAmount = Outstanding
            Writeoff.CommentOrig = Comment & Bill.CommentOrig
            Writeoff.IsPosted = True
            Writeoff.DateWritten = DateWritten
            Writeoff.DatePosted = DatePosted
            If GUIDReference.Length > 0 Then Writeoff.GUIDReference = GUIDReference
            If ParentTrans IsNot Nothing Then Writeoff.ParentTransactionID = ParentTrans.TransactionID
            Writeoff.DBNew()
            Writeoff.Post(True)

            If DebtNumber IsNot Nothing AndAlso CStr(DebtNumber).Length > 0 Then
                Dim Detail As New TransactionDetail With {.TransactionID = CInt(Writeoff.TransactionID), .DebtNumber = CStr(DebtNumber)}
                Detail.DBUpdate()
            End If

            Bill.ClrAmount += Outstanding
            Bill.IsCleared = True
            Bill.DateCleared = DatePosted
            Bill.DBUpdate()

            db.CommitTransaction()
            Return Writeoff.TransactionID
        Catch ex As Exception
            db.RollbackTransaction()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Moves what is left of Bill to the collection fund: a ResidentDebtTransfer (third entity the
    ''' collection fund) takes the debt off the original fund (Dr 4300 / Cr 1200) and clears the
    ''' bill, and a new bill for the same amount makes the resident owe the collection fund.
    ''' AfterDebtTransferVoid reopens the bill. Returns the transfer's ID, or 0 when nothing is left.
    ''' </summary>
    Public Function DebtTransfer(ByVal ParentTrans As Transaction, ByVal Bill As Transaction, ByVal CollectionFund As FinancialEntity, ByVal Comment As String,
                                 ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String,
                                 Optional ByVal ResidentEntity As FinancialEntity = Nothing, Optional ByVal SecEntity As FinancialEntity = Nothing) As Long
        Dim Outstanding As Long = Bill.WriteAmount - Bill.ClrAmount
        If Outstanding <= 0 Then Return 0

        If ResidentEntity Is Nothing Then
            Dim EL As New FinancialEntityList
            EL.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Bill.PrimaryEntityID)
            ResidentEntity = EL.Item(0)
        End If

        Dim db As clDatabase.Database = GlobalSettings.Database
        Try
            db.JoinTransaction()

            Dim Xfer As Transaction = GlobalSettings.TransactionFactory.NewTransaction()
            Xfer.Type = TransactionType.ResidentDebtTransfer
            Xfer.PrimaryEntityID = Bill.PrimaryEntityID
            Xfer.SecEntityID = Bill.SecEntityID
            Xfer.ThirdEntityID = CollectionFund.EntityID
            Xfer.OrigTransactionID = Bill.TransactionID
            Xfer.BillType = Bill.BillType
            Xfer.BankAccountID = Bill.BankAccountID
            Xfer.WriteAmount = Outstanding
            Xfer.ClrAmount = Outstanding
            Xfer.CommentOrig = "DEBT TRANSFERRED TO " & CollectionFund.DisplayName & " : " & Comment & Bill.CommentOrig
            Xfer.IsPosted = True
            Xfer.DateWritten = DateWritten
            Xfer.DatePosted = DatePosted
            If GUIDReference.Length > 0 Then Xfer.GUIDReference = GUIDReference
            If ParentTrans IsNot Nothing Then Xfer.ParentTransactionID = ParentTrans.TransactionID
            Xfer.DBNew()
            Xfer.Post(True, ResidentBalanceType.ResidentBalanceTypeEnum.Savings, ResidentEntity, SecEntity)

            Bill.ClrAmount += Outstanding
            Bill.IsCleared = True
            Bill.DateCleared = DatePosted
            Bill.DBUpdate()

            Dim Params As New BillInternalParameters
            With Params
                .PayToEntity = CollectionFund
                .NonTaxableAmount = CInt(Outstanding)
                .Comment = "DEBT TRANSFER OF " & Bill.TransactionID & " : " & Bill.CommentOrig
                .Type = Bill.BillType
                .BankAccountID = CInt(Bill.BankAccountID)
                .DateWritten = DateWritten
                .DatePosted = DatePosted
                .GUIDReference = GUIDReference
                .OrigTransactionID = CInt(Bill.TransactionID)
                .AttemptCollection = False
            End With
            ResidentEntity.BillInternal(Xfer, Params)

            db.CommitTransaction()
            Return Xfer.TransactionID
        Catch ex As Exception
            db.RollbackTransaction()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' A debt transfer to the TRIP (tax refund intercept) collection fund: the transfer above,
    ''' then the new bill is certified under the original debt's number, or under its own
    ''' TransactionID when the original had none.
    ''' </summary>
    Public Function TRIPDebtTransfer(ByVal ParentTrans As Transaction, ByVal Bill As Transaction, ByVal CollectionFund As FinancialEntity, ByVal Comment As String,
                                     ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String) As Long
        Dim XferID As Long = DebtTransfer(ParentTrans, Bill, CollectionFund, Comment, DateWritten, DatePosted, GUIDReference)
        If XferID = 0 Then Return 0

        Dim NewBills As New TransactionList
        NewBills.DBFind(True, TransactionList.DBFindEnum.ChildBills, XferID)
        If NewBills.Count > 0 Then
            Bill.LoadDetail()
            Dim DebtNumber As String = ""
            If Bill.Detail IsNot Nothing Then DebtNumber = Bill.Detail.DebtNumber
            If DebtNumber.Length = 0 Then DebtNumber = NewBills.Item(0).TransactionID.ToString
            CertifyTRIPDebt(NewBills.Item(0), DebtNumber)
        End If
        Return XferID
    End Function

    ''' <summary>
    ''' Certifies a debt for TRIP by storing its debt number on the transaction's detail.
    ''' </summary>
    Public Sub CertifyTRIPDebt(ByVal Trans As Transaction, ByVal DebtNumber As Object)
        If DebtNumber Is Nothing Then Return
        Dim Details As New TransactionDetailList
        Details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, Trans.TransactionID)
        Dim Detail As TransactionDetail
        If Details.Count > 0 Then Detail = Details.Item(0) Else Detail = New TransactionDetail With {.TransactionID = CInt(Trans.TransactionID)}
        Detail.DebtNumber = CStr(DebtNumber)
        Detail.DBUpdate()
    End Sub

    ''' <summary>
    ''' Takes a debt out of TRIP: its debt number is saved in DebtNumbers under its TransactionID
    ''' (the merge writes off and recertifies from there) and cleared from its detail and from its
    ''' parent transfer's, which Certify TRIP Debt numbered with it.
    ''' </summary>
    Public Sub DecertifyTRIPDebt(ByVal Trans As Transaction, ByVal Entity As FinancialEntity, ByRef DebtNumbers As Hashtable)
        Trans.LoadDetail()
        If Trans.Detail Is Nothing OrElse Trans.Detail.DebtNumber.Length = 0 Then Return
        DebtNumbers(Trans.TransactionID) = Trans.Detail.DebtNumber
        Dim Transfers As New TransactionList
        Transfers.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Trans.ParentTransactionID)
        For Each Numbered As Transaction In Transfers.Cast(Of Transaction).Concat({Trans})
            Numbered.LoadDetail()
            If Numbered.Detail Is Nothing Then Continue For
            Numbered.Detail.DebtNumber = ""
            Numbered.Detail.DBUpdate()
        Next
    End Sub

    ''' <summary>
    ''' Voids the payments collected on this bill, newest first.
    ''' </summary>
    Public Sub VoidCollections(ByVal Database As clDatabase.Database, ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date)
        Dim Payments As New TransactionList
        Payments.DBFind(True, TransactionList.DBFindEnum.BillPaymentsForBillID, TransactionID)
        Payments.ActivateFilter("", "TransactionID DESC", DataViewRowState.CurrentRows)
        Try
            Database.JoinTransaction()
            For Each Payment As Transaction In Payments
                If Not Payment.IsVoided AndAlso Payment.Type = TransactionType.BillPayment Then
                    Dim Repost As New TransactionList
                    Payment.Void(Nothing, Comment, False, DateWritten, DatePosted, "", False, Repost)
                End If
            Next
            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            Throw
        Finally
            Payments.DeactivateFilter()
        End Try
    End Sub

    ''' <summary>
    ''' Applies an uncleared auto transaction waiver: its amount is credited off the open bills of
    ''' its auto transaction, oldest first, with the waiver as the credits' parent. What is
    ''' credited goes to the waiver's ClrAmount, and the waiver clears once all of it is used.
    ''' </summary>
    Public Sub ProcessAutoTransWaiver(ByVal Database As clDatabase.Database)
        If IsCleared OrElse IsVoided Then Return
        Dim Bills As New TransactionList
        Bills.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByAutoTransactionID, AutoTransactionID)
        Bills.ActivateFilter("", "DatePosted ASC, TransactionID ASC", DataViewRowState.CurrentRows)
        Try
            Database.JoinTransaction()
            For Each Bill As Transaction In Bills
                Dim Left As Long = WriteAmount - ClrAmount
                If Left <= 0 Then Exit For
                If Bill.IsCleared OrElse Bill.IsVoided OrElse Bill.Type <> TransactionType.Bill Then Continue For
                Dim Credit As Long = Math.Min(Left, Bill.WriteAmount - Bill.ClrAmount)
                If Credit <= 0 Then Continue For
                BillCredit(Bill, Me, Credit, 0, "Waiver: " & CommentOrig, 0, DateWritten, DatePosted, GUIDReference, True, False)
                ClrAmount += Credit
            Next
            If ClrAmount >= WriteAmount Then
                IsCleared = True
                DateCleared = DatePosted
            End If
            DBUpdate()
            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            Throw
        Finally
            Bills.DeactivateFilter()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the payments missing from a cleared bond. Each bond payment is a Bond bill written
    ''' against the bond (OrigTransactionID) and the bond's ClrAmount counts them, so what those
    ''' bills have collected must add up to it. Returns "" when nothing is missing, otherwise a line
    ''' naming the bond and the shortfall. Payments may be handed in; otherwise they are read.
    ''' </summary>
    Public Function CheckForMissingPayments(ByVal Resident As FinancialEntity, Optional ByVal Payments As TransactionList = Nothing) As String
        If Payments Is Nothing Then
            Payments = New TransactionList
            Payments.DBFind(True, TransactionList.DBFindEnum.BondPaymentsForBondIDNoVoids, TransactionID)
        End If
        Dim Paid As Long = 0
        For Each Payment As Transaction In Payments
            If Not Payment.IsVoided AndAlso Payment.OrigTransactionID = TransactionID AndAlso Payment.BillType = BillTypeEnum.Bond Then Paid += Payment.ClrAmount
        Next
        If Paid >= ClrAmount Then Return String.Empty
        Return "Bond " & TransactionID & " for " & Resident.DisplayNameID & " is missing payments of " & MoneyFormat(ClrAmount - Paid) & "."
    End Function

#End Region

#Region " Holds "

    ''' <summary>
    ''' Releases this hold: a HeldFundsRelease of the amount still held (ClrAmount), with the hold
    ''' as its original, moves it back from the held bucket to the main balance, and the hold is
    ''' cleared. AllowClosedResident lets it post while the resident is being released.
    ''' </summary>
    Public Function ReleaseHold(ByVal ParentTrans As Transaction, ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date,
                                Optional ByVal GUIDReference As String = "", Optional ByVal AllowClosedResident As Boolean = False) As Long
        If Type <> TransactionType.HeldFundsXFER Then Throw New TransactionException("Only a held funds transfer can be released.")
        If IsCleared OrElse IsVoided OrElse ClrAmount <= 0 Then Return 0

        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim WasReleasing As Boolean = _ReleaseInProgress
        Try
            db.JoinTransaction()
            If AllowClosedResident Then _ReleaseInProgress = True

            Dim Release As Transaction = GlobalSettings.TransactionFactory.NewTransaction()
            Release.Type = TransactionType.HeldFundsRelease
            Release.PrimaryEntityID = PrimaryEntityID
            Release.OrigTransactionID = TransactionID
            Release.BankAccountID = BankAccountID
            Release.WriteAmount = ClrAmount
            Release.ClrAmount = ClrAmount
            Release.CommentOrig = If(Comment.Length > 0, Comment, "Release of hold: " & CommentOrig)
            Release.IsPosted = True
            Release.DateWritten = DateWritten
            Release.DatePosted = DatePosted
            If GUIDReference.Length > 0 Then Release.GUIDReference = GUIDReference
            If ParentTrans IsNot Nothing Then Release.ParentTransactionID = ParentTrans.TransactionID
            Release.DBNew()
            Release.Post(True)

            ClrAmount = 0
            IsCleared = True
            DateCleared = DatePosted
            DBUpdate()

            db.CommitTransaction()
            Return Release.TransactionID
        Catch ex As Exception
            db.RollbackTransaction()
            Throw
        Finally
            _ReleaseInProgress = WasReleasing
        End Try
    End Function

#End Region

#Region " Small members "

    ''' <summary>
    ''' The parent this transaction was written under, or Nothing.
    ''' </summary>
    Public Function DBGetParentTransaction() As Transaction
        If ParentTransactionID <= 0 Then Return Nothing
        Dim TL As New TransactionList
        TL.DBFind(True, TransactionList.DBFindEnum.TransactionByID, ParentTransactionID)
        If TL.Count = 0 Then Return Nothing
        Return TL.Item(0)
    End Function

    ''' <summary>
    ''' The transaction this one voids or reissues (OrigTransactionID), or Nothing.
    ''' </summary>
    Public Function DBGetOriginalTransaction() As Transaction
        If OrigTransactionID <= 0 Then Return Nothing
        Dim TL As New TransactionList
        TL.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTransactionID)
        If TL.Count = 0 Then Return Nothing
        Return TL.Item(0)
    End Function

    ''' <summary>
    ''' Hex SHA-256 of the row text, so a reconcile can tell which cleared rows changed.
    ''' </summary>
    Private Function CalculateRowHash(ByVal RowText As String) As String
        Using Sha As System.Security.Cryptography.SHA256 = System.Security.Cryptography.SHA256.Create()
            Dim Hash As Byte() = Sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(RowText))
            Return BitConverter.ToString(Hash).Replace("-", "")
        End Using
    End Function

    ''' <summary>
    ''' The amount a phone-time purchase sends to the phone provider: what was written, less the
    ''' phone-time fee bills written under it (see BillInternal's fee transfer).
    ''' </summary>
    Public Function GetInterfacePhoneTimeAmount() As Integer
        Dim Amount As Long = WriteAmount
        Dim Fees As New TransactionList
        Fees.DBFind(True, TransactionList.DBFindEnum.ChildBills, TransactionID)
        For Each Fee As Transaction In Fees
            If Fee.BillType = BillTypeEnum.PhoneTimeFee AndAlso Not Fee.IsVoided Then Amount -= Fee.WriteAmount
        Next
        Return CInt(Amount)
    End Function

    ''' <summary>
    ''' Sets the tag and saves it. With ApplyToChildren the payments, credits and write-offs of
    ''' this bill take the same tag, as bill payments copy the bill's tag when written.
    ''' </summary>
    Public Sub UpdateTag(ByVal NewTag As Integer, ByVal ApplyToChildren As Boolean)
        Tag = NewTag
        DBUpdate()
        If ApplyToChildren Then
            Dim Children As New TransactionList
            Children.DBFind(True, TransactionList.DBFindEnum.TransactionsByOrigTransactionID, TransactionID)
            For Each Child As Transaction In Children
                Child.Tag = NewTag
                Child.DBUpdate()
            Next
        End If
    End Sub

    ''' <summary>
    ''' The transaction an import's billings are written under (their parent); Nothing writes them
    ''' on their own. Held in memory only.
    ''' </summary>
    Public Property Cashier As Transaction

    ''' <summary>
    ''' Queues the kiosk upload of an ACH group release (or, with IsRefund, its refund) for the
    ''' given ACH transaction and entity.
    ''' </summary>
    Public Sub ACHGroupReleaseRefundFinancialInterface(ByVal EntityID As Long, ByVal ACHTransactionID As Long, ByVal IsRefund As Boolean)
        Dim Transmission As New FinancialInterface
        Transmission.TransactionID = ACHTransactionID
        Transmission.EntityID = EntityID
        If IsRefund Then
            Transmission.Type = FinancialInterface.FinancialInterfaceTypes.ACHGroupReleaseRefund
        Else
            Transmission.Type = FinancialInterface.FinancialInterfaceTypes.ACHGroupRelease
        End If
        Transmission.DBNew()
    End Sub

#End Region

End Class
