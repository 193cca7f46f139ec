' Builds a fixed-width positive pay file from a list of check transactions and marks each
' transaction's detail row as exported. Setting Checks loads the detail rows and orders the list
' by posting date, newest first. Export takes the file name from the last four digits of the cash
' drawer's bank account. If that file already exists, its lines are read back through
' ProcessImportLine so that new lines follow them. Export then walks the list inside a database
' transaction, and ExportCheckLine writes one line per distinct check number; any failure rolls
' back the detail updates and rethrows.
Imports System.IO

Public Class PositivePayRBC
    Inherits TFFileFromString


    Private TotalAmount As Double = 0
    Private _Checks As TransactionList
    Private _Check As Transaction
    Private _Entities As New FinancialEntityList
    Private _Entity As FinancialEntity

    ''' <summary>
    ''' Holds the check numbers already written by this instance. A void and its original check
    ''' share a number, so only the first of them reached in the list gets a line.
    ''' </summary>
    Private _ExportedChecks As New System.Collections.ArrayList

    Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal Value As TransactionList)
            _Checks = Value
            ' Detail rows must be loaded before ExportCheckLine sets Detail.IsExported on each
            ' check.
            _Checks.LoadDetailList()
            Dim args As String = ""
            ' Newest posting first means that, among transactions sharing a check number, the most
            ' recently posted one decides that number's line.
            _Checks.ActivateFilter(args, "DatePosted DESC", DataViewRowState.CurrentRows)
        End Set
    End Property

    Function Export()

        Dim BankAccountNumber As String
        ' PadLeft(4) guarantees at least four characters for the Substring on the next line. For
        ' example, account 57 becomes 0057, giving arp.rand.0057.in, and 123456 gives
        ' arp.rand.3456.in.
        BankAccountNumber = GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, GlobalSettings.CashDrawer.BankAccountID).AccountNumber.ToString.PadLeft(4, "0")
        FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "arp.rand." & BankAccountNumber.Substring(BankAccountNumber.Length - 4, 4) & ".in")

        If System.IO.File.Exists(FileName) = True Then
            ' Existing lines are appended to _FileContents by the ProcessImportLine override, so
            ' this export adds to earlier ones rather than replacing them.
            Me.Import(TFFileIOBase.FileLockParameters.Lock)
        End If

        'Try to lock the transaction list.
        Try

            'Lock the Checklist
            GlobalSettings.Database.JoinTransaction()

            '******************************************************************************************************************************
            'This will lock the list from changes while exporting.
            For Each _Check In _Checks
                ' ExportCheckLine works on the _Check field set by this loop, not on a parameter.
                Me.ExportCheckLine()
            Next
            '******************************************************************************************************************************

            Dim Empty As System.IO.Stream = Nothing
            Me.ExportFile(Empty)

            ' Committing only after the file is written means the IsExported flags persist only
            ' when the file exists.
            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            GlobalSettings.Log.WriteEntry("RBC Positive pay failure: " & ex.ToString)
            modMisc.LogToLog4Net("RBC Positive pay failure: " & ex.ToString, EventLogType.Debug, New LogWrapper(Me.GetType))
            Throw
        End Try

    End Function

    Protected Overrides Function ProcessImportLine(ByVal line As String, ByVal linenumber As Integer) As String
        _FileContents.Append(line & vbNewLine)
    End Function

    Private Sub ExportCheckLine()

        Dim CheckNumber As Integer = 0

        ' A void's line is keyed by its original check's number, found through OrigTransactionID;
        ' the first row returned is used.
        If _Check.Type = Transaction.TransactionType.CheckVoid Then
            Dim origTransactions As New TransactionList
            origTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
            CheckNumber = origTransactions.Item(0).CheckNumber
        Else
            CheckNumber = _Check.CheckNumber
        End If

        If _ExportedChecks.Contains(CheckNumber) = False Then
            _ExportedChecks.Add(CheckNumber)
            ' Each record is 80 characters: account (10), check number (10), amount (10), date
            ' MMddyy (6), payee (15), status (1) and 28 spaces of filler.
            _FileContents.Append(GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, _Check.BankAccountID).AccountNumber.ToString.PadLeft(10, "0"))
            Dim payableTo As String
            If _Check.Type = Transaction.TransactionType.Check OrElse _Check.Type = Transaction.TransactionType.CheckReissue Then
                _FileContents.Append(_Check.CheckNumber.ToString.PadLeft(10, "0"))
                payableTo = _Check.PayableTo
            Else
                Dim origTransactions As New TransactionList
                origTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
                _FileContents.Append(origTransactions.Item(0).CheckNumber.ToString.PadLeft(10, "0"))
                payableTo = origTransactions.Item(0).PayableTo
            End If
            _FileContents.Append(_Check.WriteAmount.ToString.PadLeft(10, "0"))
            _FileContents.Append(_Check.DateWritten.ToString("MMddyy"))
            ' Short payees are right-aligned and long ones are cut. A 5-character name gets 10
            ' leading spaces, and a 20-character name keeps its first 15 characters.
            _FileContents.Append(payableTo.PadLeft(15).Substring(0, 15))
            If _Check.IsVoided OrElse _Check.Type = Transaction.TransactionType.CheckVoid Then
                _FileContents.Append("V")
            Else
                _FileContents.Append(" ")
            End If
            _FileContents.Append(StrDup(28, " "))
            _FileContents.Append(vbNewLine)
        End If

        ' This runs for every transaction, including duplicates that produced no line.
        _Check.Detail.IsExported = True
        _Check.Detail.DBUpdate()

    End Sub

End Class
