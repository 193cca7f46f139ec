Partial Public Class Transaction
    Inherits TableBase

    ''' <summary>
    ''' Reissues this voided transaction (for a check: the same check number again). The reissue is
    ''' a new posted transaction of the reissue type, with OrigTransactionID pointing at this one and
    ''' ReissueNumber one higher, carrying this one's journal entries again under its own ID and
    ''' post date, so a later void of the reissue reverses the same entries. Returns the new
    ''' TransactionID. Any exception rolls back the database work and is rethrown.
    ''' </summary>
    Public Function Reissue(ByVal ParentReissue As Transaction, ByVal Comment As String, ByVal UseOrigPostDate As Boolean,
                            ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String) As Long
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim Tran As New TransactionList
        Dim NewTran As Transaction
        Dim Journals As New JournalList

        If Not IsVoided Then Throw New Exception("Only a voided transaction can be reissued.")
        If CheckNumber > 0 AndAlso Not VerifyCheckNumberForIssue(CheckNumber, TransactionID, True, BankAccountID) Then
            Throw New Exception("Check #" & CheckNumber.ToString & " has already been reissued.  No duplicate checks are allowed.")
        End If

        Try
            db.JoinTransaction()

            NewTran = Tran.NewTransaction
            NewTran.PrimaryEntityID = PrimaryEntityID
            NewTran.SecEntityID = SecEntityID
            NewTran.ThirdEntityID = ThirdEntityID
            NewTran.WriteAmount = WriteAmount
            NewTran.ClrAmount = ClrAmount
            NewTran.Qty = Qty
            NewTran.CommentOrig = Comment
            NewTran.BankAccountID = BankAccountID
            NewTran.ProductID = ProductID
            NewTran.Reference = Reference
            NewTran.InventoryID = InventoryID
            NewTran.PayableTo = PayableTo
            NewTran.CheckNumber = CheckNumber
            NewTran.CheckType = CheckType
            NewTran.BillType = BillType
            NewTran.AddType = AddType
            NewTran.CashDrawerID = CashDrawerID
            NewTran.ReissueNumber = ReissueNumber + 1
            NewTran.OrigTransactionID = TransactionID
            ' A reissue of a reissue keeps the reissue type.
            NewTran.Type = If(IsReissueTransaction(), Type, GetReissueTransactionType())

            ' As with a void, the reissue is never dated before the transaction it reissues.
            If UseOrigPostDate Or DatePosted < Me.DatePosted Then
                NewTran.DateWritten = DateWritten
                NewTran.DatePosted = Me.DatePosted
            Else
                NewTran.DateWritten = DateWritten
                NewTran.DatePosted = DatePosted
            End If
            If GUIDReference.Length > 0 Then NewTran.GUIDReference = GUIDReference
            ' A reissued check stays with the release or parent it was written for.
            If ParentReissue IsNot Nothing Then
                NewTran.ParentTransactionID = ParentReissue.TransactionID
            Else
                NewTran.ParentTransactionID = ParentTransactionID
            End If
            NewTran.IsPosted = True
            NewTran.DBNew()

            ' The payee and booking details written with the check go with the reissue.
            Dim Details As New TransactionDetailList
            Details.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, TransactionID)
            If Details.Count > 0 Then
                Dim OldDetail As TransactionDetail = Details.Item(0)
                Dim NewDetail As New TransactionDetail
                NewDetail.TransactionID = NewTran.TransactionID
                NewDetail.VendorID = OldDetail.VendorID
                NewDetail.BusinessAddress = OldDetail.BusinessAddress
                NewDetail.BusinessCity = OldDetail.BusinessCity
                NewDetail.BusinessState = OldDetail.BusinessState
                NewDetail.BusinessZipCode = OldDetail.BusinessZipCode
                NewDetail.StateID = OldDetail.StateID
                NewDetail.SocialSecurityNumber = OldDetail.SocialSecurityNumber
                NewDetail.InstitutionName = OldDetail.InstitutionName
                NewDetail.BookingID = OldDetail.BookingID
                NewDetail.DBNew()
            End If

            ' The reissue books again what this transaction booked.
            Journals.DBFind(True, JournalList.DBFindEnum.ByTransactionID, TransactionID)
            For Each Entry As JournalEntry In Journals
                Dim NewEntry As New JournalEntry
                With NewEntry
                    .AccountID = Entry.AccountID
                    .Comment = Comment
                    .CRAmountPrecise = Entry.CRAmountPrecise
                    .DBAmountPrecise = Entry.DBAmountPrecise
                    .DatePosted = NewTran.DatePosted
                    .TransactionID = NewTran.TransactionID
                    .Transaction = NewTran
                    .DBNew()
                End With
            Next

            db.CommitTransaction()
            Return NewTran.TransactionID
        Catch ex As Exception
            db.RollbackTransaction()
            Throw
        End Try
    End Function

End Class
