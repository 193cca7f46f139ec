''' <summary>
''' The TRIP (tax refund intercept) debt file. Export writes the debts in the list as XML to
''' FileName (TRIPDebtExport.txt in the debt export folder when no name is set): one Debt element
''' each with its debt number (the certified number, or the transaction ID before certification),
''' the transaction ID, the resident's ID, names, SSN and birthday, the amount still owed in cents
''' and the date written. Import reads the agency's reply in the same form and certifies each debt
''' it names under the debt number the agency gave; the text it returns lists the debts it could
''' not find.
''' </summary>
Public Class TRIPXMLDebtIO
    Inherits TFFileFromString

    Public Sub Export(ByVal Debts As TransactionList)
        If FileName Is Nothing OrElse FileName.Trim.Length = 0 Then
            FileName = IO.Path.Combine(GlobalSettings.UserOptions.DebtExportFolder, "TRIPDebtExport.txt")
        End If
        Dim Residents As New FinancialEntityList
        Dim Settings As New Xml.XmlWriterSettings With {.Indent = True, .OmitXmlDeclaration = False}
        Dim sw As New IO.StringWriter
        Using w As Xml.XmlWriter = Xml.XmlWriter.Create(sw, Settings)
            w.WriteStartElement("TRIPDebts")
            For Each Debt As Transaction In Debts
                Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Debt.PrimaryEntityID)
                If Residents.Count = 0 Then Continue For
                Dim Resident As FinancialEntity = Residents(0)
                Debt.LoadDetail()
                Dim DebtNumber As String = ""
                If Debt.Detail IsNot Nothing Then DebtNumber = Debt.Detail.DebtNumber
                If DebtNumber.Length = 0 Then DebtNumber = Debt.TransactionID.ToString
                w.WriteStartElement("Debt")
                w.WriteElementString("DebtNumber", DebtNumber)
                w.WriteElementString("TransactionID", Debt.TransactionID.ToString)
                w.WriteElementString("ResidentID", Resident.ResidentIDString)
                w.WriteElementString("LastName", Resident.LastName)
                w.WriteElementString("FirstName", Resident.FirstName)
                w.WriteElementString("MiddleName", Resident.MiddleName)
                w.WriteElementString("SSN", Resident.SSNString)
                w.WriteElementString("Birthday", Resident.Birthday.ToString("yyyy-MM-dd"))
                w.WriteElementString("Amount", (Debt.WriteAmount - Debt.ClrAmount).ToString)
                w.WriteElementString("DateWritten", Debt.DateWritten.ToString("yyyy-MM-dd"))
                w.WriteEndElement()
            Next
            w.WriteEndElement()
        End Using
        _FileContents.Append(sw.ToString)
        ExportFile()
    End Sub

    ''' <summary>The lines are only collected; AfterImport reads the whole document.</summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        _FileContents.AppendLine(Line)
        Return ""
    End Function

    Protected Overrides Function AfterImport() As String
        Dim Errors As New Text.StringBuilder
        Dim Doc As XDocument = XDocument.Parse(_FileContents.ToString)
        For Each e As XElement In Doc.Descendants("Debt")
            Dim ID As String = CStr(e.Element("TransactionID"))
            Dim DebtNumber As String = CStr(e.Element("DebtNumber"))
            Dim Found As New TransactionList
            If ID IsNot Nothing AndAlso IsNumeric(ID) Then Found.DBFind(True, TransactionList.DBFindEnum.TransactionByID, CLng(ID))
            If Found.Count = 0 OrElse String.IsNullOrEmpty(DebtNumber) Then
                Errors.AppendLine("Debt " & If(ID, "(no transaction ID)") & " was not found or carries no debt number.")
            Else
                Found(0).CertifyTRIPDebt(Found(0), DebtNumber.Trim)
            End If
        Next
        Return Errors.ToString
    End Function
End Class
