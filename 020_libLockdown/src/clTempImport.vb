' Creates resident accounts from comma-separated import lines. ProcessImportLine parses each line
' with ParseImportLine and searches for the trimmed ID. Only when no match exists and the ID is
' not "999" does it create a resident, open the account with balance plus savings, then transfer
' the savings part.
Imports clDatabase
Public Class clTempImport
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

        Dim G As Globals = Globals.GlobalSettings
        Dim db As Database = GlobalSettings.Database
        Dim iLine As ImportLine = ParseImportLine(Line, LineNumber)
        ' ParseImportLine leaves ID as Nothing when a line has fewer than nine fields, so short
        ' lines are skipped.
        If iLine.ID Is Nothing Then Return Nothing

        Dim resList As New FinancialEntityList
        resList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, iLine.ID.Trim)

        If resList.Count < 1 Then
            If iLine.ID <> "999" Then
                Dim Person As FinancialEntity = resList.NewEntity
                Person.ResidentIDString = iLine.ID
                Person.LastName = iLine.LastName
                Person.FirstName = iLine.FirstName
                Person.MiddleName = iLine.MiddleName
                Person.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                ' Amounts are scaled by 100; balance 12.50 and savings 3 open at 1550.
                Person.OpenEntity(db, (iLine.balance + iLine.savings) * 100, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, Now, Now, "", 0, 0, False)
                If iLine.savings <> 0 Then
                    Person.TransferToSavings(db, Nothing, iLine.savings * 100, "Savings Transfer", True, Now, Now, "", 0, 0, GlobalSettings.CashDrawer.BankAccountID, True)
                End If

            End If

        End If


    End Function

    Private Function ParseImportLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine

        Dim b() As String
        Dim s() As String

        Dim r As New ImportLine

        s = Line.Split(",")

        If s.Length > 8 Then
            r.ID = s(1).Trim
            r.LastName = s(2)

            b = s(3).Split(" ")

            ' A leading space matters: " John Paul" splits into "", "John", "Paul", giving first
            ' name John and middle name Paul.
            If b.Length > 2 Then
                r.FirstName = b(1)
                r.MiddleName = b(2)
            Else
                r.FirstName = s(3)
                r.MiddleName = ""
            End If
            ' Blank amount fields count as zero.
            r.balance = If(s(5).Trim = "", 0, CDbl(s(5)))
            r.savings = If(s(8).Trim = "", 0, CDbl(s(8)))
        End If

        Return r
    End Function
End Class
