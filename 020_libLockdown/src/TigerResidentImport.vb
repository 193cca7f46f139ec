' Imports a semicolon-separated resident balance file, creating or updating one resident per data
' line. Each line is parsed into an ImportLine, the resident is looked up by trimmed ID string,
' name, status, location and book-in date are copied onto it, and its primary balance is brought
' to the imported figure. New residents open with that figure as their starting amount; existing
' ones get a cash receipt for the difference.
Imports clDatabase
Public Class TigerResidentImport
    Inherits TFFileFromString

    Private _Transactions As libLockdown.TransactionList
    Private _Residents As libLockdown.FinancialEntityList = New libLockdown.FinancialEntityList
    Private _Line As ImportLine


    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim AcctName As String = ""
        Dim Balance As Integer = 0

        ' Lines numbered 0 and 1 and empty lines are skipped without changing anything.
        If LineNumber < 2 Or Line.Length = 0 Then Return Nothing

        Dim ImportLine As ImportLine = ParseAlriVoTransLine(Line, LineNumber)
        If IsNumeric(ImportLine.Balance) = False Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric balance.")


        ' _Residents is reused for every line; a zero count after this lookup means no resident
        ' has this ID yet, so a new entity is created, otherwise the first match is updated.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportLine.InmateID.Trim)
        Dim Resident As FinancialEntity
        If _Residents.Count < 1 Then
            Resident = _Residents.NewEntity
        Else
            Resident = _Residents.Item(0)
        End If

        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.Comment = "IMPORTED " & modMisc.DateNow.ToLongDateString

        ' Name must contain a comma. For "DOE JR, JOHN A" the part before it splits on spaces into
        ' DOE (last name) and JR (surname), while " JOHN A" splits into an empty string, JOHN and
        ' A, which is why the first name comes from index 1 and the middle name from index 2.
        Dim NameParts As String() = Split(ImportLine.Name, ",")
        Dim LastNameParts As String() = Split(NameParts(0))
        Dim LastName As String = LastNameParts(0)
        Dim SurNme As String
        If LastNameParts.Length > 1 Then SurNme = LastNameParts(1)


        Dim FirstNameParts As String() = Split(NameParts(1))
        Dim FirstName As String
        Dim MiddleName As String

        If FirstNameParts.Length > 1 Then FirstName = FirstNameParts(1)
        If FirstNameParts.Length > 2 Then MiddleName = FirstNameParts(2)

        If FirstName IsNot Nothing Then Resident.FirstName = FirstName.Trim
        If LastName IsNot Nothing Then Resident.LastName = LastName.Trim
        If MiddleName IsNot Nothing Then Resident.MiddleName = MiddleName.Trim
        If SurNme IsNot Nothing Then Resident.SurName = SurNme.Trim

        Resident.Gender = "M"
        ' Set only for an existing resident stored as inactive whose line is active; it triggers
        ' ReopenEntity after the update.
        Dim WasInactive As Boolean = False
        If Not Resident.IsNew Then
            If Resident.IsActive = False Then
                If ImportLine.IsActive = True Then WasInactive = True
            End If
        End If

        Resident.IsActive = ImportLine.IsActive
        Resident.PrivilegeLevel = 5
        Resident.Location1 = ImportLine.Location.Trim
        Resident.ResidentIDString = ImportLine.InmateID.Trim
        If ImportLine.BookinDate <> Date.MinValue Then Resident.BookInDate = ImportLine.BookinDate

        Balance = ImportLine.Balance
        If Resident.IsNew Then
            Resident.OpenEntity(Globals.GlobalSettings.Database, Balance, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE")
            If Not ImportLine.IsActive Then Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Deactivated, Resident.Name)
        Else

            Resident.DBUpdate()
            If WasInactive Then Resident.ReopenEntity()
            ' Posting the difference makes the primary balance end at the imported figure:
            ' importing 1250 over a current 1000 posts 250, importing 700 posts -300, and equal
            ' values post nothing.
            Dim BalanceDifference As Long = (Balance - Resident.GetPrimaryAccountBalance)
            If BalanceDifference <> 0 Then
                Resident.CashReceipt(GlobalSettings.Database, Nothing, BalanceDifference, Resident.Comment, Transaction.AddTypeEnum.Import, modMisc.DateNow, modMisc.DateNow)
            End If
        End If

        Return Nothing


    End Function

    Protected Overrides Function BeforeImport() As String
        Return Nothing
    End Function

#Region "Events"
    Public Event ImportComplete()


    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function
#End Region

#Region "Private Functions"

#Region "Parsers"

    Private Structure ImportLine
        Public InmateID As String
        Public IsActive As Boolean
        Public Name As String
        Public Location As String
        Public BalanceWithDebt As String
        Public Balance As String
        Public BookinDate As Date

    End Structure

    Private Function ParseAlriVoTransLine(Line As String, LineNumber As Integer) As ImportLine
        Dim LineParts As String() = Line.Split(";")

        Dim ImportLine As New ImportLine

        ImportLine.InmateID = LineParts(NewFormatResidentInfoLineFormat.InmateID)
        ' An asterisk in field 1 marks the resident inactive; any other value means active.
        If LineParts(NewFormatResidentInfoLineFormat.IsActive) = "*" Then
            ImportLine.IsActive = False
        Else
            ImportLine.IsActive = True
        End If
        ImportLine.Name = LineParts(NewFormatResidentInfoLineFormat.Name)
        ImportLine.Location = LineParts(NewFormatResidentInfoLineFormat.Location)
        ' The balance text is multiplied by 100 and stored back as text, so 12.50 becomes 1250,
        ' the whole number ProcessImportLine later converts to Integer.
        ImportLine.Balance = LineParts(NewFormatResidentInfoLineFormat.Balance) * 100
        ImportLine.BalanceWithDebt = LineParts(NewFormatResidentInfoLineFormat.BalanceWithDebt) * 100

        ' The book-in date in field 6 is optional and is taken only when present and parseable;
        ' otherwise BookinDate stays Date.MinValue and the resident's date is left as it was.
        If LineParts.Length > 6 Then
            If IsDate(LineParts(NewFormatResidentInfoLineFormat.DateBooked)) Then ImportLine.BookinDate = LineParts(NewFormatResidentInfoLineFormat.DateBooked)
        End If


        Return ImportLine
    End Function

    Public Enum NewFormatResidentInfoLineFormat
        InmateID
        IsActive
        Name
        Location
        BalanceWithDebt
        Balance
        DateBooked
    End Enum
#End Region

#End Region

End Class
