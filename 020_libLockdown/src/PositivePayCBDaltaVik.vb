''' <summary>
''' Writes a positive pay CSV of issued and voided checks and marks each check's detail as exported.
''' Setting Checks loads the details and sorts the checks newest posting first. Export then names a
''' timestamped file and writes one line per distinct check number inside a joined database
''' transaction. It hands the file off either manually or through the shared folder, then commits,
''' rolling back and rethrowing on any failure.
''' </summary>
Public Class PositivePayCBDaltaVik
	Inherits TFFileFromString

	Private _Check As Transaction
	Private _Checks As TransactionList

	Public Property Checks As TransactionList
		Get
			Return _Checks
		End Get
		Set(value As TransactionList)
			_Checks = value
			_Checks.LoadDetailList()
			' Newest first means that when two entries share a check number, the most recently
			' posted one is written and the later ones are skipped.
			_Checks.ActivateFilter(, "DatePosted DESC")
		End Set
	End Property

	Private _ExportedChecks As New ArrayList
	Private isService As Boolean

	Public Function Export(isService As Boolean)
		Dim TimeStamp As String = Date.Now.ToString("MMddyyyyHHmmss")
		FileName = System.IO.Path.Combine(GlobalSettings.UserOptions.PositivePayExportFolder, "AR16i476." & TimeStamp & ".csv")
		SharedDocumentFileName = System.IO.Path.Combine("[PositivePayExportFolder]", "AR16i476." & TimeStamp & ".csv")
		Me.isService = isService
		Try
			GlobalSettings.Database.JoinTransaction()
				' The field _Check is the loop variable, because ExportCheckLine reads the current
				' check from it.
				For Each _Check In _Checks
					ExportCheckLine()
				Next
				If GlobalSettings.UserOptions.PositivePayManualExport Then
					ExportFile()
				Else
					ExportFileIfAllowSharedFolders()
				End If

				GlobalSettings.Database.CommitTransaction()
		Catch ex As Exception
			GlobalSettings.Database.RollbackTransaction()
			GlobalSettings.Log.WriteEntry("SYRALIN Positive pay failure: " & ex.Message)
			libLockdown.LogToLog4Net("SYRALIN Positive pay failure: " & ex.Message, EventLogType.Debug, New LogWrapper(Me.GetType))
			Throw

		End Try
	End Function

	Protected Overrides Function ProcessImportLine(line As String, linenumber As Integer) As String
		_FileContents.Append(line & Chr(13) & Chr(10))
	End Function

	Private Sub ExportCheckLine()
		Dim CheckNumber As Integer = 0
		Dim PayableTo As String = ""

		' A void takes its number and payee from the original check, so voiding check 1001 writes
		' 1001 with type V.
		If _Check.Type = Transaction.TransactionType.CheckVoid Then
			Dim tl As New TransactionList()
			tl.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Check.OrigTransactionID)
			CheckNumber = tl.Item(0).CheckNumber
			PayableTo = tl.Item(0).PayableTo.Replace(",", " ")
		Else
			CheckNumber = _Check.CheckNumber
			PayableTo = _Check.PayableTo.Replace(",", " ")
		End If

		If Not _ExportedChecks.Contains(CheckNumber) Then
			_ExportedChecks.Add(CheckNumber)
			' Throwing here leaves Export, which rolls back the joined transaction and rethrows.
			If CheckNumber.ToString.Length > 9 Then Throw New Exception("Check Number " & CheckNumber & " exceeds maximum number (999999999).")
			_FileContents.Append(CheckNumber)
			_FileContents.Append(",")
			_FileContents.Append(_Check.DatePosted.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture))
			_FileContents.Append(",")

			' Cents are divided by 100 and turned into text, so 123456 gives 1234.56 and 150000
			' gives 1500 with no trailing zeros; the 11-character limit applies to that text.
			Dim AmountWholeandPart As String = _Check.WriteAmount / 100
			If AmountWholeandPart.Length > 11 Then Throw New Exception("Amount Of Check Number " & CheckNumber & " exceeds maximum amount supported (99999999.99).")
			_FileContents.Append(AmountWholeandPart)
			_FileContents.Append(",")

			If PayableTo.Length > 40 Then
				If Not Me.isService Then
					MsgBox("Payee has a length greater than 40 characters and did not fit entirely for check " & CheckNumber & ".", MsgBoxStyle.OkOnly, "Positive Pay")
				Else
					libLockdown.EventLogEntry(Me.GetType, "SYRALIN Positive Pay export warning: Payee has a length greater than 40 characters and did not fit entirely for check " & CheckNumber & ".", EventLogType.Warning)
				End If
				_FileContents.Append(PayableTo.Substring(0, 40))
			Else
				_FileContents.Append(PayableTo)
			End If
			_FileContents.Append(",")

			If _Check.Type = Transaction.TransactionType.CheckVoid Then
				_FileContents.Append("V")
			Else
				_FileContents.Append("I")
			End If
			_FileContents.Append(Chr(13) & Chr(10))
		End If
		' Every check passed in is flagged, including those skipped as repeated check numbers.
		_Check.Detail.IsExported = True
		_Check.Detail.DBUpdate()

	End Sub
End Class
