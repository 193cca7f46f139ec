' Builds a comma-separated daily check file. Export picks a per-day file name in the configured
' export folder and reloads any file already written that day, so new rows go after its lines. It
' then walks the Checks list, and ExportCheckLine adds one row per check number and flags each
' visited transaction as exported. The loop, the file write and the detail updates all run between
' JoinTransaction and CommitTransaction. Any exception rolls back, is logged twice and rethrown.
' Checks must be assigned before Export, because its setter loads the detail rows that
' ExportCheckLine updates.
Imports System.IO.File
Imports System.Math
Imports System.IO
Imports System.Text.RegularExpressions
Imports SysPath = System.IO.Path

Public Class PositivePayFFC

    Inherits TFFileFromString

    Private _Checks As TransactionList
    Private _Check As Transaction
    Private _Entities As New FinancialEntityList
    Private _Entity As FinancialEntity
    ''' <summary>
    ''' Check numbers already written by this instance, held as boxed Integers and compared by
    ''' value. A void and the check it cancels resolve to the same number and share one entry.
    ''' </summary>
    Private _ExportedChecks As New ArrayList

    Public Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal value As TransactionList)
            _Checks = value
            ' Detail rows are loaded here because ExportCheckLine sets Detail.IsExported on each
            ' transaction.
            _Checks.LoadDetailList()
            ' The empty filter keeps every current row, and the sort puts the most recently posted
            ' transactions first.
            _Checks.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)
        End Set
    End Property

    Public Function Export()
        Dim LocationNumber As String = Globals.GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, Globals.GlobalSettings.CashDrawer.BankAccountID).AccountNumber.ToString.PadLeft(4, "0"c)
        ' One file per calendar day (FFC_ plus the date as MMddyyyy plus .csv), so repeated
        ' exports on the same day target the same path.
        Me.FileName = SysPath.Combine(Globals.GlobalSettings.UserOptions.PositivePayExportFolder(String.Empty), "FFC_" & Date.Now.ToString("MMddyyyy") & ".csv")
        ' Same file name, but the folder is given as a bracketed token instead of a real path.
        Me.SharedDocumentFileName = SysPath.Combine("[PositivePayExportFolder]", "FFC_" & Date.Now.ToString("MMddyyyy") & ".csv")
        ' Importing the day's existing file under a lock feeds its lines through ProcessImportLine
        ' into _FileContents, so the rewrite keeps earlier rows.
        If System.IO.File.Exists(Me.FileName) Then Me.Import(TFFileIOBase.FileLockParameters.Lock)
        Try
            Globals.GlobalSettings.Database.JoinTransaction()
            ' The loop variable is the _Check field itself; ExportCheckLine reads the current
            ' transaction from it.
            For Each _Check In Me._Checks
                ExportCheckLine()
            Next
            ' With the manual-export option the file is written directly; otherwise writing goes
            ' through the shared-folder check.
            If Globals.GlobalSettings.UserOptions.PositivePayManualExport("") Then
                Me.ExportFile()
            Else
                Me.ExportFileIfAllowSharedFolders()
            End If
            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Globals.GlobalSettings.Log.WriteEntry("FFC Positive pay failure: " & ex.ToString)
            LogToLog4Net("FFC Positive pay failure: " & ex.ToString, EventLogType.Debug, New LogWrapper(Me.GetType()))
            Throw
        End Try
    End Function

    Protected Overrides Function ProcessImportLine(ByVal line As String, ByVal linenumber As Integer) As String
        ' Each imported line is put back with a CRLF, so new rows start on a fresh line.
        Me._FileContents.Append(line & vbCrLf)
    End Function

    Private Sub ExportCheckLine()
        Dim CheckNumber As Integer = 0
        Dim OrigCheck As TransactionList
        ' A void's number comes from its original transaction, found through OrigTransactionID,
        ' using the first row returned.
        If Me._Check.Type = Transaction.TransactionType.CheckVoid Then
            OrigCheck = New TransactionList
            OrigCheck.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Me._Check.OrigTransactionID)
            CheckNumber = OrigCheck(0).CheckNumber
        Else
            CheckNumber = Me._Check.CheckNumber
        End If
        If Not Me._ExportedChecks.Contains(CheckNumber) Then
            Me._ExportedChecks.Add(CheckNumber)
            ' The account number is zero-padded to 10 and cut to its first 10 characters. For
            ' example, 12345 becomes 0000012345, and a 12-digit number keeps only its first 10
            ' digits.
            Me._FileContents.Append(Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Me._Check.BankAccountID).AccountNumber.ToString.PadLeft(10, "0"c).Substring(0, 10) & ",")
            Me._FileContents.Append(Me._Check.DateWritten.ToString("MMddyyyy") & ",")
            If Me._Check.Type = Transaction.TransactionType.Check OrElse Me._Check.Type = Transaction.TransactionType.CheckReissue Then
                Me._FileContents.Append(Me._Check.CheckNumber.ToString & ",")
                ' If the raw amount text has at most two characters, four characters of
                ' MoneyFormat's text are taken after its first character. Otherwise one more
                ' character than the raw text's length is taken, again skipping the first.
                If Me._Check.WriteAmount.ToString.Length <= 2 Then
                    Me._FileContents.Append(MoneyFormat(Me._Check.WriteAmount).ToString.Substring(1, 4) & ",")
                Else
                    Me._FileContents.Append(MoneyFormat(Me._Check.WriteAmount).ToString.Substring(1, Me._Check.WriteAmount.ToString.Length + 1) & ",")
                End If
                ' The payee is cut to 24 characters before everything but letters, digits and
                ' spaces is removed, so the quoted value can be shorter. For example, O'Brien &
                ' Co. becomes OBrien  Co.
                If Me._Check.PayableTo.Length > 24 Then
                    Me._FileContents.Append("""" & Regex.Replace(Me._Check.PayableTo.Substring(0, 24), "[^A-Za-z0-9\ ]", "") & """" & ",")
                Else
                    Me._FileContents.Append("""" & Regex.Replace(Me._Check.PayableTo, "[^A-Za-z0-9\ ]", "") & """" & ",")
                End If
                Me._FileContents.Append("""I""")
            Else
                ' Any type other than Check or CheckReissue is written with the original
                ' transaction's number, amount and payee, and is flagged V.
                Dim OriginalCheck As New TransactionList
                OriginalCheck.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Me._Check.OrigTransactionID)
                Me._FileContents.Append(OriginalCheck(0).CheckNumber.ToString & ",")
                If OriginalCheck(0).WriteAmount.ToString.Length <= 2 Then
                    Me._FileContents.Append(MoneyFormat(OriginalCheck(0).WriteAmount).ToString.Substring(1, 4) & ",")
                Else
                    Me._FileContents.Append(MoneyFormat(OriginalCheck(0).WriteAmount).ToString.Substring(1, OriginalCheck(0).WriteAmount.ToString.Length + 1) & ",")
                End If
                If OriginalCheck(0).PayableTo.Length > 24 Then
                    Me._FileContents.Append("""" & Regex.Replace(OriginalCheck(0).PayableTo.Substring(0, 24), "[^A-Za-z0-9\ ]", "") & """" & ",")
                Else
                    Me._FileContents.Append("""" & Regex.Replace(OriginalCheck(0).PayableTo, "[^A-Za-z0-9\ ]", "") & """" & ",")
                End If
                Me._FileContents.Append("""V""")
            End If
            Me._FileContents.Append(vbCrLf)
        End If
        ' This runs even for skipped duplicates, so every transaction in the list is flagged
        ' exported, not only those that produced a row.
        Me._Check.Detail.IsExported = True
        Me._Check.Detail.DBUpdate()
    End Sub
End Class
