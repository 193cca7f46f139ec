' Writes resident data to text files in the ICSEnforcerExportPath folder, each named from the
' current time down to milliseconds. The resident paths set the file name first, then append one
' comma-separated row per resident to the inherited _FileContents buffer and write through
' AfterExport after each row. ExportDebitPurchase builds a separate semicolon-separated record for
' one transaction in its own buffer.
Imports System.IO

Public Class RentaNexPhoneExport
	Inherits TFFileFromString


	Public Sub New()

	End Sub


	''' <summary>
	''' Called before each single-resident export so every call gets its own timestamped file name.
	''' </summary>
	Public Sub BeforeExport()
		_FileName = System.IO.Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath(), Date.Now.ToString("MMddyyyyHHmmssfff") & ".txt")

	End Sub

	Public Overloads Sub Export(Resident As FinancialEntity)
		If Not Resident Is Nothing Then
			BeforeExport()
			ExportResident(Resident)
		End If
	End Sub

	Public Overloads Function ExportDebitPurchase(Transaction As Transaction)
		Dim SB As New System.Text.StringBuilder
		Dim Residnets As New FinancialEntityList
		Dim Amount As Integer
		SB.Append("ID;Purchase Amount;First Name;Last Name;Transaction ID" & vbNewLine)
		Residnets.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Transaction.PrimaryEntityID)
		' Takes the first resident matched by the transaction's primary entity ID, so the lookup
		' must find at least one.
		_FileName = System.IO.Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath(), "DebitPurchase_" & Residnets.Item(0).ResidentIDString & "_" & DateNow.ToString("MMddyyyyHHmmssfff") & ".txt")
		SB.Append(Residnets.Item(0).ResidentIDString.PadLeft(4, "0") & ";")
		Amount = Transaction.GetInterfacePhoneTimeAmount
		SB.Append(MoneyFormatShort(Amount) & ";")
		SB.Append(Residnets.Item(0).FirstName & ";")
		SB.Append(Residnets.Item(0).LastName & ";")
		SB.Append(Transaction.TransactionID & ";")
		' A birthday of 1/1/1800 marks an unknown birthday, so the field is left empty.
		If Residnets.Item(0).Birthday.ToString("MMddyyyy") <> "01011800" Then
			SB.Append(Residnets.Item(0).Birthday.ToString("MMddyyyy"))
		Else
			SB.Append("")
		End If

		FileContents = SB.ToString
		ExportFile()
	End Function

	Public Overloads Sub Export(Residents As FinancialEntityList)
		_FileName = System.IO.Path.Combine(GlobalSettings.UserOptions.ICSEnforcerExportPath(), "complete" & Date.Now.ToString("MMddyyyyHHmmssfff") & ".txt")

		For Each Resident In Residents
			ExportResident(Resident)
		Next

	End Sub

	Private Sub ExportResident(Resident As FinancialEntity)
		' An ID of four or more non-blank characters is written as-is, and a shorter one is
		' zero-padded to four, so "42" becomes "0042".
		If Resident.ResidentIDString.Trim.Length > 3 Then
			_FileContents.Append(Resident.ResidentIDString & ",")
		Else
			_FileContents.Append(Resident.ResidentIDString.PadLeft(4, "0") & ",")
		End If
		_FileContents.Append(Resident.LastName & ",")
		_FileContents.Append(Resident.FirstName & ",")
		_FileContents.Append(Resident.MiddleName & ",")
		If Resident.IsActive Then
			_FileContents.Append("T,")
		Else
			_FileContents.Append("F,")
		End If
		_FileContents.Append(Resident.PhonePassword & ",")
		If Resident.Birthday.ToString("MMddyyyy") <> "01011800" Then
			_FileContents.Append(Resident.Birthday.ToString("MMddyyyy") & ",")
		Else
			_FileContents.Append(",")
		End If
		' Keeps only the last four digits of the dash-stripped ID, so "12-3456" gives "3456"; four
		' or fewer digits leave the field empty.
		If Resident.SocialSecurityID.Trim.Replace("-", "").Length > 4 Then
			_FileContents.Append(Resident.SocialSecurityID.Trim.Replace("-", "").Substring(Resident.SocialSecurityID.Trim.Replace("-", "").Length - 4, 4))
		Else
			_FileContents.Append("")
		End If
		_FileContents.Append(vbNewLine)
		' The write runs after every row, not once per list. A failed write is retried once, and a
		' second failure is logged to the event log.
		Try
			Try
				AfterExport()
			Catch ex As Exception
				AfterExport()
			End Try
		Catch ex As Exception
			modMisc.EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
		End Try
	End Sub

	Public Sub AfterExport()
		Try
			Dim outstream As Stream = Nothing
			ExportFile(outstream)
		Catch ex As Exception
			Dim outstream As Stream = Nothing
			ExportFile(outstream)
		End Try
	End Sub

End Class
