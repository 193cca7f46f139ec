''' <summary>
''' Clears unreconciled checks, ACHs, deposits and ACH deposits against a comma-separated bank file.
''' BeforeImport loads those transactions into _Transactions and narrows them to rows with
''' ReconcileID 0. Each data line after the header is then parsed into cents, and candidates with
''' the same amount in either sign are copied out. The first candidate with the right type, bank
''' account and, for checks, check number is marked bank-cleared with the line's date and saved.
''' ClearedTransactions holds the IDs cleared by this instance so that none is cleared twice, and
''' lines with no match are logged as warnings.
''' </summary>
Public Class FNBAutoReconcileImport
    Inherits TFFileFromString
    Private _Transactions As New TransactionList()
    ''' <summary>
    ''' Transaction IDs cleared by this instance. It is checked before each update, so two bank
    ''' lines with the same amount cannot clear the same transaction.
    ''' </summary>
    Private ClearedTransactions As New ArrayList()

    ''' <summary>
    ''' Column order of a bank line. Parseline uses each member's numeric value as the index into
    ''' the comma-split pieces, so AccountNumber is column 0 and Category is column 8.
    ''' </summary>
    Public Enum FNBReconcileFields
        AccountNumber
        CheckNumber
        DebitAmount 'This is the Check amount or Total debit
        CreditAmount 'this is the Deposit amount or Total between deposits
        Balance
        ReconcileDate
        AddtlData
        Payee
        Category
    End Enum

    ''' <summary>
    ''' One parsed bank line. After Parseline, DebitAmount and CreditAmount hold whole cents as
    ''' text, with "0" for a blank column.
    ''' </summary>
    Public Structure FNBReconcileLine
        Dim AccountNumber As String
        Dim CheckNumber As String
        Dim DebitAmount As String
        Dim CreditAmount As String
        Dim Balance As String
        Dim ReconcileDate As Date
        Dim AddtlData As String
        Dim Payee As String
        Dim Category As String

    End Structure

    Protected Overrides Function BeforeImport() As String

        'Find Checks, ACHs and Deposits that are not reconciled
        _Transactions.DBFind(True, TransactionList.DBFindEnum.AllACHs, 0)
        ' The first find passes True and these two pass False. All three fill the same
        ' _Transactions list that every line later copies from.
        _Transactions.DBFind(False, TransactionList.DBFindEnum.AllChecks, 0)
        _Transactions.DBFind(False, TransactionList.DBFindEnum.AllDepositsAndACHDeposits, 0)

        ' Done once, before any line is processed: rows with ReconcileID 0, ordered by
        ' ReissueNumber descending.
        _Transactions.ActivateFilter("ReconcileID = 0", "ReissueNumber DESC", DataViewRowState.CurrentRows)

    End Function

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

        If LineNumber > 1 Then
            'skip first line of headers
            Dim item As New FNBReconcileLine
            item = Parseline(Line)
            Dim Value As DateTime
            Dim ValidDate As Boolean

            Try
                ' Formats the parsed date as M/d/yyyy and parses it back, which keeps only the
                ' date part in Value. ValidDate records whether that round trip succeeded.
                Value = DateTime.ParseExact(item.ReconcileDate.ToString("M/d/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo), "M/d/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)

                ValidDate = True
            Catch ex As Exception
                ValidDate = False
            End Try

            Dim ChkNumber As String = item.CheckNumber
            Dim NetAmount As Integer = 0


            ' Builds a signed amount in cents: a credit stays positive and a debit becomes
            ' negative. For example, debit "1234" gives -1234, credit "5000" with debit "0" gives
            ' 5000, and both columns blank give 0.
            If item.DebitAmount = "0" Then
                NetAmount = item.CreditAmount
            Else
                NetAmount = CDbl(item.DebitAmount) * -1

            End If

            'Find all Transactions matching amount
            Dim Trans As New TransactionList 'created to eliminate multiple tran lookang, match these default view filters exactly.
            ' Accepts WriteAmount in either sign, because the match below compares deposits with
            ' NetAmount and checks or ACHs with its negation. For -1234 the filter accepts both
            ' 1234 and -1234.
            _Transactions.CopyInto(Trans.BaseDataset, "IsBankCleared = 0 AND IsCleared = 0 AND (WriteAmount = " & NetAmount & " OR WriteAmount = " & (NetAmount * -1) & ")", DataViewRowState.CurrentRows)


            If Trans.Count > 0 Then
                'To Keep the list smaller, find the specific transaction of each type

                If ValidDate Then
                    'Only set the IsBankCleared property if the date is valid

                    Dim Match As Boolean = False

                        For Each Tran As Transaction In Trans
                            If Tran.IsVoided = False AndAlso Tran.IsBankCleared = False AndAlso Tran.IsCleared = False Then
                                'Make sure the potential transaction is of the correct type(we can only clear checks, ACHs or deposits) 
                                If Tran.Type = Transaction.TransactionType.Check OrElse
                                   Tran.Type = Transaction.TransactionType.ACH OrElse
                                   Tran.Type = Transaction.TransactionType.Deposit OrElse
                                 Tran.Type = Transaction.TransactionType.ACHDeposit Then
                                    'make sure we are only looking at transactions with the same bank account
                                    Dim Acct As BankAccount = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByAccountNumber, item.AccountNumber.TrimStart("0"c).Trim)

                                    If Not Acct Is Nothing AndAlso Tran.BankAccountID = Acct.BankAccountID Then
                                        ' Deposits and ACH deposits match when WriteAmount equals
                                        ' NetAmount. Checks match on the negated amount plus the
                                        ' same check number, and ACHs on the negated amount alone.
                                        ' A 12.34 debit (-1234) clears a check of 1234 that has
                                        ' the file's check number.
                                        If (Tran.WriteAmount = NetAmount AndAlso (Tran.Type = Transaction.TransactionType.ACHDeposit OrElse Tran.Type = Transaction.TransactionType.Deposit)) OrElse
                                    (Tran.WriteAmount = (NetAmount * -1) AndAlso ((Tran.Type = Transaction.TransactionType.Check AndAlso Tran.CheckNumber.ToString = item.CheckNumber) OrElse (Tran.Type = Transaction.TransactionType.ACH))) Then

                                            If Not ClearedTransactions.Contains(Tran.TransactionID) Then

                                                Tran.IsBankCleared = True
                                                Tran.DateCleared = Value
                                                Tran.DBUpdate(Nothing)

                                                ClearedTransactions.Add(Tran.TransactionID)
                                                Match = True
                                                ' Only the first qualifying transaction is cleared
                                                ' for each bank line.
                                                Exit For
                                        End If

                                    End If
                                End If


                            End If
                            End If
                        Next
                        If Match = False Then
                            ' Reached only when the date is valid and amount candidates existed.
                            ' Lines with no candidates or an invalid date change nothing and log
                            ' nothing.
                            EventLogEntry(Me.GetType, "Transaction amount from bank does not match Lockdown.  It has been skipped: " & item.CheckNumber, EventLogType.Warning)
                        End If
                End If
            End If


            End If
    End Function

    Private Function Parseline(ByVal line As String) As FNBReconcileLine
        Dim ParsedLine As New FNBReconcileLine
        ' Splits on every comma, so the line needs at least nine pieces or the indexing below
        ' throws.
        Dim Pieces() As String = line.Split(",")

        ParsedLine.AccountNumber = Pieces(FNBReconcileFields.AccountNumber).Trim
        ParsedLine.AddtlData = Pieces(FNBReconcileFields.AddtlData).Trim
        ParsedLine.Balance = Pieces(FNBReconcileFields.Balance).Trim
        ParsedLine.Category = Pieces(FNBReconcileFields.Category).Trim
        ParsedLine.CheckNumber = Pieces(FNBReconcileFields.CheckNumber).Trim

        ParsedLine.CreditAmount = Pieces(FNBReconcileFields.CreditAmount).Trim
        If ParsedLine.CreditAmount.Trim.Length = 0 Then
            ParsedLine.CreditAmount = "0"
        Else
            ' A non-blank amount is multiplied by 100 through implicit string-to-number conversion
            ' and stored back as text, so "12.34" becomes "1234".
            ParsedLine.CreditAmount = ParsedLine.CreditAmount * 100
        End If

        ParsedLine.DebitAmount = Pieces(FNBReconcileFields.DebitAmount).Trim
        If ParsedLine.DebitAmount.Trim.Length = 0 Then
            ParsedLine.DebitAmount = "0"
        Else
            ParsedLine.DebitAmount = ParsedLine.DebitAmount * 100
        End If

        ParsedLine.Payee = Pieces(FNBReconcileFields.Payee).Trim
        ' Parsed with invariant formatting; text that is not a date throws here.
        ParsedLine.ReconcileDate = DateTime.Parse(Pieces(FNBReconcileFields.ReconcileDate).Trim, System.Globalization.DateTimeFormatInfo.InvariantInfo)
        Return ParsedLine

    End Function

End Class
