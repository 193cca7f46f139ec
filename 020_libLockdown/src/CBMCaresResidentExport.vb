''' <summary>
''' The resident roster for CBM Cares: a header line, then one comma-separated line per active
''' resident with the resident ID, booking ID, last, first and middle name, birthday, gender,
''' location and whether the account is active, written to FileName.
''' </summary>
Public Class CBMCaresResidentExport
    Inherits TFFileFromString

    Public Sub Export()
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Delimiter = ","
        _FileContents.Append("ResidentID,BookingID,LastName,FirstName,MiddleName,Birthday,Gender,Location,Active" & vbCrLf)
        For Each Resident As FinancialEntity In Residents
            AddExportField(Resident.ResidentIDString)
            AddExportField(Resident.BookingID)
            AddExportField(Resident.LastName)
            AddExportField(Resident.FirstName)
            AddExportField(Resident.MiddleName)
            AddExportField(Resident.Birthday.ToString("MM/dd/yyyy"))
            AddExportField(Resident.Gender)
            AddExportField(Resident.Location1)
            AddExportField(If(Resident.IsActive, "Y", "N"))
            AddNewLine(False)
        Next
        ExportFile()
    End Sub
End Class
