''' <summary>
''' The transaction history for the SMART Pod kiosks: a header line, then one comma-separated line
''' per transaction of an active resident written since the last history export (or in the last
''' day, the first time), with the resident ID, transaction ID, date, type, amount in dollars and
''' comment, written to TransactionHistory_yyyyMMddHHmmss.csv in the kiosk history folder.
''' </summary>
Public Class SMARTPodKioskTransactionHistoryCSVExport
    Inherits TFFileFromString

    Public Sub Export()
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Dim Since As Date = GlobalSettings.UserOptions.LastSMARTPodKioskTransactionHistoryExport
        If Since < Date.Now.AddYears(-1) Then Since = Date.Now.AddDays(-1)
        Dim History As New TransactionList
        History.DBFind(True, TransactionList.DBFindEnum.TransactionsByTypeEntityDate, 0, 0, Since, Date.Now)
        Delimiter = ","
        _FileContents.Append("ResidentID,TransactionID,Date,Type,Amount,Comment" & vbCrLf)
        For Each t As Transaction In History
            Dim Resident As FinancialEntity = Residents.Find(t.PrimaryEntityID)
            If Resident Is Nothing Then Continue For
            AddExportField(Resident.ResidentIDString)
            AddExportField(t.TransactionID.ToString)
            AddExportField(t.DateWritten.ToString("MM/dd/yyyy HH:mm:ss"))
            AddExportField(t.Type.ToString)
            AddExportField((t.WriteAmount / 100D).ToString("0.00"))
            AddExportField(t.CommentOrig, True)
            AddNewLine(False)
        Next
        FileName = IO.Path.Combine(GlobalSettings.UserOptions.SMARTPodKioskTransactionHistoryFolder, "TransactionHistory_" & Date.Now.ToString("yyyyMMddHHmmss") & ".csv")
        ExportFile()
    End Sub
End Class
