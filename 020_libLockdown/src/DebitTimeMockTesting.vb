Imports System.IO
Public Class DebitTimeMockTesting
	Inherits TFFileFromString
	Enum BalanceFormat
		ResidentIDString
		Balance
	End Enum

	Private Structure TransImportLine
		Dim ResidentIDString As String
		Dim Balance As Long
	End Structure

	Private _ResidentID As String
	Public Property ResidentID As String
		Get
			Return _ResidentID
		End Get
		Set(value As String)
			_ResidentID = value
		End Set
	End Property
	Private _Balance As Long
	Public Property Balance As Long
		Get
			Return _Balance
		End Get
		Set(value As Long)
			_Balance = value
		End Set
	End Property

	Private _FilePath As String
	Public Property FilePath As String
		Get
			Return _FilePath
		End Get
		Set(value As String)
			_FilePath = value
		End Set
	End Property

	''' <summary>
	''' The BalanceFormat values serve as array indexes, so "A12;2500" gives ResidentIDString "A12"
	''' and Balance 2500. A line with no semicolon throws IndexOutOfRangeException, and a
	''' non-numeric balance makes CLng throw.
	''' </summary>
	Private Function ParseTransLine(Line As String) As TransImportLine
		Dim StringArray() As String
		Dim TransLine As New TransImportLine()
		StringArray = Line.Split(";")
		TransLine.ResidentIDString = StringArray(BalanceFormat.ResidentIDString)
		TransLine.Balance = CLng(StringArray(BalanceFormat.Balance))
		Return TransLine
	End Function

	Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
		Dim TransImport As New TransImportLine
		TransImport = ParseTransLine(Line)
		' Each line overwrites Balance, so when the file has several lines the last non-blank one
		' wins.
		Balance = TransImport.Balance
	End Function

	Public Function Export() As Boolean
		Me.FileName = System.IO.Path.Combine(Me.FilePath, "DebitTime" & ResidentID.ToString & ".txt")
		' Errors are logged. Export returns False when the write fails.
		Try
			ExportTransLine()
			Exportfile(Nothing)
		Catch ex As Exception
			EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
			Return False
		End Try
		Return True
	End Function

	''' <summary>
	''' Errors here are logged and swallowed, so Export still goes on to call Exportfile.
	''' </summary>
	Private Sub ExportTransLine()
		Try
			Me._FileContents.Append(ResidentID & ";" & Balance)
		Catch ex As Exception
			EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
		End Try
	End Sub
	Public Function ReadBalance(ResidentID As String) As Long
		Dim Balance As Long = 0
		'read balance from log file returns balance
		Dim di As New DirectoryInfo(_FilePath)
		Dim FilesInShareFolder() As FileInfo = di.GetFiles("DebitTime" & ResidentID.ToString & ".txt")

		For Each FoundFile In FilesInShareFolder
			' A file that cannot be opened or parsed is logged and the error is passed on to the
			' caller.
			Try
				Dim LocalDebitTime As New DebitTimeMockTesting()
				LocalDebitTime.ImportFile(FileLockParameters.Lock, Nothing, FoundFile.FullName)
				Balance = LocalDebitTime.Balance
			Catch ex As Exception
				EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
				Throw

			End Try
		Next
		Return Balance
	End Function


	Public Function ImportFile(ByVal LockFile As FileLockParameters, ByVal streamImport As Stream, ByVal FileName As String) As String
		Dim Record As String
		Dim RecordCount As Integer
		Dim FileOpen As Boolean = False
		Dim FileRetrys As Integer = 0
		Dim mblnCleanStream As Boolean = True
		Dim mstrResult As String

		' When no stream is given, the file gets up to 5 open attempts 2 seconds apart. A missing
		' or locked file therefore costs about 10 seconds before the exception below.
		If streamImport Is Nothing Then
			While ((Not (FileOpen)) And (FileRetrys < 5))
				Try
					streamImport = New FileStream(FileName, FileMode.Open, FileAccess.Read)
					FileOpen = True
				Catch ex As Exception
					FileRetrys += 1
					Threading.Thread.Sleep(2000)
				End Try
			End While
		Else
			mblnCleanStream = False
		End If

		If streamImport Is Nothing Then Throw New Exception("Could not open file & " & FileName & ". Make sure it exists and is not in use.")

		Dim FileReader As New System.IO.StreamReader(streamImport)
		Record = FileReader.ReadLine
		Do While Not Record Is Nothing
			RecordCount += 1
			Record = FileReader.ReadLine
		Loop
		If mblnCleanStream Then FileReader.Close()

		' Closing the counting reader also closed the file it opened, so the file is opened again:
		' Lock asks for read/write access and NoLock for read only. A caller-supplied stream is
		' rewound instead.
		If mblnCleanStream Then
			Select Case LockFile
				Case FileLockParameters.Lock
					streamImport = New FileStream(FileName, FileMode.Open, FileAccess.ReadWrite)
				Case FileLockParameters.NoLock
					streamImport = New FileStream(FileName, FileMode.Open, FileAccess.Read)
			End Select
		Else
			streamImport.Seek(0, SeekOrigin.Begin)
		End If

		If streamImport Is Nothing Then Throw New Exception("Could not open file & " & FileName & ". Make sure it exists and is not in use.")

		FileReader = New StreamReader(streamImport)
		Try
			Dim lineNum As Integer
			Record = FileReader.ReadLine

			While Record IsNot Nothing
				lineNum += 1
				If Record.Trim.Length > 0 Then mstrResult &= ProcessImportLine(Record, lineNum)
				Record = FileReader.ReadLine
			End While
		Catch ex As Exception
			Throw
		Finally
			' Closing the reader also closes the underlying stream, including one passed in by the
			' caller.
			FileReader.Close()
		End Try

		Return mstrResult

	End Function

End Class
