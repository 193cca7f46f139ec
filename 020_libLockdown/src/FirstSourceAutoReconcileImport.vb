''' <summary>
''' Clears unreconciled checks, ACHs, deposits and ACH deposits against a six-column comma-separated
''' bank file. BeforeImport loads those transactions into _Transactions and narrows them to
''' ReconcileID 0. Each data line after the header is parsed into cents, and candidates with the
''' same amount in either sign are copied out. The first candidate with the right type, bank account
''' and, for checks, serial number is marked bank-cleared with the line's date and saved.
''' ClearedTransactions holds the IDs cleared by this instance so that none is cleared twice, and
''' unmatched lines are logged together with their amounts.
''' </summary>
Public Class FirstSourceAutoReconcileImport
    Inherits TFFileFromString
    Private _Transactions As New TransactionList()
    ''' <summary>
    ''' IDs cleared by this instance, consulted before each update so that two bank lines cannot
    ''' clear one transaction.
    ''' </summary>
    Private ClearedTransactions As New ArrayList()

    ''' <summary>
    ''' Column order: each member's value is the index into the comma-split line, from ReconcileDate
    ''' at 0 to WithdrawalDebitAmount at 5.
    ''' </summary>
    Public Enum FirstSourceReconcileFields
        ReconcileDate
        CheckSerialNumber
        Description
        AccountNumber
        DepositCreditAmount
        WithdrawalDebitAmount
        End Enum

    ''' <summary>
    ''' Every field is text. After Parseline the two amounts are whole cents, with "0" when the
    ''' column is blank.
    ''' </summary>
    Public Structure FirstSourceReconcileLine
        Dim ReconcileDate As String
        Dim CheckSerialNumber As String
        Dim Description As String
        Dim AccountNumber As String
        Dim DepositCreditAmount As String
        Dim WithdrawalDebitAmount As String
    End Structure

    Protected Overrides Function BeforeImport() As String

        'Find Checks, ACHs and Deposits that are not reconciled
        _Transactions.DBFind(True, TransactionList.DBFindEnum.AllACHs, 0)
        _Transactions.DBFind(False, TransactionList.DBFindEnum.AllChecks, 0)
        _Transactions.DBFind(False, TransactionList.DBFindEnum.AllDepositsAndACHDeposits, 0)

        ' Narrowed once, before any line, to rows with ReconcileID 0, ordered by ReissueNumber
        ' descending.
        _Transactions.ActivateFilter("ReconcileID = 0", "ReissueNumber DESC", DataViewRowState.CurrentRows)

    End Function

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

        If LineNumber > 1 Then
            'skip first line of headers
            Dim item As New FirstSourceReconcileLine
            item = Parseline(Line)
            Dim Value As DateTime
            Dim ValidDate As Boolean

            ' IsDate and CDate use the current culture. A date that culture cannot read sets
            ' ValidDate to False, and the line then changes nothing.
            If IsDate(item.ReconcileDate) Then
                Value = CDate(item.ReconcileDate)
                ValidDate = True
            Else
                ValidDate = False
            End If

            Dim ChkNumber As String = item.CheckSerialNumber
            Dim NetAmount As Integer = 0


            ' Signed cents: a withdrawal of "1999" becomes -1999, and a deposit of "5000" with
            ' withdrawal "0" stays 5000.
            If item.WithdrawalDebitAmount = "0" Then
                NetAmount = item.DepositCreditAmount
            Else
                NetAmount = CDbl(item.WithdrawalDebitAmount) * -1

            End If

            'Find all Transactions matching amount
            Dim Trans As New TransactionList 'created to eliminate multiple tran lookang, match these default view filters exactly.
            ' Either sign is accepted because deposits are compared with NetAmount, while checks
            ' and ACHs are compared with its negation.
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
                                        ' A 19.99 withdrawal (-1999) clears a check of 1999 only
                                        ' when the serial number is the same, or any ACH of 1999
                                        ' in that account.
                                        If (Tran.WriteAmount = NetAmount AndAlso (Tran.Type = Transaction.TransactionType.ACHDeposit OrElse Tran.Type = Transaction.TransactionType.Deposit)) OrElse
                                     (Tran.WriteAmount = (NetAmount * -1) AndAlso ((Tran.Type = Transaction.TransactionType.Check AndAlso Tran.CheckNumber.ToString = item.CheckSerialNumber) OrElse (Tran.Type = Transaction.TransactionType.ACH))) Then

                                            If Not ClearedTransactions.Contains(Tran.TransactionID) Then

                                                Tran.IsBankCleared = True
                                                Tran.DateCleared = Value
                                                Tran.DBUpdate(Nothing)

                                                ClearedTransactions.Add(Tran.TransactionID)
                                                Match = True
                                                ' Only the first qualifying transaction is cleared
                                                ' per line.
                                                Exit For
                                        End If
                                    End If

                                End If


                            End If
                            End If
                        Next

                        If Match = False Then
                            ' Logged only when the date is valid and amount candidates existed.
                            ' The amounts in the message are in cents.
                            EventLogEntry(Me.GetType, "Transaction amount from bank does not match Lockdown.  It has been skipped. Check Number(if applicable): " & item.CheckSerialNumber & ", Deposit/Credit Amount: " & item.DepositCreditAmount & ", Check/ACH Amount:" & item.WithdrawalDebitAmount, EventLogType.Warning)

                        End If
                    End If
            End If


            End If
    End Function

    Private Function Parseline(ByVal line As String) As FirstSourceReconcileLine
        Dim ParsedLine As New FirstSourceReconcileLine
        ' Splits on every comma; fewer than six pieces makes the indexing below throw.
        Dim Pieces() As String = line.Split(",")

        ParsedLine.ReconcileDate = Pieces(FirstSourceReconcileFields.ReconcileDate).Trim
        ParsedLine.CheckSerialNumber = Pieces(FirstSourceReconcileFields.CheckSerialNumber).Trim
        ParsedLine.Description = Pieces(FirstSourceReconcileFields.Description).Trim
        ParsedLine.AccountNumber = Pieces(FirstSourceReconcileFields.AccountNumber).Trim


        If Pieces(FirstSourceReconcileFields.DepositCreditAmount).Trim = String.Empty Then
            ParsedLine.DepositCreditAmount = "0"
        Else
            Dim DepositAmount As Double = Double.Parse(Pieces(FirstSourceReconcileFields.DepositCreditAmount).Trim)
            ' Double.Parse follows the current culture, and the result is rounded to a whole cent.
            ' "19.99" becomes 1999.
            ParsedLine.DepositCreditAmount = CInt(Math.Round(DepositAmount * 100)).ToString

        End If

        If Pieces(FirstSourceReconcileFields.WithdrawalDebitAmount).Trim = String.Empty Then
            ParsedLine.WithdrawalDebitAmount = "0"

        Else
            Dim WithdrawalAmount As Double = Double.Parse(Pieces(FirstSourceReconcileFields.WithdrawalDebitAmount).Trim)
            ParsedLine.WithdrawalDebitAmount = CInt(Math.Round(WithdrawalAmount * 100)).ToString

        End If
        Return ParsedLine

    End Function

End Class
