' Appends fixed-width check records to a daily text file in the site folder. Export reloads that
' day's file if it exists, walks Checks through the _Check field, and lets ExportCheckLine append
' one record per check number. It then writes the file directly or through the shared-folder
' check, depending on the manual-export option. Unlike the sibling exporters in this document, it
' neither loads detail rows nor flags transactions as exported. The work runs inside the joined
' database transaction, which is rolled back on failure before the exception is logged and
' rethrown.
Imports System.IO.File
Imports System.Math
Imports System.IO
Imports SysPath = System.IO.Path

Public Class PositivePayMICASH

    Inherits TFFileFromString

    Private _Checks As TransactionList
    Private _Check As Transaction
    Private _Entities As New FinancialEntityList
    Private _Entity As FinancialEntity
    ''' <summary>
    ''' Check numbers already written by this instance; a void shares its original's number.
    ''' </summary>
    Private _ExportedChecks As New ArrayList

    Public Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal value As TransactionList)
            _Checks = value
            ' No detail list is loaded because ExportCheckLine never reads or updates Detail.
            _Checks.ActivateFilter("", "DatePosted DESC", DataViewRowState.CurrentRows)
        End Set
    End Property

    Public Function Export()
        Dim LocationNumber As String = Globals.GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, Globals.GlobalSettings.CashDrawer.BankAccountID).AccountNumber.ToString.PadLeft(4, "0"c)
        ' PPF_ plus MMddyyyy plus .txt, so exports on the same day target the same file.
        Me.FileName = SysPath.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "PPF_" & Date.Now.ToString("MMddyyyy") & ".txt")
        Me._SharedDocumentFileName = SysPath.Combine("[SiteFolder]", "PPF_" & Date.Now.ToString("MMddyyyy") & ".txt")
        ' Existing lines are read back through ProcessImportLine so that the rewrite keeps them.
        If System.IO.File.Exists(Me.FileName) Then Me.Import(TFFileIOBase.FileLockParameters.Lock)
        Try
            Globals.GlobalSettings.Database.JoinTransaction()
            For Each _Check In Me._Checks
                ExportCheckLine()
            Next
            If Globals.GlobalSettings.UserOptions.PositivePayManualExport("") Then
                Me.ExportFile()
            Else
                Me.ExportFileIfAllowSharedFolders()
            End If
            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            Globals.GlobalSettings.Log.WriteEntry("MICASH Positive pay failure: " & ex.ToString)
            LogToLog4Net("MICASH Positive pay failure: " & ex.ToString, EventLogType.Debug, New LogWrapper(Me.GetType()))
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
        If Not Me._ExportedChecks.Contains(CheckNumber) Then
            Me._ExportedChecks.Add(CheckNumber)

            ' Every record starts with C.
            Me._FileContents.Append("C")
            ' The area code user option is zero-padded to 3 and cut to 3: 5 becomes 005, and 12345
            ' keeps 123.
            Me._FileContents.Append(Globals.GlobalSettings.UserOptions.PositivePayRiversideRegionalAreaCode("").PadLeft(3, "0"c).Substring(0, 3))
            Me._FileContents.Append("00")
            ' The account number is zero-padded to 10 and cut to its first 10 characters.
            Me._FileContents.Append(Globals.GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Me._Check.BankAccountID).AccountNumber.ToString.PadLeft(10, "0"c).Substring(0, 10))
            Me._FileContents.Append(" ")
            ' VA for a void transaction or a check flagged IsVoided, RA otherwise.
            If Me._Check.IsVoided OrElse Me._Check.Type = Transaction.TransactionType.CheckVoid Then
                Me._FileContents.Append("VA")
            Else
                Me._FileContents.Append("RA")
            End If
            Me._FileContents.Append(" ")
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
            ' Raw amount text zero-padded to 10, never cut.
            Me._FileContents.Append(Me._Check.WriteAmount.ToString.PadLeft(10, "0"c))
            Me._FileContents.Append(Me._Check.DateWritten.ToString("MMddyy"))
            ' The payee is left-aligned: padded on the right to 20 and cut to 20.
            Me._FileContents.Append(sPayee.PadRight(20).Substring(0, 20))
            ' When the number and amount fit, a record is 1+3+2+10+1+2+1+10+10+6+20+14 = 80
            ' characters before the CRLF.
            Me._FileContents.Append("".PadLeft(14))
            Me._FileContents.Append(vbCrLf)
        End If
    End Sub
End Class
