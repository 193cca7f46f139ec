' Imports a comma-separated resident feed, one resident per line, into FinancialEntity records.
' BeforeImport loads the active residents into _ActiveInmates, and every later line is checked
' against that list. ProcessImportLine parses each line into an ImportLine and skips it when
' ResidentsAreEqual finds an identical active record. Otherwise it finds or creates the resident,
' copies the fields, saves or reopens it, and updates a primary contact. Every resident ID seen,
' whether skipped or saved, goes into _FoundInmates. AfterImport then runs CloseInactive, which
' clears the locations of active residents missing from the feed, and raises ImportComplete.
Imports libLockdown
Imports System.IO
Imports System.Globalization

Namespace Global.libLockdown
Public Class TiburonIO
    Inherits TFFileFromString
    Private FeeCodeHash As New Hashtable
#Region "Properties and Variables"
    ''' <summary>
    ''' Lookup list for database searches by resident ID, used only when a line's resident is not
    ''' among the preloaded active ones.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Active residents loaded by BeforeImport and searched in memory by ResidentsAreEqual and
    ''' ProcessImportLine; CloseInactive reloads it before comparing.
    ''' </summary>
    Private _ActiveInmates As New FinancialEntityList
    ''' <summary>
    ''' Resident IDs met in the current feed, filled by both ResidentsAreEqual and
    ''' ProcessImportLine; CloseInactive treats any active resident not listed here as gone from the
    ''' feed.
    ''' </summary>
    Private _FoundInmates As New ArrayList
    Private _Line As ImportLine
