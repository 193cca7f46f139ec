''' <summary>
''' PNC positive pay: the checks, check voids and reissues of the cash drawer's bank account written
''' between _DateStart and _DateEnd, one comma-separated record each (account number, check number,
''' amount in dollars, date written as MMddyyyy, payee, I for issued or V for void; a void carries
''' its original check's number, amount and payee), written to PNC_MMddyyyy.csv in the positive pay
''' export folder. Export also counts what it wrote for the control form: issued and voided counts
''' and totals in cents, the issue dates, and the lowest and highest check numbers (both 0 when
''' nothing was written).
''' </summary>
Public Class PositivePayPNC
    Inherits TFFileFromString

    Public _DateStart As Date
    Public _DateEnd As Date
    Public IssuedChecks As Integer
    Public IssuedTotal As Long
    Public VoidedChecks As Integer
    Public VoidedTotal As Long
    Public LowestCheckNumber As Long
    Public HighestCheckNumber As Long
    Public IssueDates As New ArrayList

    Public Sub Export()
        Dim BankID As Integer = GlobalSettings.CashDrawer.BankAccountID
        Dim Account As BankAccount = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, BankID)
        Dim Checks As New TransactionList
        Checks.DBFind(True, TransactionList.DBFindEnum.ChecksVoidsReissues, 0, 0, _DateStart, _DateEnd)
        For Each Check As Transaction In Checks
            If Check.BankAccountID <> BankID Then Continue For
            Dim Issued As Transaction = Check
            Dim IsVoid As Boolean = Check.Type = Transaction.TransactionType.CheckVoid
            If IsVoid Then
                Dim Orig As New TransactionList
                Orig.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Check.OrigTransactionID)
                If Orig.Count > 0 Then Issued = Orig(0)
            End If
            _FileContents.Append(If(Account Is Nothing, "", Account.AccountNumber.ToString) & ",")
            _FileContents.Append(Issued.CheckNumber.ToString & ",")
            _FileContents.Append((Issued.WriteAmount / 100D).ToString("0.00") & ",")
            _FileContents.Append(Check.DateWritten.ToString("MMddyyyy") & ",")
            _FileContents.Append("""" & Issued.PayableTo.Replace("""", "") & """,")
            _FileContents.Append(If(IsVoid, "V", "I") & vbCrLf)
            If IsVoid Then
                VoidedChecks += 1
                VoidedTotal += Math.Abs(Issued.WriteAmount)
            Else
                IssuedChecks += 1
                IssuedTotal += Issued.WriteAmount
                If Not IssueDates.Contains(Check.DateWritten.Date) Then IssueDates.Add(Check.DateWritten.Date)
            End If
            If LowestCheckNumber = 0 OrElse Issued.CheckNumber < LowestCheckNumber Then LowestCheckNumber = Issued.CheckNumber
            If Issued.CheckNumber > HighestCheckNumber Then HighestCheckNumber = Issued.CheckNumber
        Next
        If IssuedChecks + VoidedChecks = 0 Then Exit Sub
        FileName = IO.Path.Combine(GlobalSettings.UserOptions.PositivePayExportFolder(""), "PNC_" & Date.Now.ToString("MMddyyyy") & ".csv")
        ExportFile()
    End Sub
End Class
