''' <summary>
''' Imports a resident roster from a bulk XML feed and reconciles it with the active residents
''' already on file, opening, updating, reopening and optionally closing accounts. Incoming lines
''' are only buffered; BeforeImport must load the active residents and every line must be buffered
''' before AfterImport parses the text, because parsing, matching and closing depend on both. Each
''' BOOKING element becomes a ResidentData whose primary and secondary IDs are chosen by user
''' options, then ImportResident matches it to an entity and records its EntityID. ReleaseResidents
''' then uses that list of EntityIDs to find active residents missing from the feed.
''' </summary>
Public Class DRABEVOBulkOMSJMSInterface
	Inherits libLockdown.TFFileFromString

	''' <summary>
	''' One booking's values after parsing; ResidentIDString and BookingIDString are filled by
	''' ParseXMLLine from one of the four raw ID fields, as chosen by options.
	''' </summary>
	Public Structure ResidentData
		Dim ResidentIDString As String
		Dim BookingIDString As String
		Dim PhoneOrderId As String
		Dim PermanentNumber As String
		Dim BookingNumber As String
		Dim SystemIdentifier As String
		Dim TID As String
		Dim ReleaseDate As Date
		Dim Sex As String
		Dim Birthday As Date
		Dim Location1 As String
		Dim Location2 As String
		Dim Location3 As String
		Dim Location4 As String
		Dim ReleaseType As String
		Dim FirstName As String
		Dim MiddleName As String
		Dim LastName As String
	End Structure

	''' <summary>
	''' Active residents loaded in BeforeImport. ImportResident searches them first, and
	''' ReleaseResidents takes its close candidates only from them.
	''' </summary>
	Private _ExistingResidents As FinancialEntityList = New FinancialEntityList
	''' <summary>
	''' EntityIDs of every entity matched or created in this run, changed or not; ReleaseResidents
	''' skips residents listed here.
	''' </summary>
	Private _ImportedResidentIDs As ArrayList = New ArrayList

	''' <summary>
	''' Option values that choose which raw ID field fills the primary or secondary ID. Blank is
	''' handled only for the secondary ID.
	''' </summary>
	Public Enum ResidentIdField
		PermanentNumber = 0
		BookingNumber = 1
		SystemIdentifier = 2
		TID = 3
		Blank = 4
	End Enum

	''' <summary>
	''' Whole feed text; nothing is parsed until AfterImport, since a partial XML document would not
	''' load.
	''' </summary>
	Private _XMLContent As String = String.Empty
	Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
		_XMLContent &= Line.ToString() & vbNewLine
	End Function

	Protected Overrides Function BeforeImport() As String
		_ExistingResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
	End Function

	Protected Overrides Function AfterImport() As String
		Dim NewAdmits As Integer = 0
		Dim UpdatedAdmits As Integer = 0
		Dim NumberOfAccountsClosed As Integer = 0

		ParseXMLLine(NewAdmits, UpdatedAdmits)

		' Closing runs after parsing so that _ImportedResidentIDs already holds every resident in
		' the feed.
		If Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSAutomaticCloseEnabled() Then
			ReleaseResidents(NumberOfAccountsClosed)
		End If

		' Nothing is logged when no account was added, updated or closed.
		If (NewAdmits + UpdatedAdmits + NumberOfAccountsClosed > 0) Then
			modMisc.EventLogEntry(Me.GetType, "DRABEVO Bulk OMS LANDAVEL Interface: " & NewAdmits.ToString & " accounts added, " & UpdatedAdmits.ToString & " accounts updated and " & NumberOfAccountsClosed.ToString & " accounts closed.", EventLogType.Information)
		End If
	End Function

	Private Function ParseXMLLine(ByRef NumberOfAccountsAdded As Integer, ByRef NumberOfAccountsUpdated As Integer)
		Dim CurrentBooking As Xml.XmlNode
		Dim ResidentData As ResidentData
		Dim doc As New Xml.XmlDocument
		' With no resolver, external resources referenced by the XML are not fetched while
		' loading.
		doc.XmlResolver = Nothing
		doc.LoadXml(_XMLContent)

		' BOOKING elements are found at any depth, and only their direct children are read as
		' fields.
		Dim bookings As Xml.XmlNodeList = doc.GetElementsByTagName("BOOKING")

		For Each CurrentBooking In bookings
			' The handler rethrows, so one bad booking, such as a missing ID, stops the remaining
			' bookings and leaves the error to AfterImport's caller.
			Try
				Dim CurrentData As Xml.XmlNode

				' Clear/Null ResidentData
				With ResidentData
					.ResidentIDString = String.Empty
					.BookingIDString = String.Empty
					.PhoneOrderId = String.Empty
					.PermanentNumber = String.Empty
					.BookingNumber = String.Empty
					.SystemIdentifier = String.Empty
					.TID = String.Empty
					' 1/1/1800 marks an absent date; it remains when the tag is missing or IsDate
					' rejects the text, and 1/1/1900 is used only when Date.Parse throws after
					' IsDate accepted the text.
					.ReleaseDate = #1/1/1800#
					.Sex = String.Empty
					.Birthday = #1/1/1800#
					.Location1 = String.Empty
					.Location2 = String.Empty
					.Location3 = String.Empty
					.Location4 = String.Empty
					.ReleaseType = String.Empty
					.FirstName = String.Empty
					.MiddleName = String.Empty
					.LastName = String.Empty
					.ReleaseType = String.Empty
				End With

				For Each CurrentData In CurrentBooking.ChildNodes
					' Tag names are compared in upper case, so "booking_number" and
					' "BOOKING_NUMBER" both match; unknown tags are ignored.
					Select Case CurrentData.Name.ToUpper
						Case "PERMANENT_NUMBER" : ResidentData.PermanentNumber = CurrentData.InnerText.ToString.Trim
						Case "BOOKING_NUMBER" : ResidentData.BookingNumber = CurrentData.InnerText.ToString.Trim
						Case "SYSTEM_IDENTIFIER" : ResidentData.SystemIdentifier = CurrentData.InnerText.ToString.Trim
						Case "TID" : ResidentData.TID = CurrentData.InnerText.ToString.Trim
						Case "SEX" : ResidentData.Sex = CurrentData.InnerText.ToString.ToUpper.Trim
						Case "BIRTH_DATE"
							Try
								If IsDate(CurrentData.InnerText.ToString.Trim) Then ResidentData.Birthday = Date.Parse(CurrentData.InnerText.ToString.Trim)
							Catch
								ResidentData.Birthday = #1/1/1900#
							End Try

						Case "RELEASE_DATE"
							Try
								If IsDate(CurrentData.InnerText.ToString.Trim) Then ResidentData.ReleaseDate = Date.Parse(CurrentData.InnerText.ToString.Trim)
							Catch
								ResidentData.ReleaseDate = #1/1/1900#
							End Try

						Case "SECTION" : ResidentData.Location1 = CurrentData.InnerText.ToUpper.Trim
						Case "BLOCK" : ResidentData.Location2 = CurrentData.InnerText.ToUpper.Trim
						Case "CELL" : ResidentData.Location3 = CurrentData.InnerText.ToUpper.Trim
						Case "BED" : ResidentData.Location4 = CurrentData.InnerText.ToUpper.Trim
						Case "FIRST_NAME" : ResidentData.FirstName = CurrentData.InnerText.Trim
						Case "MIDDLE_NAME" : ResidentData.MiddleName = CurrentData.InnerText.Trim
						Case "LAST_NAME" : ResidentData.LastName = CurrentData.InnerText.Trim
						Case "RELEASE_TYPE" : ResidentData.ReleaseType = CurrentData.InnerText.ToUpper.Trim
					End Select
				Next

				' Bookings whose type is RELEASE are skipped entirely, so their residents never
				' enter _ImportedResidentIDs and become close candidates.
				If ResidentData.ReleaseType.ToUpper <> "RELEASE" Then
					' A temporary release with no SECTION gets "TEMP RELEASE" as its first
					' location.
					If ResidentData.Location1 = String.Empty And ResidentData.ReleaseType.ToUpper = "TEMPORARY" Then ResidentData.Location1 = "TEMP RELEASE"
					' Blank has no case here, so a Blank primary setting leaves ResidentIDString
					' empty and the booking fails the check below.
					Select Case Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSPrimaryID
						Case ResidentIdField.BookingNumber : ResidentData.ResidentIDString = ResidentData.BookingNumber
						Case ResidentIdField.PermanentNumber : ResidentData.ResidentIDString = ResidentData.PermanentNumber
						Case ResidentIdField.SystemIdentifier : ResidentData.ResidentIDString = ResidentData.SystemIdentifier
						Case ResidentIdField.TID : ResidentData.ResidentIDString = ResidentData.TID
					End Select
					' The primary ID is normalized before the empty check, so the check applies to
					' the value after StripAllButDigits.
					If Not Globals.GlobalSettings.UserOptions.ResidentIDAllowNonnumeric Then ResidentData.ResidentIDString = StripAllButDigits(ResidentData.ResidentIDString)

					Select Case Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSSecondaryID
						Case ResidentIdField.BookingNumber : ResidentData.BookingIDString = ResidentData.BookingNumber
						Case ResidentIdField.PermanentNumber : ResidentData.BookingIDString = ResidentData.PermanentNumber
						Case ResidentIdField.SystemIdentifier : ResidentData.BookingIDString = ResidentData.SystemIdentifier
						Case ResidentIdField.TID : ResidentData.BookingIDString = ResidentData.TID
						Case ResidentIdField.Blank : ResidentData.BookingIDString = String.Empty
					End Select

					If ResidentData.ResidentIDString = String.Empty Then Throw New Exception("Primary ID is missing.")
					' The secondary ID is required unless the setting is Blank.
					If Not Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSSecondaryID = ResidentIdField.Blank Then If ResidentData.BookingIDString = String.Empty Then Throw New Exception("Secondary ID is missing.")

					' The phone order ID comes from the secondary ID when one is configured,
					' otherwise from the primary ID.
					If Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSUsePhoneOrderID Then
						If Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSSecondaryID = ResidentIdField.Blank Then
							ResidentData.PhoneOrderId = StripAllButDigits(ResidentData.ResidentIDString)
						Else
							ResidentData.PhoneOrderId = StripAllButDigits(ResidentData.BookingIDString)
						End If
					End If
					ImportResident(ResidentData, NumberOfAccountsAdded, NumberOfAccountsUpdated)
				End If
			Catch ex As Exception
				Throw
			End Try
		Next CurrentBooking

	End Function

	Private Sub ImportResident(ParsedResident As ResidentData, ByRef NumberOfAccountsAdded As Integer, ByRef NumberOfAccountsUpdated As Integer)
		Dim CurrentEntity As FinancialEntity
		Dim Residents As New FinancialEntityList
		Dim Existing As Boolean
		' Matching order: cached active residents by primary ID, then the database by primary ID,
		' then the database by booking ID when the secondary ID is non-blank; the first hit wins.
		CurrentEntity = _ExistingResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, ParsedResident.ResidentIDString)
		If CurrentEntity Is Nothing Then
			Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ParsedResident.ResidentIDString)
			If Residents.Count > 0 Then
				CurrentEntity = Residents(0)
			Else
				If ParsedResident.BookingIDString.Trim <> String.Empty Then
					Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, ParsedResident.BookingIDString.Trim)
					If Residents.Count > 0 Then
						CurrentEntity = Residents(0)
					End If
				End If
			End If
		End If

		If CurrentEntity Is Nothing Then
			' No match in any lookup, so a new entity is created and then opened below.
			CurrentEntity = Residents.NewEntity
			Existing = False
		Else
			' When CompareInformationFields returns True the fields below are rewritten and saved;
			' when it returns False the entity is left untouched but still recorded as imported.
			Existing = Not CurrentEntity.CompareInformationFields(ParsedResident.ResidentIDString,
																	ParsedResident.BookingIDString,
																	ParsedResident.FirstName,
																	ParsedResident.MiddleName,
																	ParsedResident.LastName,
																	Nothing,
																	Nothing,
																	ParsedResident.Birthday,
																	Nothing,
																	ParsedResident.Location1,
																	ParsedResident.Location2,
																	ParsedResident.Location3,
																	ParsedResident.Location4,
																	True,
																	Nothing,
																	Nothing,
																	Nothing,
																	ParsedResident.PhoneOrderId,
																	Nothing,
																	ParsedResident.Sex,
																	5)
		End If
		If Existing = False Then
			With CurrentEntity
				.BookingID = ParsedResident.BookingIDString
				.ResidentIDString = ParsedResident.ResidentIDString
				.PhoneOrderID = ParsedResident.PhoneOrderId
				.FirstName = ParsedResident.FirstName
				.MiddleName = ParsedResident.MiddleName
				.LastName = ParsedResident.LastName
				.Location1 = ParsedResident.Location1
				.Location2 = ParsedResident.Location2
				.Location3 = ParsedResident.Location3
				.Location4 = ParsedResident.Location4
				.Birthday = ParsedResident.Birthday
				.Gender = ParsedResident.Sex
				.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

				' A new entity is opened and counted as added; an active one is saved; an inactive
				' one is reopened. Both of the last two count as updated.
				If .IsNew Then
					.OpenEntity(Globals.GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", Globals.GlobalSettings.UserOptions.AdmitKitEnabled(), DateNow(), DateNow(), "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled())
					NumberOfAccountsAdded += 1
				Else
					If .IsActive Then
						.DBUpdate(Nothing)
						NumberOfAccountsUpdated += 1
					Else
						.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled(), Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled())
						NumberOfAccountsUpdated += 1
					End If
				End If
			End With
		End If
		' Recorded even when nothing changed, so the resident is not closed by ReleaseResidents.
		_ImportedResidentIDs.Add(CurrentEntity.EntityID)
	End Sub

	''' <summary>
	''' Closes pre-import active residents absent from the feed. With
	''' DRABEVOBulkOMSJMSCloseWithZeroBalance on, every such resident is closed; otherwise only those
	''' whose primary balance is exactly 0.
	''' </summary>
	Private Function ReleaseResidents(ByRef NumberOfAccountsClosed) As Object
		Dim CurrentEntity As FinancialEntity

		' Entities found only through database lookups in ImportResident are not in this list and
		' are never closed here.
		For Each CurrentEntity In _ExistingResidents
			If Not _ImportedResidentIDs.Contains(CurrentEntity.EntityID) Then
				If Globals.GlobalSettings.UserOptions.DRABEVOBulkOMSJMSCloseWithZeroBalance OrElse CurrentEntity.GetPrimaryAccountBalance = 0 Then
					CurrentEntity.CloseEntity(Nothing)
					NumberOfAccountsClosed += 1
				End If
			End If
		Next

	End Function

End Class
