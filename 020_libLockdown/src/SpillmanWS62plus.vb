' Fetches the currently booked inmates from a Spillman web service as XML and syncs them into
' resident accounts and their primary contacts, then can release accounts the service no longer
' reports. GetOpenInmates drives the run: it sends the request built by MakeActiveInmatesQuery,
' and ParseInmateInformation, with the recursive ParseResidentNodesIntoData, turns each
' JailInmateTable record into a Resident kept in a hashtable keyed by ID. Each Resident is checked
' by ResidentsAreEqual against the loaded active residents and contacts, and ImportResident
' creates or updates it only when something differs. Both record the resident ID in
' _FoundResidentArray, which InmatesReleased reads after the commit, so InmatesReleased needs a
' prior GetOpenInmates on the same instance.
Imports System.Text.RegularExpressions
Imports System.Xml

Public Class SpillmanWS62plus
    ''' <summary>
    ''' One normalized inmate built from a parsed record. PhoneOrderID holds the digits of whichever
    ''' source the options select, with leading zeros dropped by the integer parse.
    ''' </summary>
    Private Structure Resident
        Public InmateID As String
        Public FirstName As String
        Public MiddleName As String
        Public Suffix As String
        Public LastName As String
        Public SSN As String
        Public BirthDate As Date
        Public Gender As String
        Public Race As String
        Public DriverLicense As String
        Public LocationStreet As String
        Public LocationCity As String
        Public LocationState As String
        Public LocationZip As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
        Public InmateNumber As String
        Public PhoneOrderID As String
    End Structure

    ''' <summary>
    ''' Raw element values gathered from one JailInmateTable node and its joined tables.
    ''' ParseInmateInformation resets every field to a default before each node, so values from one
    ''' inmate do not leak into the next.
    ''' </summary>
    Private Structure DataFromXML
        Public InmateNameNumber As String
        Public NameNumber As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public Suffix As String
        Public BirthDate As Date
        Public Sex As String
        Public RaceCategory As String
        Public SocSecNumber As String
        Public DriverLicenseState As String
        Public DriverLicenseNumber As String
        Public StreetAddress As String
        Public CityOfResidence As String
        Public StateAbbreviation As String
        Public ZIPCode As String
        Public Location1 As String
        Public Location2 As String
        Public Location3 As String
        Public Location4 As String
        Public CurrentLocation As String
        Public LocationDesignation As String
        Public InmateNumber As String
        Public BedNumber As String
        Public BedAssignedTo As String
        Public CurrentBooking As String
    End Structure

    ''' <summary>
    ''' Every active resident loaded from the database. It serves as the lookup source for matching
    ''' and as the candidate list that InmatesReleased walks.
    ''' </summary>
    Private _ActiveResidents As FinancialEntityList = New FinancialEntityList
    ''' <summary>
    ''' Scratch list for database lookups of residents not found among the active ones; only index 0
    ''' is read after each DBFind.
    ''' </summary>
    Private _tmpResidents As FinancialEntityList = New FinancialEntityList
    ''' <summary>
    ''' ResidentIDString of each resident that matched unchanged or was imported in this run;
    ''' InmatesReleased treats active residents missing from it as released.
    ''' </summary>
    Private _FoundResidentArray As ArrayList = New ArrayList
    ''' <summary>
    ''' Scratch list used by ImportResident to reload an existing resident's primary contact from
    ''' the database.
    ''' </summary>
    Private _tmpContacts As ContactList = New ContactList
    ''' <summary>
    ''' Counts imports and releases for the summary event log entry written at the end of
    ''' GetOpenInmates.
    ''' </summary>
    Private _RecordsUpdated As Integer = 0
    Private _RecordsClosed As Integer = 0
    ''' <summary>
    ''' Maximum street address length kept from the XML; longer text is cut to the first 50
    ''' characters.
    ''' </summary>
    Private ContactStreetLength As Integer = 50

    ''' <summary>
    ''' Passed to ServiceWrappers.GetSpillmanWebService when the service wrapper is obtained.
    ''' </summary>
    Public FileName As String = ""

    ''' <summary>
    ''' Runs one full sync inside a database transaction: fetch, parse, compare and import. On any
    ''' error in that phase it restores Expect100Continue, rolls back and rethrows. The release pass
    ''' runs afterwards, outside the transaction.
    ''' </summary>
    Public Sub GetOpenInmates()

        Dim TotalTime As HighPerfTimer = New HighPerfTimer

        Dim Inmates As Hashtable
        Dim tmpContacts As ContactList
        Dim keys As String()
        ' Saves the process-wide Expect100Continue setting so it can be put back after the call,
        ' both on success and in the Catch.
        Dim Response As Boolean = Net.ServicePointManager.Expect100Continue

        TotalTime.Start()

        Try

            Inmates = New Hashtable
            tmpContacts = New ContactList

            Try
                ' Both options are forced off for the run, so the lookups in ResidentsAreEqual and
                ' ImportResident key on InmateID and the name-number conversion branch is skipped.
                ' If setting them throws, the error is ignored and the stored values stand.
                Globals.GlobalSettings.UserOptions.SpillmanWS62PlusUseInmateNumberPrimary = False
                Globals.GlobalSettings.UserOptions.SpillmanWS62PlusNameNumberConversion = False

            Catch ex As Exception


            End Try


            ' Start a transaction
            Globals.GlobalSettings.Database.JoinTransaction()


            ' The table is freshly created, so this Clear leaves it empty either way; keys added
            ' later come only from this response.
            Inmates.Clear()

            Response = Net.ServicePointManager.Expect100Continue

            '
            ' Get the Spillman Web Service
            Dim SpillmanWS As ISpillmanService = ServiceWrappers.GetSpillmanWebService(FileName)

            SpillmanWS.URL = Globals.GlobalSettings.UserOptions.SpillmanWS62PlusEndpoint

            ' Credentials are attached only when either the username or the password is non-blank;
            ' otherwise the request goes without them.
            If Globals.GlobalSettings.UserOptions.SpillmanWS62PlusPassword.Trim.Length > 0 OrElse Globals.GlobalSettings.UserOptions.SpillmanWS62PlusUsername.Trim.Length > 0 Then
                SpillmanWS.Credentials = New Net.NetworkCredential(Globals.GlobalSettings.UserOptions.SpillmanWS62PlusUsername, Globals.GlobalSettings.UserOptions.SpillmanWS62PlusPassword)
                SpillmanWS.PreAuthenticate = True
            End If

            ' Turned off just for the web service call and restored at the restore step after
            ' parsing or in the Catch; the setting is global to the process, so leaving it off
            ' would affect other HTTP calls.
            Net.ServicePointManager.Expect100Continue = False


            Dim ResponseString As String = ""

            ' A malformed response makes LoadXml in ParseInmateInformation throw, and a record
            ' whose chosen ID source has no digits fails Integer.Parse; either error rolls back
            ' the whole run.
            ResponseString = SpillmanWS.processXMLDocument(MakeActiveInmatesQuery())

            ParseInmateInformation(ResponseString, Inmates)

            ReDim keys(Inmates.Keys.Count - 1)
            Inmates.Keys.CopyTo(keys, 0)


            ' Restored before the database work, because nothing after this point calls the web
            ' service.
            Net.ServicePointManager.Expect100Continue = Response

            If Inmates.Keys.Count > 0 Then

                ' Loaded only when the service returned at least one inmate. An empty response
                ' therefore leaves this list as it was (empty on a new instance), and the release
                ' pass then has nothing to close.
                _ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident) 'Load all active residents, so we later know those that need to be closed.

                tmpContacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities, 0) 'Load all active contacts, so we know if we have a resident that needs updated.

                _RecordsUpdated = 0
                _FoundResidentArray.Clear()

            End If

            '
            '   Import each of the residents
            '
            For Each d As String In Inmates.Keys
                ' Each entry goes through ResidentsAreEqual first, so unchanged residents cost no
                ' database write; it still marks them found so they are not released.
                Dim Med As Resident = CType(Inmates.Item(d), Resident)

                '
                '   Check for new data if the resident data has changed
                '
                If Not ResidentsAreEqual(Med, tmpContacts) Then

                    ImportResident(Med, tmpContacts)

                End If

            Next

            ' Commit the transaction
            Globals.GlobalSettings.Database.CommitTransaction()

        Catch ex As Exception

            ' Restores the global setting even when the failure happened before or during the
            ' service call.
            Net.ServicePointManager.Expect100Continue = Response
            ' Rollback the transaction
            Globals.GlobalSettings.Database.RollbackTransaction()

            Throw

        End Try

        Try
            ' Runs after the commit, so a failure while releasing cannot undo the imports already
            ' saved.
            If Globals.GlobalSettings.UserOptions.SpillmanWS62PlusAutomaticCloseEnabled Then InmatesReleased()
        Catch ex As Exception
            Throw
        End Try

        TotalTime.StopTimer()

        ' The log entry is written only when at least one account was updated or closed, which
        ' keeps quiet runs out of the event log.
        If _RecordsUpdated > 0 OrElse _RecordsClosed > 0 Then
            modMisc.EventLogEntry(Me.GetType, String.Format("Spillman WS 6.2+: {0} inmate accounts updated and {1} closed in {2} seconds.", _RecordsUpdated, _RecordsClosed, TotalTime.Duration.ToString("f2")), EventLogType.Information)
        End If
    End Sub

    ''' <summary>
    ''' Walks the child elements of one inmate record and copies known element names into
    ''' InmateData. The three joined table elements recurse into their children, so nested fields
    ''' land in the same structure. InmateData is ByRef because the structure is a value type;
    ''' without ByRef the assignments would be lost. When a name repeats, such as NameNumber in both
    ''' the inmate and names tables, the last one read wins.
    ''' </summary>
    Private Sub ParseResidentNodesIntoData(Nodes As XmlNodeList, ByRef InmateData As DataFromXML)
        Dim Elem As XmlNode

        ' Unknown element names fall through the Select and are ignored.
        For Each elem In Nodes
            Select Case elem.Name
                Case "MainNamesTable"
                    ParseResidentNodesIntoData(elem.ChildNodes, InmateData)


                Case "JailLocationTable"
                    ParseResidentNodesIntoData(elem.ChildNodes, InmateData)

                Case "JailBedDetail"
                    ParseResidentNodesIntoData(elem.ChildNodes, InmateData)


                Case "InmateNameNumber"
                    InmateData.InmateNameNumber = elem.InnerText

                Case "LocationDesignation"
                    InmateData.LocationDesignation = elem.InnerText


                ' InmateNameNumber is preferred over this value by ParseInmateInformation when it
                ' is non-blank.
                Case "NameNumber"
                    InmateData.NameNumber = elem.InnerText

                ' The jail's inmate number; ParseInmateInformation uses it as the default
                ' PhoneOrderID source and as the trigger for the bed number substitution.
                Case "Number"
                    InmateData.InmateNumber = elem.InnerText


                Case "FirstName"
                    InmateData.FirstName = elem.InnerText

                Case "MiddleName"
                    InmateData.MiddleName = elem.InnerText

                Case "LastName"
                    InmateData.LastName = elem.InnerText

                Case "SuffixName"
                    InmateData.Suffix = elem.InnerText

                ' A BirthDate that does not convert to a date is ignored, leaving the default set
                ' by ParseInmateInformation.
                Case "BirthDate"
                    Try
                        InmateData.BirthDate = elem.InnerText
                    Catch ex As Exception
                    End Try

                Case "CurrentLocation"
                    InmateData.CurrentLocation = elem.InnerText

                ' Both CurrentLocation from the inmate table and LocationNumber from the joined
                ' location table write the same field, so whichever appears later is kept.
                Case "LocationNumber"
                    InmateData.CurrentLocation = elem.InnerText

                ' A Sex value that is empty, whitespace or null characters becomes "M"; any other
                ' text is kept as given.
                Case "Sex"
                    If elem.InnerText.Replace(vbNullChar, "").Trim = String.Empty Then
                        InmateData.Sex = "M"
                    Else
                        InmateData.Sex = elem.InnerText
                    End If

                Case "RaceCategory"
                    InmateData.RaceCategory = elem.InnerText

                Case "SocSecNumber"
                    InmateData.SocSecNumber = elem.InnerText

                ' The state is blanked whatever the element holds, so DriverLicense is built from
                ' the license number alone.
                Case "DriverLicenseState"
                    InmateData.DriverLicenseState = ""

                Case "DriverLicenseNumber"
                    ' Hyphens and spaces are stripped, so "AB-12 34" becomes "AB1234" and matches
                    ' the stored value on the next comparison.
                    InmateData.DriverLicenseNumber = elem.InnerText.Replace("-", "").Replace(" ", "").Trim

                Case "StreetAddress"
                    ' Example: a 60-character address is cut to its first 50 characters; a
                    ' 50-character one is kept whole.
                    If elem.InnerText.Length > ContactStreetLength Then
                        InmateData.StreetAddress = elem.InnerText.Substring(0, ContactStreetLength)
                    Else
                        InmateData.StreetAddress = elem.InnerText
                    End If

                Case "CityOfResidence"
                    InmateData.CityOfResidence = elem.InnerText

                Case "StateAbbreviation"
                    InmateData.StateAbbreviation = elem.InnerText

                Case "ZIPCode"
                    InmateData.ZIPCode = elem.InnerText


                Case "BedIdName"
                    InmateData.BedNumber = elem.InnerText

                Case "AssignedTo"
                    InmateData.BedAssignedTo = elem.InnerText


                Case "CurrentBooking"
                    InmateData.CurrentBooking = elem.InnerText

            End Select
        Next
    End Sub

    ''' <summary>
    ''' Loads the service response and builds one Resident per JailInmateTable element, keyed in
    ''' Inmates by trimmed InmateID. A record with a blank ID is dropped, and a repeated ID
    ''' overwrites the earlier entry.
    ''' </summary>
    Private Sub ParseInmateInformation(ResponseString As String, ByRef Inmates As Hashtable)
        Dim doc As XmlDocument = New XmlDocument
        Dim Elem As XmlNodeList
        Dim XMLElemData As DataFromXML

        doc.LoadXml(ResponseString)

        ' GetElementsByTagName searches the whole document, so the records are found at whatever
        ' depth the envelope puts them.
        Elem = doc.GetElementsByTagName("JailInmateTable")

        For Each Node As XmlNode In Elem

            ' Resets the reused structure; CurrentBooking is not reset here, so when a record
            ' lacks that element the value from the previous record remains.
            XMLElemData.InmateNameNumber = ""
            XMLElemData.NameNumber = ""
            XMLElemData.FirstName = ""
            XMLElemData.MiddleName = ""
            XMLElemData.LastName = ""
            XMLElemData.Suffix = ""
            ' Placeholder birth date for records with no usable BirthDate; the string is converted
            ' to a Date by Visual Basic.
            XMLElemData.BirthDate = "1/1/1800"
            XMLElemData.Sex = "M"
            XMLElemData.RaceCategory = ""
            XMLElemData.SocSecNumber = ""
            XMLElemData.DriverLicenseState = ""
            XMLElemData.DriverLicenseNumber = ""
            XMLElemData.StreetAddress = ""
            XMLElemData.CityOfResidence = ""
            XMLElemData.StateAbbreviation = ""
            XMLElemData.ZIPCode = ""
            XMLElemData.Location1 = ""
            XMLElemData.Location2 = ""
            XMLElemData.Location3 = ""
            XMLElemData.Location4 = ""
            XMLElemData.CurrentLocation = ""
            XMLElemData.LocationDesignation = ""
            XMLElemData.InmateNumber = ""
            XMLElemData.BedNumber = ""
            XMLElemData.BedAssignedTo = ""

            '
            '   Spin through the XML properties
            '
            ParseResidentNodesIntoData(Node.ChildNodes, XMLElemData)


            Dim Med As Resident

            Med = New Resident

            ' The inmate-specific name number is the ID when present; otherwise the plain
            ' NameNumber is used.
            If XMLElemData.InmateNameNumber.Trim.Length > 0 Then
                Med.InmateID = XMLElemData.InmateNameNumber
            Else
                Med.InmateID = XMLElemData.NameNumber
            End If

            Med.InmateNumber = XMLElemData.InmateNumber


            Med.BirthDate = XMLElemData.BirthDate
            ' DriverLicenseState is blanked during parsing, so this is effectively the cleaned
            ' license number.
            Med.DriverLicense = XMLElemData.DriverLicenseState.Trim & XMLElemData.DriverLicenseNumber.Trim
            Med.FirstName = XMLElemData.FirstName
            Med.Gender = XMLElemData.Sex
            Med.LastName = XMLElemData.LastName
            Med.Suffix = XMLElemData.Suffix
            Med.LocationStreet = XMLElemData.StreetAddress
            Med.LocationCity = XMLElemData.CityOfResidence
            Med.LocationState = XMLElemData.StateAbbreviation
            Med.LocationZip = XMLElemData.ZIPCode
            Med.MiddleName = XMLElemData.MiddleName
            Med.Race = XMLElemData.RaceCategory
            Med.SSN = XMLElemData.SocSecNumber

            '
            '   If we are using the Current Booking Number - specified in the Spillman Interface
            '   We want to convert the NameNumber to an integer and remove all the zeroes 
            '   IE: PH000435145
            '   Will become 435145
            '
            If Not Globals.GlobalSettings.UserOptions.SpillmanWS62PlusUseCurrentBooking Then
                ' Every non-digit is removed, then the rest is parsed. Example: "PH000435145"
                ' gives "000435145" and then 435145, stored as the string "435145". No digits, or
                ' a value above Integer.MaxValue, makes Integer.Parse throw.
                Med.PhoneOrderID = Integer.Parse(Regex.Replace(Med.InmateNumber, "[^\d]", ""))
            ElseIf Globals.GlobalSettings.UserOptions.SpillmanWS62PlusPhoneOrderIDFromNameNumber Then
                ' With current-booking mode on, this option takes the digits from InmateID instead
                ' of from the booking.
                Med.PhoneOrderID = Integer.Parse(Regex.Replace(Med.InmateID, "[^\d]", ""))
            Else
                ' Reads CurrentBooking, which MakeActiveInmatesQuery requests only when
                ' current-booking mode is on, the same condition that selects this branch.
                Med.PhoneOrderID = Integer.Parse(Regex.Replace(XMLElemData.CurrentBooking, "[^\d]", ""))
            End If

            ' Surrounding double quotes are stripped from the configured delimiter, so a stored
            ' value of "-" in quotes splits on a bare hyphen. A blank delimiter puts the whole
            ' trimmed designation in Location1.
            If Globals.GlobalSettings.UserOptions.SpillmanWS62PlusLocationDelimiter.TrimEnd(Chr(34)).TrimStart(Chr(34)).Length > 0 Then

                Dim Data As String()
                Data = XMLElemData.LocationDesignation.Split(Globals.GlobalSettings.UserOptions.SpillmanWS62PlusLocationDelimiter.TrimStart(Chr(34)).TrimEnd(Chr(34)))

                ' Example: "A-B-C" split on "-" fills Location1 to Location3 with A, B and C and
                ' leaves Location4 blank. Pieces past the fourth are ignored.
                If Data.Length > 0 Then XMLElemData.Location1 = Data(0)
                If Data.Length > 1 Then XMLElemData.Location2 = Data(1)
                If Data.Length > 2 Then XMLElemData.Location3 = Data(2)
                If Data.Length > 3 Then XMLElemData.Location4 = Data(3)

                Med.Location1 = XMLElemData.Location1
                Med.Location2 = XMLElemData.Location2
                Med.Location3 = XMLElemData.Location3
                Med.Location4 = XMLElemData.Location4
            Else
                Med.Location1 = XMLElemData.LocationDesignation.Trim
            End If

            '   Substitute the Bed Number for the status
            If Med.InmateNumber.Trim.Length > 0 Then Med.Location4 = XMLElemData.BedNumber.Trim

            ' The key is trimmed, so IDs differing only in surrounding spaces collapse into one
            ' entry.
            If Med.InmateID.Trim.Length > 0 Then
                Inmates.Item(Med.InmateID.Trim) = Med
            End If

        Next
    End Sub

    ''' <summary>
    ''' Returns True only when an active resident with the matching ID exists and its stored fields,
    ''' booking or phone order ID, and primary contact all match the parsed record. A True result
    ''' also records the resident in _FoundResidentArray. Names, locations and gender compare
    ''' case-insensitively; birth date, SSN, license and PhoneOrderID compare exactly.
    ''' </summary>
    Private Function ResidentsAreEqual(LineData As Resident, Contacts As ContactList) As Boolean
        Dim tmpResident As FinancialEntity = Nothing
        Dim tmpContact As Contact = Nothing

        ' Starts as False, so every branch that does not set True sends the record to
        ' ImportResident.
        ResidentsAreEqual = False
        If Not Globals.GlobalSettings.UserOptions.SpillmanWS62PlusUseInmateNumberPrimary Then
            tmpResident = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InmateID)
        Else
            tmpResident = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InmateNumber)
        End If

        ' No active resident with this ID means a new or reopened inmate; the result stays False.
        If tmpResident Is Nothing Then
            ' Don't find the record
        Else
            '
            '   Check all the fields to see if anything's changed
            '
            If String.Compare(tmpResident.FirstName, LineData.FirstName, True) <> 0 OrElse
        String.Compare(tmpResident.LastName, LineData.LastName, True) <> 0 OrElse
        String.Compare(tmpResident.MiddleName, LineData.MiddleName, True) <> 0 OrElse
        String.Compare(tmpResident.SurName, LineData.Suffix, True) <> 0 OrElse
        String.Compare(tmpResident.Location1, LineData.Location1, True) <> 0 OrElse
        String.Compare(tmpResident.Location2, LineData.Location2, True) <> 0 OrElse
        String.Compare(tmpResident.Location3, LineData.Location3, True) <> 0 OrElse
        String.Compare(tmpResident.Location4, LineData.Location4, True) <> 0 OrElse
        tmpResident.Birthday <> LineData.BirthDate OrElse
        String.Compare(tmpResident.Gender, LineData.Gender, True) <> 0 OrElse
        tmpResident.SocialSecurityID <> LineData.SSN OrElse
        tmpResident.DriversLicense <> LineData.DriverLicense OrElse
        tmpResident.PhoneOrderID <> LineData.PhoneOrderID Then
                ' PhoneOrderID is compared here in every mode, even when ImportResident would not
                ' write it.
                ResidentsAreEqual = False
            ElseIf tmpResident.BookingID <> LineData.PhoneOrderID AndAlso Globals.GlobalSettings.UserOptions.SpillmanWS62PlusUseCurrentBooking Then
                ResidentsAreEqual = False
            Else
                ' This repeats the PhoneOrderID test above with a case-insensitive compare; it
                ' adds nothing once that test has passed.
                If Globals.GlobalSettings.UserOptions.SpillmanWS62PlusCreatePhoneOrderID AndAlso String.Compare(tmpResident.PhoneOrderID, LineData.PhoneOrderID, True) <> 0 Then
                    ResidentsAreEqual = False
                Else

                    ' A resident with no primary contact in the loaded list is reimported so that
                    ' ImportResident can create one.
                    tmpContact = Contacts.Find(ContactList.FindEnum.PrimaryByEntityID, tmpResident.EntityID)
                    If tmpContact Is Nothing Then
                        ResidentsAreEqual = False
                    Else
                        '
                        '   Check to see if the resident has changed any of the first data
                        '
                        If String.Compare(tmpContact.HomeStreet, LineData.LocationStreet, True) <> 0 OrElse
                        String.Compare(tmpContact.HomeCity, LineData.LocationCity, True) <> 0 OrElse
                        String.Compare(tmpContact.HomeState, LineData.LocationState, True) <> 0 OrElse
                        String.Compare(tmpContact.HomeZIP, LineData.LocationZip, True) <> 0 OrElse
                        String.Compare(tmpContact.FirstName, tmpResident.FirstName.Trim, True) <> 0 OrElse
                        String.Compare(tmpContact.MiddleName, tmpResident.MiddleName.Trim, True) <> 0 OrElse
                        String.Compare(tmpContact.LastName, tmpResident.LastName.Trim, True) <> 0 OrElse
                        String.Compare(tmpContact.SurName, tmpResident.SurName.Trim, True) <> 0 OrElse
                        tmpContact.EntityID <> tmpResident.EntityID OrElse
                        tmpContact.Type <> Contact.ContactType.Primary Then ' If the contact isn't set as active then something's changed
                            ResidentsAreEqual = False
                        Else
                            ' Everything's the same
                            ResidentsAreEqual = True
                        End If
                    End If
                End If
            End If
        End If

        '
        '   If we have a resident we need to set them as equal so they aren't closed
        '
        If ResidentsAreEqual Then
            ' tmpResident is non-null here, because True is set only inside the branch where the
            ' resident was found.
            _FoundResidentArray.Add(tmpResident.ResidentIDString)
        End If
    End Function

    ''' <summary>
    ''' Creates or updates the resident and its primary contact from LineData. It looks first in the
    ''' active list, then in the database by ID, then optionally by the digits-only ID. A new
    ''' resident is opened, and an inactive existing one is updated and reopened. The resident is
    ''' counted and marked found, so InmatesReleased will not close it.
    ''' </summary>
    Private Sub ImportResident(LineData As Resident, Contacts As ContactList)
        Dim tmpResident As FinancialEntity
        Dim tmpContact As Contact
        Dim NewResidentFlag As Boolean = False

        ' The lookup key must follow the same option as ResidentsAreEqual, or a resident judged
        ' changed there would not be found here and would be duplicated.
        If Not Globals.GlobalSettings.UserOptions.SpillmanWS62PlusUseInmateNumberPrimary() Then
            tmpResident = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InmateID.Trim)
        Else
            tmpResident = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InmateNumber.Trim)
        End If


        '
        '   Check to see if we can find the resident
        '
        If tmpResident Is Nothing Then

            ' Reaches the database for residents outside the active list, which is how a released
            ' inmate who is booked again gets the same account back.
            If Not Globals.GlobalSettings.UserOptions.SpillmanWS62PlusUseInmateNumberPrimary() Then

                _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.InmateID.Trim)
            Else
                _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.InmateNumber.Trim)

            End If

            ' Only the first match is used when the ID matches more than one record.
            If _tmpResidents.Count > 0 Then
                tmpResident = _tmpResidents(0)
            Else
                '
                '   Check for inmate number/name number conversion
                '
                If Globals.GlobalSettings.UserOptions.SpillmanWS62PlusNameNumberConversion Then
                    Dim NameNumberUpdate As String
                    ' Splitting on non-digits and joining with no separator keeps only the digits.
                    ' Example: "PH000435145" becomes "000435145", keeping the leading zeros,
                    ' unlike the Integer.Parse path.
                    NameNumberUpdate = String.Join(Nothing, System.Text.RegularExpressions.Regex.Split(LineData.InmateID.Trim, "[^\d]"))
                    ' The second lookup runs only when the ID had non-digits; an all-digit ID was
                    ' already searched unchanged.
                    If LineData.InmateID.Trim.Length <> NameNumberUpdate.Trim.Length Then
                        _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, NameNumberUpdate)
                        If _tmpResidents.Count > 0 Then tmpResident = _tmpResidents(0)
                    End If
                End If
            End If
        End If

        ' No match anywhere, so a new entity is created from the active list.
        If tmpResident Is Nothing Then tmpResident = _ActiveResidents.NewEntity

        '
        '   Setup the data fields
        '
        If Not Globals.GlobalSettings.UserOptions.SpillmanWS62PlusUseInmateNumberPrimary() Then
            ' BookingID starts as the ID and is overwritten below with PhoneOrderID when the
            ' create-phone-order option is on.
            tmpResident.ResidentIDString = LineData.InmateID
            tmpResident.BookingID = LineData.InmateID
        Else
            tmpResident.ResidentIDString = LineData.InmateNumber
            tmpResident.BookingID = LineData.InmateNumber

        End If
        tmpResident.FirstName = LineData.FirstName
        tmpResident.MiddleName = LineData.MiddleName
        tmpResident.LastName = LineData.LastName
        tmpResident.SurName = LineData.Suffix
        tmpResident.Location1 = LineData.Location1
        tmpResident.Location2 = LineData.Location2
        tmpResident.Location3 = LineData.Location3
        tmpResident.Location4 = LineData.Location4

        tmpResident.Birthday = LineData.BirthDate
        tmpResident.Gender = LineData.Gender
        tmpResident.SocialSecurityID = LineData.SSN

        tmpResident.DriversLicense = LineData.DriverLicense

        tmpResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

        ' Without this option the stored PhoneOrderID is left alone, and ResidentsAreEqual may
        ' then keep reporting a change for this resident.
        If Globals.GlobalSettings.UserOptions.SpillmanWS62PlusCreatePhoneOrderID Then
            tmpResident.BookingID = LineData.PhoneOrderID
            tmpResident.PhoneOrderID = LineData.PhoneOrderID
        End If

        Select Case LineData.Race.ToUpper
            Case "W"
                tmpResident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            Case "B"
                tmpResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            Case "I"
                tmpResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
            Case Else
                tmpResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End Select

        ' A new entity is opened as an import dated now, using the admit kit settings; an existing
        ' one is saved first and reopened only if it is no longer active.
        If tmpResident.IsNew Then
            tmpResident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            NewResidentFlag = True
        Else
            tmpResident.DBUpdate()
            If Not tmpResident.IsActive Then
                tmpResident.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            End If
        End If

        '
        '   Setup the Contact object
        '

        tmpContact = Contacts.Find(ContactList.FindEnum.PrimaryByEntityID, tmpResident.EntityID)
        ' Existing residents get their primary contact reloaded from the database, which replaces
        ' the cached match; a new resident keeps the cached result or gets a new contact below.
        If Not NewResidentFlag Then
            _tmpContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, tmpResident.EntityID, Contact.ContactType.Primary)
            If _tmpContacts.Count > 0 Then
                tmpContact = _tmpContacts(0)
            End If
        End If

        ' The contact is created through the loaded contact list when no primary contact exists.
        If tmpContact Is Nothing Then tmpContact = Contacts.NewContact


        tmpContact.HomeStreet = LineData.LocationStreet
        tmpContact.HomeCity = LineData.LocationCity
        tmpContact.HomeState = LineData.LocationState
        tmpContact.HomeZIP = LineData.LocationZip

        '
        '   Setup the contact name data
        '
        tmpContact.FirstName = tmpResident.FirstName.Trim
        ' Contact names copy the trimmed resident names, which ResidentsAreEqual later compares
        ' against the stored resident names.
        tmpContact.MiddleName = tmpResident.MiddleName.Trim
        tmpContact.LastName = tmpResident.LastName.Trim
        tmpContact.SurName = tmpResident.SurName.Trim
        tmpContact.EntityID = tmpResident.EntityID
        tmpContact.Type = Contact.ContactType.Primary

        '
        '   Update the record
        '
        If tmpContact.IsNew Then
            ' A new contact is inserted and an existing one updated, so each resident keeps one
            ' primary contact.
            tmpContact.DBNew()
        Else
            tmpContact.DBUpdate()
        End If

        '
        '   Increment the update count
        '
        _RecordsUpdated += 1

        ' Marks the resident as present in this feed so the release pass skips it.
        _FoundResidentArray.Add(tmpResident.ResidentIDString)

    End Sub

    ''' <summary>
    ''' Builds the query envelope: it selects inmate records with CurrentBooking greater than 0,
    ''' inner-joined to location, bed and names tables, and lists the columns wanted back. Every
    ''' joined table becomes a nested element that ParseResidentNodesIntoData recurses into.
    ''' </summary>
    Private Function MakeActiveInmatesQuery()
        Dim XML As String = String.Empty

        XML += "<?xml version=""1.0"" encoding=""UTF8""?>" & vbNewLine
        XML += "<PublicSafetyEnvelope version=""1.0"">" & vbNewLine
        XML += "<MessageIdentification/> <From/> <To/> <Creation/>" & vbNewLine
        XML += "<PublicSafety id="""">" & vbNewLine
        XML += "<Query>" & vbNewLine
        XML += "<JailInmateTable>" & vbNewLine
        ' Booking numbers above zero select only inmates with an open booking.
        XML += "  <CurrentBooking search_type=""greater_than"">0</CurrentBooking>" & vbNewLine
        XML += "  <JailLocationTable innerjoin=""true"" parentField=""CurrentLocation"" childField=""LocationNumber"" />" & vbNewLine
        XML += "  <JailBedDetail innerjoin=""true"" parentField=""Number"" childField=""AssignedTo"" />" & vbNewLine
        XML += "  <MainNamesTable innerjoin=""true"" parentField=""NameNumber"" childField=""NameNumber"" />" & vbNewLine
        XML += "</JailInmateTable>" & vbNewLine
        XML += "<Columns>" & vbNewLine
        ' CurrentBooking is requested only in current-booking mode, the only case in which
        ' ParseInmateInformation reads it.
        If Globals.GlobalSettings.UserOptions.SpillmanWS62PlusUseCurrentBooking Then
            XML += "<ColumnName>CurrentBooking</ColumnName>" & vbNewLine
        End If
        XML += "<ColumnName>Number</ColumnName>" & vbNewLine
        XML += "<ColumnName>NameNumber</ColumnName>" & vbNewLine
        XML += "<ColumnName>CurrentLocation</ColumnName>" & vbNewLine
        XML += "<ColumnName>FirstName</ColumnName>" & vbNewLine
        XML += "<ColumnName>MiddleName</ColumnName>" & vbNewLine
        XML += "<ColumnName>LastName</ColumnName>" & vbNewLine
        XML += "<ColumnName>BirthDate</ColumnName>" & vbNewLine
        XML += "<ColumnName>Sex</ColumnName>" & vbNewLine
        XML += "<ColumnName>RaceCategory</ColumnName>" & vbNewLine
        XML += "<ColumnName>SocSecNumber</ColumnName>" & vbNewLine
        XML += "<ColumnName>DriverLicenseState</ColumnName>" & vbNewLine
        XML += "<ColumnName>DriverLicenseNumber</ColumnName>" & vbNewLine
        XML += "<ColumnName>StreetAddress</ColumnName>" & vbNewLine
        XML += "<ColumnName>CityOfResidence</ColumnName>" & vbNewLine
        XML += "<ColumnName>StateAbbreviation</ColumnName>" & vbNewLine
        XML += "<ColumnName>ZIPCode</ColumnName>" & vbNewLine
        XML += "<ColumnName>LocationNumber</ColumnName>" & vbNewLine
        XML += "<ColumnName>LevelOne</ColumnName>" & vbNewLine
        XML += "<ColumnName>LevelTwo</ColumnName>" & vbNewLine
        XML += "<ColumnName>LevelThree</ColumnName>" & vbNewLine
        XML += "<ColumnName>LevelFour</ColumnName>" & vbNewLine
        XML += "<ColumnName>LocationDesignation</ColumnName>" & vbNewLine
        XML += "<ColumnName>AssignedTo</ColumnName>" & vbNewLine
        XML += "<ColumnName>BedIdName</ColumnName>" & vbNewLine
        XML += "</Columns>" & vbNewLine
        XML += "</Query>" & vbNewLine
        XML += "</PublicSafety>" & vbNewLine
        XML += "</PublicSafetyEnvelope>"

        Return (XML)
    End Function

    ''' <summary>
    ''' Walks the active residents loaded by GetOpenInmates and treats each one missing from
    ''' _FoundResidentArray as released. Leftover locations are cleared, and the account is released
    ''' without disbursement only when the primary balance is zero. An error on one resident is
    ''' logged and the loop goes on to the next.
    ''' </summary>
    Public Sub InmatesReleased()
        For Each Resident As FinancialEntity In _ActiveResidents
            Try
                ' Found IDs are ResidentIDString values, matching the key used for every resident
                ' added by ResidentsAreEqual or ImportResident.
                If Not _FoundResidentArray.Contains(Resident.ResidentIDString) Then
                    ' Locations are cleared even when the balance keeps the account open, so a
                    ' resident with money left no longer shows a housing location.
                    If (Resident.Location1.Trim & Resident.Location2.Trim & Resident.Location3.Trim & Resident.Location4.Trim).Trim.Length > 0 Then
                        'Resident set as active but location not cleared
                        Resident.Location1 = ""
                        Resident.Location2 = ""
                        Resident.Location3 = ""
                        Resident.Location4 = ""
                        Resident.DBUpdate()
                    End If
                    ' A resident with a nonzero balance stays open and is reconsidered on each
                    ' later run until the balance reaches zero.
                    If Resident.GetPrimaryAccountBalance = 0 Then
                        Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.NoDisburse, "", "Release Inmate", 0, False, Nothing, False, DateNow, DateNow, "", 0, 0, CType(Nothing, FinancialEntity), Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                        _RecordsClosed += 1
                    End If
                End If
            Catch ex As Exception
                ' Logging instead of rethrowing lets the remaining residents still be processed.
                modMisc.EventLogEntry(Me.GetType, "Spillman WS Interface import error:" & vbNewLine & ex.Message, EventLogType.Error)
            End Try
        Next
    End Sub
End Class
