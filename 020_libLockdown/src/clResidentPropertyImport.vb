''' <summary>
''' Imports resident property from Sheet1 of an Excel workbook read over ODBC. Import validates the
''' file name, fills a DataSet and then runs BeforeImport, ProcessImportLine for every row, and a
''' commit inside one database transaction, so any row error rolls back the whole file. Each row
''' with an ICN creates a property item in the group chosen by PropertyGroup. AfterImport compares
''' the resident property count against the one taken by BeforeImport to report how many items were
''' added, then moves the workbook into OldImports.
''' </summary>
Public Class clResidentPropertyImport

	''' <summary>
	''' Column positions in the sheet; only the first four are read.
	''' </summary>
	Public Enum GenericExcelFormat
		PIN = 0
		GROUP = 1
		ICN = 2
		VALUE = 3
		LOCATION = 4
		PHONE = 5
		RESIDENT = 6
	End Enum

	Private _PIN As String = ""
	Private _Group As String = ""
	Private _ICN As String = ""
	Private _Value As String = ""
	Private _BeforeImport As Integer = 0
	Private _AfterImport As Integer = 0


	Protected _FileName As String
	Private _Warnings As String
	Private _PropertyGroup As Integer = 0


	'collections
	Private _ResidentPropertyList As New ResidentPropertyList

	Public Property FileName() As String
		Get
			Return _FileName
		End Get
		Set(ByVal value As String)
			_FileName = value
		End Set
	End Property

	Public Property PropertyGroup() As Integer
		Get
			Return _PropertyGroup
		End Get
		Set(ByVal value As Integer)
			_PropertyGroup = value
		End Set
	End Property

	Public Overridable Sub Validate()
		' Rejects a blank or whitespace-only name before any connection is attempted.
		If _FileName.Trim.Length < 1 Then
			Throw New ArgumentException("Filename for import not specified.")
		End If
	End Sub

	Public Function Import() As String
		_Warnings = "" 'clear any warnings
		Validate()
		Dim db As clDatabase.Database = GlobalSettings.Database
		Dim transactionOpen As Boolean = False
		Dim LineNumber As Integer = 0
		Dim SpreadsheetOK As Boolean = True

		' Dbq points the Excel ODBC driver at the workbook named by FileName.
		Dim connStr As String = "Driver={Microsoft Excel Driver (*.xls)};" & "DriverID=790;Dbq=" & _FileName & ";"
		Dim conn As New System.Data.Odbc.OdbcConnection(connStr)
		Dim DataCommand As New System.Data.Odbc.OdbcCommand("SELECT * FROM [Sheet1$]", conn)
		Dim dataAdapter As New System.Data.Odbc.OdbcDataAdapter(DataCommand)
		Dim dataSet As New DataSet
		' A failed open or read closes the connection and rethrows, so no rows are processed and
		' AfterImport does not run.
		Try
			conn.Open()
			dataAdapter.Fill(dataSet, "Sheet1")
			' Marks that the sheet was read; the database transaction itself starts below.
			transactionOpen = True
		Catch ex As Exception
			Try
				conn.Close()
			Catch exc As Exception

			End Try
			Throw

		End Try

		If transactionOpen Then
			Try
				' All rows share one transaction, so they are committed together or not at all.
				db.JoinTransaction()
				BeforeImport()
				Dim ImportGUID As Guid = Guid.NewGuid 'used to track users modifications...
				LineNumber = 0
				For Each row As DataRow In dataSet.Tables(0).Rows
					LineNumber += 1
					Dim i As Integer = i + 1
					_Warnings &= ProcessImportLine(row, LineNumber, ImportGUID)
				Next
				db.CommitTransaction()
			Catch ex As Exception
				db.RollbackTransaction()
				dataAdapter.Dispose()
				conn.Close()
				' After rollback the innermost exception is rethrown, and AfterImport is skipped,
				' so the workbook stays where it is.
				Throw ex.GetBaseException
			End Try
		End If
		dataAdapter.Dispose()
		conn.Close()

		AfterImport()
		Return _Warnings
	End Function

	Protected Function ProcessImportLine(ByVal row As DataRow, ByVal LineNumber As Integer, ByVal GUIDFacilityReceiveBatch As Guid) As String
		Dim db As clDatabase.Database = GlobalSettings.Database
		Dim j As FinancialEntity = New FinancialEntity()
		Dim PropertyGroups As PropertyGroupList = New PropertyGroupList()

		' Groups are reloaded for every row. If PropertyGroup matches no group, the row is skipped
		' without warning.
		PropertyGroups.DBFind(PropertyGroupList.DBFindEnum.All, 0)
		Dim PropertyGroup As PropertyGroup = PropertyGroups.Find(_PropertyGroup)


		_PIN = DBToString(row.Item(GenericExcelFormat.PIN))
		_Group = DBToString(row.Item(GenericExcelFormat.GROUP))
		_ICN = DBToString(row.Item(GenericExcelFormat.ICN))
		_Value = DBToString(row.Item(GenericExcelFormat.VALUE))

		' "$12.50" loses its dollar sign, parses to 12.5, becomes 1250 cents and is kept as text;
		' a blank value becomes "0".
		If _Value.Length > 0 Then

			_Value = _Value.Replace("$", "")
			_Value = CDec(_Value)
			_Value *= 100
			_Value = CInt(_Value)
		Else
			_Value = "0"
		End If

		If PropertyGroup IsNot Nothing Then
			' Rows with a blank ICN are skipped.
			If _ICN.Length > 0 Then
				' The description joins the group and the ICN padded to three digits, so group "A"
				' with ICN "7" gives "A 007". Every item gets its own GUID, while the batch GUID
				' is shared by the whole import.
				j.CreateProperty(PropertyGroup.GroupName, CLng(_Value), PropertyGroup.PropertyGroupID,
				DateNow, "Imported Into the Group", "", "", "", _PIN, _ResidentPropertyList, _Group & " " & _ICN.PadLeft(3, "0"c),
				True, ResidentProperty.PropertyCondition.Average, 0, 1, CInt(GlobalSettings.InventoryLocations(0).EntityID),
				Guid.NewGuid, GUIDFacilityReceiveBatch) 'each line has a different guid
			End If
		End If
	End Function

	Protected Function AfterImport() As String

		_AfterImport = _ResidentPropertyList.Count
		If _AfterImport > _BeforeImport Then
			' Reports the difference between the counts taken after and before; an unchanged count
			' gives the no-new-items message only if the file still exists.
			MsgBox(CStr(_AfterImport - _BeforeImport) & " items imported.", MsgBoxStyle.OkOnly, "Property Import")
		ElseIf _AfterImport = _BeforeImport Then
			If System.IO.File.Exists(FileName) Then
				MsgBox("No new items found.", MsgBoxStyle.OkOnly, "Property Import")
			End If
		End If
		'THEN, move file to old directory...
		If Not System.IO.Directory.Exists(GlobalSettings.StationConfig.ServerSharedFolder & "\OldImports\") Then
			System.IO.Directory.CreateDirectory(GlobalSettings.StationConfig.ServerSharedFolder & "\OldImports\")
		End If

		' The new name is "PhoneCards" plus the current time, with slashes changed to dashes and
		' dots and colons removed, so the format follows the machine's date settings.
		System.IO.File.Move(FileName, GlobalSettings.StationConfig.ServerSharedFolder & "\OldImports\PhoneCards" & DateTime.Now.ToString.Replace("/", "-").Replace(".", "").Replace(":", "") & ".xls")

	End Function

	Protected Function BeforeImport() As String
		' Counts every resident property row so AfterImport can tell how many the import added.
		_ResidentPropertyList.DBFind(True, ResidentPropertyList.DBFindEnum.All, 0, 0, 0)
		_BeforeImport = _ResidentPropertyList.Count
	End Function

End Class
