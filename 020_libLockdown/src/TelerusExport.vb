''' <summary>
''' Writes one pipe-delimited line per active resident: resident ID, total balance and total debt,
''' each passed through StripPipe. BeforeExport sets the file path and loads the residents, and
''' Export clears FileContents after ExportFile.
''' </summary>
Public Class TelerusExport
    Inherits TFFileFromString
    Private _Residents As New FinancialEntityList

    Private Sub BeforeExport()
        FileName = GlobalSettings.UserOptions.ICSEnforcerExportPath & "\" & "TelerusExport.txt"
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

    End Sub

    Public Sub Export()
        BeforeExport()
        For Each fe As FinancialEntity In _Residents
            _FileContents.Append(StripPipe(fe.ResidentIDString) & "|")
            _FileContents.Append(StripPipe(MoneyFormat(fe.GetTotalBalance)) & "|")
            _FileContents.Append(StripPipe(MoneyFormat(fe.GetTotalDebt)))
            _FileContents.Append(vbNewLine)
        Next
        ExportFile()
        FileContents = ""
    End Sub
End Class
