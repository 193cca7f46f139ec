' Writes a CSV positive pay file of issued checks to the configured export folder, named PPF_ plus
' today's date. Setting Checks loads the detail rows and sorts by posting date, newest first.
' Export runs ExportCheckLine for each transaction inside a database transaction, then writes the
' file directly or through the shared-folder path depending on the manual export option. It
' commits only after that write. ExportCheckLine keeps one line per check number, writes only
' plain Check transactions, and marks each transaction's detail exported, so a failure rolls back
' those flags and rethrows.
Imports System.IO

Public Class PositivePayServisFirst
    Inherits TFFileFromString

    Private _Checks As TransactionList
    Private _Check As Transaction
    Private _Entities As New FinancialEntityList
    Private _Entity As FinancialEntity
    ''' <summary>
    ''' Check numbers already seen by this instance, whether or not a line was written for them.
    ''' </summary>
    Private _ExportedChecks As New System.Collections.ArrayList

    Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal Value As TransactionList)
            _Checks = Value
            _Checks.LoadDetailList()
            Dim args As String = ""
            ' Because the order is newest posted first, a void posted after its check is reached
            ' before that check.
            _Checks.ActivateFilter(args, "DatePosted DESC", DataViewRowState.CurrentRows)
        End Set
    End Property

    Function Export()

        Dim BankAccountNumber As String
        BankAccountNumber = GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, GlobalSettings.CashDrawer.BankAccountID).AccountNumber.ToString.PadLeft(4, "0")
        ' The folder comes from the positive pay export option, not the site folder.
        FileName = Path.Combine(GlobalSettings.UserOptions.PositivePayExportFolder, "PPF_" & Date.Now.ToString("MMddyyyy") & ".csv")
        SharedDocumentFileName = System.IO.Path.Combine("[PositivePayExportFolder]", "PPF_" & Date.Now.ToString("MMddyyyy") & ".csv")

        'Try to lock the transaction list.
        Try

            'Lock the Checklist
            GlobalSettings.Database.JoinTransaction()

            '******************************************************************************************************************************
            'This will lock the list from changes while exporting.
            For Each _Check In _Checks
                Me.ExportCheckLine()
            Next
            '******************************************************************************************************************************

            'Export to File.
            If GlobalSettings.UserOptions.PositivePayManualExport Then
                Dim empty As IO.Stream = Nothing
                ExportFile(empty)
            Else
                Dim empty As IO.Stream = Nothing
                ExportFileIfAllowSharedFolders(empty)
            End If
            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            GlobalSettings.Log.WriteEntry("Servis First Positive pay failure: " & ex.ToString)
            modMisc.LogToLog4Net("Servis First Positive pay failure: " & ex.ToString, EventLogType.Debug, New LogWrapper(Me.GetType))
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Each imported line is appended unchanged to _FileContents.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal line As String, ByVal linenumber As Integer) As String
        _FileContents.Append(line & vbNewLine)
    End Function

    Private Sub ExportCheckLine()

        Dim checkNumber As Integer = 0

        ' A void is keyed by its original's number. If the void is reached first, it claims that
        ' number without writing a line, and the check with the same number is then skipped as a
        ' duplicate.
        If _Check.Type = Transaction.TransactionType.CheckVoid Then
            Dim origTransactions As New TransactionList
            origTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
            checkNumber = origTransactions.Item(0).CheckNumber
        Else
            checkNumber = _Check.CheckNumber
        End If


        If _ExportedChecks.Contains(checkNumber) = False Then
            _ExportedChecks.Add(checkNumber)
            modMisc.LogToLog4Net("Check Number: " & checkNumber & ", Type: " & _Check.Type, EventLogType.Debug, New LogWrapper(Me.GetType))
            ' Only type Check produces a line; reissues and voids produce none.
            If _Check.Type = Transaction.TransactionType.Check Then
                modMisc.LogToLog4Net("Check Number: " & checkNumber & " into issue/reissue", EventLogType.Debug, New LogWrapper(Me.GetType))
                _FileContents.Append("" & _Check.CheckNumber.ToString & ",")                            ' Check Number.
                Dim payableTo = _Check.PayableTo
                ' The payee is always quoted, with inner quotes doubled. For example, A "B"
                ' becomes "A ""B""".
                _FileContents.Append("""" & Strings.Replace(payableTo, """", """""") & """,") 'Check Payee
                _FileContents.Append("" & _Check.DateWritten.ToString("MMddyyyy") & ",")             'Issue Date
                _FileContents.Append("" & modMisc.MoneyFormatShort(_Check.WriteAmount) & ",")                     'Issue Amount
                ' The entity is found by PrimaryEntityID, and the first row returned is used.
                _Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Check.PrimaryEntityID)
                _Entity = _Entities.Item(0)
                'payee name
                If _Entity.FirstName.Length > 0 Then
                    _FileContents.Append("""" & Strings.Replace(_Entity.FirstName, """", """""") & " ")
                    If _Entity.MiddleName.Length > 0 Then _FileContents.Append(Strings.Replace(_Entity.MiddleName, """", """""") & " ")
                    If _Entity.LastName.Length > 0 Then _FileContents.Append(Strings.Replace(_Entity.LastName, """", """""") & """,") Else _FileContents.Append(""",")
                Else
                    _FileContents.Append("""" & Strings.Replace(_Entity.Name, """", """""") & """,")
                End If

                ' A carriage return becomes a space and a line feed is dropped, so a CRLF
                ' collapses to one space and the record stays on one line.
                Dim Comment As String = _Check.CommentOrig.Replace(vbCr, " ").Replace(vbLf, "")

                ' The description is the last field and has no trailing comma.
                _FileContents.Append("""" & Comment & """")                                          'Issue Description
                _FileContents.Append(vbNewLine)
            Else
                ' Voids are not exported
            End If
        End If


        ' This runs for every transaction, including voids, reissues and duplicates that wrote no
        ' line.
        _Check.Detail.IsExported = True
        _Check.Detail.DBUpdate()

    End Sub

End Class
