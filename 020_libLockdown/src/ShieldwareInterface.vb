''' <summary>
''' Imports residents from a semicolon-separated file, one resident per line, with fields in the
''' order of LockdownGenericFormat. ParseSmartResidentLine parses each line. The line is matched to
''' an existing resident first by booking ID and then by inmate ID, or else to a new entity. Its
''' fields are copied onto that resident, who is then opened, updated or reopened. AfterImport
''' raises ImportComplete.
''' </summary>
Public Class ShieldwareInterface
    Inherits TFFileFromString

#Region "Members"
    ''' <summary>
    ''' Reused for every line. Each DBFind reloads it, so it holds only the current line's matches.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As ImportLine
#End Region

#Region "Methods"
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim Message As String = ""
        Dim User As String = ""
        Dim CurrentResident As FinancialEntity

        Dim ImportResident As ImportLine = ParseSmartResidentLine(Line, LineNumber)
        ' A non-numeric booking ID stops the import, with the line number in the message.
        If Not IsNumeric(ImportResident.InternalBookingID) Then
            Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric internal booking ID.")
        End If

        ' The booking ID is tried first and the inmate ID second. A resident whose booking ID
        ' changed is still found by inmate ID and gets the new booking ID written below.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, ImportResident.InternalBookingID.Trim)
        If _Residents.Count < 1 Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportResident.InmateID.Trim)
            If _Residents.Count < 1 Then
                CurrentResident = _Residents.NewEntity
            Else
                CurrentResident = _Residents.Item(0)
            End If
        Else
            CurrentResident = _Residents.Item(0)
        End If

        CurrentResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        CurrentResident.FirstName = ImportResident.FirstName.Trim
        CurrentResident.LastName = ImportResident.LastName.Trim
        CurrentResident.MiddleName = ImportResident.MiddleName.Trim
        CurrentResident.SurName = ImportResident.Suffix.Trim
        ' The comparison ignores case: "f" or "F" gives F, and any other value, blank included,
        ' gives M.
        If String.Compare(ImportResident.Sex.Trim, "F", True) = 0 Then
            CurrentResident.Gender = "F"
        Else
            CurrentResident.Gender = "M"
        End If
        ' Race is stored as given when it has non-blank content; otherwise it is set to
        ' Unspecified.
        If ImportResident.Race.Trim.Length > 0 Then
            CurrentResident.EthnicCode = ImportResident.Race
        Else
            CurrentResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If
        CurrentResident.PrivilegeLevel = ImportResident.PrivilegeLevel
        CurrentResident.Location1 = ImportResident.Location1.Trim
        CurrentResident.Location2 = ImportResident.Location2.Trim
        CurrentResident.Location3 = ImportResident.Location3.Trim
        CurrentResident.Location4 = ImportResident.Location4.Trim
        CurrentResident.ResidentIDString = ImportResident.InmateID.Trim
        CurrentResident.BookingID = ImportResident.InternalBookingID.Trim
        ' A date that does not parse leaves the existing value unchanged, so a blank birth date
        ' keeps the resident's current birthday.
        If IsDate(ImportResident.BookinDate) Then
            CurrentResident.BookInDate = CDate(ImportResident.BookinDate)
        End If
        If IsDate(ImportResident.DateofBirth) Then
            CurrentResident.Birthday = CDate(ImportResident.DateofBirth)
        End If

        ' Passed to OpenEntity as the module ID.
        Dim Module1ID As Long = 0
        If CurrentResident.IsNew Then
            CurrentResident.OpenEntity(Globals.GlobalSettings.Database, Module1ID, Transaction.AddTypeEnum.Import, "IMPORTED", Globals.GlobalSettings.UserOptions.AdmitKitEnabled(), Date.Now, Date.Now, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled())
        Else
            CurrentResident.DBUpdate()
            If CurrentResident.IsActive = False Then
                CurrentResident.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled, False)
            End If
        End If

    End Function

    Protected Overrides Function BeforeImport() As String

    End Function
    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function
#End Region

#Region "Structures"
    ''' <summary>
    ''' One parsed line. Every field is text except PrivilegeLevel.
    ''' </summary>
    Private Structure ImportLine
        Dim InternalBookingID As String
        Dim InmateID As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim LastName As String
        Dim Suffix As String
        Dim Race As String
        Dim Sex As String
        Dim DateofBirth As String
        Dim BookinDate As String
        Dim Location1 As String
        Dim Location2 As String
        Dim Location3 As String
        Dim Location4 As String
        Dim PrivilegeLevel As Integer
    End Structure
    ''' <summary>
    ''' Zero-based field positions in a line, from booking ID at 0 to privilege level at 14.
    ''' </summary>
    Public Enum LockdownGenericFormat
        InternalBookingID
        InmateID
        FirstName
        MiddleName
        LastName
        Suffix
        Race
        Sex
        DateofBirth
        BookinDate
        Location1
        Location2
        Location3
        Location4
        PrivilegeLevel
    End Enum
#End Region

#Region "Events"
    Public Event ImportComplete()
#End Region

#Region "Functions"
    ''' <summary>
    ''' Fields are returned untrimmed, except that leading white space and zeros are removed from InmateID. A line
    ''' with fewer than 15 fields throws an index error, and extra fields are ignored.
    ''' </summary>
    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        ' The split has no quoting, so a value cannot contain a semicolon.
        Dim Fields() As String = Line.Split(";"c)

        ParseSmartResidentLine.InternalBookingID = Fields(LockdownGenericFormat.InternalBookingID)
        ' " 000123" becomes "123", and an ID made only of zeros becomes empty.
        ParseSmartResidentLine.InmateID = Fields(LockdownGenericFormat.InmateID).TrimStart().TrimStart("0"c)
        ParseSmartResidentLine.LastName = Fields(LockdownGenericFormat.LastName)
        ParseSmartResidentLine.FirstName = Fields(LockdownGenericFormat.FirstName)
        ParseSmartResidentLine.MiddleName = Fields(LockdownGenericFormat.MiddleName)
        ParseSmartResidentLine.Suffix = Fields(LockdownGenericFormat.Suffix)
        ParseSmartResidentLine.Race = Fields(LockdownGenericFormat.Race)
        ParseSmartResidentLine.Sex = Fields(LockdownGenericFormat.Sex)
        ParseSmartResidentLine.DateofBirth = Fields(LockdownGenericFormat.DateofBirth)
        ParseSmartResidentLine.BookinDate = Fields(LockdownGenericFormat.BookinDate)
        ParseSmartResidentLine.Location1 = Fields(LockdownGenericFormat.Location1)
        ParseSmartResidentLine.Location2 = Fields(LockdownGenericFormat.Location2)
        ParseSmartResidentLine.Location3 = Fields(LockdownGenericFormat.Location3)
        ParseSmartResidentLine.Location4 = Fields(LockdownGenericFormat.Location4)
        ' A blank privilege level defaults to 5. "3" gives 3, and "A" throws.
        If Fields(LockdownGenericFormat.PrivilegeLevel).Length = 0 Then
            ParseSmartResidentLine.PrivilegeLevel = 5
        ElseIf IsNumeric(Fields(LockdownGenericFormat.PrivilegeLevel)) Then
            ParseSmartResidentLine.PrivilegeLevel = CInt(Fields(LockdownGenericFormat.PrivilegeLevel))
        Else
            Throw New Exception("Privilege Level must be numeric")
        End If

    End Function
#End Region

End Class
