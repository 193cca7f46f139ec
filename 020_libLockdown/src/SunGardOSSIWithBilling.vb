' Imports residents from semicolon-separated lines and, when a line carries billing data, charges
' the resident once per billing transaction ID. ParseSmartResidentLine fills an ImportLine by the
' column positions in LockdownGenericFormat. ProcessImportLine first refuses a billing ID that
' already has an interface record, then finds the resident by booking ID and then resident ID (or
' creates one), copies the fields, and saves. It then bills the configured fund and stores an
' interface record so the same billing ID is caught next time. AfterImport raises ImportComplete
' once all lines are done.
Imports libLockdown.Transaction
Public Class SunGardOSSIWithBilling
	Inherits TFFileFromString
	Private _Residents As New FinancialEntityList
	Private _Line As ImportLine
	''' <summary>
	''' Text fields keep their raw text, except InmateID, which loses its leading zeros. The billing
	''' fields stay 0 or Date default when their column is missing or not valid.
	''' </summary>
	Private Structure ImportLine
		Dim InternalBookingID As String
		'5 Digit Internal SunGardOSSI Booking Number. Allows guaranteed unique id for all inmates. This info is saved in LOCKDOWN for external validation. 
		Dim InmateID As String
		Dim FirstName As String
		Dim MiddleName As String
		Dim LastName As String
		Dim Suffix As String
		Dim Race As String
		Dim Sex As String
		Dim DateofBirth As String
		Dim BookinDate As String
		Dim Location1 As String
		Dim Location2 As String
		Dim Location3 As String
		Dim Location4 As String
		Dim PrivilegeLevel As Integer

		Dim BillingTransID As Integer
		Dim BillDate As Date
		Dim BillAmount As Double
	End Structure
	''' <summary>
	''' Zero-based column positions; the three billing columns at the end are optional.
	''' </summary>
	Public Enum LockdownGenericFormat
		InternalBookingID = 0
		InmateID = 1
		FirstName = 2
		MiddleName = 3
		LastName = 4
		Suffix = 5
		Race = 6
		Sex = 7
		DateofBirth = 8
		BookinDate = 9
		Location1 = 10
		Location2 = 11
		Location3 = 12
		Location4 = 13
		PrivilegeLevel = 14
		BillingTransID = 15
		BillDate = 16
		BillAmount = 17
	End Enum

	Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
		Dim tmpWarnMessage As String = ""
		Dim InmateID As Integer = 0
		Dim NewResident As FinancialEntity = Nothing
		Dim FileData As ImportLine
		Dim BillingTrans As New InterfaceTransactionDetailList

		FileData = ParseSmartResidentLine(Line, LineNumber)

		'Check for final bill
		If FileData.BillingTransID > 0 Then
			BillingTrans.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, FileData.BillingTransID)
			BillingTrans.ActivateFilter("InterfaceCode = " & InterfaceTransactionDetail.InterfaceCodes.OSSIWithBilling, "", DataViewRowState.CurrentRows)
			If BillingTrans.Count > 0 Then Throw New Exception("The Lockdown interface has encountered a duplicate billing transaction.")
		End If

		Dim tmpBookingID As String
		' The length check is on untrimmed text, so a booking ID made only of spaces is used and
		' trims to an empty string.
		If FileData.InternalBookingID.Length = 0 Then
			tmpBookingID = FileData.InmateID.Trim
		Else
			tmpBookingID = FileData.InternalBookingID.Trim
		End If

		' Lookup order: booking ID first, then ResidentIDString by inmate ID, and otherwise a new
		' entity.
		_Residents.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, tmpBookingID)
		If _Residents.Count < 1 Then
			_Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, FileData.InmateID.Trim)
			If _Residents.Count < 1 Then
				NewResident = _Residents.NewEntity
			Else
				NewResident = _Residents.Item(0)
			End If
		Else
			' With both options on, booking matches are narrowed to rows whose SSNString equals
			' the inmate ID. Single quotes are doubled for the filter expression, so a'b becomes
			' a''b. If nothing is left, the lookup falls back to ResidentIDString.
			If Globals.GlobalSettings.UserOptions.RequireBookingID AndAlso _
			  Globals.GlobalSettings.UserOptions.DisplayBookingID Then
				_Residents.ActivateFilter("SSNString = '" & FileData.InmateID.Trim.Replace("'", "''") & "'", "", DataViewRowState.CurrentRows)
				If _Residents.Count > 0 Then
					NewResident = _Residents.Item(0)
				Else
					_Residents.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, FileData.InmateID.Trim)
					If _Residents.Count < 1 Then
						NewResident = _Residents.NewEntity
					Else
						NewResident = _Residents.Item(0)
					End If
				End If
			Else
				If _Residents.Count > 0 Then _
				  NewResident = _Residents.Item(0)
			End If
		End If
		NewResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
		NewResident.FirstName = FileData.FirstName.Trim
		NewResident.LastName = FileData.LastName.Trim
		NewResident.MiddleName = FileData.MiddleName.Trim
		NewResident.SurName = FileData.Suffix.Trim
		If String.Compare(FileData.Sex.Trim, "F", True) = 0 Then
			NewResident.Gender = "F"
		Else
			NewResident.Gender = "M"
		End If
		' Race must be the numeric text of an ethnic group value; CInt throws on non-numeric text.
		If FileData.Race.Trim.Length > 0 Then
			NewResident.EthnicCode = CInt(FileData.Race)
		Else
			NewResident.EthnicCode = FinancialEntity.EthnicGroupEnum.Unspecified
		End If
		NewResident.PrivilegeLevel = FileData.PrivilegeLevel
		NewResident.Location1 = FileData.Location1.Trim
		NewResident.Location2 = FileData.Location2.Trim
		NewResident.Location3 = FileData.Location3.Trim
		NewResident.Location4 = FileData.Location4.Trim
		NewResident.ResidentIDString = FileData.InmateID.Trim
		NewResident.BookingID = tmpBookingID
		' Invalid dates were already left unset by the parser, so a bad or blank date keeps the
		' stored value.
		If IsDate(FileData.BookinDate) Then NewResident.BookInDate = CDate(FileData.BookinDate)
		If IsDate(FileData.DateofBirth) Then NewResident.Birthday = CDate(FileData.DateofBirth)

		If NewResident.IsNew Then
			NewResident.OpenEntity(Globals.GlobalSettings.Database, InmateID, Transaction.AddTypeEnum.Import, "IMPORTED", Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Date.Now, Date.Now, "", 0, 0, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled)
		Else
			NewResident.DBUpdate(Nothing)
			' Update Entity First/Last accss dates
			If Not NewResident.IsActive Then NewResident.ReopenEntity(Globals.GlobalSettings.UserOptions.AdmitKitEnabled, Globals.GlobalSettings.UserOptions.SecondAdmitKitEnabled, False)
		End If
		'Process Billing
		If FileData.BillingTransID > 0 And FileData.BillAmount > 0 Then
			Dim F As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.OSSIWithBillingFund)
			Dim NewBilling As InterfaceTransactionDetail = BillingTrans.NewInterfaceTransactionDetail
			NewBilling.TransactionID = NewResident.BillInternal(Nothing, F, CLng(FileData.BillAmount * 100), "Billing ID#" & FileData.BillingTransID, BillTypeEnum.SalesFees, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, False, True, Nothing, 0)
			NewBilling.InterfaceTransactionID = FileData.BillingTransID
			NewBilling.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.OSSIWithBilling
			NewBilling.DBNew(Nothing)
		End If

	End Function
	Protected Overrides Function BeforeImport() As String
	End Function
	''' <summary>
	''' Runs after all lines have been processed, so listeners see ImportComplete once per import.
	''' </summary>
	Protected Overrides Function AfterImport() As String
		RaiseEvent ImportComplete()
	End Function
	Public Event ImportComplete()

	Private Function ParseSmartResidentLine(Line As String, LineNumber As Integer) As ImportLine
		Dim v() As String
		' Plain split with no quote handling, so a semicolon inside a value shifts every later
		' column. A line with fewer than 15 fields throws IndexOutOfRangeException.
		v = Line.Split(";"c)
		Dim R As ImportLine
		R.InternalBookingID = v(LockdownGenericFormat.InternalBookingID)
		'5 Digit Internal SunGardOSSI Booking Number. Allows guaranteed unique id for all inmates. This info is saved in LOCKDOWN for external validation. 
		R.InmateID = v(1).TrimStart("0"c)
		R.LastName = v(LockdownGenericFormat.LastName)
		R.FirstName = v(LockdownGenericFormat.FirstName)
		R.MiddleName = v(LockdownGenericFormat.MiddleName)
		R.Suffix = v(LockdownGenericFormat.Suffix)
		R.Race = v(LockdownGenericFormat.Race)
		R.Sex = v(LockdownGenericFormat.Sex)
		If IsDate(v(LockdownGenericFormat.DateofBirth)) Then R.DateofBirth = v(LockdownGenericFormat.DateofBirth)
		If IsDate(v(LockdownGenericFormat.BookinDate)) Then R.BookinDate = v(LockdownGenericFormat.BookinDate)
		R.Location1 = v(LockdownGenericFormat.Location1)
		R.Location2 = v(LockdownGenericFormat.Location2)
		R.Location3 = v(LockdownGenericFormat.Location3)
		R.Location4 = v(LockdownGenericFormat.Location4)
		' A blank privilege level defaults to 5; non-numeric text aborts the line with an
		' exception.
		If v(LockdownGenericFormat.PrivilegeLevel).Length = 0 Then
			R.PrivilegeLevel = 5
		ElseIf IsNumeric(v(LockdownGenericFormat.PrivilegeLevel)) Then
			R.PrivilegeLevel = CInt(v(LockdownGenericFormat.PrivilegeLevel))
		Else
			Throw New Exception("Privilege Level must be numeric")
		End If
		' Each billing column is read only when it exists and parses; otherwise its field keeps
		' its default, and a BillingTransID of 0 means the line has no billing.
		If v.Length > LockdownGenericFormat.BillingTransID AndAlso IsNumeric(v(LockdownGenericFormat.BillingTransID)) Then _
		  R.BillingTransID = CInt(v(LockdownGenericFormat.BillingTransID))
		If v.Length > LockdownGenericFormat.BillDate AndAlso IsDate(v(LockdownGenericFormat.BillDate)) Then _
		  R.BillDate = CDate(v(LockdownGenericFormat.BillDate))
		If v.Length > LockdownGenericFormat.BillAmount AndAlso IsNumeric(v(LockdownGenericFormat.BillAmount)) Then _
		  R.BillAmount = CDbl(v(LockdownGenericFormat.BillAmount))
		Return R
	End Function

End Class
