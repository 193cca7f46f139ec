''' <summary>
''' FCB positive pay: the checks, check voids and reissues written on Account between StartDate and
''' EndDate, one comma-separated record each: account number, check number, amount in dollars, date
''' written (MMddyyyy), payee, and I for an issued check or V for a void (a void carries its original
''' check's number, amount and payee). The file is written by ExportFile or
''' ExportFileIfAllowSharedFolders.
''' </summary>
Public Class FCBPositivePay
    Inherits TFFileFromString

    Public Property StartDate As Date
    Public Property EndDate As Date
    Public Property Account As BankAccount

    Protected Overrides Function ExportContents() As String
        _FileContents.Clear()
        Dim Checks As New TransactionList
        Checks.DBFind(True, TransactionList.DBFindEnum.ChecksVoidsReissues, 0, 0, StartDate, EndDate)
        For Each Check As Transaction In Checks
            If Account IsNot Nothing AndAlso Check.BankAccountID <> Account.BankAccountID Then Continue For
            Dim Issued As Transaction = Check
            If Check.Type = Transaction.TransactionType.CheckVoid Then
                Dim Orig As New TransactionList
                Orig.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Check.OrigTransactionID)
                If Orig.Count > 0 Then Issued = Orig(0)
            End If
            _FileContents.Append(If(Account Is Nothing, "", Account.AccountNumber.ToString) & ",")
            _FileContents.Append(Issued.CheckNumber.ToString & ",")
            _FileContents.Append((Issued.WriteAmount / 100D).ToString("0.00") & ",")
            _FileContents.Append(Check.DateWritten.ToString("MMddyyyy") & ",")
            _FileContents.Append("""" & Issued.PayableTo.Replace("""", "") & """,")
            _FileContents.Append(If(Check.Type = Transaction.TransactionType.CheckVoid, "V", "I") & vbCrLf)
        Next
        Return _FileContents.ToString
    End Function
End Class
