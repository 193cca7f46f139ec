''' <summary>
''' Imports residents from comma-separated lines, one line per call to ProcessImportLine, and
''' creates or updates one FinancialEntity per line. ParseSunGardOSSIResidentLine splits the line
''' into an ImportLine by the column positions in SunGardOSSIResidentFormat. ProcessImportLine then
''' picks the ID field from the UseSSNForID, UseLocalID and UseBookingID flags, finds the resident
''' in the database, copies the fields over and either opens a new entity or updates the existing
''' one. When the verify-changes option is on, BeforeImport must run first to load the active
''' residents, so that ResidentsAreEqual can skip lines that match stored data. Lines for the
''' excluded juvenile location, lines with an unusable SSN in SSN mode, and lines with a blank ID
''' are skipped without an error.
''' </summary>
Public Class SunGardOSSIIO
	Inherits TFFileFromString
	''' <summary>
	''' Holds the result of the latest DBFind lookup for the line being processed, and is the list
	''' that NewEntity adds new residents to.
	''' </summary>
	Private _Residents As New FinancialEntityList
	''' <summary>
	''' Active residents loaded once by BeforeImport; only ResidentsAreEqual reads it, and only by
	''' searching in memory.
	''' </summary>
	Private _LockdownResidents As New FinancialEntityList
	''' <summary>
	''' These three flags choose which file field becomes ResidentIDString. If more than one is set,
	''' SSN wins over local ID, and local ID wins over booking ID; with none set, the inmate ID is
	''' used.
	''' </summary>
	Private _UseSSNForID As Boolean = False
	Private _UseLocalID As Boolean = False
	Private _UseBookingID As Boolean = False
	''' <summary>
	''' Raw field text with the surrounding double quotes removed; at parse time only SSN also loses
	''' its dashes, and only the ID fields may lose leading zeros.
	''' </summary>
	Private Structure ImportLine
		Dim InternalBookingID As String
		Dim InmateID As String
		Dim LastName As String
		Dim FirstName As String
		Dim MiddleName As String
		Dim Facility As String
		Dim Section As String
		Dim Unit As String
		Dim Bed As String
		Dim Birthday As String
		Dim Gender As String
		Dim Ethnicity As String
		Dim EyeColor As String
		Dim HairColor As String
		Dim BookInDate As String
		Dim SSN As String
		Dim LocalID As String
	End Structure
	''' <summary>
	''' Zero-based column positions in a split line. LocalID is the only column that may be missing.
	''' </summary>
	Public Enum SunGardOSSIResidentFormat
		InternalBookingID = 0
		InmateID = 1
		LastName = 2
		FirstName = 3
		MiddleName = 4
		Facility = 5
		Section = 6
		Unit = 7
		Bed = 8
		Birthday = 9
		Gender = 10
		Ethnicity = 11
		EyeColor = 12
		HairColor = 13
		BookInDate = 14
		SSN = 15
		LocalID = 16
	End Enum
	Public Property UseSSNForID As Boolean
		Get
			Return _UseSSNForID
		End Get
		Set(value As Boolean)
			_UseSSNForID = value
		End Set
	End Property
	Public Property UseLocalID As Boolean
		Get
			Return _UseLocalID
		End Get
		Set(value As Boolean)
			_UseLocalID = value
		End Set
	End Property
	Public Property UseBookingID As Boolean
		Get
			Return _UseBookingID
		End Get
		Set(value As Boolean)
			_UseBookingID = value
		End Set
	End Property
	Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
		Dim tmpWarnMessage As String = ""
		Dim InmateID As Integer = 0
		Dim NewResident As FinancialEntity
		Dim FileData As ImportLine

		FileData = ParseSunGardOSSIResidentLine(Line, LineNumber)
		' A non-numeric booking ID aborts the line with an exception naming the line number,
		' unlike the later checks, which skip the line silently.
		If Not IsNumeric(FileData.InternalBookingID) Then _
		  Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric internal booking ID.")

		' Depends on BeforeImport having filled _LockdownResidents under this same option; a line
		' that matches stored data is not written again.
		If Globals.GlobalSettings.UserOptions.SunGardOSSIVerifyChangesBeforeUpdate Then
			If ResidentsAreEqual(FileData) Then _
			  Exit Function
		End If

		' If the OSSI No Import For Location option is enabled and the facility matches the juvenile location in the options, 
		' then the resident should not be updated.
		If Globals.GlobalSettings.UserOptions.OSSINoImportForLocation Then
			If FileData.Facility.Trim = Globals.GlobalSettings.UserOptions.OSSIJuvenileLocation.Trim Then Exit Function
		End If

		' OrElse stops CDbl from running on non-numeric text. A blank SSN, a non-numeric SSN or an
		' all-zero SSN such as "000000000" (CDbl gives 0) skips the line.
		If _UseSSNForID AndAlso (Not IsNumeric(FileData.SSN) OrElse CDbl(FileData.SSN) = 0) Then
			Exit Function
		End If

		Debug.WriteLine("Importing: " & Line)
		' The chosen ID field must be non-blank after trimming; otherwise the line is skipped.
		Dim ValidID As Boolean = False
		If _UseSSNForID Then
			If FileData.SSN.Trim.Length > 0 Then _
			  ValidID = True
		ElseIf _UseLocalID Then
			If FileData.LocalID.Trim.Length > 0 Then _
			  ValidID = True
		ElseIf _UseBookingID Then
			If FileData.InternalBookingID.Trim.Length > 0 Then _
			  ValidID = True
		Else
			If FileData.InmateID.Trim.Length > 0 Then _
			  ValidID = True
		End If
		If Not ValidID Then Exit Function

		' The lookup field must match the field assigned to ResidentIDString below, so that
		' re-importing the same line finds the same record.
		If _UseSSNForID Then
			_Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, FileData.SSN.Trim)
		ElseIf _UseLocalID Then
			_Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, FileData.LocalID.Trim)
		ElseIf _UseBookingID Then
			_Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, FileData.InternalBookingID.Trim)
		Else
			_Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, FileData.InmateID.Trim)
		End If
		' In booking-ID mode the inmate ID is stored as BookingID (see below), so a second search
		' by BookingID finds residents already imported in that mode.
		If _Residents.Count < 1 Then
			If _UseBookingID Then _Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, FileData.InmateID.Trim)
			If _Residents.Count < 1 Then
				' No match, so a new entity is created; its IsNew state later sends it through
				' OpenEntity instead of DBUpdate.
				NewResident = _Residents.NewEntity
			Else
				NewResident = _Residents.Item(0)
			End If
		Else
			NewResident = _Residents.Item(0)
		End If
		If _UseSSNForID Then
			NewResident.ResidentIDString = FileData.SSN.Trim
		ElseIf _UseLocalID Then
			NewResident.ResidentIDString = FileData.LocalID.Trim
		ElseIf _UseBookingID Then
			NewResident.ResidentIDString = FileData.InternalBookingID.Trim
		Else
			NewResident.ResidentIDString = FileData.InmateID.Trim
		End If
		NewResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
		NewResident.LastName = FileData.LastName.Trim
		NewResident.FirstName = FileData.FirstName.Trim
		NewResident.MiddleName = FileData.MiddleName.Trim
		' Any gender other than "F" (trimmed, case-insensitive), including blank, is stored as
		' "M".
		If FileData.Gender.Trim.ToUpper = "F" Then
			NewResident.Gender = "F"
		Else
			NewResident.Gender = "M"
		End If

		' Process Ethnicity Code
		NewResident.EthnicCode = GetEthnicCode(FileData.Ethnicity)

		NewResident.Location1 = FileData.Facility.Trim
		NewResident.Location2 = FileData.Section.Trim
		NewResident.Location3 = FileData.Unit.Trim
		NewResident.Location4 = FileData.Bed.Trim
		If _UseBookingID Then
			' In booking-ID mode the two IDs swap roles: ResidentIDString holds the internal
			' booking ID and BookingID holds the inmate ID.
			NewResident.BookingID = FileData.InmateID.Trim
		Else
			NewResident.BookingID = FileData.InternalBookingID.Trim
		End If
		' Stored as parsed: dashes removed but not trimmed.
		NewResident.SocialSecurityID = FileData.SSN
		' Dates are read as yyyyMMdd, meaning four year digits, then two month digits, then two
		' day digits. A value of any other length leaves the stored date unchanged.
		If FileData.BookInDate.Length = 8 Then _
		  NewResident.BookInDate = New Date(CInt(FileData.BookInDate.Substring(0, 4)), CInt(FileData.BookInDate.Substring(4, 2)), CInt(FileData.BookInDate.Substring(6, 2)))

		If FileData.Birthday.Length = 8 Then _
		  NewResident.Birthday = New Date(CInt(FileData.Birthday.Substring(0, 4)), CInt(FileData.Birthday.Substring(4, 2)), CInt(FileData.Birthday.Substring(6, 2)))
		' A PIN is set only for residents with no password (0) and a birthday that is neither
		' MinValue nor 1/1/1800. For example, month 3 and day 7 give "03" & "07" = "0307", and
		' CInt turns that into 307.
		If Globals.GlobalSettings.UserOptions.SunGardOSSIPINImportEnabled Then
			If NewResident.PhonePassword = 0 Then
				If NewResident.Birthday <> Date.MinValue AndAlso Date.Compare(NewResident.Birthday, #1/1/1800#) <> 0 Then _
				  NewResident.PhonePassword = CInt(NewResident.Birthday.Month.ToString.PadLeft(2, "0"c) & NewResident.Birthday.Day.ToString.PadLeft(2, "0"c).ToString)
			End If
		End If
		InmateID = 0
		' New residents are opened with the Import add type. Existing ones are saved and, if
		' inactive, reopened.
		If NewResident.IsNew Then
			NewResident.OpenEntity(Globals.GlobalSettings.Database, InmateID, Transaction.AddTypeEnum.Import, "IMPORTED", Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
		Else
			NewResident.DBUpdate(Nothing)
			' Update Entity First/Last accss dates
			If Not NewResident.IsActive Then NewResident.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled, False)
		End If

	End Function
	''' <summary>
	''' A line with fewer than 16 fields throws IndexOutOfRangeException when the fields are read;
	''' LocalID is left Nothing when its column is absent.
	''' </summary>
	Private Function ParseSunGardOSSIResidentLine(Line As String, LineNumber As Integer) As ImportLine
		Dim v() As String
		' Splits on a comma only when an even number of double quotes follows it to the end of the
		' line, meaning the comma is outside a quoted field. So a,"b, c",d splits into three
		' parts.
		Dim strSplitExpression As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"
		Dim rgLine As System.Text.RegularExpressions.Regex
		rgLine = New System.Text.RegularExpressions.Regex(strSplitExpression)

		Dim L As ImportLine
		v = rgLine.Split(Line)
		L.InternalBookingID = v(SunGardOSSIResidentFormat.InternalBookingID).Trim(Chr(34))
		L.InmateID = v(SunGardOSSIResidentFormat.InmateID).Trim(Chr(34))
		L.LastName = v(SunGardOSSIResidentFormat.LastName).Trim(Chr(34))
		L.FirstName = v(SunGardOSSIResidentFormat.FirstName).Trim(Chr(34))
		L.MiddleName = v(SunGardOSSIResidentFormat.MiddleName).Trim(Chr(34))
		L.Facility = v(SunGardOSSIResidentFormat.Facility).Trim(Chr(34))
		L.Section = v(SunGardOSSIResidentFormat.Section).Trim(Chr(34))
		L.Unit = v(SunGardOSSIResidentFormat.Unit).Trim(Chr(34))
		L.Bed = v(SunGardOSSIResidentFormat.Bed).Trim(Chr(34))
		L.Birthday = v(SunGardOSSIResidentFormat.Birthday).Trim(Chr(34))
		L.Gender = v(SunGardOSSIResidentFormat.Gender).Trim(Chr(34))
		L.Ethnicity = v(SunGardOSSIResidentFormat.Ethnicity).Trim(Chr(34))
		L.EyeColor = v(SunGardOSSIResidentFormat.EyeColor).Trim(Chr(34))
		L.HairColor = v(SunGardOSSIResidentFormat.HairColor).Trim(Chr(34))
		L.BookInDate = v(SunGardOSSIResidentFormat.BookInDate).Trim(Chr(34))
		L.SSN = v(SunGardOSSIResidentFormat.SSN).Trim(Chr(34)).Replace("-", "")
		If v.Length > SunGardOSSIResidentFormat.LocalID Then _
		  L.LocalID = v(SunGardOSSIResidentFormat.LocalID).Trim(Chr(34))

		' Removes leading zeros only from InmateID and LocalID, so "00123" becomes "123" and "000"
		' becomes an empty string.
		If Globals.GlobalSettings.UserOptions.SunGardOSSITrimLeadingZeros Then
			L.InmateID = L.InmateID.TrimStart("0"c)
			If L.LocalID IsNot Nothing Then L.LocalID = L.LocalID.TrimStart("0"c)
		End If
		Return L
	End Function
	''' <summary>
	''' Compares with a case-insensitive match. File values are compared untrimmed while stored
	''' values were trimmed on import, so a padded field always counts as changed. Dates are parsed
	''' as yyyyMMdd here; only a blank birthday or book-in date is checked before parsing.
	''' </summary>
	Private Function ResidentsAreEqual(LineData As ImportLine) As Boolean
		ResidentsAreEqual = False
		Dim Resident As FinancialEntity
		' Searches the in-memory snapshot using the same ID field that ProcessImportLine uses, so
		' a resident missing from the snapshot returns False and is imported.
		If _UseSSNForID Then
			Resident = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.SSN.Trim)
		ElseIf _UseLocalID Then
			Resident = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.LocalID.Trim)
		ElseIf _UseBookingID Then
			Resident = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InternalBookingID.Trim)
		Else
			Resident = _LockdownResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, LineData.InmateID.Trim)
		End If
		If Resident Is Nothing Then Return False

		If String.Compare(Resident.FirstName, LineData.FirstName, True) <> 0 Then Return False
		If String.Compare(Resident.LastName, LineData.LastName, True) <> 0 Then Return False
		If String.Compare(Resident.MiddleName, LineData.MiddleName, True) <> 0 Then Return False
		If String.Compare(Resident.Location1, LineData.Facility, True) <> 0 Then Return False
		If String.Compare(Resident.Location2, LineData.Section, True) <> 0 Then Return False
		If String.Compare(Resident.Location3, LineData.Unit, True) <> 0 Then Return False
		If String.Compare(Resident.Location4, LineData.Bed, True) <> 0 Then Return False
		' Dashes are removed from the stored SSN so it has the same form as the parsed file value.
		If String.Compare(Resident.SocialSecurityID.Replace("-", ""), LineData.SSN, True) <> 0 Then Return False
		If LineData.BookInDate.Length > 0 AndAlso Date.Compare(Resident.BookInDate, New Date(CInt(LineData.BookInDate.Substring(0, 4)), CInt(LineData.BookInDate.Substring(4, 2)), CInt(LineData.BookInDate.Substring(6, 2)))) <> 0 Then Return False
		If LineData.Birthday.Length = 0 Then
			If Date.Compare(Resident.Birthday, #1/1/1800#) = 0 Then Return False
		ElseIf Date.Compare(Resident.Birthday, New Date(CInt(LineData.Birthday.Substring(0, 4)), CInt(LineData.Birthday.Substring(4, 2)), CInt(LineData.Birthday.Substring(6, 2)))) <> 0 Then
			Return False
		End If
		If Resident.EthnicCode <> GetEthnicCode(LineData.Ethnicity) Then Return False
		If String.Compare(Resident.Gender, IIf(LineData.Gender = "F", "F", "M"), True) <> 0 Then Return False

		Return True
	End Function
	''' <summary>
	''' Loads the comparison snapshot once, before any line is processed, and only when the
	''' verify-changes option is on.
	''' </summary>
	Protected Overrides Function BeforeImport() As String
		If Globals.GlobalSettings.UserOptions.SunGardOSSIVerifyChangesBeforeUpdate Then
			_LockdownResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
		End If
	End Function
	''' <summary>
	''' The trimmed codes "1", "2" and "3" map to White, Black and Hispanic; anything else,
	''' including blank, maps to Unspecified. Import and comparison both call this, so both sides
	''' are mapped the same way.
	''' </summary>
	Private Function GetEthnicCode(ByVal Code As String) As FinancialEntity.EthnicGroupEnum
		If Code.Trim = "3" Then
			Return FinancialEntity.EthnicGroupEnum.Hispanic
		ElseIf Code.Trim = "2" Then
			Return FinancialEntity.EthnicGroupEnum.Black
		ElseIf Code.Trim = "1" Then
			Return FinancialEntity.EthnicGroupEnum.White
		Else
			Return FinancialEntity.EthnicGroupEnum.Unspecified
		End If
	End Function
End Class
