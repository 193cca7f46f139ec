' Imports resident records from delimited text lines into FinancialEntity accounts, using three
' importer classes that each derive from TFFileFromString and override ProcessImportLine,
' BeforeImport and AfterImport. For every line, ProcessImportLine calls the class's private
' ParseSmartResidentLine, which splits the text and uses an enum of 0-based field positions to
' fill a private ImportLine structure. The importer then searches for an existing resident with
' one or more ID lookups, or takes a new entity when none is found, and copies names, gender,
' ethnic code, locations, IDs and dates onto it. New accounts are opened with a zero opening
' balance, and existing accounts are released, reopened or updated. Each instance keeps a
' _Residents list that is reused for every lookup, and AfterImport raises ImportComplete.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json.Linq
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Net.Http.Headers
Imports ICSharpCode.SharpZipLib.Zip
Imports QBFC2_1Lib
Imports ICSharpCode.SharpZipLib.Core
Imports Microsoft.SqlServer.Server
Imports clUtility


''' <summary>
''' Reads semicolon-separated lines with at least 16 fields. It looks for the resident by inmate ID,
''' then by that ID without leading zeros, then by booking ID, and applies the line's active flag.
''' </summary>
Public Class SmartCopResidentIO
    Inherits TFFileFromString

    Public Event ImportComplete()
    ''' <summary>
    ''' Holds the raw text of one line, except PrivilegeLevel, which ParseSmartResidentLine has
    ''' already turned into an Integer. The number after each field is its position in
    ''' LockdownGenericFormat.
    ''' </summary>
    Private Structure ImportLine
        Public InternalBookingID As String '0
        Public InmateID As String   '1
        Public FirstName As String      '2
        Public MiddleName As String '3
        Public LastName As String   '4
        Public Suffix As String '5
        Public Race As String '6
        Public Sex As String '7
        Public DateofBirth As String '8
        Public BookinDate As String '9
        Public Location1 As String  '10
        Public Location2 As String  '11
        Public Location3 As String  '12
        Public Location4 As String  '13
        Public PrivilegeLevel As Integer 'privilege level 14
        Public IsActive As String '15

    End Structure

    ''' <summary>
    ''' Each value is the index into the array made by splitting on ';', so changing a value changes
    ''' which column fills that field.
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
        IsActive = 15
    End Enum

    ''' <summary>
    ''' Filled by BeforeImport with the active residents.
    ''' </summary>
    Private _ActiveInmates As New FinancialEntityList
    ''' <summary>
    ''' Gets the ResidentIDString of every processed line, in order. ArrayList.Add keeps duplicates.
    ''' </summary>
    Private _FoundInmates As New ArrayList
    ''' <summary>
    ''' Reused as the lookup buffer for every search in ProcessImportLine, which reads Count and
    ''' item 0 right after each DBFind.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As SmartCopResidentIO.ImportLine


    ''' <summary>
    ''' Tries up to three lookups and keeps the first match found, then copies the line onto that
    ''' entity. For example, inmate ID "00123" is searched as "00123", then as "123", and then the
    ''' booking ID is tried.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim lEntity As FinancialEntity
        Dim tmpStrings() As String
        Dim oneImportLine As SmartCopResidentIO.ImportLine
        Dim sPrivilegeLevel As String = ""
        Dim openingBalance As Integer = 0
        Dim details As New InterfaceTransactionDetailList


        oneImportLine = ParseSmartResidentLine(Line, LineNumber)

        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, oneImportLine.InmateID.Trim)
        If _Residents.Count < 1 Then
            ' TrimStart runs before Trim, so a field with a leading space such as " 007" keeps its
            ' zeros and gives "007" again. Only zeros at the very start are removed.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, oneImportLine.InmateID.TrimStart(CType("0", Char)).Trim)

            If _Residents.Count < 1 Then
                ' We failed to find the resident permanent ID.  Try searching with booking ID
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, oneImportLine.InternalBookingID.Trim)

                If _Residents.Count < 1 Then
                    ' The new entity gets a database record only later, through OpenEntity,
                    ' because IsNew is true.
                    lEntity = _Residents.NewEntity
                Else
                    lEntity = _Residents(0)
                End If
            Else
                lEntity = _Residents(0)
            End If
        Else
            lEntity = _Residents(0)
        End If

        lEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        lEntity.FirstName = oneImportLine.FirstName.Trim
        lEntity.LastName = oneImportLine.LastName.Trim
        lEntity.MiddleName = oneImportLine.MiddleName.Trim
        lEntity.SurName = oneImportLine.Suffix.Trim
        ' The comparison ignores case, so "f" counts as female. Every other value, including
        ' blank, is stored as "M".
        If String.Compare(oneImportLine.Sex.Trim, "F", True) = 0 Then
            lEntity.Gender = "F"
        Else
            lEntity.Gender = "M"
        End If

        If oneImportLine.Race.Trim.Length > 0 Then
            ' Race must be numeric text here, because CInt throws on anything else and the line
            ' fails.
            lEntity.EthnicCode = CInt(oneImportLine.Race)
        Else
            lEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If

        ' This value is 5 when the column was blank, as set in ParseSmartResidentLine.
        lEntity.PrivilegeLevel = oneImportLine.PrivilegeLevel

        lEntity.Location1 = oneImportLine.Location1.Trim
        lEntity.Location2 = oneImportLine.Location2.Trim
        lEntity.Location3 = oneImportLine.Location3.Trim
        lEntity.Location4 = oneImportLine.Location4.Trim
        lEntity.ResidentIDString = oneImportLine.InmateID.Trim
        ' The length is checked before trimming, so a field of only spaces passes this test and
        ' stores an empty BookingID.
        If oneImportLine.InternalBookingID.Length > 0 Then
            lEntity.BookingID = oneImportLine.InternalBookingID.Trim
            ' Dynamic admin options
            If GlobalSettings.UserOptions.UsePhoneOrderID Then
                lEntity.PhoneOrderID = oneImportLine.InternalBookingID.Trim
            End If
        End If

        ' The parser leaves BookinDate as Nothing when the text is not a date, so IsDate fails and
        ' the stored BookInDate is kept.
        If IsDate(oneImportLine.BookinDate) Then
            lEntity.BookInDate = CDate(oneImportLine.BookinDate)
        End If
        If IsDate(oneImportLine.DateofBirth) Then
            lEntity.Birthday = CDate(oneImportLine.DateofBirth)
        End If
        ' Add default phone password Birthdate 
        If lEntity.PhonePassword = 0 Then
            If IsDate(oneImportLine.DateofBirth) Then
                lEntity.PhonePassword = (lEntity.Birthday.Month.ToString.PadLeft(2, CType("0", Char)) & lEntity.Birthday.ToString("yy")).ToString
            End If
        End If

        ' OpenEntity runs after all fields are set, so the new account is opened with them. The
        ' opening balance is 0.
        If lEntity.IsNew Then
            lEntity.OpenEntity(GlobalSettings.Database, openingBalance, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled, DateTime.Now, DateTime.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
        End If

        ' Setting active to [false] and [true] changes the bookingID string.
        ' So, we only need need to change active values - if they are different.
        If lEntity.IsActive AndAlso (oneImportLine.IsActive = "0" OrElse oneImportLine.IsActive.ToUpper() = "FALSE") Then
            ' The resident is released only when the primary balance is exactly zero. With any
            ' other balance, neither the release nor DBUpdate runs for this line.
            If lEntity.GetPrimaryAccountBalance() = 0 Then
                lEntity.ReleaseResidentOrig(3, "", "Closed By Interface", 0, False, 0, False, DateNow(), DateNow(), "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
            End If
        ElseIf lEntity.IsActive = False AndAlso (oneImportLine.IsActive = "1" OrElse oneImportLine.IsActive.ToUpper() = "TRUE") Then
            ' This branch is taken for "1" or "TRUE" in any letter case. Any other flag value, or
            ' a flag that already matches the entity's state, goes to DBUpdate.
            lEntity.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled, False)
        Else
            lEntity.DBUpdate()
        End If

        ' This runs after the save, release or reopen, so the stored ID may have come from this
        ' line.
        _FoundInmates.Add(lEntity.ResidentIDString)

    End Function

    Protected Overrides Function BeforeImport() As String

        ' Loads every active account in the Resident group into _ActiveInmates.
        _ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

    End Function

    Protected Overrides Function AfterImport() As String

        ' Lets listeners know the run has finished.
        RaiseEvent ImportComplete()
    End Function

    ''' <summary>
    ''' The split on ';' does not handle quotes. Any line with fewer than 16 fields throws
    ''' IndexOutOfRangeException at the first missing index, and extra fields are ignored.
    ''' </summary>
    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As SmartCopResidentIO.ImportLine
        Dim strArray As String() = Line.Split(New Char() {";"c})
        Dim oneImportLine As New SmartCopResidentIO.ImportLine

        oneImportLine.InternalBookingID = strArray(LockdownGenericFormat.InternalBookingID)
        oneImportLine.InmateID = strArray(LockdownGenericFormat.InmateID)
        If GlobalSettings.UserOptions.SmartCopAgencyIdParse Then
            ' Removes the second-to-last character. For example, "12345A7" becomes "12345" & "7" =
            ' "123457". An ID of one character makes Substring throw.
            oneImportLine.InmateID = oneImportLine.InmateID.Substring(0, oneImportLine.InmateID.Length - 2) & Right(oneImportLine.InmateID, 1)
        End If
        oneImportLine.LastName = strArray(LockdownGenericFormat.LastName)
        oneImportLine.FirstName = strArray(LockdownGenericFormat.FirstName)
        oneImportLine.MiddleName = strArray(LockdownGenericFormat.MiddleName)
        oneImportLine.Suffix = strArray(LockdownGenericFormat.Suffix)
        oneImportLine.Race = strArray(LockdownGenericFormat.Race)
        oneImportLine.Sex = strArray(LockdownGenericFormat.Sex)
        ' Text that is not a date leaves DateofBirth as Nothing, and the same holds for BookinDate
        ' below.
        If IsDate(strArray(LockdownGenericFormat.DateofBirth)) Then
            oneImportLine.DateofBirth = strArray(LockdownGenericFormat.DateofBirth)
        End If

        If IsDate(strArray(LockdownGenericFormat.BookinDate)) Then
            oneImportLine.BookinDate = strArray(LockdownGenericFormat.BookinDate)
        End If
        oneImportLine.Location1 = strArray(LockdownGenericFormat.Location1)
        oneImportLine.Location2 = strArray(LockdownGenericFormat.Location2)
        oneImportLine.Location3 = strArray(LockdownGenericFormat.Location3)
        oneImportLine.Location4 = strArray(LockdownGenericFormat.Location4)
        ' If empty, default to 5.  Otherwise it must be numeric.
        ' (was using checknumber function, which checks entire string)
        If strArray(LockdownGenericFormat.PrivilegeLevel).Length = 0 Then
            oneImportLine.PrivilegeLevel = 5
        ElseIf IsNumeric(strArray(LockdownGenericFormat.PrivilegeLevel)) Then
            oneImportLine.PrivilegeLevel = CInt(strArray(LockdownGenericFormat.PrivilegeLevel))
        Else
            Throw New Exception("Privilege Level must be numeric")
        End If
        ' The flag is kept untrimmed, so " 1" or "1 " matches neither "1" nor "0" in
        ' ProcessImportLine.
        oneImportLine.IsActive = strArray(LockdownGenericFormat.IsActive)

        Return oneImportLine


    End Function


End Class
''' <summary>
''' Reads comma-separated lines whose fields may be quoted. It builds the resident ID from the first
''' column and merges any record stored under a second prefix into the resident found for the line.
''' </summary>
Public Class SmartJAILResidentIO
    Inherits TFFileFromString

    Public Event ImportComplete()
    ''' <summary>
    ''' Location holds the raw location column, while Location1 to Location3 hold its '*'-separated
    ''' parts. NumericID is the first column as received.
    ''' </summary>
    Private Structure ImportLine
        Public NumericID As String
        Public InmateID As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Race As String
        Public Sex As String
        Public DateofBirth As String
        Public BookinDate As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location As String
        Public IsActive As String
    End Structure
    ''' <summary>
    ''' Positions in the comma-separated line, as ParseSmartResidentLine reads them.
    ''' </summary>
    Public Enum LockdownGenericFormat
        InmateID = 0
        LastName = 1
        FirstName = 2
        MiddleName = 3
        SSN = 4
        DateofBirth = 5
        BookinDate = 6
        Location = 7
        Ethnic = 8
        Gender = 9
        Active = 10
    End Enum

    ''' <summary>
    ''' Filled by BeforeImport with the active residents.
    ''' </summary>
    Private _ActiveInmates As New FinancialEntityList
    ''' <summary>
    ''' Gets the ResidentIDString of every processed line, duplicates included.
    ''' </summary>
    Private _FoundInmates As New ArrayList
    ''' <summary>
    ''' Reused as the lookup buffer for every search in ProcessImportLine.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    Private _Line As SmartJAILResidentIO.ImportLine


    ''' <summary>
    ''' Searches by the composed ID from the parser, then by that ID trimmed of leading zeros, then
    ''' by the same digits under the "ESCO" prefix. The parser builds its ID with "ECSO", so the
    ''' third search matches records stored under the other spelling.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim lEntity As FinancialEntity
        Dim tmpStrings() As String
        Dim oneImportLine As SmartJAILResidentIO.ImportLine
        Dim sPrivilegeLevel As String = ""
        Dim openingBalance As Integer = 0
        Dim details As New InterfaceTransactionDetailList


        oneImportLine = ParseSmartResidentLine(Line, LineNumber)

        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, oneImportLine.InmateID.Trim)
        If _Residents.Count < 1 Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, oneImportLine.InmateID.TrimStart(CType("0", Char)).Trim)
            Dim checkID As String
            If _Residents.Count < 1 Then
                ' For NumericID "1234567", checkID is "ESCO" & "12" & "MNI" & "34567" =
                ' "ESCO12MNI34567".
                checkID = "ESCO" & oneImportLine.NumericID.Substring(0, 2) & "MNI" & oneImportLine.NumericID.Substring(2).Trim
                ' We failed to find the resident permanent ID.  Try searching with the alternate ID prefix
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, checkID)

                If _Residents.Count < 1 Then
                    lEntity = _Residents.NewEntity
                Else
                    lEntity = _Residents(0)
                End If
            Else
                lEntity = _Residents(0)
            End If
        Else
            lEntity = _Residents(0)
        End If

        ' Temporary fix for paying resident was being loaded and a MNI rec was importing afterwards.
        Dim females As New FinancialEntityList
        Dim femaleID As String
        ' Uses the same "ESCO" form as checkID and runs on every line, whichever search matched.
        ' When the third search found the entity, both records have the same EntityID and no merge
        ' happens.
        femaleID = "ESCO" & oneImportLine.NumericID.Substring(0, 2) & "MNI" & oneImportLine.NumericID.Substring(2).Trim
        females.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, femaleID)
        If females.Count > 0 Then
            ' A merge happens only when the "ESCO" record is a different entity and its
            ' MergeEntityID is 0 or less. It runs before lEntity's fields are set and before a new
            ' entity is opened.
            If females(0).EntityID <> lEntity.EntityID Then
                If females(0).MergeEntityID <= 0 Then
                    females(0).MergeResidents(lEntity, DateNow, DateNow, "")
                End If
            End If
        End If

        lEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        lEntity.FirstName = oneImportLine.FirstName.Trim
        lEntity.LastName = oneImportLine.LastName.Trim
        lEntity.MiddleName = oneImportLine.MiddleName.Trim
        If String.Compare(oneImportLine.Sex.Trim, "F", True) = 0 Then
            lEntity.Gender = "F"
        Else
            lEntity.Gender = "M"
        End If

        'make sure that we are ok with the race being returned.
        If oneImportLine.Race.Trim.Length > 0 Then
            ' Upper-casing without trimming means " W" falls to Unspecified. Only W, B and A map
            ' to named groups.
            Select Case oneImportLine.Race.ToUpper()
                Case "W"
                    lEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                Case "B"
                    lEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                Case "A"
                    lEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
                Case Else
                    lEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End Select
        Else
            lEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If

        'dont know about the locations for this interface
        lEntity.Location1 = oneImportLine.Location1.Trim
        lEntity.Location2 = oneImportLine.Location2.Trim
        lEntity.Location3 = oneImportLine.Location3.Trim

        ' ResidentIDString gets the prefixed ID. PhoneOrderID gets the raw, untrimmed first
        ' column.
        lEntity.ResidentIDString = oneImportLine.InmateID.Trim
        lEntity.PhoneOrderID = oneImportLine.NumericID
        ' The parser stored a DateTime in a String field, so the value makes a round trip through
        ' the current culture's date text before CDate reads it back. A parse that failed left
        ' Nothing, and the stored date is kept.
        If IsDate(oneImportLine.BookinDate) Then
            lEntity.BookInDate = CDate(oneImportLine.BookinDate)
        End If

        If IsDate(oneImportLine.DateofBirth) Then
            lEntity.Birthday = CDate(oneImportLine.DateofBirth)
        End If


        ' Add default phone password Birthdate 
        If lEntity.PhonePassword = 0 Then
            If IsDate(oneImportLine.DateofBirth) Then
                ' Built from the Birthday just assigned, as in SmartCopResidentIO, and only while
                ' PhonePassword is 0.
                lEntity.PhonePassword = (lEntity.Birthday.Month.ToString.PadLeft(2, CType("0", Char)) & lEntity.Birthday.ToString("yy")).ToString
            End If
        End If

        If lEntity.IsNew Then
            lEntity.OpenEntity(GlobalSettings.Database, openingBalance, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled, DateTime.Now, DateTime.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
        End If

        ' Setting active to [false] and [true] changes the bookingID string.
        ' So, we only need need to change active values - if they are different.
        If lEntity.IsActive AndAlso (oneImportLine.IsActive = "0" OrElse oneImportLine.IsActive.ToUpper() = "INACTIVE") Then
            ' This path is taken for "0" or "INACTIVE" in any letter case, and the resident is
            ' released only at a zero primary balance. With any other balance, DBUpdate does not
            ' run for this line.
            If lEntity.GetPrimaryAccountBalance() = 0 Then
                lEntity.ReleaseResidentOrig(3, "", "Closed By Interface", 0, False, 0, False, DateNow(), DateNow(), "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
            End If
        ElseIf lEntity.IsActive = False AndAlso (oneImportLine.IsActive = "1" OrElse oneImportLine.IsActive.ToUpper() = "ACTIVE") Then
            ' Reopens for "1" or "ACTIVE". Every other flag value, or a matching state, goes to
            ' DBUpdate.
            lEntity.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled, False)
        Else
            lEntity.DBUpdate()
        End If

        _FoundInmates.Add(lEntity.ResidentIDString)

    End Function

    ''' <summary>
    ''' Loads every active Resident-group account into _ActiveInmates.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String

        _ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

    End Function

    ''' <summary>
    ''' Lets listeners know the run has finished.
    ''' </summary>
    Protected Overrides Function AfterImport() As String

        RaiseEvent ImportComplete()
    End Function

    ''' <summary>
    ''' The regex splits only on commas followed by an even number of double quotes up to the end of
    ''' the line, so commas inside quoted text stay in place. For example, 123,"Doe, Jr",John gives
    ''' 123 | "Doe, Jr" | John, with the quotes kept. Lines need at least 11 fields.
    ''' </summary>
    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As SmartJAILResidentIO.ImportLine
        Dim strArray As String()
        Dim oneImportLine As New SmartJAILResidentIO.ImportLine
        Dim expression = ",(?=(?:[^" & Chr(34) & "]*" & Chr(34) & "[^" & Chr(34) & "]*" & Chr(34) & ")*(?![^" & Chr(34) & "]*" & Chr(34) & "))"
        Dim r As New Regex(expression)
        strArray = r.Split(Line)


        ' This is no longer coming to us in a js obj - this array construction will suffice.
        oneImportLine.InmateID = "ECSO" & strArray(LockdownGenericFormat.InmateID).Substring(0, 2) & "MNI" & strArray(LockdownGenericFormat.InmateID).Substring(2).Trim
        ' InmateID above is "ECSO", plus the first two characters, plus "MNI", plus the rest
        ' trimmed. For example, "1234567" gives "ECSO12MNI34567". A first column shorter than two
        ' characters makes Substring throw.
        oneImportLine.NumericID = strArray(LockdownGenericFormat.InmateID)
        oneImportLine.LastName = strArray(LockdownGenericFormat.LastName)
        oneImportLine.FirstName = strArray(LockdownGenericFormat.FirstName)
        oneImportLine.MiddleName = strArray(LockdownGenericFormat.MiddleName)
        oneImportLine.Race = strArray(LockdownGenericFormat.Ethnic)
        oneImportLine.Sex = strArray(LockdownGenericFormat.Gender)


        ' Dates must be exactly yyyyMMdd, so "19850307" is 7 March 1985. A parse failure is
        ' swallowed and leaves the field Nothing. A parsed DateTime is stored as text in this
        ' String field.
        Try
            oneImportLine.DateofBirth = DateTime.ParseExact(strArray(LockdownGenericFormat.DateofBirth), "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
        End Try
        Try
            oneImportLine.BookinDate = DateTime.ParseExact(strArray(LockdownGenericFormat.BookinDate), "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
        End Try
        oneImportLine.Location = strArray(LockdownGenericFormat.Location)
        ' String.Split always returns at least one element, so Location1 is always set. For
        ' example, "A*B*C*D" gives A, B and C, and the fourth part is dropped.
        Dim locations As Object() = oneImportLine.Location.Split(CType("*", Char))
        oneImportLine.Location1 = ""
        oneImportLine.Location2 = ""
        oneImportLine.Location3 = ""
        If locations.Length > 0 Then
            oneImportLine.Location1 = locations(0)
            If locations.Length > 1 Then
                oneImportLine.Location2 = locations(1)
                If locations.Length > 2 Then
                    oneImportLine.Location3 = locations(2)
                End If
            End If
        End If
        ' Kept untrimmed, so ProcessImportLine compares it exactly after upper-casing.
        oneImportLine.IsActive = strArray(LockdownGenericFormat.Active)

        Return oneImportLine


    End Function


End Class
''' <summary>
''' Reads semicolon-separated lines of at least 13 fields, with an optional fourth location,
''' address, reference ID and SSN depending on the field count. It has no active flag, so any
''' matched inactive resident is reopened.
''' </summary>
Public Class SmartResidentIO
    Inherits TFFileFromString

    Public Event ImportComplete()
    ''' <summary>
    ''' Fields from Location4 onward stay Nothing when the line is too short to hold them.
    ''' </summary>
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
        Public StreetAddr As String
        Public CityAddr As String
        Public StateAddr As String
        Public ZIPAddr As String
        Public ReferenceID As String
        Public SSN As String
    End Structure

    ''' <summary>
    ''' Each value is the index into the array made by splitting on ';'.
    ''' </summary>
    Public Enum TFSmartResidentFormat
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
        StreetAddr = 14
        CityAddr = 15
        StateAddr = 16
        ZIPAddr = 17
        ReferenceID = 18
        SSN = 19
    End Enum

    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Reused to find the resident's primary contact after the account is saved.
    ''' </summary>
    Private _Contacts As New ContactList
    Private _Line As SmartResidentIO.ImportLine

    ''' <summary>
    ''' The booking ID must pass IsNumeric, so a blank field throws with the line number, while
    ''' "12.5" passes. When SmartInterfaceReferenceID is on, lines need at least 19 fields, or
    ''' ReferenceID is Nothing and Trim throws. Only one ID search is made before the booking-ID
    ''' fallback, with no leading-zero retry.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim lEntity As FinancialEntity
        Dim tmpStrings() As String
        Dim oneImportLine As SmartResidentIO.ImportLine
        Dim sPrivilegeLevel As String = ""
        Dim openingBalance As Integer = 0

        oneImportLine = ParseSmartResidentLine(Line, LineNumber)

        If IsNumeric(oneImportLine.InternalBookingID) = False Then
            Throw New Exception("Line " + LineNumber.ToString + " has a non-numeric internal booking ID.")
        End If
        ' User defined UI option to determine how to  process the Inmate ID field
        If GlobalSettings.UserOptions.SmartInterfaceReferenceID Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, oneImportLine.ReferenceID.Trim)
        Else ' Has been doing this transform permanently; if false, import as it comes
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, oneImportLine.InmateID.Trim)
        End If
        If _Residents.Count < 1 Then
            ' We failed to find the resident permanent ID.  Try searching with booking ID
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, oneImportLine.InternalBookingID.Trim)

            If _Residents.Count < 1 Then
                lEntity = _Residents.NewEntity
            Else
                lEntity = _Residents(0)
            End If
        Else
            lEntity = _Residents(0)
        End If

        lEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        lEntity.FirstName = oneImportLine.FirstName.Trim
        lEntity.LastName = oneImportLine.LastName.Trim
        lEntity.MiddleName = oneImportLine.MiddleName.Trim
        lEntity.SurName = oneImportLine.Suffix.Trim
        ' This comparison is case-sensitive, unlike the other importers, so "f" is stored as "M".
        If oneImportLine.Sex.Trim = "F" Then
            lEntity.Gender = "F"
        Else
            lEntity.Gender = "M"
        End If

        If oneImportLine.Race.Trim.Length > 0 Then
            ' Race must be numeric text, or CInt throws and the line fails.
            lEntity.EthnicCode = CInt(oneImportLine.Race)
        Else
            lEntity.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End If

        ' Every imported resident gets privilege level 5, which replaces any existing value.
        lEntity.PrivilegeLevel = 5

        lEntity.Location1 = oneImportLine.Location1.Trim
        lEntity.Location2 = oneImportLine.Location2.Trim
        lEntity.Location3 = oneImportLine.Location3.Trim
        ' Nothing for lines of 13 fields, in which case the stored Location4 is kept.
        If oneImportLine.Location4 IsNot Nothing Then
            lEntity.Location4 = oneImportLine.Location4.Trim
        End If
        ' UI option to use the 3rd party reference's ID instead of the standard Resident permanent ID, stores in ResidentID
        If GlobalSettings.UserOptions.SmartInterfaceReferenceID Then
            lEntity.ResidentIDString = oneImportLine.ReferenceID.Trim

        Else ' Has been doing this transform permanently; if false, import as it comes
            lEntity.ResidentIDString = oneImportLine.InmateID.Trim
        End If
        ' Set only for lines of 20 or more fields, and already trimmed by the parser.
        If oneImportLine.SSN IsNot Nothing Then
            lEntity.SocialSecurityID = oneImportLine.SSN.Trim
        End If
        ' Always overwritten, since the booking ID was required to be numeric above.
        lEntity.BookingID = oneImportLine.InternalBookingID.Trim
        ' These are raw strings here, so any text IsDate accepts under the current culture is
        ' used, and other text leaves the stored date unchanged.
        If IsDate(oneImportLine.BookinDate) Then
            lEntity.BookInDate = CDate(oneImportLine.BookinDate)
        End If
        If IsDate(oneImportLine.DateofBirth) Then
            lEntity.Birthday = CDate(oneImportLine.DateofBirth)
        End If

        openingBalance = 0
        ' An existing account is saved with DBUpdate before ReopenEntity, so the new field values
        ' are stored whether or not the resident was inactive.
        If lEntity.IsNew Then
            lEntity.OpenEntity(GlobalSettings.Database, openingBalance, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled, DateTime.Now, DateTime.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
        Else
            lEntity.DBUpdate()
            If Not lEntity.IsActive Then
                lEntity.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled, False)
            End If

        End If
        ' StreetAddr is Nothing for lines of 17 or fewer fields, and those lines leave
        ' contacts untouched. Address parts are stored untrimmed. This runs after OpenEntity,
        ' so a new account is opened before its EntityID is used to find or create the primary
        ' contact.
        If oneImportLine.StreetAddr IsNot Nothing Then
            ' Takes the first primary contact found for the entity, or a new one when none exists.
            _Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, lEntity.EntityID, Contact.ContactType.Primary)
            Dim oneContact As Contact
            If _Contacts.Count > 0 Then
                oneContact = _Contacts(0)
            Else
                oneContact = _Contacts.NewContact
            End If
            ' set entity id
            oneContact.EntityID = lEntity.EntityID
            oneContact.Type = Contact.ContactType.Primary
            oneContact.HomeStreet = oneImportLine.StreetAddr
            oneContact.HomeCity = oneImportLine.CityAddr
            oneContact.HomeState = oneImportLine.StateAddr
            oneContact.HomeZIP = oneImportLine.ZIPAddr
            oneContact.Type = Contact.ContactType.Primary
            ' IsNew decides between inserting and updating the contact record.
            If oneContact.IsNew Then
                oneContact.DBNew()
            Else
                oneContact.DBUpdate()
            End If
        End If

    End Function

    ''' <summary>
    ''' No preparation is done before this importer's run.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String

    End Function

    Protected Overrides Function AfterImport() As String

        ' Lets listeners know the run has finished.
        RaiseEvent ImportComplete()
    End Function

    ''' <summary>
    ''' Location3 at index 12 is read without a length check, so lines of fewer than 13 fields
    ''' throw. For example, 14 fields add Location4, 18 add the address, 19 add ReferenceID and 20
    ''' add the SSN.
    ''' </summary>
    Private Function ParseSmartResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As SmartResidentIO.ImportLine
        Dim strArray As String() = Line.Split(New Char() {";"c})
        Dim oneImportLine As New SmartResidentIO.ImportLine

        oneImportLine.InternalBookingID = strArray(TFSmartResidentFormat.InternalBookingID)
        oneImportLine.InmateID = strArray(TFSmartResidentFormat.InmateID)
        oneImportLine.LastName = strArray(TFSmartResidentFormat.LastName)
        oneImportLine.FirstName = strArray(TFSmartResidentFormat.FirstName)
        oneImportLine.MiddleName = strArray(TFSmartResidentFormat.MiddleName)
        oneImportLine.Suffix = strArray(TFSmartResidentFormat.Suffix)
        oneImportLine.Race = strArray(TFSmartResidentFormat.Race)
        oneImportLine.Sex = strArray(TFSmartResidentFormat.Sex)
        oneImportLine.DateofBirth = strArray(TFSmartResidentFormat.DateofBirth)
        oneImportLine.BookinDate = strArray(TFSmartResidentFormat.BookinDate)
        oneImportLine.Location1 = strArray(TFSmartResidentFormat.Location1)
        oneImportLine.Location2 = strArray(TFSmartResidentFormat.Location2)
        oneImportLine.Location3 = strArray(TFSmartResidentFormat.Location3)
        ' Address fields are read only when all four are present, that is, more than 17
        ' fields.
        If strArray.Length > 13 Then ' Inmate location 4 is used for the booth #.   Only set if present.
            oneImportLine.Location4 = strArray(TFSmartResidentFormat.Location4)
            If strArray.Length > 17 Then
                oneImportLine.StreetAddr = strArray(TFSmartResidentFormat.StreetAddr)
                oneImportLine.CityAddr = strArray(TFSmartResidentFormat.CityAddr)
                oneImportLine.StateAddr = strArray(TFSmartResidentFormat.StateAddr)
                oneImportLine.ZIPAddr = strArray(TFSmartResidentFormat.ZIPAddr)
            End If
        End If
        ' ReferenceID stays Nothing for lines of 18 or fewer fields.
        If strArray.Length > 18 Then ' May only be populated if UI option is enabled to utilize this.
            oneImportLine.ReferenceID = strArray(TFSmartResidentFormat.ReferenceID)
        End If
        If strArray.Length > 19 Then ' Trimming added 11/30/2022 for change to jsons stype parse
            oneImportLine.SSN = strArray(TFSmartResidentFormat.SSN).Trim
        End If

        Return oneImportLine

    End Function

End Class
