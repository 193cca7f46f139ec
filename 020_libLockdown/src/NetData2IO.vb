''' <summary>
''' Imports fixed-width resident records, one per line, and creates or refreshes the matching
''' resident. ProcessImportLine skips any line not longer than Balance_Start plus Balance_Length (58
''' characters). It hands each remaining line to ParseNetDataImportLine, which cuts columns at the
''' NetdataImportFormat offsets into an ImportLine, and then looks the resident up by ID. A new
''' resident is opened with a zero balance, an inactive one is reopened with the admit kit options,
''' and an active one is saved with DBUpdate. The Balance column only sets the minimum line length
''' here; its text is not read.
''' </summary>
Public Class NetData2IO
	Inherits TFFileFromString

	Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
		' The test is strictly greater, so a line of exactly 58 characters is skipped; passing it
		' also keeps every Substring in the parser within range, the furthest ending at column 48.
		If Line.Length > NetdataImportFormat.Balance_Start + NetdataImportFormat.Balance_Length Then
			Dim Database As clDatabase.Database = GlobalSettings.Database
			Dim Resident As FinancialEntity
			Dim Residents As New FinancialEntityList
			Dim importLine As ImportLine

			importLine = Me.ParseNetDataImportLine(Line, LineNumber)
			Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, importLine.ID.Trim)

			If Residents.Count < 1 Then
				Resident = Residents.NewEntity
			Else
				Resident = Residents.Item(0)
			End If

			Resident.ResidentIDString = importLine.ID
			Resident.LastName = importLine.LastName
			Resident.FirstName = importLine.FirstName
			Resident.MiddleName = importLine.MiddleName
			Resident.SurName = importLine.Suffix
			Resident.Location1 = importLine.Location
			Resident.Location2 = importLine.Location2
			Resident.PrivilegeLevel = 5
			Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
			If Resident.IsNew Then
				Resident.OpenEntity(Database, 0, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False)
			Else
				If Not Resident.IsActive Then
					Resident.ReopenEntity(GlobalSettings.UserOptions.AdmitKitEnabled, GlobalSettings.UserOptions.SecondAdmitKitEnabled)
				Else
					Resident.DBUpdate()
				End If
			End If
		End If
	End Function

	Private Function ParseNetDataImportLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
		Dim names() As String
		Dim FirstName As String = ""
		Dim MiddleName As String = ""
		Dim LastName As String = ""
		Dim Suffix As String = ""

		ParseNetDataImportLine.ID = Line.Substring(0, NetdataImportFormat.ID_Lendth).Trim
		' The 30-character name field is split on single spaces, so padding yields empty tokens:
		' "DOE,JOHN A JR" gives last DOE, first JOHN, middle A, suffix JR, while "DOE,JOHN" alone
		' leaves middle and suffix empty because those tokens are empty strings.
		names = Line.Substring(NetdataImportFormat.Name_Start, NetdataImportFormat.Name_Length).Split(" ")
		If names.Length > 0 Then
			Dim lastNames() As String = names(0).Split(",")
			If lastNames.Length > 0 Then LastName = lastNames(0)
			If lastNames.Length > 1 Then FirstName = lastNames(1)
		End If
		If names.Length > 1 Then
			' The second token is the middle name, also when a suffix such as JR follows; the
			' step below sets Suffix to the third token.
			MiddleName = names(1)
		End If
		If names.Length > 2 Then
			If names(2).Length > 0 Then Suffix = names(2)
		End If

		ParseNetDataImportLine.LastName = LastName
		ParseNetDataImportLine.FirstName = FirstName
		ParseNetDataImportLine.MiddleName = MiddleName
		ParseNetDataImportLine.Suffix = Suffix
		ParseNetDataImportLine.Location = Line.Substring(NetdataImportFormat.Location_Start, NetdataImportFormat.Location_Length).Trim
		ParseNetDataImportLine.Location2 = Line.Substring(NetdataImportFormat.Location2_Start, NetdataImportFormat.Location2_Length).Trim
	End Function

	Private Structure ImportLine
		Dim ID As String
		Dim LastName As String
		Dim MiddleName As String
		Dim FirstName As String
		Dim Suffix As String
		Dim Location As String
		Dim Location2 As String
		Dim Balance As Double
	End Structure

	Public Enum NetdataImportFormat
		ID_Start = 0
		ID_Lendth = 10
		Name_Start = 10
		Name_Length = 30
		Location_Start = 40
		Location_Length = 4
		Location2_Start = 44
		Location2_Length = 4
		Balance_Start = 48
		Balance_Length = 10
	End Enum

End Class
