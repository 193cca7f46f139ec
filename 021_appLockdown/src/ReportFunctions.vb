''' <summary>
''' ReportFunctions builds receipt and report text as two parallel StringBuilders, one of account
''' labels and one of formatted amounts. Both methods load the resident's accounts, sort them with a
''' temporary filter, turn each qualifying account into one label row and one amount row, then
''' remove the filter. BuildAccountBalanceList shows current balances.
''' BuildReceiptAccountBalanceList can instead show balances as they stood at a baseline
''' transaction, and can cap large balances or add a total-debt row. A newline goes in front of
''' every row after the first, which keeps the two builders line-for-line aligned so the caller can
''' print them side by side. Both methods also read the shared GlobalSettings for bank accounts,
''' site funds and user options.
''' </summary>
Public Class ReportFunctions

    Public Shared Function BuildAccountBalanceList(Resident As libLockdown.FinancialEntity, ByRef AccountsString As Text.StringBuilder, ByRef BalancesString As Text.StringBuilder,
                                                   Optional ByVal BankAccounts As libLockdown.BankAccountList = Nothing)
        Dim Accounts As libLockdown.AccountList
        Dim Account As libLockdown.Account
        Dim FirstTime As Boolean = False
        Dim ThisSubAcct As libLockdown.FinancialEntity
        Dim BankAccountLabel As String = ""
        Dim BankAcct As libLockdown.BankAccount

        ' The filter sorts by Type descending, then SubAccountKey ascending, and this sets the
        ' order of rows in the output. The filter stays on the shared list until DeactivateFilter
        ' at the end of the method.
        Accounts = Resident.GetAccounts(libLockdown.Globals.GlobalSettings.BankAccountsAll)
        Accounts.ActivateFilter("", "Type DESC, SubAccountKey ASC", DataViewRowState.CurrentRows)

        For Each Account In Accounts

            ' A bank-name prefix is only used when more than one bank account exists. With one
            ' account, or none loaded, the label stays empty, so rows read "Main Balance:" and not
            ' "Checking Main Balance:".
            If Not libLockdown.Globals.GlobalSettings.BankAccountsAll Is Nothing Then
                If libLockdown.Globals.GlobalSettings.BankAccountsAll.Count > 1 Then
                    'Get bank account
                    BankAcct = libLockdown.Globals.GlobalSettings.BankAccountsAll.Find(libLockdown.BankAccountList.FindEnum.ByID, Account.BankAccountID)

                    If BankAcct Is Nothing Then
                        BankAccountLabel = ""
                    Else
                        BankAccountLabel = BankAcct.AccountName & " "
                    End If
                End If
            End If

            Select Case Account.AccountNumber
                Case libLockdown.AccountList.AccountType.LIAB_FUND_BALANCE
                    ' When a BankAccounts list is passed, a zero fund balance is still shown if
                    ' its bank account is in that list. Without the list, a zero balance is shown
                    ' only for the resident's primary bank account.
                    If Not BankAccounts Is Nothing Then
                        If Account.Balance <> 0 Or _
                            (Resident.PrimaryBankAccountID = Account.BankAccountID) Or _
                            Not BankAccounts.Find(libLockdown.BankAccountList.FindEnum.ByID, Account.BankAccountID) Is Nothing Then
                            ' FirstTime is False until the first row is written. Each later row
                            ' starts with a newline in both builders, so line n of AccountsString
                            ' always matches line n of BalancesString.
                            If FirstTime Then
                                AccountsString.Append(vbNewLine)
                                BalancesString.Append(vbNewLine)
                            Else
                                FirstTime = True
                            End If

                            AccountsString.Append(BankAccountLabel & "Main Balance:")
                            BalancesString.Append(MoneyFormat(Account.Balance))
                        End If
                    Else
                        If Account.Balance <> 0 Or _
                            (Resident.PrimaryBankAccountID = Account.BankAccountID) Then
                            If FirstTime Then
                                AccountsString.Append(vbNewLine)
                                BalancesString.Append(vbNewLine)
                            Else
                                FirstTime = True
                            End If

                            AccountsString.Append(BankAccountLabel & "Main Balance:")
                            BalancesString.Append(MoneyFormat(Account.Balance))
                        End If
                    End If
                Case libLockdown.AccountList.AccountType.ASSET_RESIDENT_DEBT
                    'Only show debts with a balance.
                    If Account.Balance <> 0 Then
                        If FirstTime Then
                            AccountsString.Append(vbNewLine)
                            BalancesString.Append(vbNewLine)
                        Else
                            FirstTime = True
                        End If

                        ' The debt's SubAccountKey is looked up as a site fund ledger reference so
                        ' the row can be labelled with the fund's name. If no fund matches, the
                        ' row reads "Unknown Debt:".
                        ThisSubAcct = libLockdown.Globals.GlobalSettings.SiteFunds.Find(libLockdown.FinancialEntityList.FindEnum.ByLedgerReference, Account.SubAccountKey)
                        If ThisSubAcct Is Nothing Then
                            AccountsString.Append("Unknown Debt:")
                        Else
                            AccountsString.Append(ThisSubAcct.Name & " Debt:")
                        End If

                        BalancesString.Append(MoneyFormat(Account.Balance))
                    End If
                Case libLockdown.AccountList.AccountType.LIAB_RESIDENT_BALANCES
                    'show for main, savings, mandatory, bail, voluntary and hold
                    If Account.Balance <> 0 Or Account.BankAccountID = Resident.PrimaryBankAccountID And Not Account.SubAccountKey = 3 And Account.SubAccountKey = 1 Then
                        If FirstTime Then
                            AccountsString.Append(vbNewLine)
                            BalancesString.Append(vbNewLine)
                        Else
                            FirstTime = True
                        End If

                        Select Case Account.SubAccountKey
                            Case 1
                                AccountsString.Append(BankAccountLabel & "Main Balance:")
                            Case 2
                                'This will be Mandatory or Savings
                                If libLockdown.Globals.GlobalSettings.BankAccountsAll.Count = 1 Then
                                    AccountsString.Append(BankAccountLabel & "Savings:")
                                Else
                                    AccountsString.Append(BankAccountLabel & "Mandatory:")
                                End If
                            Case 5
                                AccountsString.Append(BankAccountLabel & "Voluntary:")
                            Case 4
                                AccountsString.Append(BankAccountLabel & "Bail:")
                            Case 3
                                AccountsString.Append(BankAccountLabel & "Held:")
                            Case 6
                                AccountsString.Append(BankAccountLabel & "Medical:")
                            Case Else
                                AccountsString.Append(BankAccountLabel & "UNK Balance:")
                        End Select
                        BalancesString.Append(MoneyFormat(Account.Balance))
                    End If
            End Select

        Next

        Accounts.DeactivateFilter()

    End Function

    ''' <summary>
    ''' Builds the account balance and account change strings for both date window receipts.
    ''' </summary>
    ''' <param name="Section">Section number 1, 2=TransTime, 3=TransDeposits</param>
    Public Shared Function BuildReceiptAccountBalanceList(Resident As libLockdown.FinancialEntity, MainTransaction As libLockdown.Transaction, AccountChanges As clDatabase.AccountChanges,
                                                          LastTransDate As DateTime, LastTransID As Integer, IsWindowReceipt As Boolean, Section As Integer, ByRef AccountsString As Text.StringBuilder, ByRef BalancesString As Text.StringBuilder)
        Dim Accounts As libLockdown.AccountList
        Dim Account As libLockdown.Account
        Dim FirstTime As Boolean
        Dim BankAccountLabel As String = ""
        Dim BankAcct As libLockdown.BankAccount
        Dim AcctBalance As Long
        Dim SiteFund As libLockdown.FinancialEntity
        Dim TotalDebt As Long = 0

        ' This method uses the same sorted account load as BuildAccountBalanceList. The shared
        ' SiteFunds filter applied further down is also removed at the end of the method.
        Accounts = Resident.GetAccounts(libLockdown.Globals.GlobalSettings.BankAccountsAll)
        Accounts.ActivateFilter("", "Type DESC, SubAccountKey ASC", DataViewRowState.CurrentRows)

        ' For a window receipt, only section 2 and later get balance rows. Section 1 or lower
        ' leaves both builders untouched apart from the possible total-debt row, and in that case
        ' TotalDebt stays 0.
        If Not IsWindowReceipt Or Section > 1 Then
            ' The whole gap in minutes decides the baseline. When it exceeds 5, changes are
            ' counted from the main transaction; otherwise they are counted from the last
            ' transaction.
            If LastTransDate.Subtract(MainTransaction.DatePosted).TotalMinutes > 5 Then
                ' The Since values are set once, before the loop, so every LoadChangesByAccountID
                ' call inside the loop measures its change from the same baseline.
                AccountChanges.SinceDate = MainTransaction.DatePosted
                AccountChanges.SinceTransactionID = MainTransaction.TransactionID
            Else
                AccountChanges.SinceDate = LastTransDate
                AccountChanges.SinceTransactionID = LastTransID
            End If

            For Each Account In Accounts
                If Not libLockdown.Globals.GlobalSettings.BankAccountsAll Is Nothing Then
                    If libLockdown.Globals.GlobalSettings.BankAccountsAll.Count > 1 Then
                        'Get bank account
                        BankAcct = libLockdown.Globals.GlobalSettings.BankAccountsAll.Find(libLockdown.BankAccountList.FindEnum.ByID, Account.BankAccountID)

                        If BankAcct Is Nothing Then
                            BankAccountLabel = ""
                        Else
                            BankAccountLabel = BankAcct.AccountName & " "
                        End If
                    End If
                End If

                If Account.AccountNumber = libLockdown.AccountList.AccountType.ASSET_RESIDENT_DEBT Or Account.AccountNumber = libLockdown.AccountList.AccountType.LIAB_FUND_BALANCE Or Account.AccountNumber = libLockdown.AccountList.AccountType.LIAB_RESIDENT_BALANCES Then
                    ' With ReceiptCurrentBalance on, the live balance is printed. Otherwise the
                    ' change since the baseline is taken off the live balance to get the balance
                    ' at the baseline. For example, a live balance of 5000 with a change of 1500
                    ' prints 3500.
                    If libLockdown.Globals.GlobalSettings.UserOptions.ReceiptCurrentBalance Then
                        AcctBalance = Account.Balance
                    Else
                        AccountChanges.LoadChangesByAccountID(libLockdown.Globals.GlobalSettings.Database, False, CInt(Account.AccountID), 0)
                        AcctBalance = Account.Balance - AccountChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance)
                    End If

                    Select Case Account.AccountNumber
                        Case libLockdown.AccountList.AccountType.ASSET_RESIDENT_DEBT
                            ' Only debt rows with a nonzero balance at the chosen point are shown.
                            ' The same value is added to TotalDebt.
                            If AcctBalance <> 0 Then

                                'Only show debts with a balance.

                                If FirstTime Then
                                    AccountsString.Append(vbNewLine)
                                    BalancesString.Append(vbNewLine)
                                Else
                                    FirstTime = True
                                End If

                                ' This filter goes on the shared global SiteFunds list and is only
                                ' removed after the account loop. If several funds share a ledger
                                ' reference, all of their names are appended onto the same label
                                ' line.
                                libLockdown.Globals.GlobalSettings.SiteFunds.ActivateFilter("LedgerReference = " & Account.SubAccountKey.ToString(), "", DataViewRowState.CurrentRows)

                                If libLockdown.Globals.GlobalSettings.SiteFunds.Count > 0 Then
                                    For Each SiteFund In libLockdown.Globals.GlobalSettings.SiteFunds
                                        AccountsString.Append(SiteFund.Name & " Debt:")
                                    Next
                                Else
                                    AccountsString.Append("Unknown Debt:")
                                End If

                                BalancesString.Append(MoneyFormat(AcctBalance))
                                TotalDebt += AcctBalance
                            End If
                        Case libLockdown.AccountList.AccountType.LIAB_FUND_BALANCE
                            ' Unlike BuildAccountBalanceList, a fund balance row is written here
                            ' for every fund-balance account, including ones that are zero.
                            If FirstTime Then
                                AccountsString.Append(vbNewLine)
                                BalancesString.Append(vbNewLine)
                            Else
                                FirstTime = True
                            End If

                            AccountsString.Append(BankAccountLabel & "Fund Balance:")
                            BalancesString.Append(MoneyFormat(AcctBalance))
                        Case libLockdown.AccountList.AccountType.LIAB_RESIDENT_BALANCES
                            ' Zero balances are shown for any sub-account except Held (key 3), but
                            ' only on the bank account the main transaction used.
                            If AcctBalance <> 0 Or Account.BankAccountID = MainTransaction.BankAccountID And Not Account.SubAccountKey = 3 Then
                                If FirstTime Then
                                    AccountsString.Append(vbNewLine)
                                    BalancesString.Append(vbNewLine)
                                Else
                                    FirstTime = True
                                End If

                                Select Case Account.SubAccountKey
                                    Case 1
                                        AccountsString.Append(BankAccountLabel & "Main Balance:")
                                    Case 2
                                        AccountsString.Append(BankAccountLabel & "Savings:")
                                    Case 5
                                        AccountsString.Append(BankAccountLabel & "Vol. Savings:")
                                    Case 4
                                        AccountsString.Append(BankAccountLabel & "Bail:")
                                    Case 3
                                        AccountsString.Append(BankAccountLabel & "Held:")
                                    Case 6
                                        AccountsString.Append(BankAccountLabel & "Medical:")
                                    Case Else
                                        AccountsString.Append(BankAccountLabel & "UNK Balance:")
                                End Select

                                ' When the cap option is on and the balance is above it, the cap
                                ' is printed with a "+" instead of the real amount. For example, a
                                ' balance of 120000 with a cap of 100000 prints the formatted
                                ' 100000 followed by "+".
                                If libLockdown.Globals.GlobalSettings.UserOptions.EnableResidentMaxReceiptBalance AndAlso AcctBalance > libLockdown.Globals.GlobalSettings.UserOptions.ResidentMaxReceiptBalance Then
                                    BalancesString.Append(MoneyFormat(libLockdown.Globals.GlobalSettings.UserOptions.ResidentMaxReceiptBalance) & "+")
                                Else
                                    BalancesString.Append(MoneyFormat(AcctBalance))
                                End If
                            End If
                    End Select
                End If
            Next
        End If

        Accounts.DeactivateFilter()
        libLockdown.Globals.GlobalSettings.SiteFunds.DeactivateFilter()

        ' The total-debt row appears only when the summed debts are positive and the main
        ' transaction is a bill payment or a refund. The FirstTime check keeps this row aligned
        ' with the rows above it.
        If TotalDebt > 0 Then
            If Not MainTransaction Is Nothing Then
                If MainTransaction.Type = libLockdown.Transaction.TransactionType.BillPayment Or MainTransaction.Type = libLockdown.Transaction.TransactionType.Refund Then
                    If FirstTime Then
                        AccountsString.Append(vbNewLine)
                        BalancesString.Append(vbNewLine)
                    Else
                        FirstTime = True
                    End If

                    AccountsString.Append("TOTAL DEBT:")
                    BalancesString.Append(MoneyFormat(TotalDebt))
                End If
            End If
        End If

    End Function

End Class

''' <summary>
''' This class is used to sort Infragistics grid cells that have numbers in currency format.
''' It must compare the cell values numerically, not alphabetically.
''' To use, include an instance of this class in the SortComparers.Add() method as in:
'''    ugrid.DisplayLayout.Bands(0).SortedColumns.Add("MGAllowed", False, False, New CurrencyComparer())
''' </summary>
Public Class CurrencyComparer
    Implements Collections.IComparer

    ''' <summary>
    ''' Both arguments are cast to grid cells. Each cell's text is then turned into an integer, and
    ''' the difference between them gives the result: negative places x first, zero means equal, and
    ''' positive places y first.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements Collections.IComparer.Compare
        ' x refers to one cell, y refers to the other cell
        Dim cellX As Infragistics.Win.UltraWinGrid.UltraGridCell = x
        Dim cellY As Infragistics.Win.UltraWinGrid.UltraGridCell = y

        ' The sign of x minus y gives the ordering. For example, "$1,234.56" against "$99.00" is
        ' 123456 minus 9900, which is positive, so the first cell sorts after the second.
        Return CType(CurrencyToInt(CStr(cellX.Value)), Integer) - CurrencyToInt(CStr(cellY.Value))
    End Function

    Private Function CurrencyToInt(ByVal CurrencyString As String) As Integer
        ' The dollar sign, commas and the decimal point are removed before parsing, so "$1,234.56"
        ' becomes 123456. A value without those characters, such as "12", is parsed as it stands.
        ' Any other non-digit text makes Integer.Parse throw.
        Return Integer.Parse(CurrencyString.Replace("$", "").Replace(",", "").Replace(".", ""))
    End Function

End Class
