' Sets residents' balances from a semicolon-delimited file of resident ID, name and dollar
' balance. Each line finds or creates the resident and computes, in cents, the file balance minus
' the chosen current balance. It posts that difference as a cash receipt and, for savings kinds,
' transfers the same amount to savings. For savings kinds, BeforeImport first points the global
' cash drawer at the configured savings drawer, whose bank account the transfers use.
Imports clDatabase

Public Class WVInmateBalanceImport
    Inherits TFFileFromString

    Enum WVImport
        ResidentID = 0
        ResidentName
        Balance
    End Enum

    Public Enum BalanceType
        Primary
        Savings
        VolSavings
    End Enum

    Private Structure ImportLine
        Dim ResidentID As String
        Dim FirstName As String
        Dim LastName As String
        Dim MiddleName As String
        Dim Balance As String
    End Structure

    ''' <summary>
    ''' Chooses which balance is compared and whether the difference is moved to savings; it must be
    ''' set before importing.
    ''' </summary>
    Public BalanceImport As BalanceType
    Public CashDrawers As New CashDrawerList

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim db As Database = GlobalSettings.Database
        Dim LineData As ImportLine
        Dim Residents As New FinancialEntityList
        Dim Resident As FinancialEntity
        Dim ImportDelta As Long
        Dim ImportBalance As Double

        LineData = ParseWVImportLine(Line, LineNumber)

        Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.ResidentID.Trim)

        If Residents.Count < 1 Then
            Resident = Residents.NewEntity
            Resident.ResidentIDString = LineData.ResidentID
            Resident.LastName = LineData.LastName
            Resident.FirstName = LineData.FirstName
            Resident.MiddleName = LineData.MiddleName
            Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Else
            Resident = Residents(0)
        End If

        ' Subtract Account Balance
        ImportBalance = CDbl(LineData.Balance.Trim(New Char() {CChar("$")}))

        ' A new resident is opened with zero before the difference is taken, so its whole file
        ' balance becomes the difference.
        If Resident.IsNew Then
            Resident.OpenEntity(db, 0, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, Date.Now, Date.Now)
        End If

        If BalanceImport = BalanceType.Primary Then
            ' For example, a file balance of 12.50 against a primary balance of 1000 cents gives
            ' 1250 - 1000 = 250. If the current balance is higher, the difference is negative and
            ' posts as a negative receipt.
            ImportDelta = CLng(ImportBalance * 100 - Resident.GetPrimaryAccountBalance)
        ElseIf BalanceImport = BalanceType.Savings Then
            ImportDelta = CLng(ImportBalance * 100 - Resident.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Savings, Resident.PrimaryBankAccountID))
        ElseIf BalanceImport = BalanceType.VolSavings Then
            ImportDelta = CLng(ImportBalance * 100 - Resident.GetResidentAccountBalance(ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, Resident.PrimaryBankAccountID))
        End If

        ' A nonzero Long converts to True, so a resident already at the file balance gets no
        ' transaction.
        If ImportDelta Then
            ' Write Transaction
            Resident.CashReceipt(db, Nothing, ImportDelta, Resident.Comment, Transaction.AddTypeEnum.Import, DateNow, DateNow)
            ' The receipt is posted first and then moved by the same amount into savings or
            ' secondary savings.
            If BalanceImport = BalanceType.Savings Then
                Resident.TransferToSavings(db, Nothing, ImportDelta, "Imported Savings", True, DateNow, DateNow, "", 0, 0, GlobalSettings.CashDrawer.BankAccountID, False)
            ElseIf BalanceImport = BalanceType.VolSavings Then
                Resident.TransferToSavings(db, Nothing, ImportDelta, "Imported Voluntary Savings", True, DateNow, DateNow, "", 0, 0, GlobalSettings.CashDrawer.BankAccountID, False, ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary)
            End If
        End If
    End Function
    Private Function ParseWVImportLine(Line As String, LineNumber As Integer) As ImportLine
        Dim split() As String
        Dim ParsedLine As ImportLine
        Dim NameArray() As String
        ' The name field is split on single spaces: "DOE, JOHN A" gives last DOE, first JOHN,
        ' middle A. Double spaces leave empty tokens, which blank the following names, and an
        ' empty name gives UNKNOWN.
        split = Line.Split(New Char() {CChar(";")})
        ParsedLine.ResidentID = split(WVImport.ResidentID).Trim
        ParsedLine.Balance = split(WVImport.Balance).Trim
        NameArray = split(WVImport.ResidentName).Split(New Char() {CChar(" ")})
        If NameArray.Length > 0 AndAlso NameArray(0).Trim.Length > 0 Then
            ParsedLine.LastName = NameArray(0).Trim(New Char() {CChar(",")})
        Else
            ParsedLine.LastName = "UNKNOWN"
        End If
        If NameArray.Length > 1 AndAlso NameArray(1).Trim.Length > 0 Then
            ParsedLine.FirstName = NameArray(1).Trim
        Else
            ParsedLine.FirstName = ""
        End If
        If NameArray.Length > 2 AndAlso NameArray(2).Trim.Length > 0 Then
            ParsedLine.MiddleName = NameArray(2).Trim
        Else
            ParsedLine.MiddleName = ""
        End If
        Return ParsedLine
    End Function
    Protected Overrides Function BeforeImport() As String
        ' OK, I want the action created by the import to use the INBALANCE drawer
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.All)
        ' Or is not short-circuiting, but both sides are plain comparisons, so this only picks the
        ' savings drawer for either savings kind.
        If BalanceImport = BalanceType.Savings Or BalanceImport = BalanceType.VolSavings Then
            GlobalSettings.CashDrawer = CashDrawers.Find(CashDrawerList.FindEnum.ByID, GlobalSettings.UserOptions.SavingsCashDrawerID)
        End If
    End Function
End Class

'WV2423
