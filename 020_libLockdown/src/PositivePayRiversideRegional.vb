' Produces a fixed-width positive pay file. It has a header carrying the check count and total
' amount, then one line per issued or reissued check, with voids resolved to their original check.
' Export sets _BankAccount before calling ExportHeader, which needs it. ExportHeader counts and
' totals every transaction in _Checks, voids included. Depending on the manual export option, the
' file is written directly or through the shared-folder path.
Imports System.IO

Public Class PositivePayRiversideRegional
    Inherits TFFileFromString

    Private _BankAccount As BankAccount
    Private _NumberOfChecks As Integer = 0
    ''' <summary>
    ''' Accumulates WriteAmount for the header total.
    ''' </summary>
    Private _TotalCheckAmount As Long = 0
    Private _Checks As New TransactionList
    Private _Check As Transaction

    Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal Value As TransactionList)
            _Checks = Value
        End Set
    End Property

    Sub ExportHeader()
        For Each _Check In _Checks
            _TotalCheckAmount += _Check.WriteAmount
            _NumberOfChecks += 1
        Next
        _FileContents.Append("RECONCILIATIONHEADER")
        ' Area codes longer than four characters are cut to the first four.
        If GlobalSettings.UserOptions.PositivePayRiversideRegionalAreaCode().Length > 4 Then
            _FileContents.Append(GlobalSettings.UserOptions.PositivePayRiversideRegionalAreaCode().Substring(0, 4))
        Else
            _FileContents.Append(GlobalSettings.UserOptions.PositivePayRiversideRegionalAreaCode())
        End If
        ' After the 20-character literal and the area code, the header has account (13), total
        ' (12), count (5) and 26 spaces. For example, three checks totaling 1500 give 000000001500
        ' and 00003.
        _FileContents.Append(_BankAccount.AccountNumber.ToString.PadLeft(13, "0"))
        _FileContents.Append(_TotalCheckAmount.ToString.PadLeft(12, "0"))
        _FileContents.Append(_NumberOfChecks.ToString.PadLeft(5, "0"))
        _FileContents.Append("".PadLeft(26, " "))
        _FileContents.Append(vbNewLine)
    End Sub

    Sub Export()

        _BankAccount = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, GlobalSettings.CashDrawer.BankAccountID)

        If _Checks IsNot Nothing Then
            _FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "PositivePayLANDAVEL.fun")
            ' The shared-document name uses the [SiteFolder] token in place of the local folder.
            _SharedDocumentFileName = System.IO.Path.Combine("[SiteFolder]", "PositivePayLANDAVEL.fun")
            Me.ExportHeader()

            Dim transactionListCheckVoid As TransactionList
            For Each _Check In _Checks
                If _Check.Type = Transaction.TransactionType.CheckVoid Then
                    'Is the original check in the export list?
                    If _Checks.Find(_Check.OrigTransactionID) Is Nothing Then
                        transactionListCheckVoid = New TransactionList
                        transactionListCheckVoid.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
                        _Check = transactionListCheckVoid.Item(0)
                    End If
                End If
                ' Only Check and CheckReissue rows are written; every other type is skipped.
                If _Check.Type = Transaction.TransactionType.CheckReissue OrElse _Check.Type = Transaction.TransactionType.Check Then
                    _FileContents.Append(_BankAccount.AccountNumber.ToString.PadLeft(13, "0"))
                    _FileContents.Append(_Check.CheckNumber.ToString.PadLeft(10, "0"))
                    _FileContents.Append(_Check.WriteAmount.ToString.PadLeft(10, "0"))
                    _FileContents.Append(_Check.DateWritten.ToString("yyyyMMdd"))
                    If _Check.IsVoided OrElse _Check.Type = Transaction.TransactionType.CheckVoid Then
                        _FileContents.Append("V")
                    Else
                        _FileContents.Append(" ")
                    End If
                    ' The payee is a fixed 30-character field, cut or right-padded. Each detail
                    ' line is 13+10+10+8+1+30+8 = 80 characters.
                    If _Check.PayableTo.Length > 30 Then
                        _FileContents.Append(_Check.PayableTo.Substring(0, 30))
                    Else
                        _FileContents.Append(_Check.PayableTo.PadRight(30))
                    End If
                    _FileContents.Append(StrDup(8, " "))
                    _FileContents.Append(vbNewLine)
                End If
            Next
            ' With manual export the file is always written; otherwise
            ' ExportFileIfAllowSharedFolders decides.
            If GlobalSettings.UserOptions.PositivePayManualExport Then
                Dim empty As IO.Stream = Nothing
                Me.ExportFile(empty)
            Else
                Dim empty As IO.Stream = Nothing
                Me.ExportFileIfAllowSharedFolders(empty)
            End If
        End If
    End Sub
End Class
