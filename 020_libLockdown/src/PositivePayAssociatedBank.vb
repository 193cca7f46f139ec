' Builds comma-separated check lines for a bank from a supplied TransactionList, writing one line
' per distinct check number and marking every supplied transaction exported. Setting Checks loads
' the detail records and sorts them by DatePosted, newest first. Export then joins a database
' transaction, has ExportCheckLine handle each item through the shared _Check field, writes the
' file and commits. Any exception rolls back the database work, is logged and is rethrown.
Option Explicit On


Public Class PositivePayAssociatedBank
    Inherits TFFileFromString

#Region " Member Variables "

    ''' <summary>
    ''' Must be set through the Checks property before Export runs, since Export walks this list.
    ''' </summary>
    Private _Checks As TransactionList
    ''' <summary>
    ''' The loop variable of Export; ExportCheckLine reads the current item from here rather than
    ''' from a parameter.
    ''' </summary>
    Private _Check As Transaction
    Private _Entities As New FinancialEntityList
    Private _Entity As FinancialEntity
    ''' <summary>
    ''' Check numbers already written in this run, so a second transaction resolving to the same
    ''' number adds no line.
    ''' </summary>
    Private _ExportedChecks As New ArrayList

#End Region

#Region " Properties "

    Public Property Checks() As TransactionList
        Get
            Return Me._Checks
        End Get
        Set(ByVal Value As TransactionList)
            Me._Checks = Value
            ' Details are loaded because ExportCheckLine sets and saves IsExported on them; the
            ' empty filter keeps every row.
            Me._Checks.LoadDetailList()
            Me._Checks.ActivateFilter("", "DatePosted DESC")
        End Set
    End Property

#End Region

#Region " Functions "

    Public Function Export()
        Try
            ' Joining makes every per-check DBUpdate and the final commit one unit of database
            ' work.
            GlobalSettings.Database.JoinTransaction()

            For Each Me._Check In Me._Checks
                ExportCheckLine()
            Next

            ' A manual-export option or an empty export folder routes the file through ExportFile;
            ' otherwise the shared-folder variant writes it.
            If GlobalSettings.UserOptions.PositivePayManualExport() OrElse GlobalSettings.UserOptions.PositivePayExportFolder() = String.Empty Then
                ExportFile(Nothing)
            Else ' Otherwise export the file to the folder containing shared files on the network
                ExportFileIfAllowSharedFolders(Nothing)
            End If

            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            GlobalSettings.Log.WriteEntry("Associated Bank Positive pay failure: " & ex.ToString)
            libLockdown.LogToLog4Net("Associated Bank Positive pay failure: " & ex.ToString, EventLogType.Debug, New LogWrapper(Me.GetType))
            ' Rethrowing leaves the failure visible to the caller after rollback and logging.
            Throw
        End Try
    End Function

    Protected Overrides Function ProcessImportLine(ByVal line As String, ByVal linenumber As Integer) As String
        ' Each line read is appended to _FileContents with a CR LF ending.
        Me._FileContents.Append(line & Chr(13) & Chr(10))
    End Function

    Private Sub ExportCheckLine()
        Dim Transaction As New Transaction
        Dim Payee As String = ""
        Dim Memo As String = " "
        Dim Customer As String = " "

        ' Checks and reissues are used as they are; any other type is replaced by the transaction
        ' its OrigTransactionID names, so the line describes that transaction.
        If Me._Check.Type = libLockdown.Transaction.TransactionType.Check OrElse Me._Check.Type = libLockdown.Transaction.TransactionType.CheckReissue Then
            Transaction = Me._Check
        Else
            Dim tl As New TransactionList
            tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, Me._Check.OrigTransactionID)
            Transaction = tl.Item(0)
        End If
        ' Only the first transaction to reach a check number writes a line, though all of them are
        ' flagged exported below.
        If Not Me._ExportedChecks.Contains(Transaction.CheckNumber) Then
            Me._ExportedChecks.Add(Transaction.CheckNumber)

            'Transaction Type    
            Dim TransType As String = "CSV"

            'Detail 
            Dim Detail As String = "D"

            'Account Number
            Dim AccountNumber As String = ""
            AccountNumber = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, Transaction.BankAccountID).AccountNumber.ToString()

            'Dollar Amount 
            Dim DollarAmount As String = ""
            ' Divided by 100 and shown with two decimals, so 12345 becomes "123.45".
            DollarAmount = (Transaction.WriteAmount / 100).ToString("F2")

            'Transaction Number 
            Dim TransNumber As String = ""
            TransNumber = Transaction.CheckNumber.ToString

            'Void Indicator 
            Dim VoidIndicator As String = ""
            Dim VoidTrans As String = ""
            ' A voided check is sent as V with D, any other check as N with C.
            If Transaction.IsVoided Then
                VoidIndicator = "V"
                VoidTrans = "D"
            Else
                VoidIndicator = "N"
                VoidTrans = "C"
            End If


            'Check Issue Date 
            Dim CheckIssueDate As String = ""
            Dim CheckPostDate As String = ""
            ' Both dates use month, day and two-digit year.
            CheckIssueDate = Transaction.DateWritten.ToString("MM/dd/yy")
            CheckPostDate = Transaction.DatePosted.ToString("MM/dd/yy")

            'Payee
            Payee = Transaction.PayableTo

            'It is Assumed that No other odd charactors need to be exported. (encoded to get rid of ? will be fine)
            If Payee.IndexOf(",") > -1 Then
                Payee = """" & Payee & """"
            End If

            ' Payees over 50 characters are cut to 50: a quoted one keeps 48 inner characters
            ' between its quotes, an unquoted one keeps its first 50.
            If Payee.Length > 50 Then
                If Payee.StartsWith("""") AndAlso Payee.EndsWith("""") Then
                    Payee = """" & Payee.Substring(1, 48) & """"
                Else
                    Payee = Payee.Substring(0, 50)
                End If
            End If

            Me._FileContents.Append(TransType & ",")
            Me._FileContents.Append(Detail & ",")
            Me._FileContents.Append(AccountNumber & ",")
            Me._FileContents.Append(DollarAmount & ",")
            Me._FileContents.Append(TransNumber & ",")
            Me._FileContents.Append(VoidIndicator & ",")
            Me._FileContents.Append(CheckIssueDate & ",")
            Me._FileContents.Append(CheckPostDate & ",")
            Me._FileContents.Append(Voidtrans & ",")
            Me._FileContents.Append(Payee & ",")
            Me._FileContents.Append(Memo & ",")
            ' Twelve fields in all, with Memo and Customer each a single space.
            Me._FileContents.Append(Customer)

            Me._FileContents.Append(vbCrLf)
        End If

        ' Every transaction is flagged and saved at once inside the joined database transaction,
        ' including duplicates that wrote no line.
        Me._Check.Detail.IsExported = True
        Me._Check.Detail.DBUpdate(Nothing)
    End Sub
#End Region

End Class
