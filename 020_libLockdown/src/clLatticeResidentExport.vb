''' <summary>
''' The resident roster for the Lattice phone system: a header line, then one comma-separated line
''' per resident with the phone system's resident ID, last, first and middle name, birthday, location
''' and whether the account is active, written to FileName. Type chooses the active residents or all.
''' </summary>
Public Class clLatticeResidentExport
    Inherits TFFileFromString

    Public Enum ResidentListTypes
        ActiveOnly
        All
    End Enum

    Public Property Type As ResidentListTypes = ResidentListTypes.ActiveOnly

    Public Sub Export()
        Dim Residents As New FinancialEntityList
        If Type = ResidentListTypes.ActiveOnly Then
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Else
            Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        End If
        Delimiter = ","
        _FileContents.Append("ResidentID,LastName,FirstName,MiddleName,Birthday,Location,Active" & vbCrLf)
        For Each Resident As FinancialEntity In Residents
            AddExportField(Resident.PhoneInterfaceResidentID)
            AddExportField(Resident.LastName)
            AddExportField(Resident.FirstName)
            AddExportField(Resident.MiddleName)
            AddExportField(Resident.Birthday.ToString("MM/dd/yyyy"))
            AddExportField(Resident.Location1)
            AddExportField(If(Resident.IsActive, "1", "0"))
            AddNewLine(False)
        Next
        ExportFile()
    End Sub
End Class
