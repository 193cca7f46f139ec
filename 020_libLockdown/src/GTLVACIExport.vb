''' <summary>
''' The GTL VACI debit phone roster request: one comma-separated line per resident with the phone
''' ID GTLVACIPhoneTime.GetInmateID gives (padded as that option says), last, first and middle name
''' and A for an active account or I for a closed one, written under the given file name in the
''' export path.
''' </summary>
Public Class GTLVACIExport
    Inherits TFFileFromString

    Public Sub Export(ByVal Residents As FinancialEntityList, ByVal ExportFileName As String)
        Delimiter = ","
        For Each Resident As FinancialEntity In Residents
            AddExportField(GTLVACIPhoneTime.GetInmateID(Resident))
            AddExportField(Resident.LastName)
            AddExportField(Resident.FirstName)
            AddExportField(Resident.MiddleName)
            AddExportField(If(Resident.IsActive, "A", "I"))
            AddNewLine(False)
        Next
        FileName = IO.Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath, ExportFileName)
        ExportFile()
    End Sub
End Class
