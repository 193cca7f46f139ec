''' <summary>
''' The group pay that the UnitTest harness's pay group step runs (the counterpart of
''' GroupBillInternal).
''' </summary>
Partial Public Class FinancialEntity
    ''' <summary>
    ''' Pays every resident of Residents Amount from PayFromEntity under one pay group transaction, in
    ''' one database transaction: a payment that fails rolls the whole group back. Returns the pay
    ''' group's transaction ID; the residents' payments are its children.
    ''' </summary>
    Public Shared Function GroupPayInternal(ByVal ParentTrans As Transaction, ByVal PayFromEntity As FinancialEntity, ByVal Amount As Long, ByVal Comment As String,
                                            ByVal BankAccountID As Integer, ByVal Residents As FinancialEntityList, ByVal DateWritten As Date, ByVal DatePosted As Date,
                                            ByVal GUIDReference As String, ByVal TagID As Integer) As Long
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim Group As New Transaction
            With Group
                .Type = Transaction.TransactionType.PayGroup
                .PrimaryEntityID = PayFromEntity.EntityID
                .WriteAmount = Amount * Residents.Count
                .CommentOrig = Comment
                .BankAccountID = BankAccountID
                .DateWritten = DateWritten
                .DatePosted = DatePosted
                .IsPosted = True
                If GUIDReference IsNot Nothing AndAlso GUIDReference.Length > 0 Then .GUIDReference = GUIDReference
                If ParentTrans IsNot Nothing Then .ParentTransactionID = ParentTrans.TransactionID
                .DBNew(Nothing)
            End With
            For Each Resident As FinancialEntity In Residents
                PayFromEntity.BillInternal(Group, Resident, Amount, Comment, Transaction.BillTypeEnum.ResidentPay, BankAccountID, 0, DateWritten, DatePosted, If(GUIDReference, ""),
                                           0, 0, 0, True, 0, False, False, Nothing, 0, TagID)
            Next
            GlobalSettings.Database.CommitTransaction()
            Return Group.TransactionID
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
    End Function
End Class
