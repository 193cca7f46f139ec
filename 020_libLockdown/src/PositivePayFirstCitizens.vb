' Writes fixed-width check rows to a single fixed-name file in the site folder. Rows are separated
' by CRLF, with none after the last row. Export reloads the existing file, walks Checks through
' the _Check field, and lets ExportCheckLine append one row per check number and flag each
' transaction's detail as exported. The file is then written directly or through the shared-folder
' check, depending on the manual-export option. Everything runs inside the joined database
' transaction, which is rolled back on failure before the exception is logged and rethrown.
Imports System.IO.File
Imports System.Math
Imports System.IO
Imports SysPath = System.IO.Path

Public Class PositivePayFirstCitizens

    Inherits TFFileFromString

    Private _Checks As TransactionList
    Private _Check As Transaction
    Private _Entities As New FinancialEntityList
    Private _Entity As FinancialEntity
    Private _ExportedChecks As New ArrayList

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
        ' The name never changes, so each export appends to the same file for as long as it
        ' exists.
        Me.FileName = SysPath.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "fzb_arp_sng00260_in_01.txt")
        Me.SharedDocumentFileName = SysPath.Combine("[SiteFolder]", "fzb_arp_sng00260_in_01.txt")
        ' Reloading under a lock keeps rows from earlier exports ahead of the new ones.
        If System.IO.File.Exists(Me.FileName) Then Me.Import(TFFileIOBase.FileLockParameters.Lock)
        Try
            Globals.GlobalSettings.Database.JoinTransaction()
            For Each _Check In Me._Checks
                ExportCheckLine()
            Next
            ' Manual export writes unconditionally; otherwise the write depends on the
            ' shared-folder check.
            If Globals.GlobalSettings.UserOptions.PositivePayManualExport("") Then
                Me.ExportFile()
            Else
                Me.ExportFileIfAllowSharedFolders()
            End If
            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Globals.GlobalSettings.Log.WriteEntry("First Citizens Positive pay failure: " & ex.ToString)
            LogToLog4Net("First Citizens Positive pay failure: " & ex.ToString, EventLogType.Debug, New LogWrapper(Me.GetType()))
            Throw
        End Try
    End Function

    Protected Overrides Function ProcessImportLine(ByVal line As String, ByVal linenumber As Integer) As String
        ' The separator goes before every line except the first, so the rebuilt contents end
        ' without a CRLF, which matches how ExportCheckLine joins rows.
        If Me._FileContents.Length > 0 Then Me._FileContents.Append(vbCrLf)
        Me._FileContents.Append(line)
    End Function
    Private Sub ExportCheckLine()
        Dim CheckNumber As Integer = 0
        If Me._Check.Type = Transaction.TransactionType.CheckVoid Then
            Dim OrigCheck As New TransactionList
            OrigCheck.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Me._Check.OrigTransactionID)
            CheckNumber = OrigCheck(0).CheckNumber
        Else
            CheckNumber = Me._Check.CheckNumber
        End If
        If Not Me._ExportedChecks.Contains(CheckNumber) Then
            ' Contents that are empty or only whitespace get no leading break; otherwise a CRLF
            ' separates this row from the previous one.
            If Me._FileContents.ToString.Trim.Length > 0 Then Me._FileContents.Append(vbCrLf)
            Me._ExportedChecks.Add(CheckNumber)
            ' The first column is V for voids and voided checks, and a space for live checks.
            If Me._Check.IsVoided OrElse Me._Check.Type = Transaction.TransactionType.CheckVoid Then
                Me._FileContents.Append("V")
            Else
                Me._FileContents.Append(" ")
            End If
            Me._FileContents.Append("  ")
            ' Zero-padded to 12 and cut to the first 12 characters.
            Me._FileContents.Append(Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Me._Check.BankAccountID).AccountNumber.ToString.PadLeft(12, "0"c).Substring(0, 12))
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
            Me._FileContents.Append(Me._Check.WriteAmount.ToString.PadLeft(10, "0"c))
            Me._FileContents.Append("     ")
            Me._FileContents.Append(Me._Check.DateWritten.ToString("MMddyyyy"))
            ' The payee is left-aligned: padded on the right to 15 and cut to 15.
            Me._FileContents.Append(sPayee.PadRight(15).Substring(0, 15))
            ' When the number and amount fit their 10 columns, a row is 1+2+12+10+10+5+8+15+17 =
            ' 80 characters.
            Me._FileContents.Append("".PadLeft(17))
        End If
        ' Skipped duplicates are still flagged exported.
        Me._Check.Detail.IsExported = True
        Me._Check.Detail.DBUpdate()
    End Sub
End Class
