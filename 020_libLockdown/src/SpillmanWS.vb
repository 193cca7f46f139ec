' Brings the resident accounts into line with the current jail roster pulled from a remote XML web
' service, all inside one database transaction. GetOpenInmates builds query envelopes and sends
' them through the service wrapper in a fixed order: bed assignments, then active bookings, then
' locations, then one name query per inmate. Every reply goes to ParseInmateInformation, which
' merges its rows into _Inmates, keyed by name number. Each merged record is checked by
' ResidentsAreEqual against the loaded active residents and their primary contacts, and only
' mismatches go through ImportResident. Both paths record the resident ID in _FoundResidentArray,
' and InmatesReleased then uses that list to blank and release residents missing from the roster.
Imports System.Net
Imports System.IO.Compression
Imports System.Xml
Imports System.Net.Security

''' <summary>
''' Pulls current inmates from the Spillman web service and brings the matching resident accounts
''' and primary contacts in line with them. One call to GetOpenInmates does a whole run.
''' _Inmates, _BedHash and _LocationHash are cleared per run, so only _FoundResidentArray can carry
''' entries over from earlier calls on the same instance.
''' </summary>
Public Class SpillmanWS
	''' <summary>
	''' Name query for a single inmate, rebuilt by CreateInmateInformationQuery for each key before
	''' it is sent.
	''' </summary>
	Private InmateInformationQuery As String

    Private ActiveInmateQuery As String
    Private BedInformationQuery As String
    ''' <summary>
    ''' Merged inmate records keyed by the trimmed InmateID. The values are boxed Resident
    ''' structures, so any change to one must be stored back under its key.
    ''' </summary>
    Private _Inmates As New Hashtable
    ''' <summary>
    ''' Active resident accounts, reloaded only when the roster is not empty; both the comparison
    ''' and the release pass work from this list.
    ''' </summary>
    Private ActiveResidents As New FinancialEntityList
    ''' <summary>
    ''' Contacts for active entities, searched for each resident's primary contact.
    ''' </summary>
    Private _Contacts As New ContactList
    ''' <summary>
    ''' Scratch list for database searches by resident ID when a resident is not among
    ''' ActiveResidents.
    ''' </summary>
    Private _tmpResidents As New FinancialEntityList
    ''' <summary>
    ''' IDs of residents matched or imported; any active resident not in this list is handled by
    ''' InmatesReleased.
    ''' </summary>
    Private _FoundResidentArray As New ArrayList
    ''' <summary>
    ''' Scratch list for the fresh database lookup of an existing resident's primary contact.
    ''' </summary>
    Private _tmpContacts As New ContactList
    ''' <summary>
    ''' Count of imports in the current run, used only for the information event log entry.
    ''' </summary>
    Private _RecordsUpdated As Integer = 0
    ''' <summary>
    ''' Location number mapped to an ArrayList of Resident copies taken when the active-inmate rows
    ''' were added, so location rows can be applied to every inmate at that location.
    ''' </summary>
    Private _LocationHash As New Hashtable
    Private _LocationQuery As String
	''' <summary>
	''' Inmate Number (the AssignedTo value) mapped to a bed name. The first assignment seen for a
	''' number wins.
	''' </summary>
	Private _BedHash As New Hashtable
    ''' <summary>
    ''' Passed to the service wrapper factory when the web service is created.
    ''' </summary>
    Public FileName As String = ""

	''' <summary>
	''' Value type, so a copy read from a hashtable or list changes nothing until it is written
	''' back. InmateID holds the name number and InmateNumber holds the jail inmate Number.
	''' </summary>
	Private Structure Resident
		Dim InmateID As String
		Dim FirstName As String
		Dim MiddleName As String
		Dim LastName As String
		Dim SSN As String
		Dim BirthDate As DateTime
		Dim Gender As String
		Dim Race As String
		Dim DriverLicense As String
		Dim LocationStreet As String
		Dim LocationCity As String
		Dim LocationState As String
		Dim LocationZip As String
		Dim Location1 As String
		Dim Location2 As String
		Dim Location3 As String
		Dim Location4 As String
		Dim InmateNumber As String
	End Structure

    Public Sub GetOpenInmates()
        Try
            ' Both options are forced off at the start of each run, so the lookups below key on
            ' InmateID and skip the digits-only fallback. A failure to set them is ignored.
            Globals.GlobalSettings.UserOptions.SpillmanWSUseInmateNumberPrimary = False
            Globals.GlobalSettings.UserOptions.SpillmanWSNameNumberConversion = False
        Catch ex As Exception

        End Try

        ' Expect100Continue is process-wide. It is saved here so it can be restored on both the
        ' success and the failure path.
        Dim ExpectValue As Boolean = System.Net.ServicePointManager.Expect100Continue
        Try
            ' All database writes in the run share this transaction. It is committed before the
            ' release pass, so InmatesReleased runs outside it.
            Globals.GlobalSettings.Database.JoinTransaction()

            _Inmates.Clear()
            _LocationHash.Clear()
            _BedHash.Clear()

            Dim WSError As Boolean = False

            ' The rest of the run only relies on processXMLDocument, URL, Credentials and
            ' PreAuthenticate from the wrapper.
            Dim Spillman As ISpillmanService = ServiceWrappers.GetSpillmanWebService(FileName)

            Spillman.URL = Globals.GlobalSettings.UserOptions.SpillmanWSEndpoint

            ' Credentials are attached only when either the username or the password is non-blank
            ' after trimming.
            If (Globals.GlobalSettings.UserOptions.SpillmanWSPassword.Trim.Length > 0 OrElse Globals.GlobalSettings.UserOptions.SpillmanWSUsername.Trim.Length > 0) Then
                Spillman.Credentials = New Net.NetworkCredential(Globals.GlobalSettings.UserOptions.SpillmanWSUsername, Globals.GlobalSettings.UserOptions.SpillmanWSPassword)
                Spillman.PreAuthenticate = True
            End If

            ' Turned off so that each POST sends its body straight away instead of first waiting
            ' for a 100-continue reply.
            System.Net.ServicePointManager.Expect100Continue = False

            Dim ResponseString As String = ""
            Dim ResponseString2 As String = ""
            Dim InmateNumberString As String = ""
            Dim BedInformationString As String = ""

            'Create BedInformationQuery and load bed hash
            ' Also populate Location4 field
            CreateActiveInmateQuery()
			' All three envelopes are built up front. Only the per-inmate query is rebuilt inside
			' the loop.
			CreateLocationInformationQuery()
			CreateBedInformationQuery()
            ' Beds go first so _BedHash is already filled when the active-inmate rows look up
            ' their bed name for Location4.
            BedInformationString = Spillman.processXMLDocument(BedInformationQuery)
            ParseInmateInformation(BedInformationString)

            'Create ActiveInmateQuery
            ' Gets Spillman number for active inmates only
            ResponseString = Spillman.processXMLDocument(ActiveInmateQuery)
            ' Active bookings create the _Inmates entries and the _LocationHash lists that the
            ' location rows need next.
            ParseInmateInformation(ResponseString)

            InmateNumberString = Spillman.processXMLDocument(_LocationQuery)
            ' Location rows must come before the name queries. The location branch writes back
            ' whole snapshot copies, which would wipe name fields merged before it.
            ParseInmateInformation(InmateNumberString)

            'Now loop though the Inmate List grabbing the Records for each inmate
            Dim KeyList(_Inmates.Keys.Count - 1) As String
            _Inmates.Keys.CopyTo(KeyList, 0)
            For Each key As String In KeyList
                CreateInmateInformationQuery(key)

                ' Each reply is merged into the existing entry for that name number. Only
                ' non-blank values overwrite.
                ResponseString2 = Spillman.processXMLDocument(InmateInformationQuery)
                ParseInmateInformation(ResponseString2)

			Next

            ' Restored before the database work, since no further web calls follow.
            System.Net.ServicePointManager.Expect100Continue = ExpectValue

            ' With an empty roster, ActiveResidents and _FoundResidentArray keep whatever earlier
            ' runs loaded. On a new instance the release pass then finds no residents.
            If (_Inmates.Keys.Count > 0) Then
                ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                _Contacts.DBFind(ContactList.DBFindEnum.AllForActiveEntities)

                _RecordsUpdated = 0
                _FoundResidentArray.Clear()
            End If

            ' Iterating Keys directly is fine here because neither called method changes _Inmates.
            For Each key As String In _Inmates.Keys
                Dim data As SpillmanWS.Resident = DirectCast(_Inmates.Item(key), SpillmanWS.Resident)
                ' Only records that differ from the stored account or its primary contact, or that
                ' have no account, are imported.
                If (Not ResidentsAreEqual(data)) Then
                    ImportResident(data)
                End If
            Next
            Globals.GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            ' The setting is restored and the transaction rolled back before the exception is
            ' rethrown, so a failed run leaves no partial imports.
            System.Net.ServicePointManager.Expect100Continue = ExpectValue
            Globals.GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try
		If _RecordsUpdated > 0 Then
			' Logged only when at least one account was imported or changed.
			Call EventLogEntry(Me.GetType, "Spillman WS: " & _RecordsUpdated & " inmate accounts updated.", EventLogType.Information)
		End If

		Try
			' The automatic release pass is optional and runs after the commit. Its per-resident
			' errors are logged rather than thrown.
			If Globals.GlobalSettings.UserOptions.SpillmanWSAutomaticCloseEnabled Then
				InmatesReleased()
			End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Asks for every inmate row whose CurrentBooking is greater than zero, returning the Number,
    ''' NameNumber and CurrentLocation columns.
    ''' </summary>
    Private Sub CreateActiveInmateQuery()
        ActiveInmateQuery = ""
        ActiveInmateQuery &= "<?xml version=""1.0"" encoding=""UTF8""?>" & vbCrLf
        ActiveInmateQuery &= "<PublicSafetyEnvelope version=""1.0"">" & vbCrLf
        ActiveInmateQuery &= "<MessageIdentification/> <From/> <To/> <Creation/>" & vbCrLf
        ActiveInmateQuery &= "<PublicSafety id="""">" & vbCrLf
        ActiveInmateQuery &= "<Query>" & vbCrLf
        ActiveInmateQuery &= "<JailInmateTable>" & vbCrLf
        ActiveInmateQuery &= "<CurrentBooking search_type=""greater_than"">0</CurrentBooking>" & vbCrLf
        ActiveInmateQuery &= "</JailInmateTable>" & vbCrLf
        ActiveInmateQuery &= "<Columns>" & vbCrLf
        ActiveInmateQuery &= "<ColumnName>Number</ColumnName>" & vbCrLf
        ActiveInmateQuery &= "<ColumnName>NameNumber</ColumnName>" & vbCrLf
        ActiveInmateQuery &= "<ColumnName>CurrentLocation</ColumnName>" & vbCrLf
        ActiveInmateQuery &= "</Columns>" & vbCrLf
        ActiveInmateQuery &= "</Query>" & vbCrLf
        ActiveInmateQuery &= "</PublicSafety>" & vbCrLf
        ActiveInmateQuery &= "</PublicSafetyEnvelope>"
    End Sub

	''' <summary>
	''' Asks for every location row with num greater than zero. Of the returned columns,
	''' ParseInmateInformation reads only LocationNumber and LocationDesignation.
	''' </summary>
	Private Sub CreateLocationInformationQuery()
		_LocationQuery = ""
		_LocationQuery &= "<?xml version=""1.0"" encoding=""UTF8""?>" & vbCrLf
		_LocationQuery &= "<PublicSafetyEnvelope version=""1.0"">" & vbCrLf
		_LocationQuery &= "<MessageIdentification/> <From/> <To/> <Creation/>" & vbCrLf
		_LocationQuery &= "<PublicSafety id="""">" & vbCrLf
		_LocationQuery &= "<Query>" & vbCrLf
		_LocationQuery &= "<JailLocationTable>" & vbCrLf
        _LocationQuery &= "<num search_type=""greater_than"">0</num>" & vbCrLf
        _LocationQuery &= "</JailLocationTable>" & vbCrLf
		_LocationQuery &= "<Columns>" & vbCrLf
		_LocationQuery &= "<ColumnName>LocationNumber</ColumnName>" & vbCrLf
		_LocationQuery &= "<ColumnName>LevelOne</ColumnName>" & vbCrLf
		_LocationQuery &= "<ColumnName>LevelTwo</ColumnName>" & vbCrLf
		_LocationQuery &= "<ColumnName>LevelThree</ColumnName>" & vbCrLf
		_LocationQuery &= "<ColumnName>LevelFour</ColumnName>" & vbCrLf
		_LocationQuery &= "<ColumnName>LocationDesignation</ColumnName>" & vbCrLf
		_LocationQuery &= "</Columns>" & vbCrLf
		_LocationQuery &= "</Query>" & vbCrLf
		_LocationQuery &= "</PublicSafety>" & vbCrLf
		_LocationQuery &= "</PublicSafetyEnvelope>"
	End Sub

    ''' <summary>
    ''' Builds a names-table query for the one NameNumber given, after trimming it. The columns
    ''' supply the name, birth date, sex, race, identity numbers and home address.
    ''' </summary>
    Private Sub CreateInmateInformationQuery(ByVal InmateID As String)
        InmateInformationQuery = ""
        InmateInformationQuery &= "<?xml version=""1.0"" encoding=""UTF8""?>" & vbCrLf
        InmateInformationQuery &= "<PublicSafetyEnvelope version=""1.0"">" & vbCrLf
        InmateInformationQuery &= "<MessageIdentification/> <From/> <To/> <Creation/>" & vbCrLf
        InmateInformationQuery &= "<PublicSafety id="""">" & vbCrLf
        InmateInformationQuery &= "<Query>" & vbCrLf
        InmateInformationQuery &= "<MainNamesTable>" & vbCrLf
        ' The ID is placed into the XML text as it stands, after trimming.
        InmateInformationQuery &= "<NameNumber search_type=""equal_to"">" & InmateID.Trim & "</NameNumber>" & vbCrLf
		InmateInformationQuery &= "</MainNamesTable>" & vbCrLf
		InmateInformationQuery &= "<Columns>" & vbCrLf
		InmateInformationQuery &= "<ColumnName>NameNumber</ColumnName>" & vbCrLf
        InmateInformationQuery &= "<ColumnName>FirstName</ColumnName>" & vbCrLf
        InmateInformationQuery &= "<ColumnName>MiddleName</ColumnName>" & vbCrLf
        InmateInformationQuery &= "<ColumnName>LastName</ColumnName>" & vbCrLf
        InmateInformationQuery &= "<ColumnName>BirthDate</ColumnName>" & vbCrLf
        InmateInformationQuery &= "<ColumnName>Sex</ColumnName>" & vbCrLf
        InmateInformationQuery &= "<ColumnName>RaceCategory</ColumnName>" & vbCrLf
        InmateInformationQuery &= "<ColumnName>SocSecNumber</ColumnName>" & vbCrLf
        InmateInformationQuery &= "<ColumnName>DriverLicenseState</ColumnName>" & vbCrLf
        InmateInformationQuery &= "<ColumnName>DriverLicenseNumber</ColumnName>" & vbCrLf
        InmateInformationQuery &= "<ColumnName>StreetAddress</ColumnName>" & vbCrLf
        InmateInformationQuery &= "<ColumnName>CityOfResidence</ColumnName>" & vbCrLf
        InmateInformationQuery &= "<ColumnName>StateAbbreviation</ColumnName>" & vbCrLf
        InmateInformationQuery &= "<ColumnName>ZIPCode</ColumnName>" & vbCrLf
        InmateInformationQuery &= "</Columns>" & vbCrLf
        InmateInformationQuery &= "</Query>" & vbCrLf
        InmateInformationQuery &= "</PublicSafety>" & vbCrLf
        InmateInformationQuery &= "</PublicSafetyEnvelope>"
    End Sub
	''' <summary>
	''' Asks for every bed detail row whose AssignedTo is greater than zero, returning the inmate it
	''' is assigned to and the bed name.
	''' </summary>
	Private Sub CreateBedInformationQuery()
		BedInformationQuery = ""
		BedInformationQuery &= "<?xml version=""1.0"" encoding=""UTF8""?>" & vbCrLf
		BedInformationQuery &= "<PublicSafetyEnvelope version=""1.0"">" & vbCrLf
		BedInformationQuery &= "<MessageIdentification/> <From/> <To/> <Creation/>" & vbCrLf
		BedInformationQuery &= "<PublicSafety id="""">" & vbCrLf
		BedInformationQuery &= "<Query>" & vbCrLf
		BedInformationQuery &= "<JailBedDetail>" & vbCrLf
        BedInformationQuery &= "<AssignedTo search_type=""greater_than"">0</AssignedTo>" & vbCrLf
        BedInformationQuery &= "</JailBedDetail>" & vbCrLf
		BedInformationQuery &= "<Columns>" & vbCrLf
		BedInformationQuery &= "<ColumnName>AssignedTo</ColumnName>" & vbCrLf
		BedInformationQuery &= "<ColumnName>BedIdName</ColumnName>" & vbCrLf
		BedInformationQuery &= "</Columns>" & vbCrLf
		BedInformationQuery &= "</Query>" & vbCrLf
		BedInformationQuery &= "</PublicSafety>" & vbCrLf
		BedInformationQuery &= "</PublicSafetyEnvelope>"
	End Sub
    ''' <summary>
    ''' Handles all four reply kinds with one routine, and the kind of row decides which branch
    ''' below it takes. Bed rows fill _BedHash, active-inmate rows add entries, location rows update
    ''' Location1-4 of the inmates at that location, and name rows merge personal data.
    ''' </summary>
    Private Sub ParseInmateInformation(ByVal ResponseString As String)
        Dim MyDoc As New XmlDocument
        MyDoc.LoadXml(ResponseString)

        ' The first table name found in the reply decides which elements are read as rows. A reply
        ' with none of the four tags adds nothing.
        Dim NodeList As XmlNodeList = MyDoc.GetElementsByTagName("JailInmateTable")

        If NodeList.Count = 0 Then
            NodeList = MyDoc.GetElementsByTagName("MainNamesTable")
        End If

        If NodeList.Count = 0 Then
            NodeList = MyDoc.GetElementsByTagName("JailLocationTable")

        End If

        If NodeList.Count = 0 Then
            NodeList = MyDoc.GetElementsByTagName("JailBedDetail")
        End If

        For Each nodeResponse As XmlNode In NodeList
            'This resets the structure to blank for every Inmate
            Dim InmateID As String = ""
            Dim InmateNameNumber As String = ""
            Dim FirstName As String = ""
            Dim MiddleName As String = ""
            Dim LocationDesignation As String = ""
			Dim LastName As String = ""
			Dim LocationNumber As String = ""
			Dim InmateNumber As String = ""
			' Sentinel for "no birth date returned". The merge below only copies dates later than
			' this.
			Dim BirthDate As Date = "1/1/1800"
			Dim Gender As String = ""
			Dim SocSecNumber As String = ""
			Dim Race As String = ""
			Dim DriverLicenseState As String = ""
            Dim DriverLicenseNumber As String = ""
            Dim BedIdName As String = ""
            Dim AssignedTo As String = ""

            Dim LocationStreet As String = ""
            Dim LocationCity As String = ""
            Dim LocationState As String = ""
            Dim LocationZip As String = ""


            'This loops the Child Nodes placing the values into the Lockdown data type as we go.
            'Add any fields to this Loop and to the Lockdown structure (Resident)
            For Each node As XmlNode In nodeResponse.ChildNodes
                Select Case node.Name
                    Case "InmateNameNumber"
                        ' InmateNameNumber, when present and non-blank, takes precedence over
                        ' NameNumber as the key (see the check after the loop).
                        InmateID = node.InnerText
                    Case "LocationDesignation"
                        LocationDesignation = node.InnerText
                    Case "NameNumber"
                        InmateNameNumber = node.InnerText
                    Case "Number"
                        InmateNumber = node.InnerText
                    Case "FirstName"
                        FirstName = node.InnerText
                    Case "MiddleName"
                        MiddleName = node.InnerText
                    Case "LastName"
                        LastName = node.InnerText
                    Case "BirthDate"
                        Try
                            ' A birth date that cannot be converted is ignored and leaves the
                            ' sentinel in place.
                            BirthDate = node.InnerText
                        Catch ex As Exception

                        End Try
                    Case "CurrentLocation"
                        ' Active-inmate rows supply CurrentLocation and location rows supply
                        ' LocationNumber. Both land in the same variable so the two can be joined
                        ' through _LocationHash.
                        LocationNumber = node.InnerText
                    Case "LocationNumber"
                        LocationNumber = node.InnerText

                    Case "Sex"
                        Gender = node.InnerText
                    Case "RaceCategory"
                        Race = node.InnerText
                    Case "SocSecNumber"
                        SocSecNumber = node.InnerText
                    Case "DriverLicenseState"
                        DriverLicenseState = ""
                    Case "DriverLicenseNumber"
                        ' Dashes and spaces are stripped, so "12-345 67" becomes "1234567".
                        DriverLicenseNumber = node.InnerText.Replace("-", "").Replace(" ", "").Trim
                    Case "StreetAddress"
                        LocationStreet = node.InnerText
                    Case "CityOfResidence"
                        LocationCity = node.InnerText
                    Case "StateAbbreviation"
                        LocationState = node.InnerText
                    Case "ZIPCode"
                        LocationZip = node.InnerText
					Case "BedIdName"
						BedIdName = node.InnerText
					Case "AssignedTo"
						AssignedTo = node.InnerText
				End Select
            Next

            'Put Inmate data in structure
            Dim data As New SpillmanWS.Resident

            ' Name rows and active-inmate rows both key on the name number. Bed and location rows
            ' end up with an empty InmateID.
            If InmateID.Trim.Length > 0 Then
                data.InmateID = InmateID
            Else
                data.InmateID = InmateNameNumber
            End If

            data.InmateNumber = InmateNumber
            data.BirthDate = BirthDate
            data.DriverLicense = DriverLicenseState.Trim & DriverLicenseNumber.Trim
            data.FirstName = FirstName
            data.Gender = Gender
            data.LastName = LastName
            data.LocationStreet = LocationStreet
            data.LocationCity = LocationCity
            data.LocationState = LocationState
            data.LocationZip = LocationZip
            data.MiddleName = MiddleName
            data.Race = Race
            data.SSN = SocSecNumber

            'If Entitiy Name is expected to be a combination of Location Designation,
            '   then there should be fields for Location 1-4, and the deliminator field
            'Parse the Location Designation string (data.Location) and place into databyte  

            Dim tmpLocationArray As String()
            Dim tmpL1 As String = ""
            Dim tmpL2 As String = ""
            Dim tmpL3 As String = ""
            Dim tmpL4 As String = ""

            ' Surrounding double quotes are trimmed from the configured delimiter, so it can be
            ' stored quoted. With the delimiter "-", the designation "A-2-14" gives Location1 "A",
            ' Location2 "2", Location3 "14" and Location4 "".
            If Globals.GlobalSettings.UserOptions.SpillmanWSLocationDelimiter.TrimEnd(Chr(34)).TrimStart(Chr(34)).Length > 0 Then
                tmpLocationArray = LocationDesignation.Split(Globals.GlobalSettings.UserOptions.SpillmanWSLocationDelimiter.TrimStart(Chr(34)).TrimEnd(Chr(34)))

                If tmpLocationArray.Length > 0 Then 'Location 1
                    tmpL1 = tmpLocationArray(0)
                End If

                If tmpLocationArray.Length > 1 Then 'Location 2
                    tmpL2 = tmpLocationArray(1)
                End If


                If tmpLocationArray.Length > 2 Then 'Location 3
                    tmpL3 = tmpLocationArray(2)
                End If

                If tmpLocationArray.Length > 3 Then 'Location 4
                    tmpL4 = tmpLocationArray(3)
                End If

                data.Location1 = tmpL1
                data.Location2 = tmpL2
                data.Location3 = tmpL3
                data.Location4 = tmpL4

            Else
                ' Without a delimiter, the whole trimmed designation goes into Location1.
                data.Location1 = LocationDesignation.Trim
            End If

            If (data.InmateNumber.Trim.Length > 0) Then
                ' The bed name is looked up by inmate Number and goes into Location4. A location
                ' row with a fourth designation segment can still overwrite it later.
                If _BedHash.Contains(data.InmateNumber.Trim) Then
                    data.Location4 = _BedHash.Item(data.InmateNumber.Trim)
                End If
            End If


            'Check InmateNameNumber for key to _Inmates HashTable.
            '       if found then update the record in the hashtable
            '       if not found then add record to hashtable
            Dim Inmate As SpillmanWS.Resident

            ' Merge branch for a name number already seen. Only non-blank incoming fields replace
            ' stored ones, so a later reply that omits a column never erases it. Location fields
            ' and InmateNumber are left as they were.
            If data.InmateID.Trim.Length > 0 AndAlso _Inmates.Contains(data.InmateID.Trim) Then
                If (data.InmateID.Trim.Length > 0) Then
                    Inmate = DirectCast(_Inmates.Item(data.InmateID.Trim), SpillmanWS.Resident)
                End If
                ' Only a real birth date, meaning one after the 1800 sentinel, replaces the stored
                ' one.
                If (data.BirthDate > "1/1/1800") Then
                    If Inmate.BirthDate <> data.BirthDate Then
                        Inmate.BirthDate = data.BirthDate
                    End If
                End If

                If (data.DriverLicense.Trim.Length > 0) Then
                    If Inmate.DriverLicense <> data.DriverLicense Then
                        Inmate.DriverLicense = data.DriverLicense
                    End If
                End If

                If (data.FirstName.Trim.Length > 0) Then
                    If Inmate.FirstName <> data.FirstName Then
                        Inmate.FirstName = data.FirstName
                    End If
				End If

				If (data.Gender.Trim.Length > 0) Then
					If Inmate.Gender <> data.Gender Then
						Inmate.Gender = data.Gender
					End If
				End If

				If (data.LastName.Trim.Length > 0) Then
					If Inmate.LastName <> data.LastName Then
						Inmate.LastName = data.LastName
					End If
				End If

                If (data.LocationStreet.Trim.Length > 0) Then
                    If Inmate.LocationStreet <> data.LocationStreet Then
                        Inmate.LocationStreet = data.LocationStreet
                    End If
                End If

                If (data.LocationCity.Trim.Length > 0) Then
                    If Inmate.LocationCity <> data.LocationCity Then
                        Inmate.LocationCity = data.LocationCity
                    End If
                End If

                If (data.LocationState.Trim.Length > 0) Then
                    If Inmate.LocationState <> data.LocationState Then
                        Inmate.LocationState = data.LocationState
                    End If
                End If

                If (data.LocationZip.Trim.Length > 0) Then
                    If Inmate.LocationZip <> data.LocationZip Then
                        Inmate.LocationZip = data.LocationZip
                    End If
                End If

                If (data.MiddleName.Trim.Length > 0) Then
                    If Inmate.MiddleName <> data.MiddleName Then
                        Inmate.MiddleName = data.MiddleName
                    End If
                End If

                If (data.Race.Trim.Length > 0) Then
                    If Inmate.Race <> data.Race Then
                        Inmate.Race = data.Race
                    End If
                End If

                If (data.SSN.Trim.Length > 0) Then
                    If Inmate.SSN <> data.SSN Then
                        Inmate.SSN = data.SSN
                    End If
                End If
                If (Inmate.InmateID.Trim.Length > 0) Then
                    ' Inmate is an unboxed copy, so the merged record has to be stored back for
                    ' the changes to take effect.
                    _Inmates.Item(Inmate.InmateID.Trim) = Inmate
                End If

            ElseIf data.InmateID.Trim.Length = 0 AndAlso LocationNumber.Trim.Length > 0 AndAlso _LocationHash.Contains(LocationNumber.Trim) Then
                Dim TempList As New ArrayList
                TempList = _LocationHash.Item(LocationNumber.Trim)

                ' The list holds copies taken when each inmate was added. Writing one back
                ' replaces the whole _Inmates entry with that copy plus the new location fields.
                For Each tmpItem In TempList
                    Dim Resident As SpillmanWS.Resident = DirectCast(tmpItem, SpillmanWS.Resident)

                    ' Only non-blank location parts overwrite, so a designation with fewer
                    ' segments leaves the remaining fields, such as a bed name in Location4,
                    ' unchanged.
                    If (data.Location1.Trim.Length > 0) Then
                        If Resident.Location1 <> data.Location1 Then
                            Resident.Location1 = data.Location1
                        End If
                    End If
                    If (data.Location2.Trim.Length > 0) Then
                        If Resident.Location2 <> data.Location2 Then
                            Resident.Location2 = data.Location2
                        End If
                    End If

                    If (data.Location3.Trim.Length > 0) Then
                        If Resident.Location3 <> data.Location3 Then
                            Resident.Location3 = data.Location3
                        End If
                    End If

                    If (data.Location4.Trim.Length > 0) Then
                        If Resident.Location4 <> data.Location4 Then
                            Resident.Location4 = data.Location4
                        End If
                    End If
                    If (Resident.InmateID.Trim.Length > 0) Then
                        _Inmates.Item(Resident.InmateID.Trim) = Resident
                    End If

                Next
            Else
                ' First sighting of a name number. Rows without an ID are never stored in
                ' _Inmates.
                If data.InmateID.Trim.Length > 0 Then
                    _Inmates.Item(data.InmateID.Trim) = data
                End If

                ' Each active inmate is also filed under its location number so the later location
                ' reply can reach every inmate sharing that location.
                If (LocationNumber.Trim.Length > 0) Then
                    Dim TempList As New ArrayList
                    If _LocationHash.ContainsKey(LocationNumber.Trim) Then
                        TempList = _LocationHash.Item(LocationNumber.Trim)
                    End If
                    TempList.Add(data)
                    _LocationHash.Item(LocationNumber.Trim) = TempList
                End If

            End If
			' Only bed rows carry AssignedTo. A duplicate assignment for the same inmate number
			' keeps the first bed name.
			If (AssignedTo.Trim.Length > 0) Then
				If (Not _BedHash.Contains(AssignedTo.Trim)) Then
                    _BedHash.Add(AssignedTo.Trim, BedIdName.Trim)
                End If
			End If

        Next
    End Sub

    ''' <summary>
    ''' Returns True only when an active resident with this ID exists and every tracked field, plus
    ''' its primary contact, already matches. A match also records the ID as found. It returns False
    ''' at the first difference, and also when there is no such resident or no primary contact.
    ''' </summary>
    Private Function ResidentsAreEqual(ByVal LineData As SpillmanWS.Resident) As Boolean
        Dim tmpEquals As Boolean = False

        Dim Resident As FinancialEntity
        If Globals.GlobalSettings.UserOptions.SpillmanWSUseInmateNumberPrimary = False Then
            ' Looks only in the preloaded active residents. An inactive or missing account falls
            ' through to ImportResident.
            Resident = ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InmateID)
        Else
            Resident = ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InmateNumber)
        End If

        If Resident IsNot Nothing Then
            ' Names, locations and gender are compared without regard to case, so "JOHN" matches
            ' "John".
            If String.Compare(Resident.FirstName, LineData.FirstName, True) <> 0 Then
                Return tmpEquals
            End If

            If String.Compare(Resident.LastName, LineData.LastName, True) <> 0 Then
                Return tmpEquals
            End If

            If String.Compare(Resident.MiddleName, LineData.MiddleName, True) <> 0 Then
                Return tmpEquals
            End If

            If String.Compare(Resident.Location1, LineData.Location1, True) <> 0 Then
                Return tmpEquals
            End If

            If String.Compare(Resident.Location2, LineData.Location2, True) <> 0 Then
                Return tmpEquals
            End If

            If String.Compare(Resident.Location3, LineData.Location3, True) <> 0 Then
                Return tmpEquals
            End If

            If String.Compare(Resident.Location4, LineData.Location4, True) <> 0 Then
                Return tmpEquals
            End If


            ' The birth date must match exactly. An account holding the 1800 sentinel therefore
            ' only matches a record that also has no birth date.
            If Date.Compare(Resident.Birthday, LineData.BirthDate) <> 0 Then
                Return tmpEquals
            End If

            If String.Compare(Resident.Gender, LineData.Gender, True) <> 0 Then
                Return tmpEquals
            End If

            ' These use VB's string operator, which treats Nothing and "" as equal, unlike
            ' String.Compare above.
            If Resident.SocialSecurityID <> LineData.SSN Then
                Return tmpEquals
            End If

            If (Resident.DriversLicense <> LineData.DriverLicense) Then
                Return tmpEquals
            End If

            ' A resident with no primary contact in the loaded contacts always counts as changed,
            ' so ImportResident can create the contact.
            Dim PrimaryContact As Contact = _Contacts.Find(ContactList.FindEnum.PrimaryByEntityID, Resident.EntityID)

            If PrimaryContact Is Nothing Then
                Return tmpEquals
            End If

            If String.Compare(PrimaryContact.HomeStreet, LineData.LocationStreet, True) <> 0 Then
                Return tmpEquals
            End If

            If String.Compare(PrimaryContact.HomeCity, LineData.LocationCity, True) <> 0 Then
                Return tmpEquals
            End If

            If String.Compare(PrimaryContact.HomeState, LineData.LocationState, True) <> 0 Then
                Return tmpEquals
            End If

            If String.Compare(PrimaryContact.HomeZIP, LineData.LocationZip, True) <> 0 Then
                Return tmpEquals
            End If

            ' The contact's name must equal the resident's trimmed name, which is the form
            ' ImportResident writes.
            If String.Compare(PrimaryContact.FirstName, Resident.FirstName.Trim, True) <> 0 Then
                Return tmpEquals
            End If

            If String.Compare(PrimaryContact.MiddleName, Resident.MiddleName.Trim, True) <> 0 Then
                Return tmpEquals
            End If

            If String.Compare(PrimaryContact.LastName, Resident.LastName.Trim, True) <> 0 Then
                Return tmpEquals
            End If

            If String.Compare(PrimaryContact.SurName, Resident.SurName.Trim, True) <> 0 Then
                Return tmpEquals
            End If

            If PrimaryContact.EntityID <> Resident.EntityID Then
                Return tmpEquals
            End If


            If PrimaryContact.Type <> Contact.ContactType.Primary Then
                Return tmpEquals
            End If

            tmpEquals = True
        End If

        If tmpEquals = True Then
            ' Marked as found so InmatesReleased leaves this resident alone.
            _FoundResidentArray.Add(Resident.ResidentIDString)
        End If

        Return tmpEquals
    End Function

	''' <summary>
	''' Finds or creates the account for one inmate, copies every field onto it, saves it, and then
	''' creates or updates its primary contact. The search order is the active list, then a database
	''' search by the same ID, then optionally the digits-only form of the name number, and finally
	''' a new entity.
	''' </summary>
	Private Sub ImportResident(ByVal LineData As SpillmanWS.Resident)
		Dim tmpEQ As Boolean = False
		Dim Resident As FinancialEntity
		If Globals.GlobalSettings.UserOptions.SpillmanWSUseInmateNumberPrimary = False Then
			Resident = ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InmateID.Trim)
		Else
			Resident = ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InmateNumber.Trim)
		End If

		If Resident Is Nothing Then
			If Globals.GlobalSettings.UserOptions.SpillmanWSUseInmateNumberPrimary = False Then
				' The first account returned by the database search by resident ID is used.
				_tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.InmateID.Trim())
			Else
				_tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.InmateNumber.Trim())
			End If

			If _tmpResidents.Count > 0 Then
				Resident = _tmpResidents.Item(0)
            Else
                If Globals.GlobalSettings.UserOptions.SpillmanWSNameNumberConversion Then
                    ' Regex.Split on each non-digit character, followed by a join with no
                    ' separator, keeps only the digits. For example, "AB1234" becomes "1234".
                    Dim VendNumString As String = String.Join(Nothing, System.Text.RegularExpressions.Regex.Split(LineData.InmateID.Trim, "[^\d]"))
                    ' The digits-only form is searched only when it differs from the original ID,
                    ' which is the case when at least one non-digit was removed.
                    If LineData.InmateID.Trim.Length <> VendNumString.Trim.Length Then
                        _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, VendNumString)
                        If _tmpResidents.Count > 0 Then
                            Resident = _tmpResidents.Item(0)
                        End If
                    End If
                End If

            End If
        End If

		If Resident Is Nothing Then
			Resident = ActiveResidents.NewEntity
		End If

		If Globals.GlobalSettings.UserOptions.SpillmanWSUseInmateNumberPrimary = False Then
			' The ID fields are set before the entity is opened or saved, so a new account is
			' created with them.
			Resident.ResidentIDString = LineData.InmateID
			Resident.BookingID = LineData.InmateID
		Else
			Resident.ResidentIDString = LineData.InmateNumber
			Resident.BookingID = LineData.InmateNumber
		End If

		Resident.FirstName = LineData.FirstName
		Resident.MiddleName = LineData.MiddleName
		Resident.LastName = LineData.LastName
		Resident.Location1 = LineData.Location1
		Resident.Location2 = LineData.Location2
		Resident.Location3 = LineData.Location3
		Resident.Location4 = LineData.Location4

		Resident.Birthday = LineData.BirthDate
		Resident.Gender = LineData.Gender
		Resident.SocialSecurityID = LineData.SSN
        Resident.DriversLicense = LineData.DriverLicense

        Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

        Select Case LineData.Race.ToUpper
            Case "W"
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
            Case "B"
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
            Case "I"
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
            Case Else
                Resident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
        End Select

		If Resident.IsNew Then
            ' A new account is opened as an import using the configured admit-kit options. tmpEQ
            ' marks it as new so the database contact lookup below is skipped.
            Resident.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "",,, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            tmpEQ = True
		Else
			Resident.DBUpdate()

			' An existing but inactive account found by the database search is reopened, since the
			' inmate is on the current roster.
			If Not Resident.IsActive Then
                Resident.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
            End If
        End If

        Dim PrimaryContact As Contact = _Contacts.Find(ContactList.FindEnum.PrimaryByEntityID, Resident.EntityID)
        If Not (tmpEQ) Then
            ' For an existing resident, a fresh database lookup of the primary contact takes
            ' precedence over the preloaded one when it finds a contact.
            _tmpContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
            If _tmpContacts.Count > 0 Then
                PrimaryContact = _tmpContacts.Item(0)
            End If
        End If

        If PrimaryContact Is Nothing Then
            PrimaryContact = _Contacts.NewContact
        End If

        PrimaryContact.HomeStreet = LineData.LocationStreet
        PrimaryContact.HomeCity = LineData.LocationCity
        PrimaryContact.HomeState = LineData.LocationState
        PrimaryContact.HomeZIP = LineData.LocationZip

        ' The contact takes the resident's trimmed names, which is what ResidentsAreEqual compares
        ' against on the next run. SurName comes from the account as it is, since it is not set
        ' here.
        PrimaryContact.FirstName = Resident.FirstName.Trim
        PrimaryContact.MiddleName = Resident.MiddleName.Trim
        PrimaryContact.LastName = Resident.LastName.Trim
        PrimaryContact.SurName = Resident.SurName.Trim
        PrimaryContact.EntityID = Resident.EntityID
        PrimaryContact.Type = Contact.ContactType.Primary


        If (PrimaryContact.IsNew) Then
            PrimaryContact.DBNew()
        Else
            PrimaryContact.DBUpdate()
        End If

        ' Every import is counted, whether the account was new or updated.
        _RecordsUpdated += 1

        ' Marked as found so the release pass skips this resident.
        _FoundResidentArray.Add(Resident.ResidentIDString)

    End Sub
    ''' <summary>
    ''' Uses ActiveResidents and _FoundResidentArray as GetOpenInmates left them, so calling it on
    ''' its own on a new instance does nothing. Each active resident not found is cleared and, when
    ''' its balance is zero, released.
    ''' </summary>
    Public Sub InmatesReleased()
        Dim Resident As FinancialEntity

        For Each Resident In ActiveResidents
            Try
                If Not _FoundResidentArray.Contains(Resident.ResidentIDString) Then
                    ' Locations are blanked and saved only when at least one part is non-blank, so
                    ' an account that is already blank is not written again.
                    If (Resident.Location1.Trim & Resident.Location2.Trim & Resident.Location3.Trim & Resident.Location4.Trim).Trim.Length > 0 Then
                        Resident.Location1 = ""
                        Resident.Location2 = ""
                        Resident.Location3 = ""
                        Resident.Location4 = ""
                        Resident.DBUpdate()
                    End If
                    ' Only an exact zero primary balance leads to release. For example, a missing
                    ' resident with a balance of 5.00 keeps the open account with blank locations.
                    If Resident.GetPrimaryAccountBalance = 0 Then
                        Resident.ReleaseResidentOrig(3, "", "Release Inmate", 0, False, 0, False, DateNow(), DateNow(), "", 0, 0, Nothing, Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled)
                    End If
                End If
            Catch ex As Exception
                ' A failure for one resident is logged and the loop moves on to the next.
                EventLogEntry(Me.GetType, "Spillman WS Interface import error:" & vbCrLf & ex.Message, EventLogType.Error)
            End Try
        Next
    End Sub


End Class
