' Imports outstanding resident debts from a comma-separated file as bills. BeforeImport loads all
' residents into _Residents. Each data row is then parsed, and if its remaining amount is
' positive, CheckInmateExistence finds or creates the resident. CheckDebtFundExistence finds or
' opens a site fund named after the transaction type, and the remaining amount is billed from the
' resident to that fund. AfterImport raises ImportComplete.
Imports libLockdown.Globals
Public Class MeldarelDebtConversion
    Inherits libLockdown.TFFileFromString
    ''' <summary>
    ''' Filled once in BeforeImport with every resident. CheckInmateExistence searches it in memory
    ''' rather than querying per row.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine
    ' --------------------------------------------------------------------------------

    Private Structure ImportLine
        Public InmateID As String
        Public RegisterID As String
        Public RegisterDate As Date
        Public TransactionType As String
        Public Comment As String
        Public InmateName As String
        Public FirstName As String
        Public LastName As String
        Public MiddleName As String
        Public DebtAmount As Long
        Public AmountPaid As Long
        Public AmountLeft As Long
    End Structure
    ' --------------------------------------------------------------------------------
    Public Enum MeldarelDebtFormat
        ''' <summary>
        ''' Zero-based column positions. Debt is set to 9, so column 8 is never read, and PaidAmount
        ''' follows at 10. Cleared and LocationID are not read.
        ''' </summary>
        LocationID
        InmateID
        RegisterID
        RegisterDate
        TransactionType
        Comment
        InmateName
        Cleared
        Debt = 9
        PaidAmount
    End Enum
    ' ------------------------------------------------------------------------------------
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        ' Rows numbered below 2 are skipped.
        If LineNumber < 2 Then Exit Function
        Dim p As ImportLine = ParseMeldarelResLine(Line, LineNumber)
        ' Only a positive remainder is billed. Rows that are fully paid, overpaid or non-numeric
        ' post nothing.
        If p.AmountLeft > 0 Then
            Dim ResidentEntity As FinancialEntity = CheckInmateExistence(p)
            Dim DebtFund As FinancialEntity = CheckDebtFundExistence(p)
            ResidentEntity.BillInternal(Nothing, DebtFund, p.AmountLeft, p.Comment, Transaction.BillTypeEnum.SalesFees, 0, 0, modMisc.DateNow, modMisc.DateNow, "", 0, 0, 0, False, 0, False, False, Nothing, 0)
        End If

    End Function
    ' ------------------------------------------------------------------------------------
    Protected Overrides Function BeforeImport() As String
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function
    ' ------------------------------------------------------------------------------------

    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function
    ' ------------------------------------------------------------------------------------
    Public Event ImportComplete()
    ' ------------------------------------------------------------------------------------
    Private Function CheckInmateExistence(ByVal Parseline As ImportLine) As FinancialEntity
        ' Matches the parsed ID, which has "NM" already removed, against the resident ID strings.
        Dim ResidentEntity As FinancialEntity = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, Parseline.InmateID)
        If ResidentEntity Is Nothing Then
            ResidentEntity = _Residents.NewEntity
            ResidentEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            ResidentEntity.ResidentIDString = Parseline.InmateID
            ResidentEntity.FirstName = Parseline.FirstName
            ResidentEntity.MiddleName = Parseline.MiddleName
            ResidentEntity.LastName = Parseline.LastName
            ' The new resident is opened at zero and closed straight away. The bill in
            ' ProcessImportLine is still posted to it afterwards.
            ResidentEntity.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "Imported Resident", False, modMisc.DateNow, modMisc.DateNow, "", 0, 0, False)
            ResidentEntity.CloseEntity(Nothing)
        End If
        Return ResidentEntity
    End Function
    ' ------------------------------------------------------------------------------------
    Private Function CheckDebtFundExistence(ByVal Parseline As ImportLine) As FinancialEntity
        Dim TransEntityList As New libLockdown.FinancialEntityList
        ' The fund name must equal the transaction type, including any trailing space left by the
        ' bracket cut. A missing fund is created and opened at zero.
        Dim DebtFundEntity As FinancialEntity = GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, Parseline.TransactionType)
        If DebtFundEntity Is Nothing Then
            DebtFundEntity = GlobalSettings.SiteFunds.NewEntity
            DebtFundEntity.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
            DebtFundEntity.Name = Parseline.TransactionType
            DebtFundEntity.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", False, modMisc.DateNow, modMisc.DateNow, "", 0, 0, False)
        End If
        Return DebtFundEntity
    End Function
    ' ------------------------------------------------------------------------------------
    Private Function ParseMeldarelResLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim Parseline As New ImportLine
        ' Splits on commas outside double quotes, the same way as the balance import.
        Dim pattern As String = ",(?=(?:[^" & Chr(34) & "]*" & Chr(34) & "[^" & Chr(34) & "]*" & Chr(34) & ")*(?![^" & Chr(34) & "]*" & Chr(34) & "))"
        Dim splitLine As New Text.RegularExpressions.Regex(pattern)
        Dim Row() As String = splitLine.Split(Line)
        Parseline.RegisterID = Row(MeldarelDebtFormat.RegisterID).Trim(Chr(34)).Trim
        Parseline.TransactionType = Row(MeldarelDebtFormat.TransactionType).Trim(Chr(34))
        ' Text from the first "[" onward is cut off, so "Medical [12]" becomes "Medical " with its
        ' trailing space kept. A "[" at position 0 leaves the whole text unchanged.
        Dim i As Integer = Parseline.TransactionType.IndexOf("[")
        If i > 0 Then
            Parseline.TransactionType = Parseline.TransactionType.Substring(0, i)
        End If
        Parseline.Comment = Row(MeldarelDebtFormat.Comment).Trim(Chr(34)).Trim
        If IsNumeric(Row(MeldarelDebtFormat.Debt).Trim(Chr(34)).Trim) Then
            ' Debts are read as negative dollar values and multiplied by -100, so "-25.50" becomes
            ' 2550 cents.
            Parseline.DebtAmount = CDbl(Row(MeldarelDebtFormat.Debt).Trim(Chr(34)).Trim) * -100
        Else
            Parseline.DebtAmount = 0
        End If
        If IsNumeric(Row(MeldarelDebtFormat.PaidAmount).Trim(Chr(34)).Trim.Replace("$", "")) Then
            Parseline.AmountPaid = CDbl(Row(MeldarelDebtFormat.PaidAmount).Trim(Chr(34)).Trim.Replace("$", "")) * 100
        Else
            Parseline.AmountPaid = 0
        End If
        ' For example, a debt of 2550 with 1000 paid leaves 1550 to bill.
        Parseline.AmountLeft = Parseline.DebtAmount - Parseline.AmountPaid
        Parseline.InmateID = Row(MeldarelDebtFormat.InmateID).Trim(Chr(34)).Trim.Replace("NM", "")
        Parseline.InmateName = Row(MeldarelDebtFormat.InmateName).Trim(Chr(34)).Trim
        Parseline.MiddleName = ""
        Parseline.FirstName = ""
        Parseline.LastName = ""

        ' "Doe, John Q" gives last name Doe, first John and middle Q. Given names beyond the
        ' second are dropped. Without a comma, the whole name becomes the last name.
        Dim nameParts() As String = Parseline.InmateName.Split(","c)
        If nameParts.Length > 0 Then Parseline.LastName = nameParts(0).Trim()
        If nameParts.Length > 1 Then
            Dim givenParts() As String = nameParts(1).Trim().Split(" "c)
            If givenParts.Length > 0 Then Parseline.FirstName = givenParts(0).Trim(Chr(34)).Trim()
            If givenParts.Length > 1 Then Parseline.MiddleName = givenParts(1).Trim(Chr(34)).Trim()
        End If


        Return Parseline
    End Function
End Class
