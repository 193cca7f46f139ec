''' <summary>
''' Imports comma-separated resident records and keeps each resident and their primary home contact
''' in step with the file. ProcessImportLine skips lines without a comma and splits the rest through
''' ParseCyrelorResidentLine at the fixed field positions in CyrelorResidentFormat. It matches the
''' resident by jacket number, then opens, reopens, releases or saves them depending on whether the
''' pod, cell and bed fields are blank. It then creates or updates the resident's primary contact
''' from the address fields and the resident's names. BeforeImport does nothing, so residents absent
''' from the file are left as they are, and AfterImport raises ImportComplete.
''' </summary>
Public Class NewWorld2ResidentIO
	Inherits TFFileFromString

	''' <summary>
	''' One list object reused for the lookup on every line.
	''' </summary>
	Private _Residents As New FinancialEntityList
	Private _Line As ImportLine

	Public Delegate Sub ImportCompleteEventHandler()
	Public Event ImportComplete As ImportCompleteEventHandler

	Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
		Dim Resident As FinancialEntity
		Dim contactList As New ContactList
		Dim contact As Contact
		Dim names() As String
		Dim holder As String = ""

		' A line with any comma is parsed, but the parser reads positions up to 22, so a line with
		' fewer than 23 fields throws; Split ignores quotes, so a comma inside a quoted field
		' shifts every later field.
		If Line.Split(","c).Length > 1 Then
			'Get the import line
			Dim importLine As ImportLine = Me.ParseCyrelorResidentLine(Line, LineNumber)

			'Load the resident
			_Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, importLine.JacketNumber.Trim)

			If _Residents.Count < 1 Then
				Resident = _Residents.NewEntity
				'set privileges
				Resident.PrivilegeLevel = 5
			Else
				Resident = _Residents.Item(0)
			End If

			'Set data
			Resident.ResidentIDString = importLine.JacketNumber.Trim
			Resident.BookingID = importLine.BookingNumber.Trim
			Resident.LastName = importLine.LastName.Trim
			Resident.FirstName = importLine.FirstName.Trim
			Resident.MiddleName = importLine.MiddleName.Trim
			Resident.Gender = importLine.Gender.Trim
			Resident.Location1 = importLine.Pod.Trim
			Resident.Location2 = importLine.Cell.Trim
			Resident.Location3 = importLine.Bed.Trim
			Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

			' A failed or empty date leaves DOB at Date.MinValue, so the stored birthday is kept.
			If importLine.DOB <> Date.MinValue Then Resident.Birthday = importLine.DOB

			If Resident.IsNew Then
				Resident.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Import, "", GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
			Else
				' Housing is the pod, cell and bed joined, so with pod A and the rest blank it
				' counts as present. An inactive resident with housing is reopened and an active
				' one with none is released; every other case, including inactive with no housing,
				' is only saved.
				If Not Resident.IsActive AndAlso
				 (importLine.Pod.Trim & importLine.Cell.Trim & importLine.Bed.Trim).Trim.Length > 0 Then
					Resident.ReopenEntity()
				ElseIf Resident.IsActive AndAlso
						 (importLine.Pod.Trim & importLine.Cell.Trim & importLine.Bed.Trim).Trim.Length = 0 Then
					Resident.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.Released)
				Else
					Resident.DBUpdate()
				End If
			End If


			'contacts
			contactList.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
			If contactList.Count < 1 Then
				contact = contactList.NewContact
			Else
				contact = contactList.Item(0)
			End If
			contact.HomeStreet = importLine.Address.Trim
			contact.HomeCity = importLine.City.Trim
			contact.HomeState = importLine.State.Trim
			contact.HomeZIP = importLine.ZIP.Trim
			contact.FirstName = Resident.FirstName.Trim
			contact.MiddleName = Resident.MiddleName.Trim
			contact.LastName = Resident.LastName.Trim
			' SurName is not set by this import, so the contact takes whatever the resident
			' already holds.
			contact.SurName = Resident.SurName.Trim
			contact.EntityID = Resident.EntityID
			contact.Type = Contact.ContactType.Primary
			If contact.IsNew Then
				contact.DBNew()
			Else
				contact.DBUpdate()
			End If

		End If

	End Function

	Protected Overrides Function BeforeImport() As String
	End Function

	Protected Overrides Function AfterImport() As String
		RaiseEvent ImportComplete()
	End Function

	'Parse resident line
	Private Function ParseCyrelorResidentLine(ByVal Line As String,
																							ByVal LineNumber As Integer) As ImportLine
		Dim Pieces() As String = Line.Split(","c)

		' Only surrounding double quotes are removed here; ProcessImportLine trims surrounding
		' spaces from the fields it uses.
		ParseCyrelorResidentLine.BookingNumber = Pieces(CyrelorResidentFormat.BookingNumber).Trim(New Char() {""""c})
		ParseCyrelorResidentLine.LastName = Pieces(CyrelorResidentFormat.LastName).Trim(New Char() {""""c})
		ParseCyrelorResidentLine.FirstName = Pieces(CyrelorResidentFormat.FirstName).Trim(New Char() {""""c})
		ParseCyrelorResidentLine.MiddleName = Pieces(CyrelorResidentFormat.MiddleName).Trim(New Char() {""""c})
		ParseCyrelorResidentLine.Pod = Pieces(CyrelorResidentFormat.Pod).Trim(New Char() {""""c})
		ParseCyrelorResidentLine.Cell = Pieces(CyrelorResidentFormat.Cell).Trim(New Char() {""""c})
		ParseCyrelorResidentLine.Bed = Pieces(CyrelorResidentFormat.Bed).Trim(New Char() {""""c})
		' Dates are yyyyMMdd in the invariant culture, so 19850307 gives 7 March 1985; any parse
		' failure is ignored and the field stays Date.MinValue.
		Try
			ParseCyrelorResidentLine.DOB = Date.ParseExact(Pieces(CyrelorResidentFormat.DOB).Trim(New Char() {""""c}), "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
		Catch ex As Exception
		End Try
		Try
			ParseCyrelorResidentLine.BookDate = Date.ParseExact(Pieces(CyrelorResidentFormat.BookDate).Trim(New Char() {""""c}), "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
		Catch ex As Exception
		End Try
		ParseCyrelorResidentLine.Gender = Pieces(CyrelorResidentFormat.Gender).Trim(New Char() {""""c})
		ParseCyrelorResidentLine.EthnicGroup = Pieces(CyrelorResidentFormat.EthnicGroup).Trim(New Char() {""""c})
		ParseCyrelorResidentLine.SSN = Pieces(CyrelorResidentFormat.SSN).Trim(New Char() {""""c})
		ParseCyrelorResidentLine.Address = Pieces(CyrelorResidentFormat.Address).Trim(New Char() {""""c})
		ParseCyrelorResidentLine.City = Pieces(CyrelorResidentFormat.City).Trim(New Char() {""""c})
		ParseCyrelorResidentLine.State = Pieces(CyrelorResidentFormat.State).Trim(New Char() {""""c})
		ParseCyrelorResidentLine.ZIP = Pieces(CyrelorResidentFormat.ZIP).Trim(New Char() {""""c})
		ParseCyrelorResidentLine.JacketNumber = Pieces(CyrelorResidentFormat.JacketNumber).Trim(New Char() {""""c})

	End Function

	Private Structure ImportLine
		Dim BookingNumber As String
		Dim JacketNumber As String
		Dim LastName As String
		Dim FirstName As String
		Dim MiddleName As String
		Dim Pod As String
		Dim Cell As String
		Dim Bed As String
		Dim DOB As Date
		Dim Gender As String
		Dim EthnicGroup As String
		Dim Address As String
		Dim City As String
		Dim State As String
		Dim ZIP As String
		Dim BookDate As Date
		Dim SSN As String
	End Structure


	Public Enum CyrelorResidentFormat As Integer
		BookingNumber = 0
		JacketNumber = 1
		LastName = 2
		FirstName = 3
		MiddleName = 4
		Pod = 5
		Cell = 6
		Bed = 7
		SSN = 8
		BookDate = 9
		Unknown = 10
		Unknown1 = 11
		Unknown2 = 12
		Gender = 13
		DOB = 14
		EthnicGroup = 15
		Heightfeet = 16
		Heightinches = 17
		Weight = 18
		Address = 19
		City = 20
		State = 21
		ZIP = 22
		Unknown3 = 23
	End Enum

End Class
