''' <summary>
''' Imports resident records from comma-separated lines whose fields may be quoted, one resident per
''' line after the first. ParseVisionairResidentLine splits a line into an ImportLine by
''' VisionAirResidentFormat position. ProcessImportLine then uses the resident ID string to find an
''' existing FinancialEntity or create one, copies names, locations, birthday, ethnic code,
''' privilege level and identifiers onto it, and saves it. After that save, the resident's primary
''' contact is found or created and given the address and the resident's names. The _Residents list
''' is reused for each line's lookup.
''' </summary>
Public Class VisionAirCustomResidentIO
	Inherits TFFileFromString
#Region "Constructors"
#End Region

#Region "Properties"
	Private _Residents As New FinancialEntityList
#End Region

#Region "Methods"
	Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
		Dim temp() As String
		Dim oResident As FinancialEntity
		Dim oContactList As New ContactList()
		Dim oContact As Contact
		Dim dbKey As String = ""
		Dim oDB As clDatabase.Database = GlobalSettings.Database
		If LineNumber >= 2 Then
			Dim ImportLine As ImportLine = ParseVisionairResidentLine(Line, LineNumber)
			If ImportLine.JCA.Trim.Length > 0 AndAlso ImportLine.LastName.Trim.Length > 0 Then
				Dim validResidentID As Boolean = False
				If IsNumeric(ImportLine.JCA) Then
					If ImportLine.JCA <> 0 Then
						validResidentID = True
					End If
				Else
					validResidentID = True
				End If
				If validResidentID Then
					' The first resident whose ID string matches is updated; with no match a new
					' entity is created.
					_Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ImportLine.JCA)
					If _Residents.Count = 0 Then
						oResident = _Residents.NewEntity()
					Else
						oResident = _Residents(0)
					End If
					oResident.ResidentIDString = ImportLine.JCA
					oResident.BookingID = ImportLine.BookingNumber
					oResident.LastName = ImportLine.LastName
					oResident.FirstName = ImportLine.FirstName
					oResident.MiddleName = ImportLine.MiddleName
					' Privilege starts at 5 and is changed only by MAX (2), MIN (9) or MED (5);
					' any other value keeps 5.
					oResident.PrivilegeLevel = 5
					oResident.Location1 = ImportLine.Annex
					oResident.Location2 = ImportLine.Block
					oResident.Location3 = ImportLine.Cell
					oResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

					If IsDate(ImportLine.Birthday) Then
						oResident.Birthday = ImportLine.Birthday
					End If
					Select Case ImportLine.Race.ToUpper
						Case "W"
							oResident.EthnicCode = FinancialEntity.EthnicGroupEnum.White
						Case "B"
							oResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Black
						Case "I"
							oResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Native_American
						Case Else
							oResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
					End Select
					Select Case ImportLine.Privilege.Trim.ToUpper
						Case "MAX"
							oResident.PrivilegeLevel = 2
						Case "MIN"
							oResident.PrivilegeLevel = 9
						Case "MED"
							oResident.PrivilegeLevel = 5
					End Select
					' Blank license or social security fields leave the stored values unchanged
					' rather than clearing them.
					If ImportLine.DriversLicense.Trim.Length > 0 Then
						oResident.DriversLicense = ImportLine.DriversLicense
					End If
					If ImportLine.SocialSecurity.Trim.Length > 0 Then
						oResident.SocialSecurityID = ImportLine.SocialSecurity
					End If
					' New residents are opened as an import transaction dated now and then closed;
					' existing ones are only updated.
					If oResident.IsNew Then
						oResident.OpenEntity(oDB, 0, Transaction.AddTypeEnum.Import, "Imported " & DateNow(), False, DateNow(), DateNow(), "", 0, 0, False)
						oResident.CloseEntity()
					Else
						oResident.DBUpdate()
					End If

					'Contact Update
					oContactList.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, oResident.EntityID, Contact.ContactType.Primary)

					'If desired Contact is not found, create it
					If oContactList.Count < 1 Then
						oContact = oContactList.NewContact()
					Else
						oContact = oContactList.Item(0)
					End If
					oContact.HomeStreet = ImportLine.StreetAddress.Trim
					oContact.HomeCity = ImportLine.City.Trim
					oContact.HomeState = ImportLine.State.Trim
					oContact.HomeZIP = ImportLine.ZIP.Trim
					oContact.FirstName = oResident.FirstName.Trim
					oContact.MiddleName = oResident.MiddleName.Trim
					oContact.LastName = oResident.LastName.Trim
					oContact.SurName = oResident.SurName.Trim
					oContact.EntityID = oResident.EntityID
					oContact.Type = Contact.ContactType.Primary
					If oContact.IsNew Then
						oContact.DBNew()
					Else
						oContact.DBUpdate()
					End If
				End If
			End If
		End If
	End Function


	''' <summary>
	''' The regex splits at commas followed by an even number of quotes up to the line end, so
	''' commas inside quoted fields stay: 1,"Doe, Jr",X gives three fields, and each field then has
	''' its surrounding quotes trimmed. Birthday and booking date are set only when the text parses
	''' as a date.
	''' </summary>
	Private Function ParseVisionairResidentLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine

		Const regExpCSV As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
		Dim sLine() As String
		Dim tCSVRegEx As New System.Text.RegularExpressions.Regex(regExpCSV)

		Dim importRow As ImportLine
		sLine = tCSVRegEx.Split(Line)

		importRow.BookingNumber = sLine(VisionAirResidentFormat.BookingNumber).Trim(""""c)
		importRow.JCA = sLine(VisionAirResidentFormat.JCA).Trim(""""c)
		importRow.FirstName = sLine(VisionAirResidentFormat.FirstName).Trim(""""c)
		importRow.MiddleName = sLine(VisionAirResidentFormat.MiddleName).Trim(""""c)
		importRow.LastName = sLine(VisionAirResidentFormat.LastName).Trim(""""c)
		importRow.Suffix = sLine(VisionAirResidentFormat.Suffix).Trim(""""c)
		importRow.Race = sLine(VisionAirResidentFormat.Race).Trim(""""c)
		importRow.Sex = sLine(VisionAirResidentFormat.Sex).Trim(""""c)
		Dim testDate As String = sLine(VisionAirResidentFormat.Birthday).Trim(""""c).Trim
		If IsDate(testDate) Then importRow.Birthday = CDate(sLine(VisionAirResidentFormat.Birthday).Trim(""""c))
		testDate = sLine(VisionAirResidentFormat.BookingDate).Trim(""""c).Trim
		If IsDate(testDate) Then importRow.BookingDate = CDate(sLine(VisionAirResidentFormat.BookingDate).Trim(""""c))
		importRow.Annex = sLine(VisionAirResidentFormat.Annex).Trim(""""c)
		importRow.Block = sLine(VisionAirResidentFormat.Block).Trim(""""c)
		importRow.Cell = sLine(VisionAirResidentFormat.Cell).Trim(""""c)
		importRow.StreetAddress = sLine(VisionAirResidentFormat.StreetAddress).Trim(""""c)
		importRow.City = sLine(VisionAirResidentFormat.City).Trim(""""c)
		importRow.State = sLine(VisionAirResidentFormat.State).Trim(""""c)
		importRow.ZIP = sLine(VisionAirResidentFormat.ZIP).Trim(""""c)
		' A release field of three characters or fewer counts as empty, and the release date
		' defaults to tomorrow.
		If sLine(VisionAirResidentFormat.DateReleased).Trim(""""c).Length > 3 Then
			importRow.ReleasedDate = CDate(sLine(VisionAirResidentFormat.DateReleased).Trim(""""c))
		Else
			importRow.ReleasedDate = Date.Now.AddDays(1).ToShortDateString
		End If
		' Lines without the privilege column get empty privilege, social security and license
		' values.
		If sLine.Length > VisionAirResidentFormat.Privilege Then 'New
			importRow.Privilege = sLine(VisionAirResidentFormat.Privilege).Trim(""""c)
			importRow.SocialSecurity = sLine(VisionAirResidentFormat.SocialSecurity).Trim(""""c)
			importRow.DriversLicense = sLine(VisionAirResidentFormat.DriversLicense).Trim(""""c)
		Else
			importRow.Privilege = ""
			importRow.SocialSecurity = ""
			importRow.DriversLicense = ""
		End If
		Return importRow
	End Function

	Private Structure ImportLine
		Public BookingNumber As String
		Public JCA As String
		Public FirstName As String
		Public MiddleName As String
		Public LastName As String
		Public Suffix As String
		Public Race As String
		Public Sex As String
		Public Birthday As Date
		Public BookingDate As Date
		Public Annex As String
		Public Block As String
		Public Cell As String
		Public ReleasedDate As Date
		Public StreetAddress As String
		Public City As String
		Public State As String
		Public ZIP As String
		Public Privilege As String
		Public SocialSecurity As String
		Public DriversLicense As String
	End Structure

	''' <summary>
	''' Zero-based column order of a resident line.
	''' </summary>
	Public Enum VisionAirResidentFormat
		BookingNumber
		JCA
		FirstName
		MiddleName
		LastName
		Suffix
		Race
		Sex
		Birthday
		BookingDate
		Annex
		Block
		Cell
		DateReleased
		StreetAddress
		City
		State
		ZIP
		Privilege
		SocialSecurity
		DriversLicense
	End Enum


#End Region

End Class
