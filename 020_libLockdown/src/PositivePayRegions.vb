' Writes a comma-separated positive pay file named with today's date, one line per distinct check
' number, then flags the exported transactions. Setting Checks loads the detail rows and sorts the
' list by check number. Export calls ExportCheckLine for each transaction; it appends to
' _FileContents and queues the transaction in _PendingChecks. Detail flags are updated only after
' ExportFile returns, so if writing throws, nothing is marked exported.
Imports System.IO

Public Class PositivePayRegions
    Inherits TFFileFromString

    Private _Checks As TransactionList
    Private _Check As Transaction
    Private _Entities As New FinancialEntityList
    Private _Entity As FinancialEntity
    Private _ExportedChecks As New System.Collections.ArrayList
    ''' <summary>
    ''' Every processed transaction waits here until the file has been written.
    ''' </summary>
    Private _PendingChecks As New System.Collections.ArrayList

    Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal Value As TransactionList)
            _Checks = Value
            _Checks.LoadDetailList()
            Dim args As String = ""
            _Checks.ActivateFilter(args, "CheckNumber ASC", DataViewRowState.CurrentRows)
        End Set
    End Property

    Function Export()

        FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "PositivePay" & Date.Now.ToString("MMddyyyy") & ".txt")

        For Each _Check In _Checks
            Me.ExportCheckLine()
        Next

        Dim Empty As System.IO.Stream = Nothing
        Me.ExportFile(Empty)

        For Each pending As Transaction In _PendingChecks
            pending.Detail.IsExported = True
            pending.Detail.DBUpdate()
        Next

    End Function

    Private Sub ExportCheckLine()

        Dim CheckNumber As Integer = 0
        Dim PayableTo As String = ""

        ' A zero check number means both the number and the payee come from the original
        ' transaction.
        If _Check.CheckNumber = 0 Then
            Dim origTransactions As New TransactionList
            origTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
            CheckNumber = origTransactions.Item(0).CheckNumber
            PayableTo = origTransactions.Item(0).PayableTo
        Else
            CheckNumber = _Check.CheckNumber
            PayableTo = _Check.PayableTo
        End If

        ' Duplicates by cheque number get no line but are still marked exported once the file is written.
        If _ExportedChecks.Contains(CheckNumber) = False Then
            _ExportedChecks.Add(CheckNumber)
            If _Check.IsVoided = True OrElse _Check.Type = Transaction.TransactionType.CheckVoid Then
                _FileContents.Append("V,")
            Else
                _FileContents.Append("I,")
            End If
            _FileContents.Append("" & GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, _Check.BankAccountID).AccountNumber.ToString.PadLeft(10, "0") & ",")
            _FileContents.Append("" & CheckNumber.ToString.PadLeft(10, "0") & ",")
            _FileContents.Append("" & _Check.WriteAmount.ToString.PadLeft(10, "0") & ",")
            ' The date field is the posting date with a four-digit year, for example 03052024.
            _FileContents.Append("" & _Check.DatePosted.ToString("MMddyyyy") & ",")
            ' Standard CSV quoting: a payee containing a comma, quote or line break is wrapped in
            ' quotes with its inner quotes doubled. For example, A, "B" becomes "A, ""B""".
            If PayableTo IsNot Nothing AndAlso PayableTo.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                PayableTo = """" & PayableTo.Replace("""", """""") & """"
            End If
            _FileContents.Append(PayableTo)
            _FileContents.Append(vbNewLine)
        End If

        ' Queued whether or not a line was written above.
        _PendingChecks.Add(_Check)

    End Sub

End Class
