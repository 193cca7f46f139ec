' Imports residents from comma-separated lines, creating only residents whose ID is not yet stored
' and giving each an opening balance. ParseImportLine turns a line into an ImportLine, and
' ProcessImportLine skips short lines, the ID 999 and IDs already present. For each remaining line
' it opens the account with balance plus savings, then moves the savings part across.
Imports clDatabase.Database
Public Class clTempImportx
    Inherits TFFileFromString

    Private Structure ImportLine
        Dim ID As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim balance As Double
        Dim savings As Double
    End Structure


    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String


        Dim x As clDatabase.Database
        Dim line2parse As ImportLine
        x = Globals.GlobalSettings.Database

        Dim entities As New FinancialEntityList()
        Dim e As FinancialEntity
        line2parse = ParseImportLine(Line, LineNumber)
        ' An ID of Nothing marks a line with fewer than nine fields.
        If line2parse.ID Is Nothing Then Return Nothing

        entities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, line2parse.ID.Trim())
        If entities.Count < 1 Then
            If line2parse.ID <> "999" Then
                e = entities.NewEntity()
                e.ResidentIDString = line2parse.ID
                e.LastName = line2parse.LastName
                e.FirstName = line2parse.FirstName
                e.MiddleName = line2parse.MiddleName
                e.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

                ' Balance 12.50 and savings 3.00 open the account at 1550, then 300 is transferred
                ' to savings below.
                e.OpenEntity(x, CType((line2parse.balance + line2parse.savings) * 100, Long), Transaction.AddTypeEnum.Import, _
                    "IMPORTED BALANCE", False, _
                    Now, Now, vbNullString, 0, 0, False)

                If line2parse.savings <> 0 Then
                    e.TransferToSavings(x, Nothing, CType(line2parse.savings * 100, Long), _
                        "Savings Transfer", True, Now, Now, vbNullString, 0, 0, _
                        GlobalSettings.CashDrawer.BankAccountID, True)
                End If

            End If
        End If

    End Function
    ''' <summary>
    ''' Uses comma fields 1 (ID), 2 (last name), 3 (names), 5 (balance) and 8 (savings), and ignores
    ''' field 0. A line with fewer than nine fields returns an empty ImportLine whose ID is Nothing.
    ''' </summary>
    Private Function ParseImportLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim parse() As String
        Dim im As New ImportLine
        parse = Line.Split(",")
        If parse.Length > 8 Then
            im.ID = parse(1).Trim()
            im.LastName = parse(2)
            ' Splitting " JOHN A" on spaces gives "", JOHN and A, so the first name is JOHN and
            ' the middle name A; "JOHN A" gives only two parts, so the whole text becomes the
            ' first name.
            Dim seperated() As String = parse(3).Split(CChar(" "))
            If seperated.Length > 2 Then
                im.FirstName = seperated(1)
                im.MiddleName = seperated(2)
            Else
                im.FirstName = parse(3)
                im.MiddleName = ""

            End If
            ' Blank amounts count as 0; any other text goes through CDbl.
            im.balance = If(parse(5).Trim = "", 0, CDbl(parse(5)))
            im.savings = If(parse(8).Trim = "", 0, CDbl(parse(8)))

        End If

        Return im

    End Function

  
End Class
