''' <summary>
''' The resident roster for Calrevel media sales: one comma-separated line per active resident with
''' the resident ID, last, first and middle name, location and spendable balance in dollars, written
''' to Residents_yyyyMMddHHmmss.csv in the Calrevel media sales export folder.
''' </summary>
Public Class CalrevelMediaSalesResExport
    Inherits TFFileFromString

    Public Sub Export()
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Delimiter = ","
        For Each Resident As FinancialEntity In Residents
            AddExportField(Resident.ResidentIDString)
            AddExportField(Resident.LastName)
            AddExportField(Resident.FirstName)
            AddExportField(Resident.MiddleName)
            AddExportField(Resident.Location1)
            AddExportField((Resident.GetPrimaryAccountBalance() / 100D).ToString("0.00"))
            AddNewLine(False)
        Next
        FileName = IO.Path.Combine(GlobalSettings.UserOptions.CalrevelMediaSalesExportFolder, "Residents_" & Date.Now.ToString("yyyyMMddHHmmss") & ".csv")
        ExportFile()
    End Sub
End Class
