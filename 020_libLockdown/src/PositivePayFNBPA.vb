' Appends fixed-width check rows to a daily text file in the site folder. Export reloads that
' day's file if it exists, walks Checks through the _Check field, and lets ExportCheckLine add one
' row per account and check number while flagging each transaction's detail as exported.
' ExportFile then rewrites the whole file. All of this runs inside the joined database
' transaction, which is rolled back on any exception before the exception is logged and rethrown.
' Checks must be assigned first so that its detail rows are loaded.
Imports System.IO.File
Imports System.Math
Imports System.IO
Imports SysPath = System.IO.Path

Public Class PositivePayFNBPA

    Inherits TFFileFromString

    Private _Checks As TransactionList
    Private _Check As Transaction
    Private _Entities As New FinancialEntityList
    Private _Entity As FinancialEntity
    Private _ExportedChecks As New ArrayList
    Private TotalAmount As Double = 0

    Public Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal value As TransactionList)
            _Checks = value
            _Checks.LoadDetailList()
            _Checks.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)
        End Set
    End Property

    Public Function Export()
        Dim LocationNumber As String = Globals.GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, Globals.GlobalSettings.CashDrawer.BankAccountID).AccountNumber.ToString.PadLeft(4, "0"c)
        ' PPF_ plus MMddyyyy plus .txt, so every export on the same day targets the same file.
        Me.FileName = SysPath.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "PPF_" & Date.Now.ToString("MMddyyyy") & ".txt")
        ' Existing lines are read back through ProcessImportLine before new rows are appended, so
        ' the rewrite keeps them.
        If System.IO.File.Exists(Me.FileName) Then Me.Import(TFFileIOBase.FileLockParameters.Lock)
        Try
            Globals.GlobalSettings.Database.JoinTransaction()
            For Each _Check In Me._Checks
                ExportCheckLine()
            Next
            Me.ExportFile()
            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Globals.GlobalSettings.Log.WriteEntry("FNBPA Positive pay failure: " & ex.ToString)
            LogToLog4Net("FNBPA Positive pay failure: " & ex.ToString, EventLogType.Debug, New LogWrapper(Me.GetType()))
            Throw
        End Try
    End Function

    Protected Overrides Function ProcessImportLine(ByVal line As String, ByVal linenumber As Integer) As String
        ' Each imported line is restored with a CRLF.
        Me._FileContents.Append(line & vbCrLf)
    End Function
    Private Sub ExportCheckLine()
        Dim CheckNumber As Integer = 0
        ' A void's number comes from the first row found for its original transaction.
        If Me._Check.Type = Transaction.TransactionType.CheckVoid Then
            Dim OrigCheck As New TransactionList
            OrigCheck.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Me._Check.OrigTransactionID)
            CheckNumber = OrigCheck(0).CheckNumber
        Else
            CheckNumber = Me._Check.CheckNumber
        End If
        ' Keyed by bank account and number, for the life of this instance.
        Dim CheckKey As String = Me._Check.BankAccountID.ToString & "|" & CheckNumber.ToString
        ' Account ID 7 with check 1001 gives the key 7|1001, so the same number on a different
        ' account still gets its own row.
        If Not Me._ExportedChecks.Contains(CheckKey) Then
            Me._ExportedChecks.Add(CheckKey)
            ' Zero-padded to at least 10 characters, never cut.
            Me._FileContents.Append(Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Me._Check.BankAccountID).AccountNumber.ToString.PadLeft(10, "0"c))
            Dim sPayee As String
            ' Types other than Check and CheckReissue take the number and payee from the original
            ' transaction.
            If Me._Check.Type = Transaction.TransactionType.Check OrElse Me._Check.Type = Transaction.TransactionType.CheckReissue Then
                Me._FileContents.Append(Me._Check.CheckNumber.ToString.PadLeft(10, "0"c))
                sPayee = Me._Check.PayableTo
            Else
                Dim OrigCheck As New TransactionList
                OrigCheck.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Me._Check.OrigTransactionID)
                Me._FileContents.Append(OrigCheck(0).CheckNumber.ToString.PadLeft(10, "0"c))
                sPayee = OrigCheck(0).PayableTo
            End If
            ' Raw amount text zero-padded to 10; for example, 125.50 becomes 0000125.50.
            Me._FileContents.Append(Me._Check.WriteAmount.ToString.PadLeft(10, "0"c))
            ' A six-digit date, month then day then two-digit year.
            Me._FileContents.Append(Me._Check.DateWritten.ToString("MMddyy"))
            ' The payee is right-aligned in 15 columns, and longer names keep their first 15
            ' characters.
            Me._FileContents.Append(sPayee.PadLeft(15).Substring(0, 15))
            ' V for a void transaction or any check flagged IsVoided, otherwise I.
            If Me._Check.IsVoided OrElse Me._Check.Type = Transaction.TransactionType.CheckVoid Then
                Me._FileContents.Append("V")
            Else
                Me._FileContents.Append("I")
            End If
            Me._FileContents.Append(vbCrLf)
        End If
        ' Runs for skipped duplicates too, so every listed transaction ends up flagged.
        Me._Check.Detail.IsExported = True
        Me._Check.Detail.DBUpdate()
    End Sub
End Class
