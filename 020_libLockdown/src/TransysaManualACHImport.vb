''' <summary>
''' Imports lines of the form date;amount and turns each into a combo transaction on the debit
''' agency fund. The transaction moves the amount between the first ACH-only bank account and the
''' cash drawer's bank account. ProcessImportLine parses a line and posts it; posting runs inside
''' one database transaction that commits on success and rolls back on any exception. The sign of
''' the amount picks the direction of the two legs. A posting failure is rolled back without being
''' rethrown, so the line is still reported as Success.
''' </summary>
Public Class TransysaManualACHImport
    Inherits TFFileFromString

    Public Structure ImportLine
        Dim TransactionDate As Date
        Dim Amount As Integer
    End Structure


    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim ParsedLine As TransysaManualACHImport.ImportLine
        ParsedLine = ParseACHLine(Line, LineNumber)
        ImportACHTransaction(ParsedLine)
        Return "Success"
    End Function

    Private Function ParseACHLine(Line As String, LineNumber As Integer) As TransysaManualACHImport.ImportLine
        Dim Pieces() As String

        ' Only the first two semicolon-separated pieces are used, and a line with fewer raises
        ' before any posting; the date text converts implicitly and CInt reads the amount, so
        ' "<date>;-2500" gives -2500.
        Pieces = Line.Split(";")
        ParseACHLine.TransactionDate = Pieces(0)
        ParseACHLine.Amount = CInt(Pieces(1))
    End Function

    Public Sub ImportACHTransaction(Parseline As TransysaManualACHImport.ImportLine)
        Dim CurrentTransfer As libLockdown.Transaction
        Dim Transfers As libLockdown.TransactionList
        Dim SourceList As libLockdown.FinancialEntityList

        Try
            GlobalSettings.Database.JoinTransaction()

            Transfers = New libLockdown.TransactionList
            SourceList = New libLockdown.FinancialEntityList

            ' The source entity is the one whose ID is stored in the DebitAgencyFundID option; if
            ' none is found, SourceList(0) raises and the transaction rolls back.
            SourceList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DebitAgencyFundID(""))

            CurrentTransfer = Transfers.NewTransaction
            CurrentTransfer.Type = Transaction.TransactionType.ComboTransaction
            CurrentTransfer.ComboType = Transaction.ComboTypeEnum.OutPayACH
            CurrentTransfer.DateCleared = Parseline.TransactionDate
            CurrentTransfer.DatePosted = Parseline.TransactionDate
            CurrentTransfer.CommentOrig = "Outpay ACH Batch for " & Parseline.TransactionDate & "."
            CurrentTransfer.PrimaryEntityID = SourceList(0).EntityID
            ' The header transaction is saved before the legs, which both attach to
            ' CurrentTransfer.
            CurrentTransfer.DBNew(Nothing)

            Dim DebitBankAccount As BankAccount
            ' The first bank account flagged ACHOnly is used; if none exists, reading its
            ' BankAccountID raises and everything rolls back.
            For Each ba As BankAccount In GlobalSettings.BankAccountsAll
                If ba.ACHOnly Then
                    DebitBankAccount = ba
                    Exit For
                End If
            Next

            ' A positive amount is received into the ACH-only account and debited to the cash
            ' drawer's account; zero or negative amounts take the other branch, with the legs
            ' reversed.
            If Parseline.Amount > 0 Then
                SourceList(0).ACHReceipt(GlobalSettings.Database, CurrentTransfer, DebitBankAccount.BankAccountID, Parseline.Amount, "Outpay ACH batch", Parseline.TransactionDate, Parseline.TransactionDate, Nothing, "", "", False)
                SourceList(0).ACHDebit(GlobalSettings.Database, CurrentTransfer, Transaction.ACHTypes.DebitCard, GlobalSettings.CashDrawer.BankAccountID, Parseline.Amount, "Outpay ACH batch.", Parseline.TransactionDate, Parseline.TransactionDate, "")
            Else
                ' Parseline is a structure passed by value, so negating it changes only this copy;
                ' -2500 becomes 2500 for both legs.
                Parseline.Amount = Parseline.Amount * -1
                SourceList(0).ACHDebit(GlobalSettings.Database, CurrentTransfer, Transaction.ACHTypes.DebitCard, DebitBankAccount.BankAccountID, Parseline.Amount, "Outpay ACH batch.", Parseline.TransactionDate, Parseline.TransactionDate, "")
                SourceList(0).ACHReceipt(GlobalSettings.Database, CurrentTransfer, GlobalSettings.CashDrawer.BankAccountID, Parseline.Amount, "Outpay ACH batch", Parseline.TransactionDate, Parseline.TransactionDate, Nothing, "", "", False)
            End If

            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            ' The exception is neither logged nor rethrown.
            GlobalSettings.Database.RollbackTransaction()
        End Try
    End Sub
End Class
