''' <summary>
''' Bryant Bank positive pay: one comma-separated record per check in Checks, written to FileName:
''' account number, check number, amount in dollars, date written (MMddyyyy), payee, and I for an
''' issued check or V for a void (a void carries its original check's number, amount and payee).
''' Each check written is flagged as exported, and the flags are kept only when the file is written.
''' </summary>
Public Class PositivePayBryantBank
    Inherits TFFileFromString

    Private _Checks As New TransactionList

    Public Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal value As TransactionList)
            _Checks = value
            _Checks.LoadDetailList()
        End Set
    End Property

    Public Sub Export()
        Try
            GlobalSettings.Database.JoinTransaction()
            For Each Check As Transaction In _Checks
                Dim Issued As Transaction = Check
                If Check.Type = Transaction.TransactionType.CheckVoid Then
                    Dim Orig As New TransactionList
                    Orig.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Check.OrigTransactionID)
                    If Orig.Count > 0 Then Issued = Orig(0)
                End If
                Dim Account As BankAccount = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Check.BankAccountID)
                _FileContents.Append(If(Account Is Nothing, "", Account.AccountNumber.ToString) & ",")
                _FileContents.Append(Issued.CheckNumber.ToString & ",")
                _FileContents.Append((Issued.WriteAmount / 100D).ToString("0.00") & ",")
                _FileContents.Append(Check.DateWritten.ToString("MMddyyyy") & ",")
                _FileContents.Append("""" & Issued.PayableTo.Replace("""", "") & """,")
                _FileContents.Append(If(Check.Type = Transaction.TransactionType.CheckVoid, "V", "I") & vbCrLf)
                If Check.Detail IsNot Nothing Then
                    Check.Detail.IsExported = True
                    Check.Detail.DBUpdate()
                End If
            Next
            ExportFile()
            GlobalSettings.Database.CommitTransaction()
        Catch
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
    End Sub
End Class
