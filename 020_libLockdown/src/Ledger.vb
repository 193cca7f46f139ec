''' <summary>
''' Rebuilds the account balances from the ledger. RebuildComplete sets every account's balance to
''' the sum of its journal entries, the way JournalEntry keeps it entry by entry: debits less credits
''' on a debit-balance account, credits less debits on the others, and 0 for an account without
''' entries. It runs in one database transaction; MaximumChanged and ProgressUpdate count the
''' accounts.
''' </summary>
Public Class Ledger

    Public Event MaximumChanged(ByVal Max As Long)
    Public Event ProgressUpdate(ByVal Value As Long)

    Public Sub RebuildComplete()
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim Debits As New Dictionary(Of Long, Decimal)
        Dim Credits As New Dictionary(Of Long, Decimal)
        Dim rdr As IDataReader = db.GetReader("SELECT AccountID, SUM(DBAmount) AS DBTotal, SUM(CRAmount) AS CRTotal FROM Journal GROUP BY AccountID")
        Try
            While rdr.Read
                Dim ID As Long = CLng(rdr("AccountID"))
                Debits(ID) = If(IsDBNull(rdr("DBTotal")), 0D, CDec(rdr("DBTotal")))
                Credits(ID) = If(IsDBNull(rdr("CRTotal")), 0D, CDec(rdr("CRTotal")))
            End While
        Finally
            rdr.Close()
        End Try

        Dim Accounts As New AccountList
        Accounts.DBFind(True, AccountList.DBFindEnum.All, 0, True)
        RaiseEvent MaximumChanged(Accounts.Count)
        Dim Done As Long = 0
        Try
            db.JoinTransaction()
            For Each Acct As Account In Accounts
                Dim DBTotal As Decimal = 0D, CRTotal As Decimal = 0D
                Debits.TryGetValue(Acct.AccountID, DBTotal)
                Credits.TryGetValue(Acct.AccountID, CRTotal)
                Dim Balance As Decimal = If(Acct.IsDebitBalance, DBTotal - CRTotal, CRTotal - DBTotal)
                If Acct.BalancePrecise <> Balance Then
                    Acct.BalancePrecise = Balance
                    Acct.DBUpdate(Nothing)
                End If
                Done += 1
                RaiseEvent ProgressUpdate(Done)
            Next
            db.CommitTransaction()
        Catch
            db.RollbackTransaction()
            Throw
        End Try
    End Sub
End Class
