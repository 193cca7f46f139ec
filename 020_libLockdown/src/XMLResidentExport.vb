''' <summary>
''' Writes the active residents to Residents.xml in the resident XML export folder: one Resident
''' element each with the resident ID, booking ID, names, birthday, gender, location and balance in
''' cents. RunResidentXMLExport returns the path written.
''' </summary>
Public Class XMLResidentExport

    Public Shared Function RunResidentXMLExport() As String
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Dim Folder As String = GlobalSettings.UserOptions.ResidentXMLExportFolder
        If Not IO.Directory.Exists(Folder) Then IO.Directory.CreateDirectory(Folder)
        Dim Path As String = IO.Path.Combine(Folder, "Residents.xml")
        Dim Settings As New Xml.XmlWriterSettings With {.Indent = True}
        Using w As Xml.XmlWriter = Xml.XmlWriter.Create(Path, Settings)
            w.WriteStartElement("Residents")
            For Each Resident As FinancialEntity In Residents
                w.WriteStartElement("Resident")
                w.WriteElementString("ResidentID", Resident.ResidentIDString)
                w.WriteElementString("BookingID", Resident.BookingID)
                w.WriteElementString("LastName", Resident.LastName)
                w.WriteElementString("FirstName", Resident.FirstName)
                w.WriteElementString("MiddleName", Resident.MiddleName)
                w.WriteElementString("Birthday", Resident.Birthday.ToString("yyyy-MM-dd"))
                w.WriteElementString("Gender", Resident.Gender)
                w.WriteElementString("Location", Resident.Location1)
                w.WriteElementString("Balance", Resident.GetPrimaryAccountBalance().ToString)
                w.WriteEndElement()
            Next
            w.WriteEndElement()
        End Using
        Return Path
    End Function
End Class
