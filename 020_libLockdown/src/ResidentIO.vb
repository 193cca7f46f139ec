''' <summary>
''' Writes every active resident as a thirteen-field semicolon line to resident.txt in the shared
''' folder, and reads lines in the same layout to create residents. Import works only in UseEntityID
''' mode, because Normal throws. In that mode each line becomes a new, inactive resident whose
''' entity ID is forced to the line's last field and whose account is opened with the line's
''' balance. BeforeImport creates the list that new residents come from, so it has to run before any
''' line is processed.
''' </summary>
Public Class ResidentIO
	Inherits TFFileFromString
	Private Structure ImportLine
		Dim ResidentID As String
		Dim FirstName As String
		Dim Middlename As String
		Dim LastName As String
		Dim Suffix As String
		Dim Location1 As String
		Dim Location2 As String
		Dim Location3 As String
		Dim Location4 As String
		Dim Birthday As Date
		Dim Gender As String
		Dim Balance As Long
		Dim EntityID As Long
	End Structure
	Public Enum ImportTypes
		Normal
		UseEntityID
	End Enum
	''' <summary>
	''' The order is both the export column order and the field index used on import; the balance
	''' and entity ID are the last two fields.
	''' </summary>
	Public Enum ResidentFormat
		ResidentID
		FirstName
		Middlename
		LastName
		Suffix
		Location1
		Location2
		Location3
		Location4
		Birthday
		Gender
		MainBalance
		InternalID
	End Enum

	Private _Residents As FinancialEntityList
	Private _ImportType As ImportTypes
	Property ImportType() As ImportTypes
		Get
			Return _ImportType
		End Get
		Set(ByVal value As ImportTypes)
			_ImportType = value
		End Set
	End Property

	Public Sub Export()
		Dim ResidentList As New FinancialEntityList
		Dim ResidentLine As FinancialEntity
		Dim SB As New System.Text.StringBuilder
		' Only active residents in the resident group are exported.
		ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
		For Each ResidentLine In ResidentList
			' Semicolons are stripped from each value so no field can shift the later columns out
			' of place.
			SB.Append(StripSemiColon(ResidentLine.ResidentIDString.Trim) & ";")
			SB.Append(StripSemiColon(ResidentLine.FirstName.Trim) & ";")
			SB.Append(StripSemiColon(ResidentLine.MiddleName.Trim) & ";")
			SB.Append(StripSemiColon(ResidentLine.LastName.Trim) & ";")
			SB.Append(StripSemiColon(ResidentLine.SurName.Trim) & ";")
			SB.Append(StripSemiColon(ResidentLine.Location1.Trim) & ";")
			SB.Append(StripSemiColon(ResidentLine.Location2.Trim) & ";")
			SB.Append(StripSemiColon(ResidentLine.Location3.Trim) & ";")
			SB.Append(StripSemiColon(ResidentLine.Location4.Trim) & ";")
			SB.Append(StripSemiColon(CStr(ResidentLine.Birthday)) & ";")
			SB.Append(StripSemiColon(ResidentLine.Gender.Trim) & ";")
			' On import this field is read into a Long, so it must hold a whole number to load
			' back.
			SB.Append(StripSemiColon(CStr(ResidentLine.GetPrimaryAccountBalance())) & ";")
			' The last field has no trailing semicolon, and each record ends with CRLF.
			SB.Append(StripSemiColon(CStr(ResidentLine.EntityID)))
			SB.Append(vbCrLf)
		Next
		Dim FileName As String
		Dim fileinfo As System.IO.FileInfo
		FileName = System.IO.Path.Combine(GlobalSettings.StationConfig.SharedFolder, "resident.txt")
		fileinfo = New System.IO.FileInfo(FileName)
		' Any existing resident.txt is removed before the new one is written.
		If fileinfo.Exists Then
			fileinfo.Delete()
		End If
		Dim OutFileString As New TFFileFromString
		OutFileString.FileName = FileName
		OutFileString.SharedDocumentFileName = System.IO.Path.Combine("[SharedFolder]", "resident.txt")
		OutFileString.FileContents = SB.ToString
		' ExportFile is used when shared folders are allowed, and ExportSharedFolder otherwise.
		If GlobalSettings.StationConfig.AllowSharedFolders Then
			OutFileString.ExportFile()
		Else
			OutFileString.ExportSharedFolder()
		End If
	End Sub


	Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
		' Compares characters, not fields: a line must be longer than the 13 format members. A
		' line of only twelve semicolons, or a blank line, is skipped silently.
		If Line.Length > [Enum].GetValues(GetType(ResidentFormat)).Length Then
			Dim Info As ImportLine = ParseImportLine(Line)
			Dim Resident As FinancialEntity
			Select Case _ImportType
				Case ImportTypes.Normal
					Throw New NotImplementedException
				Case ImportTypes.UseEntityID
					Resident = _Residents.NewEntity
			End Select

			Resident.ResidentIDString = Info.ResidentID
			Resident.FirstName = Info.FirstName
			Resident.MiddleName = Info.Middlename
			Resident.LastName = Info.LastName
			Resident.SurName = Info.Suffix
			Resident.Location1 = Info.Location1
			Resident.Location2 = Info.Location2
			Resident.Location3 = Info.Location3
			Resident.Location4 = Info.Location4
			Resident.Birthday = Info.Birthday
			Resident.Gender = Info.Gender
			Resident.IsActive = True
			Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
			Resident.PrivilegeLevel = FinancialEntity.PrivilegeLevels.Inmate
			If _ImportType = ImportTypes.UseEntityID Then
				' The EntityID column is unlocked just long enough to write the imported ID and
				' then locked again.
				Resident.DataRow.Table.Columns("EntityID").ReadOnly = False
				Resident.SetEntityID(Info.EntityID)
				Resident.DataRow.Table.Columns("EntityID").ReadOnly = True
				' Residents imported with a fixed ID end up inactive, overriding IsActive = True
				' set above.
				Resident.IsActive = False
			End If

			' Opens the account with the imported balance as an Import transaction; the returned
			' transaction number is not used.
			Dim EntityTrans As Long = Resident.OpenEntity(GlobalSettings.Database, Info.Balance, Transaction.AddTypeEnum.Import, "", False, DateNow, DateNow, "", 0, 0, CStr(0), False)

		End If
	End Function

	Private Function ParseImportLine(ByVal Line As String) As ImportLine
		Dim ImportInfo As New ImportLine
		' Fewer than thirteen fields raises an index error. Birthday, balance and entity ID are
		' converted implicitly, so bad text there throws a cast error.
		Dim ExplodedLine() As String = Line.Split(";")

		ImportInfo.ResidentID = ExplodedLine(ResidentFormat.ResidentID)
		ImportInfo.FirstName = ExplodedLine(ResidentFormat.FirstName)
		ImportInfo.Middlename = ExplodedLine(ResidentFormat.Middlename)
		ImportInfo.LastName = ExplodedLine(ResidentFormat.LastName)
		ImportInfo.Suffix = ExplodedLine(ResidentFormat.Suffix)
		ImportInfo.Location1 = ExplodedLine(ResidentFormat.Location1)
		ImportInfo.Location2 = ExplodedLine(ResidentFormat.Location2)
		ImportInfo.Location3 = ExplodedLine(ResidentFormat.Location3)
		ImportInfo.Location4 = ExplodedLine(ResidentFormat.Location4)
		ImportInfo.Birthday = ExplodedLine(ResidentFormat.Birthday)
		ImportInfo.Gender = ExplodedLine(ResidentFormat.Gender)
		ImportInfo.Balance = ExplodedLine(ResidentFormat.MainBalance)
		ImportInfo.EntityID = ExplodedLine(ResidentFormat.InternalID)

		Return ImportInfo

	End Function

	Protected Overrides Function BeforeImport() As String
		_Residents = New FinancialEntityList
	End Function
End Class
