' Writes active residents to a fixed-width text file in a SyvoniaResidents folder under the site
' folder, creating that folder when missing. Each record is 134 characters before the line break:
' ID, name, balance, five locations and birthday, each padded with spaces and cut to its width.
Imports System.DirectoryServices
Imports System.IO

Public Class SyvoniaResidentExport
	Inherits TFFileFromString
    Private _Type As ResidentListTypes
    Public Enum ResidentListTypes
        All
        ActiveGroup
        InactiveGroup
    End Enum

    Public Property Type As ResidentListTypes
		Get
			Return _Type
		End Get
		Set(value As ResidentListTypes)
			_Type = value
		End Set
	End Property
	Public Sub Export()
		Dim ExportPath As String = System.IO.Path.Combine(GlobalSettings.StationConfig.SiteFolder, "SyvoniaResidents")
		Dim ExportDir As New System.IO.DirectoryInfo(ExportPath)
		' Creates the SyvoniaResidents folder on first use.
		If Not ExportDir.Exists Then
			ExportDir.Create()
		End If
        ' The "yyy" year pattern still prints a four-digit year, and file names are stamped to the
        ' second.
        _FileName = System.IO.Path.Combine(ExportPath, Date.Now.ToString("yyyMMddHHmmss") & "-inmates.txt")
        Dim SessionList As New FinancialEntityList
        ' Only the active group of resident entities is exported.
        SessionList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        Try
            ' Padding and then Substring keeps each field exactly its width, so longer values are
            ' cut; a 60-character name keeps its first 50.
            For Each SessionResident As FinancialEntity In SessionList
                '12 Chars ID (Left Justified)
                _FileContents.Append(SessionResident.ResidentIDString.PadRight(12, " ").Substring(0, 12))
                'Resident Name 50 chars (Left Justified)
                _FileContents.Append((SessionResident.LastName & ", " & SessionResident.FirstName & " " & SessionResident.MiddleName).PadRight(50, " ").Substring(0, 50))
                '12 Chars balance (Left Justified) (99999999.00)
                _FileContents.Append(MoneyFormatShort(SessionResident.GetPrimaryAccountBalance(SessionResident.PrimaryBankAccountID)).PadRight(12, " ").Substring(0, 12))
                'Location 1 10 chars (Left)
                _FileContents.Append(SessionResident.Location1.PadRight(10, " ").Substring(0, 10))
                'Location 2 10 chars (Left)
                _FileContents.Append(SessionResident.Location2.PadRight(10, " ").Substring(0, 10))
                'Location 3 10 chars (Left)
                _FileContents.Append(SessionResident.Location3.PadRight(10, " ").Substring(0, 10))
                'Location 4 10 chars (Left)
                _FileContents.Append(SessionResident.Location4.PadRight(10, " ").Substring(0, 10))
                'Location 5 10 chars (Left)
                _FileContents.Append("".PadRight(10, " ").Substring(0, 10))
                '10 Char Birthday (MM/DD/YYYY) Left Justified
                If SessionResident.Birthday > "1/1/1900" Then
                    ' Runs only for birthdays after 1/1/1900, with the string converted to a date
                    ' for the comparison.
                    _FileContents.Append(SessionResident.Birthday.ToString("MM/dd/yyyy"))
                Else
                    ' Birthdays on or before that date become ten blank spaces, keeping the record
                    ' width fixed.
                    _FileContents.Append("".PadRight(10, " ").Substring(0, 10))
                End If
                _FileContents.Append(vbNewLine)
            Next
            ' The file is written once, after all records are appended.
            Dim outstream As Stream = Nothing
            ExportFile(outstream)
        Finally
        End Try
	End Sub

End Class
