' Keeps local resident accounts and their primary contacts in step with a jail booking system that
' is reached by sending XML query strings through ISpillmanService.processXMLDocument. Import
' chooses between two pulls. A full pull takes every active, present booking row and fetches each
' inmate's name record. A partial pull takes name records modified within a configured number of
' minutes and joins them to the active booking rows. The parsed rows, held as private Resident
' structures, are compared with preloaded FinancialEntity and Contact lists, and only changed
' records are written, all inside one database transaction. Inmate numbers gathered while parsing
' bookings then drive an optional pass that clears locations and releases residents no longer
' reported, and a shared lookup reuses the same queries to fill one resident and contact without
' saving.
Option Explicit On

Imports System.ServiceModel
Imports System.Xml
Imports System.Text.RegularExpressions
Public Class clSpillmanWS46
    ''' <summary>
    ''' Reloaded at the start of every DoImport with active residents. It is the first place an
    ''' incoming inmate is matched, and it is also the set InmatesReleased walks when deciding who
    ''' has left.
    ''' </summary>
    Private _ActiveResidents As New FinancialEntityList
    ''' <summary>
    ''' Reloaded with every contact of active entities at the start of DoImport and searched in
    ''' memory by entity ID, so the database is queried only when this list has no primary contact.
    ''' </summary>
    Private _Contacts As New ContactList
    Private _TimeDateRecordLastModified As Date
    Private Spillman As ISpillmanService
    ''' <summary>
    ''' Trimmed inmate numbers of every booking row parsed in the current run. Import resets it,
    ''' both booking parsers add to it, and InmatesReleased treats any active resident whose ID
    ''' string is missing from it as gone.
    ''' </summary>
    Private _FoundResidentArray As New ArrayList
    ''' <summary>
    ''' These counters are set only when the instance is created and are never reset in DoImport. On
    ''' an instance reused for several imports, the logged totals therefore keep adding up across
    ''' runs.
    ''' </summary>
    Private _RecordsUpdated As Integer = 0
    Private _RecordsClosed As Integer = 0
    Public FileName As String = ""

    ''' <summary>
    ''' Uses the default wrapper. GetSpillmanResident builds its instance through this constructor
    ''' and then sets the endpoint, credentials and Expect100Continue itself, the same way DoImport
    ''' does.
    ''' </summary>
    Public Sub New()
        Spillman = New SpillmanServiceWrapper()
    End Sub

    Public Sub New(ByVal FileName As String)
        Spillman = ServiceWrappers.GetSpillmanWebService(FileName)
    End Sub

    ''' <summary>
    ''' A full import runs when the offset is not honoured, or when it is honoured and the offset is
    ''' above zero. A partial import runs only when the offset is honoured and above zero. For
    ''' example, with HonorOffsetInMinutes True and an offset of 0, neither branch calls DoImport
    ''' and nothing happens. With HonorOffsetInMinutes False, a partial request does nothing at all.
    ''' </summary>
    Public Sub Import(ByVal bFullImport As Boolean, ByVal HonorOffsetInMinutes As Boolean)
        _FoundResidentArray = New ArrayList
        If bFullImport Then
            If Not HonorOffsetInMinutes _
                Or (HonorOffsetInMinutes AndAlso
                        Globals.GlobalSettings.UserOptions.SpillmanWS46UpdateOffsetInMinutes > 0) _
            Then
                DoImport(True)
            End If
        Else
            If HonorOffsetInMinutes AndAlso
                        Globals.GlobalSettings.UserOptions.SpillmanWS46UpdateOffsetInMinutes > 0 _
            Then
                DoImport(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A full import that ignores the offset setting, so it still runs when the configured offset
    ''' is zero.
    ''' </summary>
    Public Sub Import()
        Import(True, False)
    End Sub

    ''' <summary>
    ''' Order of work: load the local lists, configure the service, fetch and parse the remote rows
    ''' (which also fills _FoundResidentArray), write the changes in one transaction and commit,
    ''' then optionally run the release pass outside that transaction. The release pass must come
    ''' after parsing, because it relies on the found list that parsing builds.
    ''' </summary>
    Private Sub DoImport(ByVal FullSync As Boolean)
        Dim Performance As New HighPerfTimer
        Performance.Start()

        ' Expect100Continue is process-wide. The saved value is put back at the end of the
        ' loop, or when the run fails.
        Dim iniExpect100Continue As Boolean = System.Net.ServicePointManager.Expect100Continue
        Try
            Dim DisposeList As New FinancialEntityList
            Dim DisposeContacts As New ContactList
            ' Both lists must be loaded before the loop. Matching is done in memory first and
            ' falls back to a database search only on a miss.
            _ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            _Contacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities, 0)
            Spillman.URL = Globals.GlobalSettings.UserOptions.SpillmanWS46Endpoint
            ' Credentials are attached only when the user name or the password is non-blank after
            ' trimming. With both blank, requests go out with whatever credentials the wrapper
            ' already has.
            If Globals.GlobalSettings.UserOptions.SpillmanWS46Password.Trim.Length > 0 OrElse
                    Globals.GlobalSettings.UserOptions.SpillmanWS46Username.Trim.Length > 0 _
            Then
                Spillman.Credentials = New System.Net.NetworkCredential(Globals.GlobalSettings.UserOptions.SpillmanWS46Username, Globals.GlobalSettings.UserOptions.SpillmanWS46Password)
                Spillman.PreAuthenticate = True
            End If
            ' Turning this off makes requests send their body without first waiting for an HTTP
            ' 100-Continue reply. The setting is process-wide, which is why the earlier value was
            ' saved.
            System.Net.ServicePointManager.Expect100Continue = False

            Dim InmateArray As ArrayList
            If FullSync Then
                InmateArray = GetFullActiveInmates()
            Else
                ' The window ends at the current local time. With an offset of 15 and a run at
                ' 10:30:00, the changes since 10:15:00 are requested.
                Dim iMinutesOffset As New TimeSpan(0, Globals.GlobalSettings.UserOptions.SpillmanWS46UpdateOffsetInMinutes, 0)
                ' GetActiveInmatesChangesSince is typed As Object but returns the ArrayList built
                ' by PartialParseInmates, so this cast matches it.
                InmateArray = CType(GetActiveInmatesChangesSince(Date.Now.Subtract(iMinutesOffset)), ArrayList)
            End If

            ' Every resident and contact write in the loop below joins this transaction. It is
            ' committed after the loop, or rolled back by the outer Catch when any exception other
            ' than DuplicateInmateException escapes an iteration.
            Globals.GlobalSettings.Database.JoinTransaction()
            Dim HitDuplicate As Boolean = False
            Dim LastKnownGood As FinancialEntity = Nothing
            Dim Resident As FinancialEntity = Nothing
            ' Resident is declared outside the loop, so when a DuplicateInmateException is caught
            ' it still holds the entity that was being worked on for that inmate.
            For Each aInmate As Resident In InmateArray
                Try
                    ' The first match is against the in-memory active residents, by the trimmed
                    ' inmate number.
                    Resident = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, aInmate.InmateNumber)
                    If Resident Is Nothing Then
                        ' On an in-memory miss, the same ID string is searched in the database.
                        ' This can return a resident outside the active list, and ImportResident
                        ' reopens such a resident if it is not active.
                        DisposeList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, aInmate.InmateNumber)
                        If DisposeList.Count = 0 Then
                            ' Nothing was found anywhere. Normally a new entity is created. Right
                            ' after a duplicate exception, however, the entity from the failed
                            ' iteration is reused, so it is updated instead of a further new
                            ' entity being made.
                            If Not HitDuplicate Then
                                Resident = _ActiveResidents.NewEntity
                            Else
                                Resident = LastKnownGood
                            End If
                        Else
                            Resident = DisposeList(0)
                        End If
                    End If

                    'The trick here is to avoid doing any database updates unless absolutely necessary.
                    Dim Contact As Contact
                    ' VB binds And before Or, and Or and OrElse left to right. The test is
                    ' therefore (new OrElse info fields differ) Or (booking-ID mode And the
                    ' trimmed booking IDs differ). Because of the plain Or, the booking-ID
                    ' comparison is evaluated even when the first part is already True. The driver
                    ' licence is passed as state plus number, the same way ImportResident stores
                    ' it, so an unchanged licence compares equal.
                    If Resident.IsNew _
                        OrElse Resident.CompareInformationFields(aInmate.InmateNumber, Nothing, aInmate.FirstName, aInmate.MiddleName, aInmate.LastName, aInmate.Suffix, Nothing, aInmate.BirthDate, Nothing, aInmate.Location1, aInmate.Location2, aInmate.Location3, aInmate.Location4, True, aInmate.SSN, aInmate.DriversLicenseState & aInmate.DriverLicense, Nothing, aInmate.PhoneOrderID, Nothing, aInmate.Gender, 0) = True _
                        Or Globals.GlobalSettings.UserOptions.SpillmanWS46UseBookingID And Resident.BookingID.Trim <> aInmate.BookingID.Trim _
                    Then
                        ImportResident(Resident, aInmate, True)
                        _RecordsUpdated += 1
                        ' A successful write ends the duplicate state, so the next unmatched
                        ' inmate gets a fresh entity again.
                        HitDuplicate = False
                    End If

                    ' This runs after the resident step, so the contact is looked up and keyed by
                    ' the EntityID the resident has once ImportResident has run. A contact is
                    ' checked for every inmate, even when the resident itself was unchanged.
                    Contact = _Contacts.Find(ContactList.FindEnum.PrimaryByEntityID, Resident.EntityID)
                    If Contact Is Nothing Then
                        ' The database fallback looks only for a Primary contact of this entity.
                        ' If none exists, a new contact is created and tied to the resident.
                        DisposeContacts.DBFind(True, ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
                        If DisposeContacts.Count = 0 Then
                            Contact = _Contacts.NewContact
                            Contact.EntityID = Resident.EntityID
                        Else
                            Contact = DisposeContacts(0)
                        End If
                    End If

                    ' A contact is written only when it is new or its name or home address fields
                    ' differ. Otherwise no database call is made for it.
                    If Contact.IsNew _
                        OrElse Contact.CompareInformationFields(aInmate.LocationStreet, aInmate.LocationCity, aInmate.LocationState, aInmate.LocationZip, Nothing, aInmate.FirstName, aInmate.MiddleName, aInmate.LastName, aInmate.Suffix) = True _
                    Then
                        ImportContact(Contact, aInmate, True)
                    End If
                Catch ex As DuplicateInmateException
                    ' A DuplicateInmateException from any call in this iteration skips the rest of
                    ' this inmate without leaving the transaction. For example, if inmate A throws
                    ' here and the next inmate B matches nothing in memory or in the database, B
                    ' is written onto A's entity rather than onto a new one.
                    HitDuplicate = True
                    LastKnownGood = Resident
                End Try
            Next
            ' The previous process-wide setting is restored before the commit, so a failed commit
            ' still leaves it restored.
            System.Net.ServicePointManager.Expect100Continue = iniExpect100Continue

            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            ' Failure path: restore the setting, undo every write from this run, and rethrow so
            ' the caller sees the error. The release pass and the log entry do not run.
            System.Net.ServicePointManager.Expect100Continue = iniExpect100Continue
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try

        Try
            ' The release pass is optional. It writes outside the committed transaction, and it
            ' uses the found list filled during parsing.
            If Globals.GlobalSettings.UserOptions.SpillmanWS46AutomaticCloseEnabled Then
                Call InmatesReleased()
            End If
        Catch ex As Exception
            Throw
        End Try

        Performance.StopTimer()
        ' A log entry is written only when something was updated or closed. Duration is formatted
        ' with two decimals, so 3.14159 seconds logs as "3.14".
        If _RecordsUpdated > 0 OrElse _RecordsClosed > 0 Then
            Dim sType As String
            If FullSync Then
                sType = "Full Sync"
            Else
                sType = "Partial Sync"
            End If
            EventLogEntry(Me.GetType, String.Format("Spillman WS 4.6x {0}: {1} inmate accounts updated and {2} closed in {3} seconds.",
                sType, _RecordsUpdated, _RecordsClosed, Performance.Duration.ToString("f2")), EventLogType.Information)
        End If
    End Sub

    ''' <summary>
    ''' Walks every active resident loaded by DoImport. A resident whose ID string was not in this
    ''' run's booking rows has its location fields cleared and, if its primary balance is zero, is
    ''' released. A DuplicateInmateException from one resident skips only that resident, while any
    ''' other exception stops the pass and goes back to DoImport.
    ''' </summary>
    Private Sub InmatesReleased()
        For Each aResident As FinancialEntity In _ActiveResidents
            Try
                'Was this resident just in the Spillman active booking table?  If not, mark 'em gone.
                If Not _FoundResidentArray.Contains(aResident.ResidentIDString) Then
                    ' The four location fields are joined and checked together. For example, "" &
                    ' " " & "" & "" trims to length 0, so nothing is written. A DBUpdate happens
                    ' only when at least one field holds text.
                    If (aResident.Location1.Trim & aResident.Location2.Trim &
                        aResident.Location3.Trim & aResident.Location4.Trim).Trim.Length > 0 _
                    Then
                        aResident.Location1 = ""
                        aResident.Location2 = ""
                        aResident.Location3 = ""
                        aResident.Location4 = ""
                        aResident.DBUpdate(Nothing)
                    End If

                    'Have they been at zero for the right number of days?  If so seal 'em up.
                    If aResident.GetPrimaryAccountBalance = 0 Then
                        ' The release happens whenever the balance is exactly zero, whether or not
                        ' the locations were cleared in this run, and it uses the NoDisburse type
                        ' with DateNow for both dates. Each release counts toward the closed total
                        ' in the log.
                        aResident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.NoDisburse,
                                                        "", "Release Inmate", 0, False, Nothing, False, DateNow, DateNow, "", 0, 0, Nothing, Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                        _RecordsClosed += 1
                    End If
                End If
            Catch ex As DuplicateInmateException
                'Not sending a notice here, please see this error in prior
                ' cycles.  As of this writing this error shows in the import
                ' and will notify the proper parties, here there will be lots of
                ' duplicates until such time as import fixes the problem.
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Asks for every booking row with both the active flag and the here flag equal to 1.
    ''' ParseActiveInmates then makes one more service call per row to fetch name details, so the
    ''' number of calls grows with the number of inmates.
    ''' </summary>
    Private Function GetFullActiveInmates() As ArrayList
        Dim Query As String = ""
        Dim Response As String = ""
        Query += "<?xml version=""1.0"" encoding=""UTF8""?>" & vbCrLf
        Query += "<PublicSafetyEnvelope version=""1.0"">" & vbCrLf
        Query += "<MessageIdentification/> <From/> <To/> <Creation/>" & vbCrLf
        Query += "<PublicSafety id="""">" & vbCrLf
        Query += "<Query>" & vbCrLf
        Query += "<MainBookingTable>" & vbCrLf
        Query += "<ActiveFlag search_type=""equal_to"">1</ActiveFlag>" & vbCrLf
        Query += "<HereFlag search_type=""equal_to"">1</HereFlag>" & vbCrLf
        Query += "</MainBookingTable>" & vbCrLf
        Query += "</Query>" & vbCrLf
        Query += "</PublicSafety>" & vbCrLf
        Query += "</PublicSafetyEnvelope>"
        ' The query is sent as one string and the reply comes back as one XML string. A reply that
        ' is not well-formed XML makes LoadXml throw during parsing.
        Response = Spillman.processXMLDocument(Query)
        Return ParseActiveInmates(Response)
    End Function

    ''' <summary>
    ''' Looks up booking rows for one inmate number, optionally limited to active rows. Unlike the
    ''' full query it does not filter on the here flag. Its result goes through ParseActiveInmates,
    ''' so each row also triggers a name fetch and is added to _FoundResidentArray.
    ''' </summary>
    Private Function GetInmate(ByVal ResidentID As String, ByVal IsActive As Boolean) As ArrayList
        Dim Query As String = ""
        Dim Response As String = ""
        Query += "<?xml version=""1.0"" encoding=""UTF8""?>" & vbCrLf
        Query += "<PublicSafetyEnvelope version=""1.0"">" & vbCrLf
        Query += "<MessageIdentification/> <From/> <To/> <Creation/>" & vbCrLf
        Query += "<PublicSafety id="""">" & vbCrLf
        Query += "<Query>" & vbCrLf
        Query += "<MainBookingTable>" & vbCrLf
        ' The ID is placed into the XML as given, with no escaping and no trimming.
        Query += "<InmateNameNumber search_type=""equal_to"">" & ResidentID & "</InmateNameNumber>" & vbCrLf
        If IsActive Then
            Query += "<ActiveFlag search_type=""equal_to"">1</ActiveFlag>" & vbCrLf
        End If
        Query += "</MainBookingTable>" & vbCrLf
        Query += "</Query>" & vbCrLf
        Query += "</PublicSafety>" & vbCrLf
        Query += "</PublicSafetyEnvelope>"
        Response = Spillman.processXMLDocument(Query)
        Return ParseActiveInmates(Response)
    End Function

    ''' <summary>
    ''' Fills the caller's Resident and Contact from the remote data for one inmate number without
    ''' saving either one. When no booking row exists at all, both are set to Nothing. The caller
    ''' must pass existing objects, because the import methods set their properties directly.
    ''' </summary>
    Public Shared Sub GetSpillmanResident(ByVal ResidentID As String, ByRef Resident As FinancialEntity, ByRef Contact As Contact)
        Dim LookupInmate As Resident = Nothing
        Dim New46 As New clSpillmanWS46
        New46.Spillman.URL = Globals.GlobalSettings.UserOptions.SpillmanWS46Endpoint
        If Globals.GlobalSettings.UserOptions.SpillmanWS46Password.Trim.Length > 0 OrElse
                Globals.GlobalSettings.UserOptions.SpillmanWS46Username.Trim.Length > 0 _
        Then
            New46.Spillman.Credentials = New System.Net.NetworkCredential(Globals.GlobalSettings.UserOptions.SpillmanWS46Username, Globals.GlobalSettings.UserOptions.SpillmanWS46Password)
            New46.Spillman.PreAuthenticate = True
        End If
        ' This is set for the whole process before the lookup calls below.
        System.Net.ServicePointManager.Expect100Continue = False
        ' The name record is fetched first into the lookup structure. Only the location, phone
        ' order ID and booking ID are later taken from the chosen booking row.
        LookupInmate = New46.InitializeNewResident
        LookupInmate.InmateNumber = ResidentID
        New46.FullRetrieveInmateInformation(LookupInmate)
        Dim InmateArray As ArrayList = New46.GetInmate(LookupInmate.InmateNumber, True)

        Dim NewestInmate As New Resident
        Dim FoundResident As Boolean = False

        ' Exactly one active row is used as it is. Zero active rows, or more than one, falls back
        ' to all rows for the inmate regardless of the active flag.
        If InmateArray.Count = 1 Then
            NewestInmate = CType(InmateArray(0), Resident)
            FoundResident = True
        Else
            'There was more than one, or the only one found was on inactive status.
            Dim InmateArray2 As ArrayList = New46.GetInmate(LookupInmate.InmateNumber, False)
            ' If the fallback also returns nothing, FoundResident stays False and both outputs are
            ' cleared.
            If InmateArray2.Count > 0 Then
                'Choose interim most recent status in real status table
                FoundResident = True
                NewestInmate = CType(InmateArray2(0), Resident)
                For Each TempInmate As Resident In InmateArray2
                    ' A strictly later StatusDate is needed to replace the current pick, so on a
                    ' tie the earlier row in the list wins. For example, dates 3/1, 3/5 and 3/5
                    ' pick the second row.
                    If TempInmate.StatusDate > NewestInmate.StatusDate Then NewestInmate = TempInmate
                Next
            End If
        End If

        ' The phone order ID doubles as the booking ID here. That matters in booking-ID mode,
        ' where ImportResident copies BookingID onto the resident.
        If FoundResident Then
            LookupInmate.Location1 = NewestInmate.Location1
            LookupInmate.Location2 = NewestInmate.Location2
            LookupInmate.Location3 = NewestInmate.Location3
            LookupInmate.Location4 = NewestInmate.Location4
            LookupInmate.PhoneOrderID = NewestInmate.PhoneOrderID
            LookupInmate.BookingID = LookupInmate.PhoneOrderID
            ' Passing False only copies the fields onto the caller's objects. No open, update,
            ' reopen or DBNew call is made.
            New46.ImportResident(Resident, LookupInmate, False)
            New46.ImportContact(Contact, LookupInmate, False)
        Else
            Resident = Nothing
            Contact = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Resident is a structure, so ByRef is what lets the parsed name fields reach the caller's
    ''' variable. Passed ByVal, the caller's copy would stay unchanged.
    ''' </summary>
    Private Sub FullRetrieveInmateInformation(ByRef Inmate As Resident)
        Dim Query As String = ""
        Query += "<?xml version=""1.0"" encoding=""UTF8""?>" & vbCrLf
        Query += "<PublicSafetyEnvelope version=""1.0"">" & vbCrLf
        Query += "<MessageIdentification/> <From/> <To/> <Creation/>" & vbCrLf
        Query += "<PublicSafety id="""">" & vbCrLf
        Query += "<Query>" & vbCrLf
        Query += "<MainNamesTable>" & vbCrLf
        ' The number is trimmed here, but in GetInmate it is not.
        Query += "<NameNumber search_type=""equal_to"">" & Inmate.InmateNumber.Trim & "</NameNumber>" & vbCrLf
        Query += "</MainNamesTable>" & vbCrLf

        ' The Columns block limits the reply to these fields. Parsing ignores any element it does
        ' not recognise.
        Query += "<Columns>" & vbCrLf
        Query += "<ColumnName>NameNumber</ColumnName>" & vbCrLf
        Query += "<ColumnName>FirstName</ColumnName>" & vbCrLf
        Query += "<ColumnName>MiddleName</ColumnName>" & vbCrLf
        Query += "<ColumnName>LastName</ColumnName>" & vbCrLf
        Query += "<ColumnName>SuffixName</ColumnName>" & vbCrLf
        Query += "<ColumnName>BirthDate</ColumnName>" & vbCrLf
        Query += "<ColumnName>Sex</ColumnName>" & vbCrLf
        Query += "<ColumnName>RaceCategory</ColumnName>" & vbCrLf
        Query += "<ColumnName>SocSecNumber</ColumnName>" & vbCrLf
        Query += "<ColumnName>DriverLicenseState</ColumnName>" & vbCrLf
        Query += "<ColumnName>DriverLicenseNumber</ColumnName>" & vbCrLf
        Query += "<ColumnName>StreetAddress</ColumnName>" & vbCrLf
        Query += "<ColumnName>CityOfResidence</ColumnName>" & vbCrLf
        Query += "<ColumnName>StateAbbreviation</ColumnName>" & vbCrLf
        Query += "<ColumnName>ZIPCode</ColumnName>" & vbCrLf
        Query += "<ColumnName>TimeDateRecordLastModified</ColumnName>" & vbCrLf
        Query += "</Columns>" & vbCrLf
        Query += "</Query>" & vbCrLf
        Query += "</PublicSafety>" & vbCrLf
        Query += "</PublicSafetyEnvelope>"
        Dim Response As String = Spillman.processXMLDocument(Query)
        ParseInformationFields(Response, Inmate)
    End Sub

    ''' <summary>
    ''' Reads every MainNamesTable element in the reply and copies the recognised child values onto
    ''' the inmate. If several elements come back, later values overwrite earlier ones field by
    ''' field. A field that is absent keeps the value it already had.
    ''' </summary>
    Private Sub ParseInformationFields(ByVal InformationResponse As String, ByRef Inmate As Resident)
        Dim doc As New XmlDocument
        doc.LoadXml(InformationResponse)
        Dim Elements As XmlNodeList = doc.GetElementsByTagName("MainNamesTable")
        For Each InmateElement As XmlNode In Elements
            For Each sub46Element As XmlNode In InmateElement.ChildNodes
                Select Case sub46Element.Name
                    Case "FirstName"
                        Inmate.FirstName = sub46Element.InnerText.Trim
                    Case "LastName"
                        Inmate.LastName = sub46Element.InnerText.Trim
                    Case "MiddleName"
                        Inmate.MiddleName = sub46Element.InnerText.Trim
                    Case "SuffixName"
                        Inmate.Suffix = sub46Element.InnerText.Trim
                    Case "BirthDate"
                        Try
                            ' If the text cannot be converted to a date, the failure is swallowed
                            ' and BirthDate keeps its earlier value, which is 1/1/1900 from
                            ' InitializeNewResident.
                            Inmate.BirthDate = CDate(sub46Element.InnerText)
                        Catch ex As Exception
                        End Try
                    Case "Sex"
                        Inmate.Gender = sub46Element.InnerText.Trim
                    Case "RaceCategory"
                        Select Case sub46Element.InnerText.Trim.ToUpper
                            Case "W"
                                Inmate.Race = FinancialEntity.EthnicGroupEnum.White
                            Case "B"
                                Inmate.Race = FinancialEntity.EthnicGroupEnum.Black
                            Case "I"
                                Inmate.Race = FinancialEntity.EthnicGroupEnum.Native_American
                            Case Else
                                Inmate.Race = FinancialEntity.EthnicGroupEnum.Unspecified
                        End Select
                    Case "SocSecNumber"
                        Inmate.SSN = sub46Element.InnerText.Trim
                    Case "DriversLicenseState"
                        Inmate.DriversLicenseState = sub46Element.InnerText.Trim
                    Case "DriversLicenseNumber"
                        Inmate.DriverLicense = sub46Element.InnerText.Trim
                    Case "StreetAddress"
                        Inmate.LocationStreet = sub46Element.InnerText.Trim
                    Case "CityOfResidence"
                        Inmate.LocationCity = sub46Element.InnerText.Trim
                    Case "StateAbbreviation"
                        Inmate.LocationState = sub46Element.InnerText.Trim
                    Case "ZIPCode"
                        Inmate.LocationZip = sub46Element.InnerText.Trim
                    Case Else
                End Select
            Next
        Next
    End Sub

    'All fields populated in a partial parse: 
    '   MainNamesTable.NameNumber
    '   MainBookingTable.CurrentLocation
    '   MainBookingTable.ReleaseDate
    '   MainBookingTable.StatusDate
    Private Function ParseActiveInmates(ByVal ActiveInmateQueryResponse As String) As ArrayList
        ' Builds one Resident per MainBookingTable element, taking the inmate number, location,
        ' status date and either a digits-only phone order ID or the booking number. Each row is
        ' then completed with a name fetch and recorded in _FoundResidentArray.
        Dim doc As New XmlDocument
        Dim Elements As XmlNodeList
        Dim InmateArray As New ArrayList
        doc.LoadXml(ActiveInmateQueryResponse)
        Elements = doc.GetElementsByTagName("MainBookingTable")
        For Each InmateElement As XmlNode In Elements
            Dim CurrentInmate As Resident = InitializeNewResident()
            For Each sub46Element As XmlNode In InmateElement.ChildNodes
                Select Case sub46Element.Name
                    Case "InmateNameNumber"
                        CurrentInmate.InmateNumber = sub46Element.InnerText.Trim
                        If Not Globals.GlobalSettings.UserOptions.SpillmanWS46UseBookingID Then
                            ' All non-digit characters are stripped and the rest is parsed as an
                            ' integer, which also drops leading zeros. For example, "AB00123"
                            ' becomes "00123" and then "123". A number with no digits, or one
                            ' whose digits exceed Integer range, throws, and inside DoImport that
                            ' rolls the run back.
                            CurrentInmate.PhoneOrderID = CStr(Integer.Parse(Regex.Replace(CurrentInmate.InmateNumber, "[^\d]", "")))
                        End If
                    Case "CurrentLocation"
                        ' The string is split on the first character of the configured delimiter.
                        ' With "|" and "A|B|C|D|E|F", Location1 to Location3 get A, B and C,
                        ' Location4 gets "D E", and F is dropped because only a fifth part is
                        ' appended.
                        Dim California As Object() = sub46Element.InnerText.Trim.Split(CChar(Globals.GlobalSettings.UserOptions.SpillmanWS46LocationDelimiter))
                        If California.Length > 0 Then CurrentInmate.Location1 = CStr(California(0))
                        If California.Length > 1 Then CurrentInmate.Location2 = CStr(California(1))
                        If California.Length > 2 Then CurrentInmate.Location3 = CStr(California(2))
                        If California.Length > 3 Then CurrentInmate.Location4 = CStr(California(3))
                        If California.Length > 4 Then CurrentInmate.Location4 &= " " & California(4)
                    Case "ReleaseDate"
                        Dim ReleaseDate As String = ""
                        ReleaseDate = sub46Element.InnerText
                    Case "StatusDate"
                        Try
                            ' If the text cannot be converted to a date, StatusDate keeps the Date
                            ' default set when the structure was created.
                            CurrentInmate.StatusDate = CDate(sub46Element.InnerText)
                        Catch
                        End Try
                    Case "BookingNumber"
                        ' In booking-ID mode the phone order ID comes from the booking number
                        ' rather than the inmate number. This assumes a booking number that parses
                        ' as an integer, for example "0042" becomes "42". Otherwise Integer.Parse
                        ' throws.
                        If Globals.GlobalSettings.UserOptions.SpillmanWS46UseBookingID Then
                            CurrentInmate.BookingID = sub46Element.InnerText.Trim
                            CurrentInmate.PhoneOrderID = CStr(Integer.Parse(CurrentInmate.BookingID))
                        End If
                    Case Else
                End Select
            Next
            'Don't Comment Out Next Line (very needful at this point)
            FullRetrieveInmateInformation(CurrentInmate)
            ' The number is recorded here for every parsed row, before any database work. This is
            ' what keeps InmatesReleased from closing the resident, even if importing that
            ' resident later fails.
            _FoundResidentArray.Add(CurrentInmate.InmateNumber)
            ' The row is added after the name fetch because the list stores a boxed copy of the
            ' structure. Changes made to CurrentInmate after this line would not reach the list.
            InmateArray.Add(CurrentInmate)
        Next
        Return InmateArray
    End Function

    ''' <summary>
    ''' Asks for name records modified strictly after SinceDate, with the same column list as the
    ''' single-inmate name fetch. The result covers only inmates who are active in the booking rows.
    ''' </summary>
    Private Function GetActiveInmatesChangesSince(ByVal SinceDate As Date) As Object
        Dim Query As String = ""
        Query += "<?xml version=""1.0"" encoding=""UTF8""?>" & vbCrLf
        Query += "<PublicSafetyEnvelope version=""1.0"">" & vbCrLf
        Query += "<MessageIdentification/> <From/> <To/> <Creation/>" & vbCrLf
        Query += "<PublicSafety id="""">" & vbCrLf
        Query += "<Query>" & vbCrLf
        Query += "<MainNamesTable>" & vbCrLf
        ' The custom format writes month/day/year with a 24-hour time, such as "03/07/2024
        ' 14:05:09". In .NET, "/" and ":" in such a format take the current culture's date and
        ' time separators.
        Query += String.Format("<TimeDateRecordLastModified search_type=""greater_than"">{0}</TimeDateRecordLastModified>{1}", SinceDate.ToString("MM/dd/yyyy HH:mm:ss"), vbCrLf)
        Query += "</MainNamesTable>" & vbCrLf
        Query += "<Columns>" & vbCrLf
        Query += "<ColumnName>NameNumber</ColumnName>" & vbCrLf
        Query += "<ColumnName>FirstName</ColumnName>" & vbCrLf
        Query += "<ColumnName>MiddleName</ColumnName>" & vbCrLf
        Query += "<ColumnName>LastName</ColumnName>" & vbCrLf
        Query += "<ColumnName>SuffixName</ColumnName>" & vbCrLf
        Query += "<ColumnName>BirthDate</ColumnName>" & vbCrLf
        Query += "<ColumnName>Sex</ColumnName>" & vbCrLf
        Query += "<ColumnName>RaceCategory</ColumnName>" & vbCrLf
        Query += "<ColumnName>SocSecNumber</ColumnName>" & vbCrLf
        Query += "<ColumnName>DriverLicenseState</ColumnName>" & vbCrLf
        Query += "<ColumnName>DriverLicenseNumber</ColumnName>" & vbCrLf
        Query += "<ColumnName>StreetAddress</ColumnName>" & vbCrLf
        Query += "<ColumnName>CityOfResidence</ColumnName>" & vbCrLf
        Query += "<ColumnName>StateAbbreviation</ColumnName>" & vbCrLf
        Query += "<ColumnName>ZIPCode</ColumnName>" & vbCrLf
        Query += "<ColumnName>TimeDateRecordLastModified</ColumnName>" & vbCrLf
        Query += "</Columns>" & vbCrLf
        Query += "</Query>" & vbCrLf
        Query += "</PublicSafety>" & vbCrLf
        Query += "</PublicSafetyEnvelope>"
        Dim Response As String = Spillman.processXMLDocument(Query)
        Return PartialParseInmates(Response)
    End Function

    'Missing fields from a partial parse: 
    '       Http://connected.spillman.com
    Private Function PartialParseInmates(ByVal InmateQueryResponse As String) As ArrayList
        ' Parses the changed name records, then keeps only those whose number appears among the
        ' active booking rows and copies the booking-side fields onto them. Changed names for
        ' people not currently booked are dropped. The booking query runs even when no name
        ' records came back.
        Dim doc As New XmlDocument
        Dim Elements As XmlNodeList
        Dim InmateArray As New ArrayList
        doc.LoadXml(InmateQueryResponse)
        Elements = doc.GetElementsByTagName("MainNamesTable")

        ' This second service call, like a full pull, also fills _FoundResidentArray with every
        ' active inmate number, so the release pass sees the full active population after a
        ' partial sync as well.
        Dim ActiveInmateList As ArrayList = GetActiveInmatesFromMainBookingTable()

        For Each InmateElement As XmlNode In Elements
            Dim CurrentInmate As Resident = InitializeNewResident()
            For Each sub46Element As XmlNode In InmateElement.ChildNodes
                Select Case sub46Element.Name
                    Case "FirstName"
                        CurrentInmate.FirstName = sub46Element.InnerText.Trim
                    Case "LastName"
                        CurrentInmate.LastName = sub46Element.InnerText.Trim
                    Case "MiddleName"
                        CurrentInmate.MiddleName = sub46Element.InnerText.Trim
                    Case "SuffixName"
                        CurrentInmate.Suffix = sub46Element.InnerText.Trim
                    Case "BirthDate"
                        Try
                            CurrentInmate.BirthDate = CDate(sub46Element.InnerText)
                        Catch ex As Exception
                        End Try
                    Case "Sex"
                        CurrentInmate.Gender = sub46Element.InnerText.Trim
                    Case "RaceCategory"
                        Select Case sub46Element.InnerText.Trim.ToUpper
                            Case "W"
                                CurrentInmate.Race = FinancialEntity.EthnicGroupEnum.White
                            Case "B"
                                CurrentInmate.Race = FinancialEntity.EthnicGroupEnum.Black
                            Case "I"
                                CurrentInmate.Race = FinancialEntity.EthnicGroupEnum.Native_American
                            Case Else
                                CurrentInmate.Race = FinancialEntity.EthnicGroupEnum.Unspecified
                        End Select
                    Case "SocSecNumber"
                        CurrentInmate.SSN = sub46Element.InnerText.Trim
                    Case "DriversLicenseState"
                        CurrentInmate.DriversLicenseState = sub46Element.InnerText.Trim
                    Case "DriversLicenseNumber"
                        CurrentInmate.DriverLicense = sub46Element.InnerText.Trim
                    Case "StreetAddress"
                        CurrentInmate.LocationStreet = sub46Element.InnerText.Trim
                    Case "CityOfResidence"
                        CurrentInmate.LocationCity = sub46Element.InnerText.Trim
                    Case "StateAbbreviation"
                        CurrentInmate.LocationState = sub46Element.InnerText.Trim
                    Case "ZIPCode"
                        CurrentInmate.LocationZip = sub46Element.InnerText.Trim
                    Case "NameNumber"
                        ' The name table calls the key NameNumber, while the booking table calls
                        ' it InmateNameNumber. Both are stored in InmateNumber so that the join
                        ' below can compare them.
                        CurrentInmate.InmateNumber = sub46Element.InnerText.Trim
                    Case Else
                End Select
            Next
            'The next line is required to preserve the interim variables from the active inmate query.
            Dim CorrectInmate As Resident = ResidentLookupFromArrayListByInmateNumber(ActiveInmateList, CurrentInmate.InmateNumber)
            'Addition to combine two active inmate responses
            If Not IsNothing(CorrectInmate.InmateNumber) Then
                'If this inmate is active, import it.
                CurrentInmate.BookingID = CorrectInmate.BookingID
                ' The phone order ID, locations and status date come only from the booking rows,
                ' because the name query returns none of them. Without these copies,
                ' ImportResident would write blank locations for every changed inmate.
                CurrentInmate.PhoneOrderID = CorrectInmate.PhoneOrderID
                CurrentInmate.Location1 = CorrectInmate.Location1
                CurrentInmate.Location2 = CorrectInmate.Location2
                CurrentInmate.Location3 = CorrectInmate.Location3
                CurrentInmate.Location4 = CorrectInmate.Location4
                CurrentInmate.StatusDate = CorrectInmate.StatusDate
                ' Only inmates found in the active booking list reach the import. For example, if
                ' names 1, 2 and 3 changed but only 1 and 3 are booked, two rows are returned.
                InmateArray.Add(CurrentInmate)
            End If
        Next
        Return InmateArray
    End Function

    ''' <summary>
    ''' A private value type. Items read from an ArrayList or a For Each loop are copies, so a
    ''' change made to such a copy is lost unless the copy is stored back or passed ByRef.
    ''' </summary>
    Private Structure Resident
        Dim FirstName As String
        Dim MiddleName As String
        Dim LastName As String
        Dim SSN As String
        Dim BirthDate As Date
        Dim Gender As String
        ''' <summary>
        ''' Holds a FinancialEntity.EthnicGroupEnum value as an Integer. ImportResident casts it
        ''' back to the enum.
        ''' </summary>
        Dim Race As Integer
        Dim DriverLicense As String
        Dim DriversLicenseState As String
        Dim LocationStreet As String
        Dim LocationCity As String
        Dim LocationState As String
        Dim LocationZip As String
        Dim Location1 As String
        Dim Location2 As String
        Dim Location3 As String
        Dim Location4 As String
        Dim InmateNumber As String
        Dim Suffix As String
        Dim PhoneOrderID As String
        ''' <summary>
        ''' Used only by GetSpillmanResident to pick the newest booking row. It is never written to
        ''' a FinancialEntity.
        ''' </summary>
        Dim StatusDate As Date
        Dim BookingID As String
    End Structure

    ''' <summary>
    ''' Scans the whole list, so when the same number appears more than once the last match wins.
    ''' When nothing matches, the default structure is returned with InmateNumber Nothing, and
    ''' PartialParseInmates tests exactly that to drop the record.
    ''' </summary>
    Private Function ResidentLookupFromArrayListByInmateNumber(ByVal ResidentList As ArrayList, ByVal InmateNumber As String) As Resident
        Dim Ret As Resident
        For Each aR As Resident In ResidentList
            ' Only the argument is trimmed, but the stored numbers were already trimmed when
            ' parsed. The comparison is exact and case-sensitive.
            If aR.InmateNumber = InmateNumber.Trim Then
                Ret = aR
            End If
        Next
        Return Ret
    End Function

    ''' <summary>
    ''' Sends the same active and here query as GetFullActiveInmates but parses it without any
    ''' per-row name fetch, so it costs one call however many inmates are booked.
    ''' </summary>
    Private Function GetActiveInmatesFromMainBookingTable() As ArrayList
        Dim Query As String = ""
        Dim Response As String = ""
        Query += "<?xml version=""1.0"" encoding=""UTF8""?>" & vbCrLf
        Query += "<PublicSafetyEnvelope version=""1.0"">" & vbCrLf
        Query += "<MessageIdentification/> <From/> <To/> <Creation/>" & vbCrLf
        Query += "<PublicSafety id="""">" & vbCrLf
        Query += "<Query>" & vbCrLf
        Query += "<MainBookingTable>" & vbCrLf
        Query += "<ActiveFlag search_type=""equal_to"">1</ActiveFlag>" & vbCrLf
        Query += "<HereFlag search_type=""equal_to"">1</HereFlag>" & vbCrLf
        Query += "</MainBookingTable>" & vbCrLf
        Query += "</Query>" & vbCrLf
        Query += "</PublicSafety>" & vbCrLf
        Query += "</PublicSafetyEnvelope>"
        Response = Spillman.processXMLDocument(Query)
        Return ParseActiveInmatesBookingTableOnly(Response)
    End Function

    ''' <summary>
    ''' Reads the same booking fields with the same rules as ParseActiveInmates, including the
    ''' Integer.Parse cases that can throw. It makes no per-row name fetch and returns rows that
    ''' carry no name data.
    ''' </summary>
    Private Function ParseActiveInmatesBookingTableOnly(ByVal ActiveInmateQueryResponse As String) As ArrayList
        Dim doc As New XmlDocument
        Dim Elements As XmlNodeList
        Dim InmateArray As New ArrayList
        doc.LoadXml(ActiveInmateQueryResponse)
        Elements = doc.GetElementsByTagName("MainBookingTable")
        For Each InmateElement As XmlNode In Elements
            Dim CurrentInmate As Resident = InitializeNewResident()
            For Each sub46Element As XmlNode In InmateElement.ChildNodes
                Select Case sub46Element.Name
                    Case "InmateNameNumber"
                        CurrentInmate.InmateNumber = sub46Element.InnerText.Trim
                        If Not Globals.GlobalSettings.UserOptions.SpillmanWS46UseBookingID Then
                            CurrentInmate.PhoneOrderID = CStr(Integer.Parse(Regex.Replace(CurrentInmate.InmateNumber, "[^\d]", "")))
                        End If
                    Case "CurrentLocation"
                        Dim California As Object() = sub46Element.InnerText.Trim.Split(CChar(Globals.GlobalSettings.UserOptions.SpillmanWS46LocationDelimiter))
                        If California.Length > 0 Then CurrentInmate.Location1 = CStr(California(0))
                        If California.Length > 1 Then CurrentInmate.Location2 = CStr(California(1))
                        If California.Length > 2 Then CurrentInmate.Location3 = CStr(California(2))
                        If California.Length > 3 Then CurrentInmate.Location4 = CStr(California(3))
                        If California.Length > 4 Then CurrentInmate.Location4 &= " " & California(4)
                    Case "ReleaseDate"
                        Dim ReleaseDate As String = ""
                        ReleaseDate = sub46Element.InnerText
                    Case "StatusDate"
                        Try
                            CurrentInmate.StatusDate = CDate(sub46Element.InnerText)
                        Catch
                        End Try
                    Case "BookingNumber"
                        If Globals.GlobalSettings.UserOptions.SpillmanWS46UseBookingID Then
                            CurrentInmate.BookingID = sub46Element.InnerText.Trim
                            CurrentInmate.PhoneOrderID = CStr(Integer.Parse(CurrentInmate.BookingID))
                        End If
                    Case Else
                End Select
            Next
            InmateArray.Add(CurrentInmate)
            ' The number is recorded as the row is added. This is what makes the partial sync's
            ' release pass see every active inmate.
            _FoundResidentArray.Add(CurrentInmate.InmateNumber)
        Next
        Return InmateArray
    End Function

    ''' <summary>
    ''' Every string field starts empty so that later Trim calls and concatenations never hit
    ''' Nothing. BirthDate starts at 1/1/1900 and keeps that value unless a valid date is parsed.
    ''' StatusDate is left at the Date default.
    ''' </summary>
    Private Function InitializeNewResident() As Resident
        Dim TempResident As New Resident
        TempResident.PhoneOrderID = ""
        TempResident.BirthDate = #1/1/1900#
        TempResident.DriverLicense = ""
        TempResident.DriversLicenseState = ""
        TempResident.FirstName = ""
        TempResident.Gender = ""
        TempResident.InmateNumber = ""
        TempResident.LastName = ""
        TempResident.Location1 = ""
        TempResident.Location2 = ""
        TempResident.Location3 = ""
        TempResident.Location4 = ""
        TempResident.LocationCity = ""
        TempResident.LocationState = ""
        TempResident.LocationStreet = ""
        TempResident.LocationZip = ""
        TempResident.MiddleName = ""
        TempResident.Race = FinancialEntity.EthnicGroupEnum.Unspecified
        TempResident.SSN = ""
        TempResident.Suffix = ""
        TempResident.BookingID = ""
        Return TempResident
    End Function

    ''' <summary>
    ''' Copies the inmate onto the entity. With UpdateCreate True it also saves: a new entity is
    ''' opened as an import, an existing one is updated and then reopened if it is not active. With
    ''' UpdateCreate False, only the properties are set.
    ''' </summary>
    Private Sub ImportResident(ByRef Resident As FinancialEntity, ByVal Inmate As Resident, ByVal UpdateCreate As Boolean)
        Resident.ResidentIDString = Inmate.InmateNumber
        ' The inmate number is the default booking ID. In booking-ID mode it is overwritten
        ' further down by the parsed booking number.
        Resident.BookingID = Inmate.InmateNumber
        Resident.PhoneOrderID = Inmate.PhoneOrderID
        Resident.FirstName = Inmate.FirstName
        Resident.MiddleName = Inmate.MiddleName
        Resident.LastName = Inmate.LastName
        ' The parsed suffix is stored in SurName, on both the resident and the contact.
        Resident.SurName = Inmate.Suffix
        Resident.Location1 = Inmate.Location1
        Resident.Location2 = Inmate.Location2
        Resident.Location3 = Inmate.Location3
        Resident.Location4 = Inmate.Location4
        Resident.Birthday = Inmate.BirthDate
        Resident.Gender = Inmate.Gender
        Resident.SocialSecurityID = Inmate.SSN
        ' State and number are joined with no separator, so "UT" and "123" become "UT123".
        ' DoImport passes the same concatenation to CompareInformationFields, and changing the
        ' format in only one place would make every resident look changed.
        Resident.DriversLicense = Inmate.DriversLicenseState & Inmate.DriverLicense
        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        Resident.EthnicCode = CType(Inmate.Race, FinancialEntity.EthnicGroupEnum)
        If Globals.GlobalSettings.UserOptions.SpillmanWS46UseBookingID Then Resident.BookingID = Inmate.BookingID
        ' DoImport passes True inside its transaction, and GetSpillmanResident passes False to get
        ' a filled object with nothing saved.
        If UpdateCreate Then
            If Resident.IsNew Then
                Resident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            Else
                Resident.DBUpdate(Nothing)
                ' An entity found in the database but not active is updated first and then
                ' reopened with the configured admit-kit options.
                If Not Resident.IsActive Then
                    Resident.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the home address and the trimmed name parts onto the contact. With UpdateCreate True
    ''' it inserts or updates; with False it only sets the fields.
    ''' </summary>
    Private Sub ImportContact(ByRef Contact As Contact, ByVal Inmate As Resident, ByVal UpdateCreate As Boolean)
        Contact.HomeStreet = Inmate.LocationStreet
        Contact.HomeCity = Inmate.LocationCity
        Contact.HomeState = Inmate.LocationState
        Contact.HomeZIP = Inmate.LocationZip
        Contact.FirstName = Inmate.FirstName.Trim
        Contact.MiddleName = Inmate.MiddleName.Trim
        Contact.LastName = Inmate.LastName.Trim
        Contact.SurName = Inmate.Suffix.Trim
        ' The type is forced to Primary, so later runs find this contact through PrimaryByEntityID
        ' and through the ByEntityIDAndType fallback.
        Contact.Type = Contact.ContactType.Primary
        If UpdateCreate Then
            If Contact.IsNew Then
                ' A contact made by _Contacts.NewContact is inserted here. A contact loaded from
                ' the list or the database is updated in place.
                Contact.DBNew(Nothing)
            Else
                Contact.DBUpdate(Nothing)
            End If
        End If
    End Sub
End Class
