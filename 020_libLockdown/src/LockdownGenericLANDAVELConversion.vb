''' <summary>
''' Imports residents from a semicolon-separated file, one resident per line, creating or updating
''' each one in the Lockdown database. ProcessImportLine passes each line to ParseSmartResidentLine,
''' which maps columns by LockdownGenericFormat positions into an ImportLine. It then looks for an
''' existing resident by booking ID, falls back to the resident ID, and creates a new one if neither
''' matches. Fields from the line overwrite the stored ones. A new resident opens with the file's
''' balance, while an existing one is reopened if inactive and has its balance moved to the file
''' value by a disbursement or receipt. BeforeImport does nothing and AfterImport only raises
''' ImportComplete for a listener.
''' </summary>
Public Class LockdownGenericLANDAVELConversion
    Inherits TFFileFromString

    Private _Residents As FinancialEntityList = New FinancialEntityList()
    Private _Line As LockdownGenericLANDAVELConversion.ImportLine

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim TidyLine As String = ""
        Dim NewResidentBalance As Integer = 0

        Dim Resident As FinancialEntity
        Dim ParsedLine As LockdownGenericLANDAVELConversion.ImportLine

        ' Parsing throws if the line has fewer than 15 semicolon-separated fields or a non-numeric
        ' privilege level, so a bad line stops before any lookup or save.
        ParsedLine = Me.ParseSmartResidentLine(Line, LineNumber)
        ' Balance is 0 when the sixteenth column is absent or non-numeric, which is why only
        ' positive values count as a new balance further down.
        NewResidentBalance = ParsedLine.Balance

        'Update the booking information for the resident
        If Not IsNumeric(ParsedLine.InternalBookingID) Then
            Throw New Exception("Line " & LineNumber.ToString() & " has a non-numeric internal booking ID.")
        End If

        ' Booking ID is tried first, and the resident ID string only when no booking matches;
        ' either way an existing record is reused and its BookingID and ResidentIDString are
        ' overwritten below, so a resident found by ID takes the line's booking ID.
        Me._Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, ParsedLine.InternalBookingID.Trim())
        If (Me._Residents.Count < 1) Then
            Me._Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParsedLine.InmateID.Trim())
            If (Me._Residents.Count < 1) Then
                Resident = Me._Residents.NewEntity()
            Else
                Resident = Me._Residents(0)
            End If
        Else
            Resident = Me._Residents(0)
        End If

        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

        Resident.FirstName = ParsedLine.FirstName.Trim()
        Resident.LastName = ParsedLine.LastName.Trim()
        Resident.MiddleName = ParsedLine.MiddleName.Trim()
        Resident.SurName = ParsedLine.Suffix.Trim()
        ' Only F, in any case, gives a female gender; M, a blank or any other value gives M.
        If (String.Compare(ParsedLine.Sex.Trim(), "F", True) = 0) Then
            Resident.Gender = "F"
        Else
            Resident.Gender = "M"
        End If
        ' The string is converted straight to EthnicGroupEnum, so a non-blank race must hold the
        ' enum's numeric value; a blank gives Unspecified.
        If (ParsedLine.Race.Trim().Length > 0) Then
            Resident.EthnicCode = CType(ParsedLine.Race, FinancialEntity.EthnicGroupEnum)
        Else
            Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If
        Resident.PrivilegeLevel = ParsedLine.PrivilegeLevel
        Resident.Location1 = ParsedLine.Location1.Trim()
        Resident.Location2 = ParsedLine.Location2.Trim()
        Resident.Location3 = ParsedLine.Location3.Trim()
        Resident.Location4 = ParsedLine.Location4.Trim()
        Resident.ResidentIDString = ParsedLine.InmateID.Trim()
        Resident.BookingID = ParsedLine.InternalBookingID.Trim()

        ' A blank or unparseable date is skipped, leaving an existing resident's stored date
        ' unchanged instead of clearing it.
        If IsDate(ParsedLine.BookinDate) Then
            Resident.BookInDate = CType(ParsedLine.BookinDate, DateTime)
        End If
        If IsDate(ParsedLine.DateofBirth) Then
            Resident.Birthday = CType(ParsedLine.DateofBirth, DateTime)
        End If

        ' A new resident's file balance, including 0, becomes the opening amount passed to
        ' OpenEntity.
        If (Resident.IsNew = True) Then
            Resident.OpenEntity(GlobalSettings.Database, CLng(NewResidentBalance), Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled(""), Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled(""))
        Else
            Resident.DBUpdate(Nothing)
            ' The updated fields are saved before an inactive resident is reopened.
            If (Resident.IsActive = False) Then Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled(""), GlobalSettings.UserOptions.SecondAdmitKitEnabled(""), False)

            'Update the resident balance
            ' If the balance has been updated, and we don't already have that balance reflected, update the balance
            If ((NewResidentBalance > 0) AndAlso (Resident.GetPrimaryAccountBalance() <> NewResidentBalance)) Then
                ' A zero or missing file balance never changes an existing account. Example:
                ' stored 5000 and file 3000 gives a disbursement of 2000; stored 1000 and file
                ' 3000 gives a receipt of 2000.
                If (Resident.GetPrimaryAccountBalance() > NewResidentBalance) Then
                    Resident.CashDisbursement(GlobalSettings.Database, Nothing, Resident.GetPrimaryAccountBalance() - NewResidentBalance, "Imported Balance", True, Date.Now, Date.Now, "", 0, 0, True)
                Else
                    Resident.CashReceipt(GlobalSettings.Database, Nothing, CLng(NewResidentBalance - Resident.GetPrimaryAccountBalance()), "Imported Balance", Transaction.AddTypeEnum.Import, Date.Now, Date.Now, "", 0, 0, True, Nothing, "", 0, Nothing, 0)
                End If
            End If
        End If
    End Function

    Protected Overrides Function BeforeImport() As String
    End Function
    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete() ' Allow throwing custom messages depending on implementer
    End Function
    Public Event ImportComplete()

    ''' <summary>
    ''' Zero-based positions of each field after a line is split on semicolons; Balance at 15 is the
    ''' only column allowed to be missing.
    ''' </summary>
    Public Enum LockdownGenericFormat
        InternalBookingID = 0
        InmateID = 1
        FirstName = 2
        MiddleName = 3
        LastName = 4
        Suffix = 5
        Race = 6
        Sex = 7
        DateofBirth = 8
        BookinDate = 9
        Location1 = 10
        Location2 = 11
        Location3 = 12
        Location4 = 13
        PrivilegeLevel = 14
        Balance = 15
    End Enum

    Private Structure ImportLine
        Public InternalBookingID As String
        Public InmateID As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Suffix As String
        Public Race As String
        Public Sex As String
        Public DateofBirth As String
        Public BookinDate As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
        Public PrivilegeLevel As Integer
        Public Balance As Integer
    End Structure

    ''' <summary>
    ''' Fields are returned untrimmed apart from the leading-zero strip on InmateID, and
    ''' ProcessImportLine trims them. Reading up to PrivilegeLevel at index 14 throws when the line
    ''' has fewer than 15 fields.
    ''' </summary>
    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim ReturnMe As ImportLine
        Dim LineArray() As String = Line.Split(";"c)

        'resident lines
        ReturnMe.InternalBookingID = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.InternalBookingID)
        ' Zeroes in front of the offender ID are trimmed by the import.
        ReturnMe.InmateID = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.InmateID).TrimStart("0"c)
        ReturnMe.LastName = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.LastName)
        ReturnMe.FirstName = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.FirstName)
        ReturnMe.MiddleName = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.MiddleName)
        ReturnMe.Suffix = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.Suffix)
        ReturnMe.Race = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.Race)
        ReturnMe.Sex = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.Sex)
        ReturnMe.DateofBirth = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.DateofBirth)
        ReturnMe.BookinDate = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.BookinDate)
        ReturnMe.Location1 = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.Location1)
        ReturnMe.Location2 = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.Location2)
        ReturnMe.Location3 = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.Location3)
        ReturnMe.Location4 = LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.Location4)

        ' A blank privilege level defaults to 5; a numeric one is kept as given.
        If (LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.PrivilegeLevel).Length = 0) Then
            ReturnMe.PrivilegeLevel = 5
        ElseIf (IsNumeric(LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.PrivilegeLevel))) Then
            ReturnMe.PrivilegeLevel = CInt(LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.PrivilegeLevel))
        Else
            ' Any other value, such as a letter, aborts the whole line instead of defaulting to 5.
            Throw New Exception("Privilege Level must be numeric")
        End If

        ' The length check lets files without a balance column still import, and Balance then
        ' keeps its default of 0.
        If (LineArray.Length > 15 AndAlso IsNumeric(LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.Balance))) Then
            ReturnMe.Balance = CInt(LineArray(LockdownGenericLANDAVELConversion.LockdownGenericFormat.Balance))
        End If

        Return ReturnMe
    End Function
End Class
