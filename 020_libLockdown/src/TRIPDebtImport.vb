''' <summary>
''' The TRIP debt conversion: brings debts already certified with TRIP into Lockdown. It reads the
''' TRIP XML debt file in the form TRIPXMLDebtIO writes and reads (one Debt element each with its
''' DebtNumber, ResidentID, LastName, FirstName, MiddleName and Amount in cents); each debt is
''' billed to the debt collection fund and certified under its debt number, so later TRIP exports
''' carry it. Residents not found by resident ID are opened at a zero balance. The text returned
''' lists the debts that were left out.
''' </summary>
Public Class TRIPDebtImport
    Inherits TFFileFromString

    ''' <summary>The lines are only collected; AfterImport reads the whole document.</summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        _FileContents.AppendLine(Line)
        Return ""
    End Function

    Protected Overrides Function AfterImport() As String
        Dim Errors As New Text.StringBuilder
        Dim Funds As New FinancialEntityList
        Funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DebtCollectionFundID)
        If Funds.Count = 0 Then Throw New Exception("The TRIP debt collection fund is not set up.")
        Dim DebtFund As FinancialEntity = Funds(0)
        Dim Doc As XDocument = XDocument.Parse(_FileContents.ToString)
        For Each e As XElement In Doc.Descendants("Debt")
            Dim ResidentID As String = If(CStr(e.Element("ResidentID")), "").Trim
            Dim DebtNumber As String = If(CStr(e.Element("DebtNumber")), "").Trim
            Dim Amount As String = If(CStr(e.Element("Amount")), "").Trim
            If ResidentID.Length = 0 OrElse DebtNumber.Length = 0 OrElse Not IsNumeric(Amount) OrElse CLng(Amount) <= 0 Then
                Errors.AppendLine("Debt " & DebtNumber & " of resident " & ResidentID & " has no resident ID, debt number or amount owed.")
                Continue For
            End If
            Dim Resident As FinancialEntity = FindResident(ResidentID, e)
            Dim BillID As Long = Resident.BillInternal(, DebtFund, CLng(Amount), "IMPORTED TRIP DEBT " & DebtNumber, Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow(), DateNow())
            Dim Bill As New TransactionList
            Bill.DBFind(True, TransactionList.DBFindEnum.TransactionByID, BillID)
            If Bill.Count > 0 Then Bill(0).CertifyTRIPDebt(Bill(0), DebtNumber)
        Next
        Return Errors.ToString
    End Function

    Private Function FindResident(ByVal ResidentID As String, ByVal Debt As XElement) As FinancialEntity
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ResidentID)
        If Residents.Count > 0 Then Return Residents(0)
        Dim Resident As FinancialEntity = Residents.NewEntity
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.ResidentIDString = ResidentID
        Resident.LastName = If(CStr(Debt.Element("LastName")), "").Trim
        Resident.FirstName = If(CStr(Debt.Element("FirstName")), "").Trim
        Resident.MiddleName = If(CStr(Debt.Element("MiddleName")), "").Trim
        Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED " & DateNow(), False, DateNow(), DateNow(), "", 0, 0, False)
        Return Resident
    End Function
End Class
