Imports System.IO
Imports System.Text

Public Class PositivePaySAND
    Inherits TFFileFromString

    Private _Header As New StringBuilder
    Private _Trailer As New StringBuilder
    Private _Details As New StringBuilder
    Private _Checks As New TransactionList
    Private _BankAccount As BankAccount

    Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal Value As TransactionList)
            _Checks = Value
        End Set
    End Property


    ''' <summary>
    ''' Field order is check number, amount, date written (yyyyMMdd), I/V marker and payee. Each
    ''' line ends with a trailing comma before the newline.
    ''' </summary>
    Private Sub ExportDetailLine(ByVal Check As Transaction, ByVal CheckNumber As String, ByVal IssueVoid As String)

        _Details.Append(CheckNumber & ",")                     ' Check Number
        _Details.Append(MoneyFormatShort(Check.WriteAmount) & ",")  ' Amount
        _Details.Append(Check.DateWritten.ToString("yyyyMMdd") & ",")   ' Date Written
        _Details.Append(IssueVoid & ",")                            ' Issue/Void
        Dim PayableTo As String = Check.PayableTo
        ' A payee containing a comma, quote or line break is quoted with its inner quotes doubled.
        ' For example, A, "B" becomes "A, ""B""".
        If PayableTo IsNot Nothing AndAlso PayableTo.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then PayableTo = """" & PayableTo.Replace("""", """""") & """"
        _Details.Append(PayableTo & ",")                            ' Payable To
        _Details.Append(vbNewLine)

    End Sub

    Function Export()

        Dim checknumber As String = ""
        Dim issuevoid As String = ""

        '****************************************************************************
        'Export File
        FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "arp_" & Date.Now.ToString("MMddyyyy") & ".txt")
        SharedDocumentFileName = System.IO.Path.Combine("[SiteFolder]", "arp_" & Date.Now.ToString("MMddyyyy") & ".txt")

        'Try to lock the transaction list.
        Try
            'Lock the Checklist
            GlobalSettings.Database.JoinTransaction()

            ' _BankAccount is looked up here.
            _BankAccount = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, GlobalSettings.CashDrawer.BankAccountID)

            For Each _Check As Transaction In _Checks
                ' A void takes its original check's number, but its amount, date and payee come
                ' from the void transaction itself, since that is what is passed to
                ' ExportDetailLine.
                If _Check.Type = Transaction.TransactionType.CheckVoid Then
                    Dim origTransactions As New TransactionList
                    origTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
                    ' The integer check number is converted to text for the string field.
                    checknumber = origTransactions.Item(0).CheckNumber
                    issuevoid = "V"

                Else
                    checknumber = _Check.CheckNumber
                    issuevoid = "I"
                End If

                ExportDetailLine(_Check, checknumber, issuevoid)

            Next

            ' _Details is moved into _FileContents only after every line is built, so a lookup
            ' failure in the loop leaves no partial output.
            _FileContents.Append(_Details.ToString)

            If GlobalSettings.UserOptions.PositivePayManualExport Then
                Dim empty As IO.Stream = Nothing
                ExportFile(empty)
            Else
                Dim empty As IO.Stream = Nothing
                ExportFileIfAllowSharedFolders(empty)
            End If


            ' Commit happens only after the file write returns.
            GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            GlobalSettings.Log.WriteEntry("BancFirst Positive pay failure: " & ex.ToString)
            LogToLog4Net("BancFirst Positive pay failure: " & ex.ToString, EventLogType.Debug, New LogWrapper(Me.GetType))
            Throw
        End Try

    End Function

End Class