#End Region

    ''' <summary>
    ''' Applies one feed line. No return value is set, so the function yields Nothing in every case.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String,
                                                   LineNumber As Integer) As String
        Dim CurrentInmate As FinancialEntity
        Dim SmartLine = ParseTiburonResidentLine(Line, LineNumber)

        ' A line that matches an active record exactly is skipped here, and ResidentsAreEqual has
        ' already recorded its ID as found.
        If Not ResidentsAreEqual(SmartLine) Then

            ' The preloaded active list is tried first, and the database is searched by the
            ' trimmed ID only when that misses.
            CurrentInmate = _ActiveInmates.Find(FinancialEntityList.FindEnum.ByResidentIDString, SmartLine.ResidentID)

            If CurrentInmate Is Nothing Then
                _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, SmartLine.ResidentID.Trim)

                ' With no stored match a fresh entity is created; with several matches the first
                ' one returned is used.
                If _Residents.Count < 1 Then
                    CurrentInmate = _Residents.NewEntity

                Else
                    CurrentInmate = _Residents(0)

                End If
            End If

            ' Captured before BookingID is overwritten, so the reopen test below can tell whether
            ' the feed brought a new booking number.
            Dim LastBookingNumber As String = CurrentInmate.BookingID.Trim

            CurrentInmate.ResidentIDString = SmartLine.ResidentID.Trim
            CurrentInmate.BookingID = SmartLine.InmateNumber.Trim
            ' The inmate number is stored both as BookingID and PhoneOrderID, and
            ' ResidentsAreEqual compares both against it.
            CurrentInmate.PhoneOrderID = SmartLine.InmateNumber.Trim
            CurrentInmate.LastName = SmartLine.LastName.Trim
            CurrentInmate.FirstName = SmartLine.FirstName.Trim
            CurrentInmate.MiddleName = SmartLine.MiddleName.Trim
            CurrentInmate.Gender = SmartLine.Gender.Trim
            CurrentInmate.PrivilegeLevel = CommissaryCode.None
            CurrentInmate.Location1 = SmartLine.Loc1.Trim
            CurrentInmate.Location2 = SmartLine.Loc2.Trim
            CurrentInmate.Location3 = SmartLine.Loc3.Trim
            CurrentInmate.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            ' The commissary code, already upper-cased by the parser, is kept in HeldForAgency,
            ' which is what ResidentsAreEqual compares on the next import.
            CurrentInmate.HeldForAgency = SmartLine.CommissaryCode

            ' Each code sets the level of the CommissaryCode member of the same name.
            Select Case SmartLine.CommissaryCode.Trim.ToUpper
                Case "CPA"
                    CurrentInmate.PrivilegeLevel = CommissaryCode.CPA
                Case "CPAD"
                    CurrentInmate.PrivilegeLevel = CommissaryCode.CPAD
                Case "CPB"
                    CurrentInmate.PrivilegeLevel = CommissaryCode.CPB
                Case "TALSALIA"
                    CurrentInmate.PrivilegeLevel = CommissaryCode.TALSALIA
                Case "CPD"
                    CurrentInmate.PrivilegeLevel = CommissaryCode.CPD
                Case "CPF"
                    CurrentInmate.PrivilegeLevel = CommissaryCode.CPF
                Case "CPG"
                    CurrentInmate.PrivilegeLevel = CommissaryCode.CPG
                Case "CPJ"
                    CurrentInmate.PrivilegeLevel = CommissaryCode.CPJ
                Case "CPJD"
                    CurrentInmate.PrivilegeLevel = CommissaryCode.CPJD
                Case "CPFD"
                    CurrentInmate.PrivilegeLevel = CommissaryCode.CPFD
                ' Any unlisted or blank code falls back to None; e.g. "cpa " becomes "CPA" through
                ' Trim and ToUpper and matches, while "CPC" gets None.
                Case Else
                    CurrentInmate.PrivilegeLevel = CommissaryCode.None
            End Select

            'Set the inmate birthday and use as a PIN for enabled facilities.
            If IsDate(SmartLine.DOB) Then
                ' DOB holds the parsed date as text, so IsDate succeeds only when the parser
                ' accepted an 8-character yyyyMMdd value; otherwise the stored birthday is left as
                ' it was.
                CurrentInmate.Birthday = SmartLine.DOB
                ' An existing nonzero PIN is never replaced. With the option on, a resident
                ' without a PIN gets the four-digit year of the birthday as the PIN.
                If CurrentInmate.PhonePassword = 0 Then
                    If GlobalSettings.UserOptions.TiburonEnableBirthyearPINs Then
                        CurrentInmate.PhonePassword = CurrentInmate.Birthday.ToString("yyyy")
                    End If
                End If
            End If

            ' BookInDate is set only when the parser built it from a 13-character date and time.
            If IsDate(SmartLine.BookInDate) Then        ' Set book-in date
                CurrentInmate.BookInDate = SmartLine.BookInDate
            End If

            ' Set ethnicity.  Data expected from Tiburon ADAMS.
            Select Case SmartLine.EthnicGroup
                ' Codes match case-sensitively, so a lowercase letter falls to Unspecified like
                ' any unknown code.
                Case "A"
                    CurrentInmate.EthnicCode = FinancialEntity.EthnicGroupEnum.Oriental
                Case "B"
                    CurrentInmate.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
                Case "E"
                    CurrentInmate.EthnicCode = FinancialEntity.EthnicGroupEnum.East_Indian
                Case "H"
                    CurrentInmate.EthnicCode = FinancialEntity.EthnicGroupEnum.Hispanic
                Case "I"
                    CurrentInmate.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
                Case "U"
                    CurrentInmate.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
                Case "W"
                    CurrentInmate.EthnicCode = FinancialEntity.EthnicGroupEnum.White
                Case Else
                    CurrentInmate.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
            End Select

            ' New residents are opened with Import as the add type and the current time for both
            ' date arguments.
            If CurrentInmate.IsNew Then
                CurrentInmate.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            Else
                If CurrentInmate.IsActive Then
                    CurrentInmate.DBUpdate()
                End If
                ' An inactive resident is reopened only when the booking number changed. An
                ' inactive resident with an unchanged booking number goes through neither branch,
                ' so the values set above are not written by this method.
                If CurrentInmate.IsActive = False AndAlso LastBookingNumber <> CurrentInmate.BookingID Then
                    CurrentInmate.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                End If
            End If

            ' The contact is touched only when the feed has a nonblank address. The primary
            ' contact is reused if one exists, otherwise a new one is created, and the resident's
            ' name is copied onto it.
            If SmartLine.Address.Trim.Length > 0 Then
                Dim Contacts As New ContactList
                Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, CurrentInmate.EntityID, Contact.ContactType.Primary)

                Dim InmateContact As Contact

                ' With several primary contacts, only the first one is updated.
                If Contacts.Count > 0 Then
                    InmateContact = Contacts(0)
                Else
                    InmateContact = Contacts.NewContact
                End If

                InmateContact.FirstName = CurrentInmate.FirstName
                InmateContact.MiddleName = CurrentInmate.MiddleName
                InmateContact.LastName = CurrentInmate.LastName
                InmateContact.EntityID = CurrentInmate.EntityID
                InmateContact.HomeStreet = SmartLine.Address
                InmateContact.HomeCity = SmartLine.City
                InmateContact.HomeState = SmartLine.State
                InmateContact.HomeZIP = SmartLine.Zip
                InmateContact.Type = Contact.ContactType.Primary
                Contacts.DBUpdate()
            End If

            ' Records the trimmed stored ID so that CloseInactive keeps this resident's location.
            _FoundInmates.Add(CurrentInmate.ResidentIDString)
        End If
    End Function

    ''' <summary>
    ''' Must run before any line is processed, because ProcessImportLine and ResidentsAreEqual rely
    ''' on the active residents loaded here.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

    Protected Overrides Function AfterImport() As String
        ' Errors from CloseInactive are caught and dropped, so ImportComplete is raised even when
        ' closing fails.
        Try
            CloseInactive()
        Catch ex As Exception
        End Try

        RaiseEvent ImportComplete()
    End Function

    ''' <summary>
    ''' Zero-based positions of the comma-separated fields; e.g. DOB is field 13 and CommissaryCode
    ''' is field 22, so a line needs at least 23 fields or the parser's indexing throws.
    ''' </summary>
    Public Enum TiburonResidentFormat
        InmateNumber    'This is the InmateNumber
        ResidentID      'This is the ResidentID

        LastName
        FirstName
        MiddleName

        Facility
        Pod
        Cell

        BookInDate
        BookInTime

        ReleaseDate
        ReleaseTime

        Gender
        DOB

        EthnicGroup
        Height1
        Height2

        Weight
        Address
        City

        State
        ZipCode
        CommissaryCode
        IsDiabetic
    End Enum

    ''' <summary>
    ''' Explicit values stored in PrivilegeLevel; None is 5, so an unset level of 0 matches no
    ''' member.
    ''' </summary>
    Public Enum CommissaryCode
        CPA = 1
        CPAD = 2
        CPB = 3
        TALSALIA = 4
        None = 5
        CPD = 6
        CPF = 7
        CPG = 8
        CPJ = 9
        CPJD = 10
        CPFD = 11
    End Enum

    ''' <summary>
    ''' Holds one line's fields as text; DOB and BookInDate carry dates that the parser converted
    ''' back to strings.
    ''' </summary>
    Private Structure ImportLine
        Dim InmateNumber As String
        Dim ResidentID As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Loc1 As String
        Dim Loc2 As String
        Dim Loc3 As String
        Dim BookInDate As String
        Dim Gender As String
        Dim DOB As String
        Dim EthnicGroup As String
        Dim Address As String
        Dim City As String
        Dim State As String
        Dim Zip As String
        Dim CommissaryCode As String

    End Structure

    ''' <summary>
    ''' Raised by AfterImport once CloseInactive has run or failed.
    ''' </summary>
    Public Event ImportComplete()

    ' Parse data fields according to file layout provided by Tiburon.
    Private Function ParseTiburonResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        ' A plain comma split with no quote handling, so a quoted value containing a comma shifts
        ' every later field by one.
        Dim Data = Line.Split(",")

        Dim Inmate As ImportLine
        ' Trim(Chr(34)) strips surrounding double quotes only; spaces stay and are trimmed later
        ' by ProcessImportLine.
        Inmate.InmateNumber = Data(TiburonResidentFormat.InmateNumber).Trim(Chr(34))
        Inmate.ResidentID = Data(TiburonResidentFormat.ResidentID).Trim(Chr(34))
        Inmate.LastName = Data(TiburonResidentFormat.LastName).Trim(Chr(34))
        Inmate.FirstName = Data(TiburonResidentFormat.FirstName).Trim(Chr(34))
        Inmate.MiddleName = Data(TiburonResidentFormat.MiddleName).Trim(Chr(34))
        Inmate.Loc1 = Data(TiburonResidentFormat.Facility).Trim(Chr(34))
        Inmate.Loc2 = Data(TiburonResidentFormat.Pod).Trim(Chr(34))
        Inmate.Loc3 = Data(TiburonResidentFormat.Cell).Trim(Chr(34))

        ' Parse the DOB Field
        Dim DateString As String = Data(TiburonResidentFormat.DOB).Trim(Chr(34))
        ' Only an exact 8-character yyyyMMdd value that forms a valid date is used. Otherwise DOB
        ' stays Nothing and the birthday is left unchanged.
        Dim ParsedDOB As DateTime
        If DateString.Length = 8 AndAlso DateTime.TryParseExact(DateString, "yyyyMMdd", DateTimeFormatInfo.InvariantInfo, DateTimeStyles.None, ParsedDOB) Then
            ' Use exact parsing to avoid OAE (while preserving leading zeros).
            Inmate.DOB = ParsedDOB
        End If

        ' Parse the BookInDate field.  Concatenate date and time fields before parsing
        ' to preserve leading zeroes from hhmm format and avoid OAE.
        Dim BookInDateString = Data(TiburonResidentFormat.BookInDate).Trim(Chr(34)) &
                               " " &
                               Data(TiburonResidentFormat.BookInTime).Trim(Chr(34))

        ' The format yyyyMMdd, then a space, then HHmm gives 8 + 1 + 4 = 13 characters. Any other
        ' length, e.g. 9 when the time is blank, leaves BookInDate Nothing. A 13-character value
        ' that is not a real date makes ParseExact throw.
        If BookInDateString.Length = 13 Then
            Inmate.BookInDate = DateTime.ParseExact(BookInDateString,
                                                    "yyyyMMdd HHmm",
                                                    DateTimeFormatInfo.InvariantInfo)
        End If

        Inmate.Gender = Data(TiburonResidentFormat.Gender).Trim(Chr(34))

        ' Patterned after above trimming of the other fields.
        Inmate.EthnicGroup = Data(TiburonResidentFormat.EthnicGroup).Trim(Chr(34))

        Inmate.Address = Data(TiburonResidentFormat.Address).Trim(Chr(34))
        Inmate.City = Data(TiburonResidentFormat.City).Trim(Chr(34))
        Inmate.State = Data(TiburonResidentFormat.State).Trim(Chr(34))
        Inmate.Zip = Data(TiburonResidentFormat.ZipCode).Trim(Chr(34))
        ' Upper-cased once here, so HeldForAgency receives the upper-case form.
        Inmate.CommissaryCode = Data(TiburonResidentFormat.CommissaryCode).Trim(Chr(34)).ToUpper

        Return Inmate
    End Function

    'Set all residents that arent in the data feed to empty location.
    Private Sub CloseInactive()
        ' Runs only when more than two IDs were found, so an empty or nearly empty feed does not
        ' clear the locations of every active resident.
        If _FoundInmates.Count > 2 Then
            ' Reloaded because residents opened or reopened during the import were not in the list
            ' that BeforeImport loaded.
            _ActiveInmates.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

            For Each Inmate As FinancialEntity In _ActiveInmates
                ' ArrayList.Contains compares the strings by value and case-sensitively.
                If Not _FoundInmates.Contains(Inmate.ResidentIDString) Then
                    ' Residents whose Location1 is already blank are skipped, so only residents
                    ' that still have a location are saved.
                    If Inmate.Location1.Trim <> "" Then
                        Inmate.Location1 = ""
                        Inmate.Location2 = ""
                        Inmate.Location3 = ""
                        Inmate.Location4 = ""
                        Inmate.DBUpdate()
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when an active resident with this ID matches the line on both IDs, all
    ''' three names, the three locations, the commissary code and the birthday, with the text
    ''' compared case-insensitively. The inmate number is checked against both BookingID and
    ''' PhoneOrderID.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As ImportLine) As Boolean
        Dim AreEqual As Boolean = False
        Dim CurrentInmate = _ActiveInmates.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.ResidentID)

        If CurrentInmate Is Nothing Then
            AreEqual = False
        Else
            If (String.Compare(CurrentInmate.ResidentIDString, LineData.ResidentID, True) = 0) AndAlso
            (String.Compare(CurrentInmate.BookingID, LineData.InmateNumber, True) = 0) AndAlso
            (String.Compare(CurrentInmate.FirstName, LineData.FirstName, True) = 0) AndAlso
            (String.Compare(CurrentInmate.LastName, LineData.LastName, True) = 0) AndAlso
            (String.Compare(CurrentInmate.MiddleName, LineData.MiddleName, True) = 0) AndAlso
            (String.Compare(CurrentInmate.Location1, LineData.Loc1, True) = 0) AndAlso
            (String.Compare(CurrentInmate.Location2, LineData.Loc2, True) = 0) AndAlso
            (String.Compare(CurrentInmate.Location3, LineData.Loc3, True) = 0) AndAlso
            (String.Compare(CurrentInmate.HeldForAgency, LineData.CommissaryCode, True) = 0) AndAlso
            (String.Compare(CurrentInmate.PhoneOrderID, LineData.InmateNumber, True) = 0) AndAlso
            CurrentInmate.Birthday = LineData.DOB Then
                ' If TiburonEnableBirthyearPINs is set to check and the
                ' existing resident has no PIN we want to load the pin.
                If GlobalSettings.UserOptions.TiburonEnableBirthyearPINs AndAlso
                    CurrentInmate.PhonePassword = 0 Then
                    ' Forcing False sends the line through ProcessImportLine, which is where the
                    ' birth-year PIN is assigned.
                    Return False
                Else
                    AreEqual = True
                End If
            Else
                AreEqual = False
            End If
        End If

        ' If this resident is already in the list, set the address it and don't save the info
        If AreEqual Then
            ' A skipped line still counts as found, so CloseInactive leaves this resident's
            ' location alone.
            _FoundInmates.Add(LineData.ResidentID)
        End If

        Return AreEqual
    End Function
End Class

End Namespace
