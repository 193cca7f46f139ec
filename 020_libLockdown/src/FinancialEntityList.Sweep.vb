''' <summary>
''' The fund sweep that the Fund Sweep screen (FundSweep.Save) runs over the funds it selected.
''' </summary>
Partial Public Class FinancialEntityList

    ''' <summary>
    ''' Sweeps each fund of this list into SweepFund under one FundSweep transaction, in one database
    ''' transaction: Balances holds each fund's amount in dollars by EntityID; a positive amount is
    ''' billed from the fund to the sweep fund (ProfitSweep), a negative one from the sweep fund back
    ''' to the fund (NegativeProfitSweep). The sweep's date range, fund group and collections flag
    ''' are kept in its FundSweepDetails record. Returns the sweep's TransactionID once everything is
    ''' saved (the screen prints its report and receipt by it); any failure rolls the whole sweep
    ''' back and is thrown.
    ''' </summary>
    Public Function SweepToFund(ByVal SweepFund As FinancialEntity, ByVal BankAccountID As Integer, ByVal Comment As String, ByVal Balances As Hashtable,
                                ByVal BoundBalances As Hashtable, ByVal IsCollections As Boolean, ByVal FundGroupID As Integer,
                                ByVal StartDate As Date, ByVal EndDate As Date) As Long
        Dim Amounts As New Dictionary(Of FinancialEntity, Long)
        For Each Fund As FinancialEntity In Me
            Dim Amount As Long = CLng(Math.Round(CDbl(Balances(Fund.EntityID)) * 100))
            If Amount <> 0 Then Amounts.Add(Fund, Amount)
        Next

        Try
            GlobalSettings.Database.JoinTransaction()
            Dim Sweep As New Transaction
            With Sweep
                .Type = Transaction.TransactionType.FundSweep
                .PrimaryEntityID = SweepFund.EntityID
                .WriteAmount = Amounts.Values.Sum
                .CommentOrig = Comment
                .BankAccountID = BankAccountID
                .DateWritten = DateNow()
                .DatePosted = DateNow()
                .IsPosted = True
                .DBNew(Nothing)
            End With

            For Each Fund As KeyValuePair(Of FinancialEntity, Long) In Amounts
                If Fund.Value > 0 Then
                    Fund.Key.BillInternal(Sweep, SweepFund, Fund.Value, Comment, Transaction.BillTypeEnum.ProfitSweep, BankAccountID, 0, Sweep.DateWritten, Sweep.DatePosted, "",
                                          0, 0, 0, True, 0, True, True, Nothing, 0)
                Else
                    SweepFund.BillInternal(Sweep, Fund.Key, -Fund.Value, Comment, Transaction.BillTypeEnum.NegativeProfitSweep, BankAccountID, 0, Sweep.DateWritten, Sweep.DatePosted, "",
                                           0, 0, 0, True, 0, True, True, Nothing, 0)
                End If
            Next

            Dim Detail As FundSweepDetails = New FundSweepDetailsList().NewFundSweepDetails()
            Detail.TransactionID = CInt(Sweep.TransactionID)
            Detail.StartDate = StartDate
            Detail.EndDate = EndDate
            Detail.CollectionsSweep = IsCollections
            Detail.FundGroupID = FundGroupID
            Detail.DBNew(Nothing)

            GlobalSettings.Database.CommitTransaction()
            Return Sweep.TransactionID
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
    End Function

End Class
