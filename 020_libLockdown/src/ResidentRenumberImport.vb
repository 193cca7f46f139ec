''' <summary>
''' Changes resident ID strings from semicolon lines giving the new ID first and the old ID second.
''' BeforeImport loads every entity once, and each line is resolved against that list. When the new
''' ID is unused, the old resident is renamed. When both IDs exist, the old resident is merged into
''' the one holding the new ID. When only the new ID exists, the line is counted as already done.
''' The three counters are written to the event log by AfterImport.
''' </summary>
Public Class ResidentRenumberImport
	Inherits TFFileFromString

	Public Structure ImportLine
		Dim OldResidentID As String
		Dim NewResidentID As String
	End Structure

	''' <summary>
	''' Field 0 holds the new ID and field 1 the old ID, so "B200;A100" renames A100 to B200.
	''' </summary>
	Public Enum ResidentRenumberFormat
		OldResidentID = 1
		NewResidentID = 0
	End Enum

	Private _Residents As New FinancialEntityList

	Private _ResidentsAlreadyChanged As Integer = 0
	Private _ResidentsUpdated As Integer = 0
	Private _ResidentsMerged As Integer = 0

	Protected Overrides Function ProcessImportLine(ByVal line As String, ByVal LineNumber As Integer) As String
		Dim db As clDatabase.Database = GlobalSettings.Database
		Dim ResidenttoChange As FinancialEntity
		Dim Residents2 As New FinancialEntityList
		Dim Info As ImportLine = ParseImportLine(line)
		' A line whose old and new IDs are both missing changes nothing and is not counted.
		If _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, Info.NewResidentID) Is Nothing Then
			If Not _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, Info.OldResidentID) Is Nothing Then
				ResidenttoChange = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, Info.OldResidentID)
				ResidenttoChange.ResidentIDString = Info.NewResidentID.Trim
				ResidenttoChange.DBUpdate()
				_ResidentsUpdated += 1
			End If
		Else
			If Not _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, Info.OldResidentID) Is Nothing Then
				Dim oldres As FinancialEntity = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, Info.OldResidentID)
				Dim NewRes As FinancialEntity = _Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, Info.NewResidentID)
				' An active old resident merging into a closed one reopens the target first; in
				' every other case the target's MergeEntityID is cleared and saved before the
				' merge.
				If oldres.IsActive And Not NewRes.IsActive Then
					NewRes.ReopenEntity(False, False)
				Else
					NewRes.MergeEntityID = 0
					NewRes.DBUpdate()
				End If
				oldres.MergeResidents(NewRes, DateNow, DateNow, "")
				_ResidentsMerged += 1
			Else
				' The new ID already exists and the old one is gone, which is taken as a renumber
				' already applied.
				_ResidentsAlreadyChanged += 1
			End If
		End If
	End Function

	Private Function ParseImportLine(ByVal Line As String) As ImportLine
		Dim ImportInfo As New ImportLine
		Dim ExplodedLine() As String = Line.Split(";")

		ImportInfo.OldResidentID = ExplodedLine(ResidentRenumberFormat.OldResidentID).Trim
		ImportInfo.NewResidentID = ExplodedLine(ResidentRenumberFormat.NewResidentID).Trim

		Return ImportInfo

	End Function

	Protected Overrides Function AfterImport() As String
		EventLogEntry(Me.GetType, _ResidentsAlreadyChanged & " new IDs already had been created.  " & _ResidentsUpdated & " IDs were changed to the new IDs.  " & _ResidentsMerged & " were merged.", EventLogType.Information)
	End Function

	Protected Overrides Function BeforeImport() As String
		_Residents.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
	End Function
End Class
