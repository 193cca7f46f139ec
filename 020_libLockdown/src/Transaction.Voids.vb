Imports clDatabase.Database

Partial Public Class Transaction
    Inherits TableBase

#Region " Void checks and follow-up "

    ''' <summary>
    ''' Refuses the void by throwing. A bond paid by a gift card deposit or credit card add is not
    ''' voidable (IsBondVoidable), and a bill that bought phone time, e-mail or a gold pass is not
    ''' voidable unless the caller voids the debit time with it (VerifyBeforeCredit).
    ''' </summary>
    Private Sub VerifyBeforeVoid(ByVal ParentVoid As Transaction, ByVal VoidDebitTime As Boolean)
        If Not IsBondVoidable() Then
            Throw New TransactionException("This bond was paid by a gift card deposit or a credit card add.  Void that payment first.")
        End If
        If Not VoidDebitTime Then VerifyBeforeCredit()
    End Sub

    ''' <summary>
    ''' A debit card release payment was voided: the cards loaded for its bill are unloaded again.
    ''' Tokenized cards (the ones with a proxy name) are unloaded through the card service; every
    ''' release is marked not loaded.
    ''' </summary>
    Private Sub AfterDebitVoid(ByVal Library As libDebitCards.ModGeneral.DebitLibrary)
        Dim Releases As New DebitReleaseList
        Releases.DBFind(True, DebitReleaseList.DBFindEnum.ByTransactionID, OrigTransactionID)
        For Each Release As DebitRelease In Releases
            If Release.IsLoaded Then
                If Not String.IsNullOrEmpty(Release.ProxyName) Then
                    Dim Resident As FinancialEntity = PrimaryEntity
                    DebitCardsTokenized.UnloadAndVoidCard(Release.ProxyName, WriteAmount, TransactionID, If(Resident Is Nothing, "", Resident.GUIDRef.ToString))
                End If
                Release.IsLoaded = False
                Release.DBUpdate()
            End If
        Next
    End Sub

    ''' <summary>
    ''' The settlement this receipt received is open again for the amount voided.
    ''' </summary>
    Private Sub AfterSettlementReceiptVoid()
        Dim tl As New TransactionList
        tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, OrigTransactionID)
        If tl.Count = 0 Then Throw New Exception("Can't find the settlement for this settlement receipt.")
        Dim Settlement As Transaction = tl.Item(0)
        Settlement.ClrAmount -= WriteAmount
        Settlement.IsCleared = False
        Settlement.DBUpdate()
    End Sub

    ''' <summary>
    ''' The debit card releases this ACH paid out are unpaid again, so the next ACH picks them up.
    ''' </summary>
    Private Sub AfterACHVoid()
        Dim Releases As New DebitReleaseList
        Releases.DBFind(True, DebitReleaseList.DBFindEnum.AllByACH, TransactionID)
        For Each Release As DebitRelease In Releases
            Release.ACHTransactionID = 0
            Release.DBUpdate()
        Next
    End Sub

    ''' <summary>
    ''' The void of an ACH deposit keeps the deposit's receipt type, so receipts by type still
    ''' net to zero.
    ''' </summary>
    Private Sub AfterAchDepositVoid(ByRef VoidTrans As Transaction)
        VoidTrans.ACHReceiptType = ACHReceiptType
        VoidTrans.DBUpdate()
    End Sub

    ''' <summary>
    ''' The transactions this count took out of the drawer are uncounted again.
    ''' </summary>
    Private Sub AfterMoneyCountVoid()
        Dim Counted As New TransactionList
        Counted.DBFind(True, TransactionList.DBFindEnum.ByMoneyCountID, TransactionID)
        For Each t As Transaction In Counted
            If t.TransactionID <> TransactionID Then
                t.MoneyCountID = 0
                t.DBUpdate()
            End If
        Next
    End Sub

    ''' <summary>
    ''' The money counts this deposit took to the bank wait for a deposit again.
    ''' </summary>
    Private Sub AfterDepositVoid()
        Dim Counts As New TransactionList
        Counts.DBFind(True, TransactionList.DBFindEnum.MoneyCountsForDepositID, TransactionID)
        For Each t As Transaction In Counts
            t.DepositID = 0
            t.DBUpdate()
        Next
    End Sub

    ''' <summary>
    ''' Funds this add put on hold are held no more: each unreleased hold written under the add is
    ''' voided with it.
    ''' </summary>
    Private Sub AfterAddVoid(ByRef VoidTrans As Transaction)
        Dim Holds As New TransactionList
        Holds.DBFind(True, TransactionList.DBFindEnum.UnreleasedHoldsByParentTransactionID, TransactionID)
        For Each Hold As Transaction In Holds
            If Not Hold.IsVoided Then
                Dim Repost As New TransactionList
                Hold.Void(VoidTrans, VoidTrans.CommentOrig, False, VoidTrans.DateWritten, VoidTrans.DatePosted, "", False, Repost)
            End If
        Next
    End Sub

