' Imports a fixed-width resident roster and saves each resident with a primary home-address
' contact. Each line is cut into fields at the offsets in ImportFormat, matched to an existing
' resident or a new one, and saved. BeforeImport loads the active residents into _Residents so
' most lines can be matched without a database query. Every parsed permanent ID goes into
' _FoundInmates, which AfterImport passes to CloseInactive so it can release active residents who
' are missing from the file. _Updated and _Closed count work across the whole run and feed one
' summary log entry.
Imports System.Text
Imports System.Globalization

Public Class EnterpolLANDAVELInterface
    Inherits TFFileFromString


    ''' <summary>
    ''' Each Start equals the previous Start plus its Length, so the record has no gaps: BookingID
    ''' covers characters 0-14 and PermanentID 15-29. Zip, the last field, covers 216-225, so a line
    ''' needs at least 226 characters.
    ''' </summary>
    Public Enum ImportFormat
        BookingID_Start = 0
        BookingID_Length = 15
        PermanentID_Start = 15
        PermanentID_Length = 15
        LastName_Start = 30
        LastName_Length = 25
        FirstName_Start = 55
        FirstName_Length = 15
        MiddleName_Start = 70
        MiddleName_Length = 15
        Location1_Start = 85
        Location1_Length = 5
        Location2_Start = 90
        Location2_Length = 5
        SSN_Start = 95
        SSN_Length = 9
        AdmitDate_Start = 104
        AdmitDate_Length = 8
        AdmitTime_Start = 112
        AdmitTime_Length = 4
        ReleaseDate_Start = 116
        ReleaseDate_Length = 8
        ReleaseTime_Start = 124
        ReleaseTime_Length = 4
        Gender_Start = 128
        Gender_Length = 1
        DateOfBirth_Start = 129
        DateOfBirth_Length = 8
        Race_Start = 137
        Race_Length = 1
        Height_Start = 138
        Height_Length = 3
        Weight_Start = 141
        Weight_Length = 3
        Street_Start = 144
        Street_Length = 35
        City_Start = 179
        City_Length = 35
        State_Start = 214
        State_Length = 2
        Zip_Start = 216
        Zip_Length = 10
    End Enum

    ''' <summary>
    ''' Holds one parsed line with its three dates already converted; any date that failed to parse
    ''' holds the year-1900 fallback.
    ''' </summary>
    Private Structure ImportLine
        Dim BookingID As String
        Dim PermanentID As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Location1 As String
        Dim Location2 As String
        Dim SSN As String
        Dim BookingDate As Date
        Dim ReleaseDate As Date
        Dim Gender As String
        Dim DOB As Date
        Dim Race As String
        Dim Street As String
        Dim City As String
        Dim State As String
        Dim Zip As String
    End Structure


    ''' <summary>
    ''' Active residents loaded in BeforeImport and reloaded in CloseInactive; new residents are
    ''' also created from this list.
    ''' </summary>
    Dim _Residents As New FinancialEntityList
    ''' <summary>
    ''' Stripped permanent IDs seen in this file, whether or not the record changed; CloseInactive
    ''' treats any active resident absent from it as released.
    ''' </summary>
    Dim _FoundInmates As New ArrayList
    Dim _Updated As Integer = 0
    Dim _Closed As Integer = 0

    Public Event ImportComplete()

    ''' <summary>
    ''' Must run before any line is processed, because the in-memory matching in ProcessImportLine
    ''' searches only what this query loaded.
    ''' </summary>
    Protected Overloads Overrides Function BeforeImport() As String

        '
        ' We load the active residents once, so we can check for updates quickly
        ' while the file is processed.
        '
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Debug.WriteLine("_Residents length is " & CStr(_Residents.Count))

    End Function

    Protected Overloads Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String


        ' Shorter lines are skipped with only a debug message, since the Zip substring ends at
        ' character 226 and would throw on anything shorter.
        If Line.Length > 225 Then

            Dim db As clDatabase.Database = GlobalSettings.Database
            Dim iDat As ImportLine = ParseImportLine(Line, LineNumber)
            Dim rec As FinancialEntity

            ' Matching runs cheapest first: the cached residents by permanent ID, then by booking
            ' number. Next the database is searched by the same two keys, which also reaches
            ' inactive records. A new entity is created only when all four miss.
            rec = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, iDat.PermanentID.Trim)


            If (rec Is Nothing) Then
                rec = _Residents.Find(FinancialEntityList.FindEnum.ByBookingNumber, iDat.BookingID.Trim)
            End If

            If rec Is Nothing Then
                Dim tmpRecList As New FinancialEntityList
                tmpRecList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, iDat.PermanentID.Trim)
                If (tmpRecList.Count < 1) Then
                    tmpRecList.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, iDat.BookingID.Trim)
                    If (tmpRecList.Count < 1) Then
                        rec = _Residents.NewEntity()
                    Else
                        rec = tmpRecList(0)
                    End If
                Else
                    rec = tmpRecList(0)
                End If
            End If


            ' Fields are copied and saved only when CompareInformationFields returns True. The ZIP
            ' is cut to five characters, which cannot throw because ParseImportLine pads it to at
            ' least five.
            If (rec.CompareInformationFields(iDat.PermanentID, iDat.BookingID, iDat.FirstName, iDat.MiddleName, iDat.LastName, "", GetEthnicGroup(iDat.Race), iDat.DOB, iDat.BookingDate, iDat.Location1, iDat.Location2, Nothing, Nothing, True, iDat.SSN, Nothing, Nothing, Nothing, Nothing, iDat.Gender, 0, iDat.Street, iDat.City, iDat.State, iDat.Zip.Substring(0, 5))) Then
                rec.ResidentIDString = iDat.PermanentID
                rec.BookingID = iDat.BookingID
                rec.LastName = iDat.LastName
                rec.FirstName = iDat.FirstName
                rec.MiddleName = iDat.MiddleName
                rec.Location1 = iDat.Location1
                rec.Location2 = iDat.Location2
                rec.SocialSecurityID = iDat.SSN
                rec.BookInDate = iDat.BookingDate
                rec.ScheduledReleaseDate = iDat.ReleaseDate
                rec.Gender = iDat.Gender
                rec.Birthday = iDat.DOB
                rec.EthnicCode = GetEthnicGroup(iDat.Race)
                rec.PrivilegeLevel = 5
                rec.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                If rec.IsNew Then
                    rec.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED", GlobalSettings.UserOptions.AdmitKitEnabled, DateNow(), DateNow(), , , , GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                Else
                    ' An inactive resident is reopened only when the release date just copied from
                    ' the file is the year-1900 fallback or still ahead of now. Active residents,
                    ' and inactive ones with a past release date, only have their new fields
                    ' saved.
                    If (Not rec.IsActive AndAlso (rec.ScheduledReleaseDate = #1/1/1900# OrElse rec.ScheduledReleaseDate > DateNow())) Then
                        rec.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled, False)
                    Else
                        rec.DBUpdate()
                    End If
                End If


                'Update the resident address
                Dim contactList As New ContactList
                ' The first primary contact of the entity is reused, or a new one is made, and the
                ' list-level DBUpdate saves whichever one was filled in.
                contactList.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, rec.EntityID, Contact.ContactType.Primary)
                Dim ct As Contact
                If contactList.Count > 0 Then
                    ct = contactList.Item(0)
                Else
                    ct = contactList.NewContact
                End If

                ct.FirstName = rec.FirstName
                ct.MiddleName = rec.MiddleName
                ct.LastName = rec.LastName
                ct.EntityID = rec.EntityID
                ct.HomeStreet = iDat.Street
                ct.HomeCity = iDat.City
                ct.HomeState = iDat.State
                ct.HomeZIP = iDat.Zip
                ct.Type = Contact.ContactType.Primary
                ct.IsActive = True
                contactList.DBUpdate()

                ' Both branches record the ID, so residents whose data did not change still count
                ' as present and are not released; only changed ones raise _Updated.
                _FoundInmates.Add(iDat.PermanentID)
                _Updated += 1
            Else

                _FoundInmates.Add(iDat.PermanentID)
            End If


        Else
            Debug.WriteLine("Line " & CStr(LineNumber) & " is " & Line.Length & " characters.")
        End If

    End Function

    ''' <summary>
    ''' Cuts every field at its fixed offset and trims padding. PermanentID is further reduced to
    ''' digits without leading zeros, the same form that ProcessImportLine stores in
    ''' ResidentIDString and CloseInactive compares against.
    ''' </summary>
    Private Function ParseImportLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim m As ImportLine
        ' An 8-digit date and a 4-digit 24-hour time, joined by a space as the parses below build
        ' them; invariant culture keeps server settings out of the result.
        Dim dateFormat As String = "yyyyMMdd HHmm"
        m.BookingID = Line.Substring(ImportFormat.BookingID_Start, ImportFormat.BookingID_Length).Trim()
        m.PermanentID = StripLetterAndLeadingZeros(Line.Substring(ImportFormat.PermanentID_Start, ImportFormat.PermanentID_Length).Trim())
        m.LastName = Line.Substring(ImportFormat.LastName_Start, ImportFormat.LastName_Length).Trim()
        m.FirstName = Line.Substring(ImportFormat.FirstName_Start, ImportFormat.FirstName_Length).Trim()
        m.MiddleName = Line.Substring(ImportFormat.MiddleName_Start, ImportFormat.MiddleName_Length).Trim()
        m.Location1 = Line.Substring(ImportFormat.Location1_Start, ImportFormat.Location1_Length).Trim()
        m.Location2 = Line.Substring(ImportFormat.Location2_Start, ImportFormat.Location2_Length).Trim()
        m.SSN = Line.Substring(ImportFormat.SSN_Start, ImportFormat.SSN_Length).Trim()

        ' A blank or malformed date or time makes ParseExact throw, and the field falls back to
        ' the year-1900 value instead of failing the line.
        Try
            m.BookingDate = DateTime.ParseExact(Line.Substring(ImportFormat.AdmitDate_Start, ImportFormat.AdmitDate_Length).Trim & " " & Line.Substring(ImportFormat.AdmitTime_Start, ImportFormat.AdmitTime_Length).Trim(), dateFormat, CultureInfo.InvariantCulture)
        Catch ex As Exception
            m.BookingDate = New DateTime(1900, 1, 1)
        End Try


        Try
            m.ReleaseDate = DateTime.ParseExact(Line.Substring(ImportFormat.ReleaseDate_Start, ImportFormat.ReleaseDate_Length).Trim & " " & Line.Substring(ImportFormat.ReleaseTime_Start, ImportFormat.ReleaseTime_Length).Trim, dateFormat, CultureInfo.InvariantCulture)
        Catch ex As Exception
            m.ReleaseDate = New DateTime(1900, 1, 1)
        End Try


        m.Gender = Line.Substring(ImportFormat.Gender_Start, ImportFormat.Gender_Length).Trim().ToUpper()
        Try
            m.DOB = DateTime.ParseExact(Line.Substring(ImportFormat.DateOfBirth_Start, ImportFormat.DateOfBirth_Length).Trim(), "yyyyMMdd", CultureInfo.InvariantCulture)
        Catch ex As Exception
            m.DOB = New DateTime(1900, 1, 1)
        End Try
        m.Race = Line.Substring(ImportFormat.Race_Start, ImportFormat.Race_Length).Trim()
        m.Street = Line.Substring(ImportFormat.Street_Start, ImportFormat.Street_Length).Trim()
        m.City = Line.Substring(ImportFormat.City_Start, ImportFormat.City_Length).Trim()
        m.State = Line.Substring(ImportFormat.State_Start, ImportFormat.State_Length).Trim()
        ' Padded to five characters so ProcessImportLine's Substring(0, 5) is safe on a short or
        ' blank ZIP; a blank ZIP becomes five spaces.
        m.Zip = Line.Substring(ImportFormat.Zip_Start, ImportFormat.Zip_Length).Trim.PadRight(5, " "c)

        Return m
    End Function

    Private Function GetEthnicGroup(ByVal ImportEthnicGroup As String) As FinancialEntity.EthnicGroupEnum
        GetEthnicGroup = FinancialEntity.EthnicGroupEnum.Unspecified
        Select Case ImportEthnicGroup.ToUpper
            Case "W"
                GetEthnicGroup = FinancialEntity.EthnicGroupEnum.White
            Case "B"
                GetEthnicGroup = FinancialEntity.EthnicGroupEnum.Black
            Case "I"
                GetEthnicGroup = FinancialEntity.EthnicGroupEnum.Native_American
            Case "A"
                GetEthnicGroup = FinancialEntity.EthnicGroupEnum.Oriental
            Case Else
                GetEthnicGroup = FinancialEntity.EthnicGroupEnum.Unspecified
        End Select
    End Function
    ''' <summary>
    ''' Keeps only digits, then drops leading zeros: A000123 becomes 000123 and then 123. An
    ''' all-zero or letters-only value becomes an empty string.
    ''' </summary>
    Private Function StripLetterAndLeadingZeros(ByVal Text As String) As String
        Dim FinalString As New StringBuilder

        StripLetterAndLeadingZeros = ""
        For Each c As Char In Text.ToCharArray()
            If (Char.IsDigit(c)) Then
                FinalString.Append(c)
            End If
        Next

        StripLetterAndLeadingZeros = FinalString.ToString().TrimStart("0"c)
    End Function

    ''' <summary>
    ''' Failures in CloseInactive are swallowed so the summary log entry and the ImportComplete
    ''' event still happen.
    ''' </summary>
    Protected Overloads Overrides Function AfterImport() As String

        Debug.WriteLine("Found " & _FoundInmates.Count & " inmates in the file.")

        Try
            CloseInactive()
        Catch ex As Exception

        End Try

        If _Updated > 0 OrElse _Closed > 0 Then
            'We only want to log this event if something happens...
            EventLogEntry(Me.GetType, "Enterpol Interface closed " & _Closed.ToString & " accounts and updated " & _Updated.ToString & " accounts.", EventLogType.Information)
        End If

        RaiseEvent ImportComplete()

    End Function


    ''' <summary>
    ''' The reload also returns residents opened during this import, but their IDs are in
    ''' _FoundInmates, so they are skipped. Missing residents are released only with a zero primary
    ''' balance, and _Closed is raised before the release call.
    ''' </summary>
    Private Sub CloseInactive()
        ' Only close accounts when the file holds more than two inmates.
        If _FoundInmates.Count > 2 Then
            _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            For Each rec As FinancialEntity In _Residents

                If Not _FoundInmates.Contains(rec.ResidentIDString) Then
                    If rec.GetPrimaryAccountBalance = 0 Then
                        Debug.WriteLine("Attempting close on " & rec.DisplayNameID)
                        _Closed += 1
                        rec.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Automatic, "", "AUTOMATIC RELEASE BY LANDAVEL", 0, False, Nothing, False, DateNow(), DateNow(), , , , , GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                    End If
                End If
            Next
        End If
    End Sub

End Class
