' Turns resident transfer transactions into a serialized XML debt file, and also defines a file
' type that reads back an error file. Export asks GetTransferTransactions to split each resident's
' transfers into at most one new-debt group plus one update group per existing debt number, and
' paid-off debts are marked exported along the way. For each group, GetRecordFields finds the
' resident and totals the amount in cents. Export then checks the resident, builds a
' DebtFileTypeDebtor record, and adds it to _DebtorList and the parallel lists. Finally it copies
' the records into Debtor and serializes the object through xmlIO.export.
Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.7.2053.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.revenue.wi.gov"), _
 System.Xml.Serialization.XmlRootAttribute("DebtFile", Namespace:="http://www.revenue.wi.gov", IsNullable:=False)> _
Public Class SDCDebtFile
	Inherits TFXMLIO

#Region "Constructors"

	''' <summary>
	''' Gives ExportErrors empty text instead of Nothing, so a caller that reads it before any
	''' export gets an empty string.
	''' </summary>
	Sub New()
		ExportErrors = ""
	End Sub

#End Region

#Region "Methods"

	''' <summary>
	''' Entities, Amounts and DebtNumbers are not serialized. Export adds one entry to each for
	''' every record in _DebtorList, at the same index. Nothing here clears them, so entries build
	''' up across Export calls on one instance.
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> _
	Public Property Entities() As ArrayList
		Get
			Return _Entities
		End Get
		Set(ByVal value As ArrayList)
			_Entities = value
		End Set
	End Property
	<System.Xml.Serialization.XmlIgnore()> _
	Public Property Amounts() As ArrayList
		Get
			Return _Amounts
		End Get
		Set(ByVal value As ArrayList)
			_Amounts = value
		End Set
	End Property
	<System.Xml.Serialization.XmlIgnore()> _
	Public Property DebtNumbers() As ArrayList
		Get
			Return _DebtNumbers
		End Get
		Set(ByVal value As ArrayList)
			_DebtNumbers = value
		End Set
	End Property
	Private _Contacts As New ContactList
	''' <summary>
	''' Records that passed validation. Export copies them into Debtor just before writing.
	''' </summary>
	Private _DebtorList As New List(Of DebtFileTypeDebtor)
	Private _Entities As New ArrayList
	Private _Amounts As New ArrayList
	Private _DebtNumbers As New ArrayList
	''' <summary>
	''' Finds the resident from the first transfer, so Transfers must be non-empty and belong to one
	''' resident; it throws if that entity is missing. Amount is ByRef and only added to, so the
	''' caller must pass 0. Voided rows are skipped. A ResidentDebtTransfer adds its child bills
	''' instead of itself. Example: with debt number "12", a child written for 5000 with 2000
	''' cleared adds 3000. With a blank or zero debt number it adds the full 5000.
	''' </summary>
	Private Sub GetRecordFields(ByVal Transfers As TransactionList, ByRef Entity As FinancialEntity, ByRef Amount As Integer)
		Dim foundEntities As New FinancialEntityList

		foundEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Transfers(0).PrimaryEntityID)
		If foundEntities.Count < 1 Then Throw New Exception("Could not find resident referenced in bill " & Transfers(0).TransactionID & ".")
		Entity = foundEntities(0)

		' Loads Detail for each transfer; the debt number checks below read it.
		Transfers.LoadDetailList()
		For Each debit As Transaction In Transfers
			If debit.IsVoided Then Continue For
			If debit.Type = Transaction.TransactionType.ResidentDebtTransfer Then
				Dim childBills As New TransactionList
				childBills.DBFind(True, TransactionList.DBFindEnum.ChildBills, debit.TransactionID)

				For Each debtAdjustment As Transaction In childBills
					If debtAdjustment.IsVoided Then Continue For

					' Checks the parent transfer's debt number, not the child's. CDbl throws on
					' text that is not numeric.
					If debit.Detail.DebtNumber.Trim.Length > 0 AndAlso CDbl(debit.Detail.DebtNumber) > 0 Then
						Amount += debtAdjustment.WriteAmount - debtAdjustment.ClrAmount   'Update amount for debt adjustment.
					Else
						Amount += debtAdjustment.WriteAmount      'add in full amount for a new debt.
					End If
				Next
			Else
				If debit.Detail.DebtNumber.Trim.Length > 0 AndAlso CDbl(debit.Detail.DebtNumber) > 0 Then
					Amount += debit.WriteAmount - debit.ClrAmount   'Update amount for debt adjustment.
				Else
					Amount += debit.WriteAmount      'add in full amount for a new debt.
				End If
			End If
		Next
	End Sub
	Public Sub Export(ByVal Transfers As TransactionList)
		ExportErrors = ""
		Dim er As String = ""
		' Each entry is an ExportTransfer group, either a new debt (DebtNumber -1) or an update to
		' one existing debt number.
		Dim debtorEntities As ArrayList = GetTransferTransactions(Transfers)

		For Each debtor As ExportTransfer In debtorEntities
			Dim DebtorRecord As New DebtFileTypeDebtor
			Dim newPhoneList As New List(Of PhoneType)
			With DebtorRecord

				' Creates the nested objects first, because the assignments below write through
				' these paths without checking for Nothing.
				DebtorRecord.Individual = New DebtFileTypeDebtorIndividual
				DebtorRecord.Individual.PrimaryDebtor = New IndividualDebtorType
				DebtorRecord.Individual.PrimaryDebtor.Name = New IndividualNameType
				DebtorRecord.TranType = New XMLTransactionType

			End With
			If debtor.Transfers.Count > 0 Then
				Dim DebtDescription As String = ""
				Dim ResidentContacts As New ContactList
				Dim TransferAmount As Integer = 0
				Dim AskResident As FinancialEntity = Nothing

				' TransferAmount must start at 0 because GetRecordFields adds into it.
				GetRecordFields(debtor.Transfers, AskResident, TransferAmount)
				ResidentContacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, AskResident.EntityID, Contact.ContactType.Primary)
				'Now this should find a contact if one has been set for the entity.

				If ResidentContacts.Count > 0 Then
					' An empty string from this check counts as valid in the condition below. Any
					' other text is kept in er for ExportErrors.
					er = SDCIO.CheckResidentInformation(AskResident, ResidentContacts(0), False)
				Else
					er = SDCIO.CheckResidentInformation(AskResident, Nothing, False)
				End If

				' Builds a record only when a primary contact exists and the check passed. It must
				' also be an update to an existing debt, or a new debt with a positive total. An
				' update whose total is zero is still exported.
				If ResidentContacts.Count > 0 AndAlso er = "" AndAlso (debtor.DebtNumber > -1 OrElse TransferAmount > 0) Then
					Dim debtCodes As String = String.Empty
					' Joins the fund names of the group's transfers with commas and cuts the text
					' to 200 characters as soon as it grows past that.
					For Each debit As Transaction In debtor.Transfers
						If debtCodes.Length > 0 Then debtCodes += ", "
						debtCodes += GlobalSettings.SiteFunds.Find(debit.SecEntityID).Name
						If debtCodes.Length > 200 Then
							debtCodes = debtCodes.Substring(0, 200)
						End If
					Next
					' An update keeps its debt number. A new debt takes the next number and saves
					' it to the setting. Example: if the last number used is 41, DebtID becomes 42
					' and the setting becomes 42.
					If debtor.DebtNumber > -1 Then
						DebtorRecord.TranType.TransactionValue = TransEnumType.DebtorUpdate
						DebtorRecord.DebtID = debtor.DebtNumber
					Else
						DebtorRecord.TranType.TransactionValue = TransEnumType.NewDebtor
						DebtorRecord.DebtID = GlobalSettings.UserOptions.LastDebtNumberUsed() + 1
						GlobalSettings.UserOptions.LastDebtNumberUsed() += 1
					End If
					' Amounts are kept in cents. Example: 12345 becomes 123.45 with two decimals.
					DebtorRecord.DebtOriginalAmt = FormatNumber(TransferAmount / 100D, 2)     'Total debt amount for this transfer.
					DebtorRecord.DebtAmtPrincipal = FormatNumber(TransferAmount / 100D, 2)    'balance of debt less interest and fees 

					DebtorRecord.DebtAssessmentDate = DateNow.ToString("yyyy-MM-dd")
					DebtorRecord.Estimate = YesNoType.N  'A debt based on estimated liability. Currently not used by Lockdown. Always N
					DebtorRecord.DebtShortDescription = "SDC Debt"
					If debtCodes.Length > 200 Then debtCodes = debtCodes.Substring(0, 200)
					DebtorRecord.DebtLongDescription = debtCodes

					DebtorRecord.AgencyID = GlobalSettings.UserOptions.PortageExportIDNumber()
					' Picks the identifier in this order: a valid SSN, then a 9-character
					' FederalID, then the driver's license number. The choice field tells the
					' reader which kind was used.
					If SDCIO.SsnValid(AskResident.SocialSecurityID) Then
						DebtorRecord.Individual.PrimaryDebtor.DLNorSSN = SDCIO.GetSsnString(AskResident.SocialSecurityID)
						DebtorRecord.Individual.PrimaryDebtor.DLNorSSNChoice = ItemChoiceType.SSN
					ElseIf AskResident.FederalID.Length = 9 Then
						DebtorRecord.Individual.PrimaryDebtor.DLNorSSN = AskResident.FederalID
						DebtorRecord.Individual.PrimaryDebtor.DLNorSSNChoice = ItemChoiceType.FEIN
					Else
						DebtorRecord.Individual.PrimaryDebtor.DLNorSSN = SDCIO.GetDLNString(AskResident.DriversLicense)
						DebtorRecord.Individual.PrimaryDebtor.DLNorSSNChoice = ItemChoiceType.DriversLicenseNumber
					End If
					DebtorRecord.AIN = AskResident.ResidentIDString  'Lockdown resident ID number.
					DebtorRecord.Individual.PrimaryDebtor.Name.FirstName = SDCIO.GetFirstNameString(AskResident.FirstName)
					DebtorRecord.Individual.PrimaryDebtor.Name.LastName = SDCIO.GetLastNameString(AskResident.LastName)
					If AskResident.MiddleInitial.Length = 1 Then
						DebtorRecord.Individual.PrimaryDebtor.Name.MiddleInitial = AskResident.MiddleInitial
					End If
					If ResidentContacts.Count > 0 Then
						DebtorRecord.Individual.PrimaryDebtor.Address = New DebtorAddressType
						DebtorRecord.Individual.PrimaryDebtor.Address.USAddress = New USAddressType
						DebtorRecord.Individual.PrimaryDebtor.Address.USAddress.AddressLine1 = ResidentContacts(0).HomeStreet.Trim()
						' Enum.Parse throws ArgumentException if the upper-cased HomeState is not
						' a StateType member name.
						DebtorRecord.Individual.PrimaryDebtor.Address.USAddress.State = SDCIO.GetStateString(CType([Enum].Parse(GetType(StateType), ResidentContacts(0).HomeState.ToUpper), String))
						DebtorRecord.Individual.PrimaryDebtor.Address.USAddress.ZIPCode = SDCIO.GetZipString(ResidentContacts(0).HomeZIP)
						DebtorRecord.Individual.PrimaryDebtor.Address.USAddress.City = ResidentContacts(0).HomeCity.Trim()
					End If
					' New debts store -1 here, not the DebtID they were just given.
					_DebtNumbers.Add(debtor.DebtNumber)
					_Amounts.Add(TransferAmount)
					_Entities.Add(AskResident)
					_DebtorList.Add(DebtorRecord)
				Else
					' Logs the resident ID, debt number and amount. er is empty when the skip came
					' from a missing contact or amount, so an empty message may be added to
					' ExportErrors.
					Dim Ent As New FinancialEntityList
					Ent.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, debtor.EntityID)
					EventLogEntry(Me.GetType(), "SDC Export: " & Ent(0).ResidentIDString & " could not be exported. May not have a contact set. Otherwise, Check the transfer debt number and amount." & vbNewLine & "Debt Number: " & debtor.DebtNumber & "Amount: " & TransferAmount, EventLogType.Error)
					If ExportErrors = "" Then
						ExportErrors = er
					Else
						ExportErrors = ExportErrors & vbNewLine & er
					End If
				End If
			Else
				' The Try catches a failed lookup, so one bad group is logged and the loop goes on
				' to the next resident.
				Try
					Dim Ent As New FinancialEntityList
					Ent.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, debtor.EntityID)
					EventLogEntry(Me.GetType(), "SDC Export:" & Ent(0).ResidentIDString & " has an empty transaction list. Debt Number: " & debtor.DebtNumber, EventLogType.Error)
					ExportErrors = ExportErrors & vbNewLine & Ent(0).ResidentIDString & " has an empty transaction list. Debt Number: " & debtor.DebtNumber
				Catch ex As Exception
					EventLogEntry(Me.GetType(), "SDC Export: A debt was skipped.", EventLogType.Error, ex)
					ExportErrors = ExportErrors & vbNewLine & "A resident was skipped. Exception: " & ex.Message
				End Try
			End If
		Next

		' Debtor is always replaced, but the file is written only when at least one record was
		' built.
		Debtor = _DebtorList.ToArray

		If _DebtorList.Count > 0 Then
			xmlIO.export(Of SDCDebtFile)(Me)
		End If
	End Sub

	''' <summary>
	''' First pass: lists each resident that has a transfer with a debt number. A transfer without
	''' one takes its parent's debt number, saves it, and then counts. The second pass expects tdl
	''' to hold the detail of every transfer, since it uses Find results without a null check.
	''' </summary>
	Private Function GetTransferTransactions(ByVal Transfers As TransactionList) As ArrayList
		Dim t As Transaction
		Dim eList As New ArrayList

		Dim tdl As New TransactionDetailList 'Transaction detail list holds the debt numbers for our transactions. 
		Dim td As TransactionDetail

		Dim TransferAmounts As New ArrayList

		tdl.Clear()

		For Each t In Transfers
			tdl.DBFind(False, TransactionDetailList.DBFindEnum.ByTransactionID, t.TransactionID)
			td = tdl.Find(TransactionDetailList.FindEnum.ByTransactionID, t.TransactionID)
			' A transfer with no debt number of its own or from its parent adds nothing. Its
			' resident is listed only if another of their transfers qualifies.
			If td IsNot Nothing AndAlso td.DebtNumber.Trim.Length > 0 Then
				If Not eList.Contains(t.PrimaryEntityID) Then eList.Add(t.PrimaryEntityID)
			Else
				Dim newLines As New TransactionDetailList
				newLines.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, t.ParentTransactionID)
				If Not newLines.Count = 0 AndAlso newLines(0).DebtNumber.Trim.Length > 0 Then
					If td IsNot Nothing Then
						td.DebtNumber = newLines(0).DebtNumber
						td.DBUpdate(Nothing)
						If Not eList.Contains(t.PrimaryEntityID) Then eList.Add(t.PrimaryEntityID)
					End If
				End If
			End If
		Next

		Dim DebtNumbers As New TransactionList
		Dim PaymentsOnDebts As New TransactionList
		Dim NewDebtBills As New TransactionList

		For Each i As Integer In eList
			' Filters Transfers to this resident and copies the resident's non-voided rows into
			' DebtNumbers. The loop removes rows until only those for a new debt remain.
			Transfers.ActivateFilter("PrimaryEntityID = " & i, "", DataViewRowState.CurrentRows)
			Transfers.CopyInto(DebtNumbers.BaseDataset, "PrimaryEntityID = " & i & " AND IsVoided=False", DataViewRowState.CurrentRows)

			For Each t In Transfers
				td = tdl.Find(TransactionDetailList.FindEnum.ByTransactionID, t.TransactionID)
				' A debt number other than -1 marks an existing debt. The transfer is queued in
				' PaymentsOnDebts for an update group.
				If Not td.DebtNumber = "-1" AndAlso Not td.DebtNumber.Trim.Length = 0 Then 'This is a debtor's bill that has been or should be updated.
					PaymentsOnDebts.DBFind(False, TransactionList.DBFindEnum.TransactionByID, t.TransactionID)
					If Not t.IsVoided Then
						DebtNumbers.RemoveRow(DebtNumbers.Find(t.TransactionID).DataRow)
					End If
				ElseIf td.DebtNumber = "-1" Then
					Dim ChildBills As New TransactionList
					ChildBills.DBFind(True, TransactionList.DBFindEnum.ChildBills, t.TransactionID)
					Dim ChildBillsBalance As Long = 0
					For Each b As Transaction In ChildBills
						If b.IsVoided Then Continue For
						ChildBillsBalance += b.WriteAmount - b.ClrAmount
					Next
					If ChildBillsBalance = 0 Then       'See if this debt still show a balance due.
						If Not t.IsVoided Then DebtNumbers.RemoveRow(DebtNumbers.Find(t.TransactionID).DataRow)
						td.DebtNumber = ""
						td.IsExported = True
						td.DBUpdate(Nothing)

						ChildBills.LoadDetailList()
						For Each bill As Transaction In ChildBills
							bill.Detail.DebtNumber = ""
							bill.Detail.IsExported = True
							bill.Detail.DBUpdate(Nothing)
						Next
					End If
				ElseIf td.DebtNumber = "" Then
					' A blank debt number is left out of the new-debt group.
					If Not t.IsVoided Then DebtNumbers.RemoveRow(DebtNumbers.Find(t.TransactionID).DataRow)
				End If
			Next

			' Sums WriteAmount of the rows that remain. Example: with a minimum of 5000, a total
			' of 4000 gives no new-debt group, and 5000 does.
			Dim nExportTotal As Long = 0
			For Each t In DebtNumbers
				nExportTotal += t.WriteAmount
			Next

			If DebtNumbers.Count > 0 AndAlso Not nExportTotal < GlobalSettings.UserOptions.MinimumPortageExportDebt Then
				Dim Xfer As New ExportTransfer
				Xfer.EntityID = i
				Xfer.Transfers = DebtNumbers
				Xfer.DebtNumber = -1
				TransferAmounts.Add(Xfer)
			End If


			' Keeps track of debt numbers already handled, so each resident gets at most one
			' update group per debt number.
			Dim doneDebtNums As New List(Of String)
			For Each t In PaymentsOnDebts
				Transfers.DeactivateFilter()
				' Narrows the filter to this transaction, so the Count test below passes only if
				' it is among the transfers passed in.
				Transfers.ActivateFilter("PrimaryEntityID = " & i & " AND TransactionID = " & t.TransactionID, "", DataViewRowState.CurrentRows)
				td = tdl.Find(TransactionDetailList.FindEnum.ByTransactionID, t.TransactionID)
				' Each debt number gives one update per resident. Each update reloads every debt
				' transfer for that debt number and resident.
				If Not Transfers.Count = 0 AndAlso Not doneDebtNums.Contains(td.DebtNumber) Then
					doneDebtNums.Add(td.DebtNumber)
					NewDebtBills = New TransactionList
					' The update group loads every debt transfer for this debt number and
					' resident, not just the ones passed in.
					NewDebtBills.DBFind(True, TransactionList.DBFindEnum.DebtTransfersByDebtNumberAndEntityID, i, td.DebtNumber, 0)
					Dim Xfer As New ExportTransfer
					Xfer.EntityID = i
					Xfer.Transfers = NewDebtBills
					' CInt throws if the debt number is not a whole number.
					Xfer.DebtNumber = CInt(td.DebtNumber)
					TransferAmounts.Add(Xfer)
				End If
			Next

			' Fresh lists for each resident, so groups never share rows.
			PaymentsOnDebts = New TransactionList
			DebtNumbers = New TransactionList
		Next

		Return TransferAmounts
	End Function

	''' <summary>
	''' One export group. DebtNumber -1 means a new debt. Any other value is the existing debt being
	''' updated.
	''' </summary>
	Private Class ExportTransfer
		Public EntityID As Integer
		Public Transfers As TransactionList
		Public DebtNumber As Integer
	End Class

#Region "Properties"

	''' <summary>
	''' Not serialized. Holds error messages separated by newlines and is reset at the start of each
	''' Export.
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> _
	Public Property ExportErrors() As String
	''' <summary>
	''' Each array item is serialized as one repeated Debtor element.
	''' </summary>
	<System.Xml.Serialization.XmlElementAttribute("Debtor")> _
 Public Property Debtor() As DebtFileTypeDebtor()
		Get
			Return Me.debtorField
		End Get
		Set(ByVal value As DebtFileTypeDebtor())
			Me.debtorField = value
		End Set
	End Property
	Private debtorField() As DebtFileTypeDebtor

#End Region

#End Region

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.7.2053.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.revenue.wi.gov"), _
 System.Xml.Serialization.XmlRootAttribute("SDCFileError", Namespace:="http://www.revenue.wi.gov", IsNullable:=False)> _
Partial Public Class SDCFileError
	Inherits TFXMLIO

#Region "Constructors"

	Public Sub New()
		Me.sDCFileNameField = Nothing
	End Sub

#End Region

	''' <summary>
	''' Builds Errors as a header line with the file name, then one line per error message. The
	''' header makes Errors non-empty, so every message starts on a new line. Example: two errors in
	''' "a.xml" give three lines.
	''' </summary>
	Public Overrides Sub AfterImport()
		Errors = String.Empty
		Errors &= "Error in file: " & SDCFileName
		For Each e As ErrorListError In Me.ErrorList.Error
			If String.IsNullOrEmpty(Errors) = False Then Errors &= vbNewLine
			Errors &= e.ErrorMessage
		Next
	End Sub

#Region "Properties"

	Public Property SDCFileName() As String
		Get
			Return Me.sDCFileNameField
		End Get
		Set(ByVal value As String)
			Me.sDCFileNameField = value
		End Set
	End Property
	Private sDCFileNameField As String

	Public Property ErrorList() As ErrorList
		Get
			Return Me.errorListField
		End Get
		Set(ByVal value As ErrorList)
			Me.errorListField = value
		End Set
	End Property
	Private errorListField As ErrorList

#End Region

End Class