#End Region

#Region " Inventory reposting "

    ''' <summary>
    ''' Posts the live inventory item transactions again from this one on, in posting order, so
    ''' figures read from balances at posting time (the average unit cost) are right after a
    ''' back-dated post or a void. All their journal entries are reversed first, then each is
    ''' posted again in turn. Transactions may be handed in; otherwise they are read.
    ''' </summary>
    Public Sub RepostInventoryTransactions(ByVal Transactions As TransactionList)
        Dim Items As New List(Of Transaction)
        If Transactions IsNot Nothing Then
            For Each t As Transaction In Transactions
                Items.Add(t)
            Next
            Items.Sort(Function(a, b) If(a.DatePosted = b.DatePosted, a.TransactionID.CompareTo(b.TransactionID), a.DatePosted.CompareTo(b.DatePosted)))
        Else
            ' Walks forward one row at a time from this transaction, in DatePosted then
            ' TransactionID order.
            Dim LastDate As Date = DatePosted
            Dim LastID As Long = TransactionID - 1
            Dim TL As New TransactionList
            Do
                Dim Params() As SqlClient.SqlParameter = {New SqlClient.SqlParameter("@DatePosted", LastDate), New SqlClient.SqlParameter("@TransactionID", LastID)}
                Dim NextID As Object = GlobalSettings.Database.SQLScalar(
                    "SELECT TOP 1 TransactionID FROM Transactions WHERE ProductID > 0 AND IsVoided = 0 AND " &
                    "(DatePosted > @DatePosted OR (DatePosted = @DatePosted AND TransactionID > @TransactionID)) ORDER BY DatePosted, TransactionID", Params)
                If NextID Is Nothing OrElse IsDBNull(NextID) Then Exit Do
                TL.DBFind(True, TransactionList.DBFindEnum.TransactionByID, CLng(NextID))
                If TL.Count = 0 Then Exit Do
                Dim t As Transaction = TL.Item(0)
                If Not t.IsVoidTransaction() Then Items.Add(t)
                LastDate = t.DatePosted
                LastID = t.TransactionID
            Loop
        End If

        Dim db As clDatabase.Database = GlobalSettings.Database
        Try
            db.JoinTransaction()
            For Each t As Transaction In Items
                t.PostVoid(False, True)
            Next
            For Each t As Transaction In Items
                t.Post(False)
            Next
            db.CommitTransaction()
        Catch ex As Exception
            db.RollbackTransaction()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Whether a product's stock figures treat a negative on-hand as none (the new discrepancy
    ''' procedure). No setting or product field selects it anywhere in the code, so every product
    ''' keeps the standard procedure, in which a negative on-hand counts as it stands.
    ''' </summary>
    Private Function UseNewInventoryDescrepencyProcedure(ByVal OrderCode As String) As Boolean
        Return False
    End Function

#End Region

End Class
