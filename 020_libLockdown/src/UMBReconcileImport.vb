Public Class UMBReconcileImport
    Inherits TFFileFromString
    ''' <summary>
    ''' Values index the field array, so their order follows the AddFixedWidthField calls.
    ''' </summary>
    Public Enum UMBReconcileFields
        AccountNumber = 0
        DocID
        Amount
        Filler
        ReconcileDate
        Filler2
        AddtlData
        Filler3
    End Enum
    
    Private _Transactions As New TransactionList

    Protected Overrides Function BeforeImport() As String

        ' Each field starts where the previous one ends, and the widths add up to the 80
        ' characters required of each line.
        AddFixedWidthField(0, 13)  'accountnumber
        AddFixedWidthField(13, 10)  'docid
        AddFixedWidthField(23, 10)    'Amount
        AddFixedWidthField(33, 6)  'filler
        AddFixedWidthField(39, 6)   'reconciled date
        AddFixedWidthField(45, 9)   'filler
        AddFixedWidthField(54, 15)  'addtldata
        AddFixedWidthField(69, 11)   'filler

    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, LineNumber As Integer) As String

        Dim Result() As String
        Dim Success As Boolean
        Dim ReconDate As Date
        Dim ex As Exception

        ' Lines of any other length are logged and skipped without being parsed.
        If Line.Length = 80 Then
            Result = GetFixedWidthData(Line)

            Try
                ' The date is six digits as month, day, two-digit year, and the invariant culture
                ' keeps parsing the same on every machine.
                ReconDate = Date.ParseExact(Result(UMBReconcileFields.ReconcileDate).Trim, "MMddyy", Globalization.DateTimeFormatInfo.InvariantInfo)
                Success = True
            Catch ex
                Success = False
            End Try

            If Success Then

                Dim CheckNumber As Integer
                Dim Amount As Integer

                CheckNumber = CInt(Result(UMBReconcileFields.DocID).Trim)
                ' For example, "0000012345" becomes 12345 cents, which is compared directly with
                ' WriteAmount.
                Amount = CInt(Result(UMBReconcileFields.Amount).Trim) 'check amount in cents

                'check to see if the check has been cleared yet.
                _Transactions.DBFind(True, TransactionList.DBFindEnum.CheckByNumber, CheckNumber)

                'if we found it, set it as cache_cleared, we may need to filter out written vs cash checks here later
                _Transactions.ActivateFilter("", "ReissueNumber DESC", DataViewRowState.CurrentRows)
                ' Rows come newest reissue first, and every matching row is marked, not just the
                ' first.
                For Each t As Transaction In _Transactions
                    If Not t.IsVoided Then
                        ' Voided rows and rows already cleared by the bank or by hand are left
                        ' alone, so importing the same file again changes nothing.
                        If Not t.IsBankCleared AndAlso Not t.IsCleared Then

                            'check that this transaction has our bank account in it and markt eh one that has our bank account
                            Dim ba As BankAccount
                            ' Leading zeros are stripped so a zero-padded account number matches
                            ' the stored one.
                            ba = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByAccountNumber, CStr(Result(UMBReconcileFields.AccountNumber)).TrimStart("0"c))
                            If Not ba Is Nothing Then
                                If t.BankAccountID = ba.BankAccountID Then
                                    ' Only an exact match in cents is cleared, and on any
                                    ' difference the row stays uncleared.
                                    If t.WriteAmount = Amount Then
                                        t.IsBankCleared = True
                                        ' The cleared date comes from the bank's file, not from
                                        ' the import run.
                                        t.DateCleared = ReconDate
                                        t.DBUpdate(Nothing)
                                    Else
                                        'throw an event log
                                        EventLogEntry(Me.GetType, "Transaction amount from bank does not match Lockdown.  It has been skipped: " & _Transactions(0).CheckNumber, EventLogType.Warning)
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next

            Else
            'throw an error about date format
            EventLogEntry(Me.GetType, "UMB Reconcile line had an invalid date: " & Result(UMBReconcileFields.ReconcileDate), EventLogType.Warning)
            End If

        Else
            'throw an error about invalid length
            EventLogEntry(Me.GetType, "UMB Reconcile line did not have the correct length.  80 characters required.  Line has " & Line.Length, EventLogType.Warning)
        End If


    End Function
End Class
