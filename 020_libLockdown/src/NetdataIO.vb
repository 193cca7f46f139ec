''' <summary>
''' Imports a fixed-width resident roster with balances and exports per-invoice totals as
''' fixed-width records. BeforeImport marks every resident inactive with privilege -1, and
''' ProcessImportLine sets IsActive and privilege 5 on each resident it reads, whether matched by ID
''' or newly created. A new resident opens with the file balance times 100, while an existing one is
''' saved and then brought to that balance by a cash receipt for the difference. ExportLANDAVELFile
''' loads one invoice, its residents and its detail rows, and for each resident appends one record
''' through AddExportLine to a fresh NetdataIO, which ExportFile then writes to the stream.
''' </summary>
Public Class NetdataIO
	Inherits TFFileFromString

	Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
		' Uses >= so a line of exactly 58 characters, ending where the balance field ends, is
		' processed.
		If Line.Length >= NetdataImportFormat.Balance_Start + NetdataImportFormat.Balance_Length Then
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
			Resident.PrivilegeLevel = 5
			Resident.IsActive = True
			Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
			Dim Balance As Double = importLine.Balance
			If Resident.IsNew Then
				Resident.OpenEntity(Database, Balance * 100, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False)
			Else
				Resident.DBUpdate()
				' Brings the account to the file balance: a file balance of 25.00 becomes 2500,
				' and with a primary balance of 1800 a receipt of 700 is posted; the Double result
				' is rounded to a whole Long, and a zero difference posts nothing.
				Dim lAmount As Long = ((Balance * 100) - Resident.GetPrimaryAccountBalance)
				If lAmount <> 0 Then
					Resident.CashReceipt(Database, Nothing, lAmount, Resident.Comment, Transaction.AddTypeEnum.Import, DateNow, DateNow)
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
		names = Line.Substring(NetdataImportFormat.Name_Start, NetdataImportFormat.Name_Length).Split(" ")
		If names.Length > 0 Then
			Dim lastNames() As String = names(0).Split(",")
			If lastNames.Length > 0 Then LastName = lastNames(0)
			If lastNames.Length > 1 Then FirstName = lastNames(1)
		End If
		' With three or more tokens, the second token becomes the suffix if it reads JR, SR, II,
		' III, IV or V, ignoring case and commas at its ends, and otherwise the middle name; a
		' non-empty third token then replaces Suffix, so "DOE,JOHN JR" keeps suffix JR and
		' "DOE,JOHN A JR" gives middle A and suffix JR.
		If names.Length > 2 Then
			Dim tempname As String = names(1).ToUpper.Trim(New Char() {" "c, ","})
			If tempname = "JR" Or tempname = "SR" Or tempname = "II" Or tempname = "III" Or
				 tempname = "IV" Or tempname = "V" Then
				Suffix = names(1)
			Else
				MiddleName = names(1)
			End If
		End If
		If names.Length > 2 Then
			If names(2).Length > 0 Then Suffix = names(2)
		End If

		ParseNetDataImportLine.LastName = LastName
		ParseNetDataImportLine.FirstName = FirstName
		ParseNetDataImportLine.MiddleName = MiddleName
		ParseNetDataImportLine.Suffix = Suffix
		ParseNetDataImportLine.Location = Line.Substring(NetdataImportFormat.Location_Start, NetdataImportFormat.Location_Length).Trim
		' The trimmed text is converted implicitly to Double, so text that does not convert
		' throws.
		ParseNetDataImportLine.Balance = Line.Substring(NetdataImportFormat.Balance_Start, NetdataImportFormat.Balance_Length).Trim
	End Function

	Public Function ExportLANDAVELFile(ByVal InvoiceID As Long, ByVal StreamExport As System.IO.Stream)
		Dim Database As clDatabase.Database = GlobalSettings.Database
		Dim detail As New InvoiceDetailList
		Dim Resident As FinancialEntity
		Dim Residents As New FinancialEntityList
		Dim invoiceList As New InvoiceList
		Dim invoice As Invoice
		Dim TotalCount As Long
		Dim TotalFees As Long
		Dim TotalCreditAmount As Long
		Dim TotalDebitAmount As Long
		Dim BeginningBalance As Long
		Dim Importfile As NetdataIO

		invoiceList.DBFind(invoiceList.DBFindEnum.ByInvoiceID, InvoiceID)
		Residents.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, InvoiceID)
		detail.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, InvoiceID)

		If invoiceList.Count > 0 And Residents.Count > 0 And detail.Count > 0 Then
			invoice = invoiceList.Item(0)
			Importfile = New NetdataIO
			Importfile.FileName = IO.Path.Combine(GlobalSettings.UserOptions.ImportFolder, GlobalSettings.UserOptions.NetDataFileName)

			For Each Resident In Residents
				detail.ActivateFilter("OrderEntityID = " & Resident.EntityID)
				detail.GetTotals("OrderEntityID = " & Resident.EntityID, 0, TotalCount, TotalFees, TotalCreditAmount, TotalDebitAmount)
				If detail.Count > 0 Then
					BeginningBalance = detail.Item(0).BalanceAfter - TotalCreditAmount
				Else
					BeginningBalance = 0
				End If
				Importfile.AddExportLine(Resident, invoice, detail)
			Next

			Importfile.ExportFile(StreamExport)
		End If
	End Function

	Private Function AddExportLine(ByVal Resident As FinancialEntity, ByVal invoice As Invoice, ByVal InvoiceDetails As InvoiceDetailList)
		' Each record is the ID left-padded with zeros to 10 characters (1234 becomes 0000001234),
		' then today's date, then the summed detail TotalAmount left-padded to 7 digits, then C; a
		' total longer than 7 characters is written in full, and an empty detail list throws,
		' which ends the export.
		_FileContents.Append(Resident.ResidentIDString.PadLeft(10, "0"c))
		_FileContents.Append(String.Format("{0:MM/dd/yyyy}", Date.Now))
		Dim detail As InvoiceDetail
		Dim Total As Integer
		If IsNothing(InvoiceDetails) = False AndAlso InvoiceDetails.Count > 0 Then
			For Each detail In InvoiceDetails
				Total += detail.TotalAmount
			Next
			_FileContents.Append(Total.ToString.PadLeft(7, "0"c))
		Else
			Throw New Exception("Error exporting resident balances.  Invoice Detail not found")
		End If
		_FileContents.Append("C")
		_FileContents.Append(Environment.NewLine)
	End Function

	Protected Overrides Function BeforeImport() As String
		GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET PrivilegeLevel = -1 WHERE EntityGroup = " & CInt(FinancialEntity.EntityGroupEnum.Resident))
		GlobalSettings.Database.SQLNonQueryNoTimeout("UPDATE Entities SET IsActive = 0 Where EntityGroup = " & CInt(FinancialEntity.EntityGroupEnum.Resident))
	End Function

	Private Structure ImportLine
		Dim ID As String
		Dim LastName As String
		Dim MiddleName As String
		Dim FirstName As String
		Dim Suffix As String
		Dim Location As String
		Dim Balance As Double
	End Structure

	Public Enum NetdataImportFormat
		ID_Start = 0
		ID_Lendth = 10
		Name_Start = 10
		Name_Length = 30
		Location_Start = 40
		Location_Length = 4
		Balance_Start = 48
		Balance_Length = 10
	End Enum

End Class
