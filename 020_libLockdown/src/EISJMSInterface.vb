''' <summary>
''' Synchronizes resident accounts with a comma-separated inmate roster, one line per inmate,
''' through the import hooks it overrides. ProcessImportLine parses each line with
''' ParseEISResidentLine, finds the resident by inmate ID and then by booking number, or creates a
''' new one. It then writes, opens or reopens the resident when the account is new or closed, or
''' when CompareResident finds a difference. ProcessImportLine and CompareResident both record
''' handled inmate IDs in _ResidentsFound. AfterImport then runs CloseInactiveInmates, which
''' releases active residents missing from that list over two runs, and raises ImportComplete.
''' </summary>
Public Class EISJMSInterface
    Inherits TFFileFromString

    Event ImportComplete()
    Public BondingInformation As String = ""
    ''' <summary>
    ''' Active residents, loaded in BeforeImport and reloaded by CloseInactiveInmates; per-line
    ''' matching uses its own list instead.
    ''' </summary>
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' Inmate ID strings seen in the roster; any active resident whose ID is absent is treated as
    ''' released. Nothing in this class clears it, so on a reused instance IDs from earlier imports
    ''' still count as found.
    ''' </summary>
    Private _ResidentsFound As New ArrayList
    Private _Line As ImportLine

    ''' <summary>
    ''' Zero-based column positions of the roster fields, so every line needs at least 13
    ''' comma-separated fields (0 to 12).
    ''' </summary>
    Enum EISResidentFormat
        InmateID = 0
        BookingNumber = 1
        LastName = 2
        FirstName = 3
        MiddleName = 4
        Birthdate = 5
        Gender = 6
        Facility = 7
        Building = 8
        Pod = 9
        Section = 10
        Cell = 11
        Bed = 12
    End Enum

    ''' <summary>
    ''' Trimmed values of one roster line; DOB holds 1800-01-01 when the birthdate could not be
    ''' converted.
    ''' </summary>
    Private Structure ImportLine
        Dim InmateID As String
        Dim BookingNumber As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim DOB As Date
        Dim Gender As String
        Dim Facility As String
        Dim Building As String
        Dim Pod As String
        Dim Section As String
        Dim Cell As String
        Dim Bed As String
    End Structure

    Public Sub New()

    End Sub

    Protected Overrides Function BeforeImport() As String
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
    End Function

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim zResident As FinancialEntity
        Dim zContacts As New ContactList
        Dim zContact As Contact
        Dim zFields As String()
        'fields are split by commas.
        Dim ParsedLine As ImportLine
        Dim zPreviousAccountLocation1 As String = ""

        Dim zResidents As New FinancialEntityList

        ' A line with fewer than 13 fields throws here, ending processing of that line.
        ParsedLine = Me.ParseEISResidentLine(Line, LineNumber)

        ' CDbl throws for a non-numeric ID such as "A100", while "000" converts to 0 and reaches
        ' the exception at the end.
        If Not CDbl(ParsedLine.InmateID) = 0 Then

            ' Lookup order is resident ID string, then booking number; the first match wins, and
            ' with no match a new entity is created at the inmate-management privilege level.
            zResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParsedLine.InmateID.Trim)

            If zResidents.Count < 1 Then
                zResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParsedLine.InmateID.Trim)

                If zResidents.Count < 1 Then
                    zResidents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, ParsedLine.BookingNumber.Trim)

                    If zResidents.Count < 1 Then

                        zResident = zResidents.NewEntity
                        zResident.PrivilegeLevel = FinancialEntity.PrivilegeLevels.InmateManagement

                    Else
                        zResident = zResidents.Item(0)
                    End If

                Else
                    zResident = zResidents.Item(0)
                End If
            Else
                zResident = zResidents.Item(0)
            End If

            'Check if resident is open and has identical data
            Dim zCompare As Boolean = CompareResident(ParsedLine, zResident)

            'set the entity data
            If Not zResident Is Nothing Then

                ' Skips only an existing, active resident whose data matches the line; new
                ' residents, changed data and closed accounts are written. A skipped resident
                ' still counts as found because CompareResident adds its ID.
                If Not (Not zResident.IsNew AndAlso zCompare) OrElse Not zResident.IsActive Then
                    zResident.ResidentIDString = ParsedLine.InmateID.Trim
                    zResident.BookingID = ParsedLine.BookingNumber.Trim
                    zResident.LastName = ParsedLine.LastName.Trim
                    zResident.FirstName = ParsedLine.FirstName.Trim
                    zResident.MiddleName = ParsedLine.MiddleName.Trim
                    zResident.Gender = ParsedLine.Gender.Trim

                    'set up all locations
                    zResident.Location1 = String.Concat(ParsedLine.Facility, " ", ParsedLine.Building).Trim
                    zResident.Location2 = ParsedLine.Pod.Trim
                    zResident.Location3 = ParsedLine.Section.Trim
                    ' Both location pairs are joined with a space and trimmed, so a missing half
                    ' leaves no stray space, e.g. Cell "12" and Bed "" give "12".
                    zResident.Location4 = String.Concat(ParsedLine.Cell, " ", ParsedLine.Bed).Trim

                    zResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                    ' 1800-01-01 marks an unparseable birthdate, so the stored birthday is kept.
                    If ParsedLine.DOB <> New Date(1800, 1, 1) Then
                        zResident.Birthday = ParsedLine.DOB
                    End If

                    Dim zCreateAdmitKit As Boolean = GlobalSettings.UserOptions.AdmitKitEnabled("")
                    Dim zCreate2ndAdmitKit As Boolean = GlobalSettings.UserOptions.SecondAdmitKitEnabled("")

                    ' With this option off, residents under 19 (18 and younger) get no admit kits.
                    If Not GlobalSettings.UserOptions.EISAdmitKitsOnMinors("") AndAlso zResident.Age < 19 Then
                        zCreateAdmitKit = False
                        zCreate2ndAdmitKit = False
                    End If

                    ' A closed account whose data is unchanged is reopened without admit kits.
                    If Not zResident.IsActive AndAlso zCompare Then
                        zCreateAdmitKit = False
                        zCreate2ndAdmitKit = False
                    End If

                    ' Recorded before opening or updating, so a failure below still keeps this
                    ' resident from being released by CloseInactiveInmates.
                    _ResidentsFound.Add(zResident.ResidentIDString)

                    If zResident.IsNew Then
                        zResident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", zCreateAdmitKit, Date.Now, Date.Now, "", 0, 0, zCreate2ndAdmitKit)
                    Else
                        ' Field changes are saved even when the reopen below is skipped.
                        zResident.DBUpdate(Nothing)
                        If Not zResident.IsActive Then
                            'Reopen only if closed for longer than 1 day
                            If DateTime.Now.AddDays(-1) > zResident.DateClosed Then
                                zResident.PrivilegeLevel = FinancialEntity.PrivilegeLevels.InmateManagement
                                zResident.ReopenEntity(zCreateAdmitKit, zCreate2ndAdmitKit)
                            End If
                        End If
                    End If

                End If
            End If

        Else
            Throw New Exception("Inmate number cannot be zero.")
        End If
    End Function

    Protected Overrides Function AfterImport() As String
        CloseInactiveInmates()
        RaiseEvent ImportComplete()
    End Function

