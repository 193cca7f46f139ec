''' <summary>
''' Writes PositivePay.txt in the station's site folder with one "check number;amount" line, ended
''' by CR LF, for each check that is neither cleared nor voided. Export calls BeforeExport first
''' because ExportFile needs the file name it sets.
''' </summary>
Public Class clPositivePay
    Inherits libLockdown.TFFileFromString


    Private _Transactions As New TransactionList
    Private _Transaction As Transaction

    Public Sub Export()
        BeforeExport()
        _Transactions.DBFind(True, libLockdown.TransactionList.DBFindEnum.AllChecks)
        _Transactions.ActivateFilter("IsCleared=0 and IsVoided=0", "")

        For Each _Transaction In Me._Transactions
            _FileContents.Append(StripSemiColon(_Transaction.CheckNumber) & ";")
            _FileContents.Append(StripSemiColon(_Transaction.WriteAmount) & vbCrLf)
        Next
        ExportFile(Nothing)

    End Sub

    Private Sub BeforeExport()
        FileName = Globals.GlobalSettings.StationConfig.SiteFolder & "\PositivePay.txt"

    End Sub

End Class
'Namespace liblockdown
