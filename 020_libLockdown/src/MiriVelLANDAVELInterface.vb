' Imports residents from comma-separated lines, creating, updating or reopening a FinancialEntity
' and its primary Contact for each line, and can close active residents that are missing from the
' file. BeforeImport loads the active residents into _ActiveResidents, and ProcessImportLine
' searches that cache before it falls back to the database, so BeforeImport has to run first for
' cache hits. ProcessImportLine splits each line into an ImportLine with ParseResidentLine and
' compares it with the stored resident through ResidentsAreEqual. It writes the resident only when
' they differ. Each resident that is matched or written goes into _FoundInmates, which AfterImport
' hands to CloseInactive before it logs the added, updated and closed counts and raises
' ImportComplete.
Imports System.Text.RegularExpressions

''' <summary>
''' Solnotra County LANDAVEL Import class.
''' </summary>
Public Class MiriVelLANDAVELInterface
    Inherits TFFileFromString

    ''' <summary>
    ''' Cache of active residents. BeforeImport fills it, and CloseInactive reloads it. New
    ''' residents are also created through its NewEntity, so it is the first place ProcessImportLine
    ''' looks.
    ''' </summary>
    Private _ActiveResidents As New FinancialEntityList
    ''' <summary>
    ''' SO numbers of residents seen in this run. ResidentsAreEqual adds one on a match and
    ''' ProcessImportLine adds one after a save. Duplicates are possible and do no harm, because
    ''' CloseInactive only tests membership with Contains.
    ''' </summary>
    Private _FoundInmates As New ArrayList
    ''' <summary>
    ''' Per-run counters. AfterImport logs them only when their sum is above zero.
    ''' </summary>
    Private _AddedRecords As Integer = 0
    Private _UpdatedRecords As Integer = 0
    Private _ClosedRecords As Integer = 0
    Public Event ImportComplete()

    ''' <summary>
    ''' One parsed line. Any date that fails to parse holds the 1/1/1900 sentinel instead.
    ''' </summary>
    Private Structure ImportLine
        Public BookingNumber As String
        Public SONumber As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Race As FinancialEntity.EthnicGroupEnum
        Public Gender As String
        Public DateofBirth As DateTime
        Public BookInDate As DateTime
        Public Location1 As String
        Public ReleaseDate As DateTime
        Public SSN As String
        Public StreetAddress As String
        Public City As String
        Public State As String
        Public ZIPCode As String
        Public ExportDateTime As DateTime
        Public PhoneOrderID As String
    End Structure
    ''' <summary>
    ''' Zero-based column positions in the split line. ParseResidentLine uses these names from
    ''' DateOfBirth onward and literal indexes for the first seven columns. PhoneOrderID has no
    ''' column of its own.
    ''' </summary>
    Public Enum SolnotraFormat As Integer
        BookingNumber = 0
        SONumber = 1
        FirstName = 2
        MiddleName = 3
        LastName = 4
        Race = 5
        Gender = 6
        DateOfBirth = 7
        BookingDate = 8
        Cell = 9
        ReleaseDate = 10
        SSN = 11
        StreetAddress = 12
        City = 13
        State = 14
        ZIP = 15
        ExportDateTime = 16
    End Enum
    ''' <summary>
    ''' Lookup order: cache by SO number, then cache by booking number, then database by SO number,
    ''' then database by booking number, and otherwise a new entity. A found resident is then
    ''' written only if ResidentsAreEqual reports a difference.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim myID As String = ""
        Dim Details As ImportLine = ParseResidentLine(Line, LineNumber)
        Dim Resident As FinancialEntity = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, Details.SONumber.Trim)
        If Resident Is Nothing Then Resident = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByBookingNumber, Details.BookingNumber.Trim)
        If Resident Is Nothing Then

            'create a new list and look in the db, because we only cache Active residents
            Dim tmpResidents As New FinancialEntityList
            ' The database search is needed because the cache only holds active residents, so a
            ' released resident coming back is found here and reopened below. Only the first match
            ' is used.
            tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, Details.SONumber.Trim)
            If tmpResidents.Count < 1 Then
                tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, Details.BookingNumber.Trim)
            End If

            If tmpResidents.Count < 1 Then
                Resident = _ActiveResidents.NewEntity
            Else 'we found one by SONumber
                Resident = tmpResidents.Item(0)
            End If
        End If

        ' An unchanged active resident skips every write here. It was already added to
        ' _FoundInmates inside ResidentsAreEqual, so CloseInactive still treats it as present.
        If ResidentsAreEqual(Details, Resident) = False Then
            Try
                Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
                Resident.BookingID = Details.BookingNumber.Trim
                Resident.PhoneOrderID = Details.PhoneOrderID
                Resident.ResidentIDString = Details.SONumber.Trim
                Resident.FirstName = Details.FirstName.Trim
                Resident.MiddleName = Details.MiddleName.Trim
                Resident.LastName = Details.LastName.Trim
                Resident.EthnicCode = Details.Race
                ' Any gender other than F or f, including blank, is stored as M.
                If String.Compare(Details.Gender.Trim, "F", True) = 0 Then
                    Resident.Gender = "F"
                Else
                    Resident.Gender = "M"
                End If
                ' Dates that failed to parse arrive as 1/1/1900 and are not stored.
                If Details.DateofBirth <> New DateTime(1900, 1, 1) Then Resident.Birthday = Details.DateofBirth
                If Details.BookInDate <> New DateTime(1900, 1, 1) Then Resident.BookInDate = Details.BookInDate
                Resident.Location1 = Details.Location1.Trim
                ' All assignments share one Try. If an exception occurs partway, the earlier
                ' fields keep their new values and the later ones keep their old values, and the
                ' open or update below still runs.
                Resident.SocialSecurityID = Details.SSN
            Catch ex As Exception
                EventLogEntry(Me.GetType, "Valraro LANDAVEL import error 2: " & vbNewLine & ex.Message, EventLogType.Error)
            End Try
            ' Open New Resident
            If Resident.IsNew Then
                ' A new resident is opened with an admit date of now and the current admit-kit
                ' options, and it counts as added.
                Resident.OpenEntity(Globals.GlobalSettings.Database, Nothing, Transaction.AddTypeEnum.Import, "IMPORTED", Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, _
                                       "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                _AddedRecords += 1
            Else
                ' An existing inactive resident is reopened first, and every existing resident
                ' that reaches this branch counts as updated, whether or not it was already
                ' active.
                If Resident.IsActive = False Then Resident.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled, False)
                _UpdatedRecords += 1
            End If

            ' Update the DB
            Resident.DBUpdate(Nothing)

            'add the found record to the collection so we don't close the account later on
            _FoundInmates.Add(Resident.ResidentIDString)

            ' Fetches the resident's primary contact, or makes a new one if none exists. The
            ' address from the line always overwrites it, and the list's DBUpdate saves it.
            Dim cCon As ContactList = New ContactList()
            cCon.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)

            Dim con As Contact
            If cCon.Count > 0 Then
                con = cCon.Item(0)
            Else
                con = cCon.NewContact()
            End If
            con.FirstName = Resident.FirstName
            con.MiddleName = Resident.MiddleName
            con.LastName = Resident.LastName
            con.EntityID = Resident.EntityID
            con.HomeStreet = Details.StreetAddress
            con.HomeCity = Details.City
            con.HomeState = Details.State
            con.HomeZIP = Details.ZIPCode
            con.Type = Contact.ContactType.Primary
            con.IsActive = True
            cCon.DBUpdate()

        End If

    End Function

    Protected Overrides Function BeforeImport() As String
        ' Loads every active resident once per run, so that most lines are matched without a
        ' database query.
        _ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Return Nothing
    End Function

    Protected Overrides Function AfterImport() As String
        Try
            ' The option is held as Object and converted to Boolean when passed to CloseInactive.
            ' A true value closes absent residents whatever their balance.
            Dim tmp As Object = Globals.GlobalSettings.UserOptions.SolnotraLANDAVELCloseZeroBalance
            ' Closing runs only when the close-accounts option is on. Any error is logged and not
            ' rethrown, so the summary and ImportComplete still follow.
            If Globals.GlobalSettings.UserOptions.SolnotraLANDAVELCloseAccountsEnabled Then CloseInactive(tmp)
        Catch ex As Exception
            EventLogEntry(Me.GetType, String.Format("Solnotra LANDAVEL Interface error on closing inactive inmates: {0}.", ex.Message), EventLogType.Error)
        End Try
        If _UpdatedRecords + _ClosedRecords + _AddedRecords > 0 Then
            EventLogEntry(Me.GetType, String.Format("Solnotra LANDAVEL Interface added {0:N0}, updated {1:N0}, and closed {2:N0} accounts.", _AddedRecords, _UpdatedRecords, _ClosedRecords), EventLogType.Information)
        End If
        RaiseEvent ImportComplete()
    End Function

    ''' <summary>
    ''' Handles each active resident whose SO number never reached _FoundInmates. It closes the
    ''' resident when CloseNonZeroBalance is true or the primary balance is zero. Otherwise it sets
    ''' Location1 to RELEASED and keeps the account open.
    ''' </summary>
    Private Sub CloseInactive(ByVal CloseNonZeroBalance As Boolean)
        ' With two or fewer found residents nothing is closed, so an empty or near-empty file
        ' cannot close every active account.
        If _FoundInmates.Count > 2 Then
            ' Reloaded because residents opened or reopened during this run are not in the cache
            ' loaded by BeforeImport.
            _ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            For Each Resident As FinancialEntity In _ActiveResidents
                If Not _FoundInmates.Contains(Resident.ResidentIDString) Then
                    If (CloseNonZeroBalance OrElse Resident.GetPrimaryAccountBalance = 0) Then
                        Resident.CloseEntity(Nothing)
                        _ClosedRecords += 1
                    ElseIf Resident.Location1 <> "RELEASED" Then
                        'mark it as inactive, but don't close it
                        Resident.Location1 = "RELEASED"
                        Resident.DBUpdate(Nothing)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Needs at least 17 columns, through ExportDateTime at index 16. A shorter line throws
    ''' IndexOutOfRangeException, which nothing here catches.
    ''' </summary>
    Private Function ParseResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim CSs() As String
        Dim Result As ImportLine
        'Collect PhoneOrderID out of the first wrapped section
        Dim SplitCSVString As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
        Dim rSplit As Regex = New Regex(SplitCSVString)
        CSs = rSplit.Split(Line)
        ' When column 0 is blank, the booking number is taken from column 1, so the booking and SO
        ' numbers end up equal. For example, "","A12" gives A12 for both.
        If StripOuterQuotes(CSs(0)).Length = 0 Then
            Result.BookingNumber = StripOuterQuotes(CSs(1))
        Else
            'when the first wrapped section is not blank it contains the booking number
            Result.BookingNumber = StripOuterQuotes(CSs(0))
        End If
        ' PhoneOrderID always mirrors the booking number chosen above.
        Result.PhoneOrderID = Result.BookingNumber
        Result.SONumber = StripOuterQuotes(CSs(1))
        Result.FirstName = StripOuterQuotes(CSs(2))
        Result.MiddleName = StripOuterQuotes(CSs(3))
        Result.LastName = StripOuterQuotes(CSs(4))
        Result.Race = GetEthnicGroup(StripOuterQuotes(CSs(5)))
        Dim myGender As String = StripOuterQuotes(CSs(6))
        If myGender.ToUpper = "F" Then
            Result.Gender = "F"
        Else
            Result.Gender = "M"
        End If

        Try
            ' The format must match MM/dd/yyyy exactly, as in 03/05/1980. Any other text is logged
            ' at Debug level and becomes 1/1/1900, which ProcessImportLine then declines to store.
            Result.DateofBirth = DateTime.ParseExact(StripOuterQuotes(CSs(SolnotraFormat.DateOfBirth)), "MM/dd/yyyy", New System.Globalization.CultureInfo("en-US"))
        Catch ex As Exception
            LogToLog4Net("Solnotra LANDAVEL error: Failed to parse Date of Birth on Line " & LineNumber, EventLogType.Debug, New LogWrapper(Me.GetType))
            Result.DateofBirth = New DateTime(1900, 1, 1)
        End Try

        Try
            Result.BookInDate = DateTime.ParseExact(StripOuterQuotes(CSs(SolnotraFormat.BookingDate)), "MM/dd/yyyy", New System.Globalization.CultureInfo("en-US"))
        Catch ex As Exception
            LogToLog4Net("Solnotra LANDAVEL error: Failed to parse Book in Date on Line " & LineNumber, EventLogType.Debug, New LogWrapper(Me.GetType))
            Result.BookInDate = New DateTime(1900, 1, 1)
        End Try

        Result.Location1 = StripOuterQuotes(CSs(SolnotraFormat.Cell))

        Try
            Result.ReleaseDate = DateTime.ParseExact(StripOuterQuotes(CSs(SolnotraFormat.ReleaseDate)), "MM/dd/yyyy", New System.Globalization.CultureInfo("en-US"))
        Catch ex As Exception
            LogToLog4Net("Solnotra LANDAVEL error: Failed to parse Release Date on Line " & LineNumber, EventLogType.Debug, New LogWrapper(Me.GetType))
            Result.ReleaseDate = New DateTime(1900, 1, 1)
        End Try

        Result.SSN = StripOuterQuotes(CSs(SolnotraFormat.SSN))
        Result.StreetAddress = StripOuterQuotes(CSs(SolnotraFormat.StreetAddress))

        Result.City = StripOuterQuotes(CSs(SolnotraFormat.City))
        Result.State = StripOuterQuotes(CSs(SolnotraFormat.State))
        Result.ZIPCode = StripOuterQuotes(CSs(SolnotraFormat.ZIP))
        Try
            ' This field uses the culture-dependent DateTime.Parse instead of a fixed format, so
            ' accepted input depends on the machine's culture.
            Result.ExportDateTime = DateTime.Parse(StripOuterQuotes(CSs(SolnotraFormat.ExportDateTime)))
        Catch ex As Exception
            LogToLog4Net("Solnotra LANDAVEL error: Failed to parse Export Date Time on Line " & LineNumber, EventLogType.Debug, New LogWrapper(Me.GetType))
            Result.ExportDateTime = New DateTime(1900, 1, 1)
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Returns True only for an existing active resident whose fields and SSN match the line, and
    ''' whose existing primary contact has the same address. As a side effect, a True result also
    ''' records the resident's stored SO number in _FoundInmates.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As ImportLine, ByVal Resident As FinancialEntity) As Boolean
        Dim result As Boolean = False
        'create the Primary contact, we'll use it later (even for creation)
        Dim Con As Contact
        If Resident IsNot Nothing OrElse Not Resident.IsNew Then
            Dim cCon As ContactList = New ContactList()
            cCon.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)

            If cCon.Count > 0 Then
                Con = cCon.Item(0)
            Else
                Con = cCon.NewContact()
            End If
        End If


        ' New or inactive residents always compare as different, so they are written and reopened.
        If Resident Is Nothing OrElse Resident.IsNew OrElse Resident.IsActive = False Then
            result = False 'create the resident
        ElseIf String.Compare(Resident.BookingID, LineData.BookingNumber, True) = 0 AndAlso String.Compare(Resident.PhoneOrderID, LineData.PhoneOrderID, True) = 0 AndAlso
            String.Compare(Resident.ResidentIDString, LineData.SONumber.Trim, True) = 0 AndAlso _
            String.Compare(Resident.FirstName, LineData.FirstName, True) = 0 AndAlso _
            String.Compare(Resident.MiddleName, LineData.MiddleName, True) = 0 AndAlso _
            String.Compare(Resident.LastName, LineData.LastName, True) = 0 AndAlso _
            Resident.EthnicCode = LineData.Race AndAlso _
            String.Compare(Resident.Gender, LineData.Gender, True) = 0 AndAlso _
            String.Compare(Resident.Birthday = LineData.DateofBirth, True) = 0 AndAlso _
            Resident.BookInDate = LineData.BookInDate AndAlso _
            String.Compare(Resident.Location1, LineData.Location1, True) = 0 Then
            ' SSN is checked apart from the other fields, and any difference forces an update.
            If String.Compare(Resident.SocialSecurityID, LineData.SSN, True) <> 0 Then
                result = False
            ElseIf Con.IsNew = False AndAlso Con.HomeStreet.Trim = LineData.StreetAddress.Trim AndAlso _
                Con.HomeCity.Trim = LineData.City.Trim AndAlso _
                Con.HomeState.Trim = LineData.State.Trim AndAlso _
                Con.HomeZIP.Trim = LineData.ZIPCode.Trim Then 'we need both resident and contact to match

                result = True
            Else
                result = False 'we made it past all the flags, so return false so the resident gets updated
            End If
        End If

        If result = True Then _FoundInmates.Add(Resident.ResidentIDString)
        Return result
    End Function

    ''' <summary>
    ''' Maps a single-letter code case-insensitively. Blank or unknown codes become Unspecified.
    ''' </summary>
    Private Function GetEthnicGroup(ByVal ImportEthnicGroup As String) As FinancialEntity.EthnicGroupEnum
        Dim myEthnicGroup As FinancialEntity.EthnicGroupEnum
        Select Case ImportEthnicGroup.ToUpper
            Case "A"
                myEthnicGroup = FinancialEntity.EthnicGroupEnum.Oriental
            Case "B"
                myEthnicGroup = FinancialEntity.EthnicGroupEnum.Black
            Case "E"
                myEthnicGroup = FinancialEntity.EthnicGroupEnum.Arabic
            Case "H"
                myEthnicGroup = FinancialEntity.EthnicGroupEnum.Pacific_Islander
            Case "I"
                myEthnicGroup = FinancialEntity.EthnicGroupEnum.Native_American
            Case "W"
                myEthnicGroup = FinancialEntity.EthnicGroupEnum.White
            Case Else
                myEthnicGroup = FinancialEntity.EthnicGroupEnum.Unspecified
        End Select
        Return myEthnicGroup
    End Function

    'Strip all spaces and quotes off the start and end of a string
    Private Function StripOuterQuotes(ByVal QuotedString As String) As String
        ' For example, an input of  "Smith"  becomes Smith. Quotes inside the value are kept, so
        ' "O"Neil" becomes O"Neil.
        Return QuotedString.Trim.Trim(Chr(34)).Trim
    End Function

End Class