#Region "Private Routines"
    ''' <summary>
    ''' Returns True only when names, all four locations, birthday and inmate ID match, with text
    ''' compared case-insensitively, and the booking number matches exactly; a match also adds the
    ''' ID to _ResidentsFound. An unparseable DOB (1800-01-01) rarely equals the stored birthday, so
    ''' such lines are normally written again.
    ''' </summary>
    Private Function CompareResident(ByVal Parseline As ImportLine, ByVal Resident As FinancialEntity)
        Dim zTheSame As Boolean = False

        If Resident Is Nothing Then
            zTheSame = False
        ElseIf Not (String.Compare(Resident.FirstName, Parseline.FirstName.Trim, True) = 0 _
            AndAlso String.Compare(Resident.LastName, Parseline.LastName.Trim, True) = 0 _
            AndAlso String.Compare(Resident.MiddleName, Parseline.MiddleName.Trim, True) = 0 _
            AndAlso String.Compare(Resident.Location1, String.Concat(Parseline.Facility, " ", Parseline.Building).Trim, True) = 0 _
            AndAlso String.Compare(Resident.Location2, Parseline.Pod, True) = 0 _
            AndAlso String.Compare(Resident.Location3, Parseline.Section, True) = 0 _
            AndAlso String.Compare(Resident.Location4, String.Concat(Parseline.Cell, " ", Parseline.Bed).Trim, True) = 0 _
            AndAlso DateTime.Compare(Resident.Birthday, Parseline.DOB) = 0 _
            AndAlso Resident.ResidentIDString = Parseline.InmateID) _
            OrElse Not Resident.BookingID = Parseline.BookingNumber Then
            zTheSame = False
        Else
            _ResidentsFound.Add(Resident.ResidentIDString)
            zTheSame = True
        End If

        Return zTheSame

    End Function

    ''' <summary>
    ''' Two-pass release: a resident missing from the roster first gets Location1 "RELEASING" with
    ''' its other locations cleared. If it is still missing on a later run, it is released, passing
    ''' the AutoPaymentRefundEnabled option. A resident who reappears in between fails the location
    ''' comparison and is rewritten with its roster location.
    ''' </summary>
    Private Function CloseInactiveInmates() As String
        Try
            Dim zResident As FinancialEntity
            ' Reloaded so residents opened during this import are included.
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            For Each zResident In _Residents
                ' This handler logs and moves on, so one failed release does not stop the rest of
                ' the loop.
                Try
                    If Not _ResidentsFound.Contains(zResident.ResidentIDString) Then

                        'Instead of closing the resident right away, mark as releasing first and close on the next run
                        If zResident.Location1.Trim = "RELEASING" Then

                            zResident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Automatic, "", "Automatic Release", 0, False, 0, False, DateNow, DateNow, "", 0, 0, Nothing, GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""))

                        Else
                            zResident.Location1 = "RELEASING"
                            zResident.Location2 = ""
                            zResident.Location3 = ""
                            zResident.Location4 = ""

                            zResident.DBUpdate(Nothing)

                        End If

                    End If
                Catch ex As Exception
                    EventLogEntry(Me.GetType, "EIS Interface Error: " & ex.Message, EventLogType.Error)
                End Try
            Next

        Catch ex As Exception
            EventLogEntry(Me.GetType, "EIS Interface Error: " & ex.Message, EventLogType.Error)
        End Try
    End Function

    Private Function ParseEISResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        ' Plain comma split with no quote handling, so a comma inside a name shifts every later
        ' column.
        Dim zArr As String() = Line.Split(","c)
        Dim zParsedLine As ImportLine
        'set the entity data
        zParsedLine.InmateID = zArr(EISResidentFormat.InmateID).Trim
        zParsedLine.BookingNumber = zArr(EISResidentFormat.BookingNumber).Trim
        zParsedLine.LastName = zArr(EISResidentFormat.LastName).Trim
        zParsedLine.FirstName = zArr(EISResidentFormat.FirstName).Trim
        zParsedLine.MiddleName = zArr(EISResidentFormat.MiddleName).Trim
        ' CDate follows the current culture; an empty or invalid birthdate falls back to
        ' 1800-01-01, the value ProcessImportLine treats as unknown.
        Try
            zParsedLine.DOB = CDate(zArr(EISResidentFormat.Birthdate).Trim)
        Catch ex As Exception
            zParsedLine.DOB = New Date(1800, 1, 1)
        End Try
        zParsedLine.Gender = zArr(EISResidentFormat.Gender).Trim
        zParsedLine.Facility = zArr(EISResidentFormat.Facility).Trim
        zParsedLine.Building = zArr(EISResidentFormat.Building).Trim
        zParsedLine.Pod = zArr(EISResidentFormat.Pod).Trim
        zParsedLine.Section = zArr(EISResidentFormat.Section).Trim
        zParsedLine.Cell = zArr(EISResidentFormat.Cell).Trim
        zParsedLine.Bed = zArr(EISResidentFormat.Bed).Trim

        Return zParsedLine
    End Function

#End Region


End Class
