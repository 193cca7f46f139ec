Imports System.IO
Imports System.Xml
Imports libLockdown.Globals

''' <summary>
''' Writes one ICS phone-time purchase as an XML file into ICSPhoneTimeExportPath; the service's
''' ICS phone time file send uploads the folder to the vendor's "xml.in" folder.
''' </summary>
Public Class ICSPhoneTimeExport
    Public FileName As String = ""

    ''' <summary>
    ''' The purchaser is the transaction's secondary entity; the amount is written in dollars.
    ''' </summary>
    Public Sub ExportPurchaseFile(ByVal Trans As Transaction)
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Trans.SecEntityID)
        If Residents.Count = 0 Then Throw New Exception("Could not find resident " & Trans.SecEntityID & " for transaction " & Trans.TransactionID)
        Dim Resident As FinancialEntity = Residents(0)

        Dim Folder As String = Path.GetDirectoryName(FileName)
        If Folder.Length > 0 AndAlso Not Directory.Exists(Folder) Then Directory.CreateDirectory(Folder)

        Dim Settings As New XmlWriterSettings
        Settings.Indent = True
        Using w As XmlWriter = XmlWriter.Create(FileName, Settings)
            w.WriteStartDocument()
            w.WriteStartElement("PhoneTimePurchase")
            w.WriteElementString("AgencyID", GlobalSettings.UserOptions.ICSAgencyID(""))
            w.WriteElementString("InmateID", Resident.PhoneInterfaceResidentID)
            w.WriteElementString("LastName", Resident.LastName)
            w.WriteElementString("FirstName", Resident.FirstName)
            w.WriteElementString("TransactionID", Trans.TransactionID.ToString)
            w.WriteElementString("TransactionDate", Trans.DateWritten.ToString("yyyy-MM-ddTHH:mm:ss"))
            w.WriteElementString("Amount", (Trans.WriteAmount / 100).ToString("0.00", Globalization.CultureInfo.InvariantCulture))
            w.WriteEndElement()
            w.WriteEndDocument()
        End Using
    End Sub
End Class
