' Posts dated deposits from a semicolon-delimited grid. The header row gives a date for each
' column, and each later row starts with a numeric resident ID followed by amounts under those
' dates. Each amount is posted as a cash receipt dated by its column and, for savings types,
' transferred to savings. Residents not found are opened as UNKNOWN, and BeforeImport switches to
' the savings cash drawer for savings types.
Imports clDatabase

Public Class WVInmateDepositImport
    Inherits TFFileFromString

    Private DateIndexes As New ArrayList

    Private _Residents As New FinancialEntityList
    Private CashDrawers As New CashDrawerList

    Public Type As BalanceType

    Public Enum BalanceType
        Primary
        Savings
        VolSavings
    End Enum


    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        If LineNumber = 1 Then 'header
            ParseHeader(Line)
        Else
            Dim ImportedLine() As String
            Dim Resident As FinancialEntity
            Dim i As Integer

            ImportedLine = Line.Split(New Char() {CChar(";")})
            ' Rows whose first cell is not numeric, such as blank or total rows, are skipped.
            If IsNumeric(ImportedLine(0)) Then
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportedLine(0))
                If _Residents.Count = 0 Then
                    Resident = _Residents.NewEntity
                    Resident.ResidentIDString = ImportedLine(0)
                    Resident.LastName = "UNKNOWN"
                    Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "Imported from Deposit File", False, DateNow, DateNow)
                Else
                    Resident = _Residents(0)
                End If
                ' Columns run from 2 to the header's last index, so every data row needs at least
                ' as many cells as the header.
                For i = 2 To DateIndexes.Count - 1
                    ' Cells of two characters or fewer are skipped, so "$5" is ignored while
                    ' "$5.00" posts 500 cents on that column's date.
                    If ImportedLine(i).Trim.Length > 2 Then
                        Resident.CashReceipt(GlobalSettings.Database, Nothing, CLng(CDbl(ImportedLine(i).Trim(New Char() {CChar("$")})) * 100), "Imported Deposit", Transaction.AddTypeEnum.Import, CDate(DateIndexes(i)), CDate(DateIndexes(i)), "", 0, 0, True, Nothing, "", GlobalSettings.CashDrawer.CashDrawerID)
                        If Type = BalanceType.Savings Then
                            ' The transfer is dated now, not with the column's date.
                            Resident.TransferToSavings(GlobalSettings.Database, Nothing, CLng(CDbl(ImportedLine(i).Trim(New Char() {CChar("$")})) * 100), "Imported Savings", True, DateNow, DateNow, "", 0, 0, GlobalSettings.CashDrawer.BankAccountID, False)
                        ElseIf Type = BalanceType.VolSavings Then
                            Resident.TransferToSavings(GlobalSettings.Database, Nothing, CLng(CDbl(ImportedLine(i).Trim(New Char() {CChar("$")})) * 100), "Imported Voluntary Savings", True, DateNow, DateNow, "", 0, 0, GlobalSettings.CashDrawer.BankAccountID, False, ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary)
                        End If
                    End If
                Next
            End If
        End If
    End Function

    Private Sub ParseHeader(Line As String)
        Dim dates() As String = Line.Split(New Char() {CChar(";")})
        For Each strDate As String In dates
            DateIndexes.Add(strDate)
        Next
    End Sub

    Protected Overrides Function BeforeImport() As String
        ' OK, I want the action created by the import to use the INBALANCE drawer
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.All)
        If Type = BalanceType.Savings Or Type = BalanceType.VolSavings Then
            GlobalSettings.CashDrawer = CashDrawers.Find(CashDrawerList.FindEnum.ByID, GlobalSettings.UserOptions.SavingsCashDrawerID)
        End If
    End Function
End Class

'WV2423
