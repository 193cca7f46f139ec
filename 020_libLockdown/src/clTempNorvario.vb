''' <summary>
''' Imports semicolon-separated resident debt lines by overriding ProcessImportLine. It creates
''' residents not yet present and bills each line's summed debt, in cents, between the resident and
''' the public Fund. ParseImportLine needs at least six fields, so shorter lines are skipped. It
''' removes the first '-', 'J' and 'R' from the ID and converts the rest to an integer, which drops
''' leading zeros; an ID lacking any of them makes Remove throw. New residents take last, first and
''' middle names from the space-split name field, with commas trimmed from the last name.
''' </summary>
Public Class clTempNorvario
    Inherits TFFileFromString

    Public Fund As FinancialEntity

    Private Structure ImportLine
        Public ID As String
        Public Name As String
        Public Debt1 As Double
        Public Debt2 As Double
        Public Debt3 As Double
        Public Debt4 As Double
    End Structure

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim mDatabase As clDatabase.Database = Globals.GlobalSettings.Database
        Dim ThisEntity As libLockdown.FinancialEntity
        Dim Entities As New FinancialEntityList
        Dim ThisImportLine As ImportLine
        Dim TotalDebt As Double

        ThisImportLine = ParseImportLine(Line, LineNumber)

        If ThisImportLine.ID Is Nothing Then
            Return Nothing
        End If

        Entities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ThisImportLine.ID)

        If Entities.Count < 1 Then
            ThisEntity = Entities.NewEntity
            ThisEntity.ResidentIDString = ThisImportLine.ID
            Dim ThisNameArray() As String
            ThisNameArray = ThisImportLine.Name.Split(" "c)
            ThisEntity.LastName = ThisNameArray(0).Trim(","c)
            If ThisNameArray.Length > 1 Then
                ThisEntity.FirstName = ThisNameArray(1)
            End If
            If ThisNameArray.Length > 2 Then
                ThisEntity.MiddleName = ThisNameArray(2)
            End If
            ThisEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            ThisEntity.OpenEntity(mDatabase, 0, Transaction.AddTypeEnum.Import, "IMPORTED " & Date.Now, False, Date.Now, Date.Now, "")
        Else
            ThisEntity = Entities.Item(0)
        End If

        If IsNumeric(ThisImportLine.Debt1) Then TotalDebt += ThisImportLine.Debt1
        If IsNumeric(ThisImportLine.Debt2) Then TotalDebt += ThisImportLine.Debt2
        If IsNumeric(ThisImportLine.Debt3) Then TotalDebt += ThisImportLine.Debt3
        If IsNumeric(ThisImportLine.Debt4) Then TotalDebt += ThisImportLine.Debt4

        If TotalDebt > 0 Then
            ThisEntity.BillInternal(Nothing, Fund, CLng(TotalDebt * 100), "Imported Debt", Transaction.BillTypeEnum.SalesFees, 0, Nothing, Date.Now, Date.Now, "", 0, 0, 0, True, 0, False, False, Nothing, 0)
        End If

        ThisEntity.DBUpdate()

        Return Nothing

    End Function

    Private Function ParseImportLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine

        Dim ReturnVal As ImportLine
        Dim ThisLineArray() As String

        ' A line with fewer than six fields returns an empty ImportLine.
        ThisLineArray = Line.Split(";"c)
        If ThisLineArray.Length > 5 Then
            Dim strID As String
            strID = ThisLineArray(0)
            strID = strID.Remove(strID.IndexOf("-"), 1)
            strID = strID.Remove(strID.IndexOf("J"), 1)
            strID = strID.Remove(strID.IndexOf("R"), 1)
            Dim longID As Integer = CInt(strID)
            strID = longID
            ReturnVal.ID = strID
            ReturnVal.Name = ThisLineArray(1)
            If IsNumeric(ThisLineArray(2)) Then ReturnVal.Debt1 = CDbl(ThisLineArray(2))
            If IsNumeric(ThisLineArray(3)) Then ReturnVal.Debt2 = CDbl(ThisLineArray(3))
            If IsNumeric(ThisLineArray(4)) Then ReturnVal.Debt3 = CDbl(ThisLineArray(4))
            If IsNumeric(ThisLineArray(5)) Then ReturnVal.Debt4 = CDbl(ThisLineArray(5))
        End If

        Return ReturnVal

    End Function

End Class
