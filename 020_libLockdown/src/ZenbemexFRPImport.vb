' Imports FRP debt records from a delimited text file by overriding the BeforeImport,
' ProcessImportLine and AfterImport hooks of TFFileFromString. BeforeImport loads all tags. Each
' line is then split into columns, its debt number checked, and the debt recorded once per debt
' number as a monthly bill from the "FRP" site fund to the resident, with the resident or tag
' created when missing. AfterImport raises ImportComplete.
Imports System.Text.RegularExpressions
Public Class ZenbemexFRPImport
    Inherits TFFileFromString
    Private _Residents As New FinancialEntityList
    Private _Tags As New TagList
    ''' <summary>
    ''' Debt numbers already billed by this instance are kept here across lines, so a repeated debt
    ''' number in the file creates only one bill.
    ''' </summary>
    Private _DebtHash As New Hashtable
    ''' <summary>
    ''' These are zero-based column positions in the split line.
    ''' </summary>
    Public Enum FRPLine
        InmateName = 0
        InmateID = 1
        Tag = 15
        DebtNumber = 18
        DebtBalance = 21
        Mamount = 29
        CaseNumber = 24
    End Enum
    Private Structure ImportLine
        Dim Tag As String
        Dim DebtNumber As String
        Dim DebtBalance As String
        Dim minAmount As String
        Dim InmateID As String
        Dim Name As String
        Dim CaseNumber As String
    End Structure
    Protected Overrides Function BeforeImport() As String

        ' Tags are loaded once so each line can find its tag by filtering in memory.
        _Tags.DBFind(TagList.DBFindEnum.All)

    End Function

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim _FinancialEntity As FinancialEntity

        Dim _ContactList As New ContactList
        Dim _Contact As Contact
        Dim sNames As String()
        Dim sDelimiter As String
        Dim Errors As String = ""

        Dim _Tag As Tag
        Dim sFirstName, sLastName, sMiddleName, sSurname As String

        Dim ParsedLine = ParseFRPImportLine(Line, LineNumber)

        ' The bill's counterparty is the site fund named "FRP". If it is missing, the check below
        ' throws for every line.
        Dim BankAccount As FinancialEntity = GlobalSettings.SiteFunds.Find(FinancialEntityList.FindEnum.ByName, "FRP")

        ' Lines whose debt number is non-numeric, zero or negative stop with an exception. A debt
        ' number already billed makes the line do nothing.
        If (IsNumeric(ParsedLine.DebtNumber)) AndAlso CDbl(ParsedLine.DebtNumber) > 0 Then
            If Not _DebtHash.Contains(ParsedLine.DebtNumber) Then

                ' Single quotes are doubled for the filter expression, so O'Neil becomes O''Neil.
                _Tags.ActivateFilter("Name='" & ParsedLine.Tag.Replace("'", "''") & "'")
                If _Tags.Count > 0 Then
                    _Tag = _Tags.Item(0)
                ElseIf _Tags.Count = 0 Then
                    _Tag = _Tags.NewTag
                    _Tag.IsActive = True
                    _Tag.Name = ParsedLine.Tag
                    _Tag.DBNew()
                End If


                Dim lineh = ParseFRPImportLine(Line, LineNumber)
                'Check for Resident
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, lineh.InmateID)
                If _Residents.Count > 0 Then
                    _FinancialEntity = _Residents.Item(0)
                Else

                    _FinancialEntity = _Residents.NewEntity

                    ' The name must contain a comma. "SMITH JR, JOHN ALLEN" gives last name SMITH
                    ' and surname JR. The leading space after the comma makes the first split
                    ' element empty, so index 1 is JOHN and index 2 is ALLEN.
                    sDelimiter = ","
                    sNames = lineh.Name.Split(sDelimiter)
                    Dim _sNames1 = sNames(0).Split()
                    sLastName = _sNames1(0)
                    If _sNames1.Length > 1 Then
                        sSurname = _sNames1(1)
                    End If
                    Dim _sNames2 = sNames(1).Split()
                    If _sNames2.Length > 1 Then
                        sFirstName = _sNames2(1)
                    End If
                    If _sNames2.Length > 2 Then
                        sMiddleName = _sNames2(2)
                    End If
                    If sFirstName IsNot Nothing Then _FinancialEntity.FirstName = sFirstName.Trim
                    If sLastName IsNot Nothing Then _FinancialEntity.LastName = sLastName.Trim
                    If sMiddleName IsNot Nothing Then _FinancialEntity.MiddleName = sMiddleName.Trim
                    If sSurname IsNot Nothing Then _FinancialEntity.SurName = sSurname.Trim

                    _FinancialEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    _FinancialEntity.ResidentIDString = lineh.InmateID
                    ' A resident created here opens with a zero balance and is then released.
                    _FinancialEntity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "")

                    'Release Resident
                    _FinancialEntity.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Released)

                End If
                If _FinancialEntity IsNot Nothing AndAlso BankAccount IsNot Nothing AndAlso _Tag IsNot Nothing Then
                    ' The bill starts on the first of the current month and repeats monthly until
                    ' the debt balance is billed. The amount and the debt balance are both in cents.
                    _FinancialEntity.AutoTransaction(BankAccount, lineh.minAmount, False, "FRP Debt #" & lineh.DebtNumber & " Case#" & lineh.CaseNumber, Transaction.TransactionType.Bill, New Date(Date.Now.Year, Date.Now.Month, 1), Date.Now.AddYears(60), DayOfWeek.Sunday, AutoTransaction.PeriodTypeEnum.Monthly, _Tag.TagID, lineh.DebtBalance, AutoTransaction.ProcessingMethods.ByTotalAmount)
                    ' The debt number is recorded only after the bill is created, so a line that
                    ' throws earlier leaves it unrecorded.
                    _DebtHash.Add(lineh.DebtNumber, 1)
                Else
                    Throw New Exception("Missing critical information on line " & CStr(LineNumber) & "!")
                End If
            End If
        Else
            Throw New Exception("Debt number was either non-numeric or zero on line " & CStr(LineNumber) & ".")
        End If


    End Function

    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()

    End Function

    Private Function ParseFRPImportLine(Line As String, LineNumber As Integer) As ImportLine
        Dim r As ImportLine

        ' The pattern splits only on commas followed by an even number of quotes, so commas inside
        ' quoted fields stay. For example, "DOE, JOHN",123 splits into two fields.
        Dim pattern As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"

        Dim rgx As New Regex(pattern)

        Dim rgxLineArray As String() = rgx.Split(Line)

        r.InmateID = rgxLineArray(FRPLine.InmateID).Trim(""""c).Trim
        ' Amounts are scaled by 100 and kept as strings, so "25.00" becomes 2500.
        r.minAmount = (CDbl(rgxLineArray(FRPLine.Mamount).Trim(""""c).Trim) * 100)
        r.DebtBalance = CDbl(rgxLineArray(FRPLine.DebtBalance).Trim(""""c).Trim) * 100

        r.DebtNumber = rgxLineArray(FRPLine.DebtNumber).Trim(""""c).Trim
        ' "FRP" and "FPR" are removed from the tag text, so "FRP FINE" becomes "FINE".
        r.Tag = rgxLineArray(FRPLine.Tag).Replace("FRP", "").Replace("FPR", "").Trim(""""c).Trim
        r.Name = rgxLineArray(FRPLine.InmateName).Trim(""""c).Trim
        r.CaseNumber = rgxLineArray(FRPLine.CaseNumber).Trim(""""c).Trim
        Return r
    End Function
    Public Event ImportComplete()

End Class
