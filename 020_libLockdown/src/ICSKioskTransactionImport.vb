' Collects a kiosk deposit XML file line by line, then posts each deposit record to a resident's
' account and builds an XML confirmation reply. ProcessImportLine only appends each line to
' XMLContent, looks up the configured kiosk fund into _KioskFund and writes the confirmation
' header. AfterImport then calls ParseXMLLine, which loads the accumulated text as one document
' and reads each deposit's fields. Each deposit is billed from the kiosk fund and saved as an
' interface transaction detail, which later imports find when checking for duplicates. Every
' record, posted or failed, adds one INMATE-POSTED-RECORD to _ConfirmationOutput, which is closed
' and returned at the end.
Imports System.Xml
Public Class ICSKioskTransactionImport
	Inherits TFFileFromString

	Private XMLContent As String = ""

	Private _Transactions As New TransactionList
	Private _Entities As New FinancialEntityList
	''' <summary>
	''' The confirmation reply is built across the whole import, and WriteConfirmationBegin writes
	''' the header only while this is still empty, so the header appears once.
	''' </summary>
	Private _ConfirmationOutput As String = ""
	''' <summary>
	''' These numbers are written unchanged into FAILURE-CODE, so renumbering changes the reply;
	''' Blank (0) is passed for successful records, where no code is written.
	''' </summary>
	Private Enum FailureCodes
		Blank = 0
		FacilityID = 1
		BlankInmateID = 2
		InvalidInmateID = 3
		InmateIDNotFound = 4
		InmateInactive = 5
		InmateReleased = 6
		InmateDeceased = 7
		InmateTransferred = 8
		InmateExtradited = 9
		DuplicateTransaction = 10
		InvalidFormat = 11
		InvalidAmount = 12
		DatabaseError = 13
	End Enum
	Private _KioskFund As FinancialEntity
	''' <summary>
	''' Runs once per line, so the fund lookup repeats each time; _KioskFund stays Nothing if no
	''' entity matches the configured fund ID.
	''' </summary>
	Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

		Dim Fundlist As New FinancialEntityList
		Fundlist.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.ICSKioskFundID)
		If Fundlist.Count > 0 Then
			_KioskFund = Fundlist(0)
		End If

		XMLContent &= Line & vbNewLine

		WriteConfirmationBegin()
	End Function
	Protected Overrides Function AfterImport() As String
		Return ParseXMLLine()
	End Function

	Public Function ParseXMLLine()

		Dim streamReader As New IO.StreamReader(Me._FileName)

		Dim doc As New Xml.XmlDocument
		streamReader.Close()
		doc.LoadXml(XMLContent)
		Dim NL As XmlNodeList
		Dim N As XmlNode
		Dim ND As XmlNode
		Dim ROOT As XmlNode

		' Only the first IPAY element is used; each of its child nodes is one deposit record, and
		' each record's child elements are its fields.
		ROOT = doc.GetElementsByTagName("IPAY").Item(0)

		NL = ROOT.ChildNodes

		For Each N In NL

			Dim InmateID As String = ""  'Resident ID - Trimmed of all leading 0's. e.g. Property item issues show it as 00123, but the resident ID is 123
			Dim PaymentID As String = ""
			Dim DepositorName As String = ""
			Dim VenueID As String = ""
			Dim DepositorContact As String = ""
			Dim PaymentMethod As String = ""
			' Nothing on a Decimal gives 0, so a record with no DEPOSIT-AMOUNT fails the amount
			' check below.
			Dim DepositAmount As Decimal = Nothing
			Dim Entity As FinancialEntity = Nothing

			Try
				For Each ND In N.ChildNodes

					Select Case ND.Name
						Case Is = "TRANSACTION-ID"
							PaymentID = ND.ChildNodes(0).Value
							Dim Existing As New InterfaceTransactionDetailList
							Existing.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, PaymentID)
							' Only earlier details whose interface code is 7 count, so the same ID
							' under another code is not treated as a duplicate.
							Existing.ActivateFilter("Interfacecode = 7")
							If Existing.Count > 0 Then
								' The Catch block matches this exact message to report
								' DuplicateTransaction, so the two strings must stay identical.
								Throw New Exception("Duplicate Transaction")
							End If

						Case Is = "INMATE-ID"
							InmateID = ND.ChildNodes(0).Value.TrimStart("0").Trim
							_Entities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, InmateID)
							' If no resident ID matches, the same trimmed text is tried as a
							' booking ID; the first match of either lookup is used.
							If _Entities.Count = 0 Then _Entities.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, InmateID)
							If _Entities.Count > 0 Then Entity = _Entities.Item(0)
						Case Is = "DEPOSITOR-CONTACT"
							If ND.ChildNodes(0) IsNot Nothing Then
								DepositorContact = ND.ChildNodes(0).Value
							Else
								DepositorContact = ""
							End If

						Case Is = "DEPOSITOR-NAME"
							If ND.ChildNodes(0) IsNot Nothing Then
								DepositorName = ND.ChildNodes(0).Value
							Else
								DepositorName = ""
							End If

						Case Is = "PAYMENT-VENUE"
							If ND.ChildNodes(0) IsNot Nothing Then VenueID = ND.ChildNodes(0).Value

						Case Is = "PAYMENT-METHOD"
							If ND.ChildNodes(0) IsNot Nothing Then PaymentMethod = ND.ChildNodes(0).Value

						Case Is = "DEPOSIT-AMOUNT"
							' The text is converted implicitly to Decimal, so unparsable or
							' missing text throws and the record goes through the Catch
							' classification.
							DepositAmount = ND.ChildNodes(0).Value

					End Select

				Next
				' All three must hold to post; e.g. an active resident with amount 0 throws the
				' bare exception below and the Catch reports InvalidAmount.
				If Entity IsNot Nothing AndAlso DepositAmount > 0 AndAlso PaymentID.Trim.Length > 0 Then

					If _KioskFund IsNot Nothing Then
						Dim ptl As New InterfaceTransactionDetailList
						Dim ptd As InterfaceTransactionDetail = ptl.NewInterfaceTransactionDetail
						ptd.InterfaceTransactionID = PaymentID
						' The amount goes in as whole cents, so 12.34 becomes 1234; the returned
						' transaction ID links this detail to the bill.
						ptd.TransactionID = _KioskFund.BillInternal(Nothing, Entity, CLng(DepositAmount * 100), "Deposited by " & DepositorName & ". Payment ID#" & PaymentID, Transaction.BillTypeEnum.ICSKioskDeposit, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
						ptd.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.ICSKioskInterface
						' Saving the detail with PaymentID is what the TRANSACTION-ID duplicate
						' check finds on a later import.
						ptd.DBNew()
					Else
						' This is not the duplicate message, so for a found, active resident with
						' a positive amount the reply reports DatabaseError.
						Throw New Exception("An interface fund must be set in the program options.")
					End If
					WriteConfirmationTransaction(PaymentID, InmateID, "SUCCESS", DepositAmount, FailureCodes.Blank)

				Else
					' This exception has no message; it only sends the record into the failure
					' classification in the Catch.
					Throw New Exception
				End If

			Catch ex As Exception
				' Checks run in a fixed order: duplicate, blank ID, not found, inactive, amount not
				' above zero. Anything else for an active resident falls through to DatabaseError.
				If ex.Message = "Duplicate Transaction" Then
					WriteConfirmationTransaction(PaymentID, InmateID, "FAIL", DepositAmount, FailureCodes.DuplicateTransaction)
				Else

					If InmateID.Trim.Length = 0 Then
						WriteConfirmationTransaction(PaymentID, InmateID, "FAIL", DepositAmount, FailureCodes.BlankInmateID)
					Else
						If _Entities.Count = 0 Then
							WriteConfirmationTransaction(PaymentID, InmateID, "FAIL", DepositAmount, FailureCodes.InmateIDNotFound)
						Else
							If Not Entity.IsActive Then
								WriteConfirmationTransaction(PaymentID, InmateID, "FAIL", DepositAmount, FailureCodes.InmateInactive)
							Else
								If DepositAmount <= 0 Then
									WriteConfirmationTransaction(PaymentID, InmateID, "FAIL", DepositAmount, FailureCodes.InvalidAmount)
								Else
									WriteConfirmationTransaction(PaymentID, InmateID, "FAIL", DepositAmount, FailureCodes.DatabaseError)
								End If
							End If

						End If

					End If
				End If
				EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)


			End Try

		Next
		WriteConfirmationEnd()
		Return _ConfirmationOutput
	End Function

	Private Sub WriteConfirmationBegin()
		If _ConfirmationOutput.Length < 1 Then
			_ConfirmationOutput &= "<?xml version=" & Chr(34) & "1.0" & Chr(34) & "?>"
			_ConfirmationOutput &= "<IPAY>" & vbNewLine
		End If
	End Sub
	Private Sub WriteConfirmationEnd()
		_ConfirmationOutput &= "</IPAY>"
	End Sub
	''' <summary>
	''' DepositPosted receives the Decimal as text, and the IDs are XML-escaped. A SUCCESS record
	''' carries DEPOSIT-POSTED and any other result carries FAILURE-CODE; both also get the current
	''' date.
	''' </summary>
	Private Sub WriteConfirmationTransaction(TransactionID As String, InmateID As String, Result As String, DepositPosted As String, FailureCode As Integer)
		_ConfirmationOutput &= "<INMATE-POSTED-RECORD ACTION=" & Chr(34) & "MODIFY" & Chr(34) & ">" & vbNewLine
		_ConfirmationOutput &= "<TRANSACTION-ID>" & System.Security.SecurityElement.Escape(TransactionID) & "</TRANSACTION-ID>" & vbNewLine
		_ConfirmationOutput &= "<INMATE-ID>" & System.Security.SecurityElement.Escape(InmateID) & "</INMATE-ID>" & vbNewLine
		_ConfirmationOutput &= "<RESULT-STATUS>" & Result & "</RESULT-STATUS>" & vbNewLine

		If Result = "SUCCESS" Then
			_ConfirmationOutput &= "<DEPOSIT-POSTED>" & DepositPosted & "</DEPOSIT-POSTED>" & vbNewLine
		Else
			_ConfirmationOutput &= "<FAILURE-CODE>" & FailureCode & "</FAILURE-CODE>" & vbNewLine
		End If
		_ConfirmationOutput &= "<POSTED-DATE>" & DateNow() & "</POSTED-DATE>" & vbNewLine
		_ConfirmationOutput &= "</INMATE-POSTED-RECORD>" & vbNewLine

	End Sub
End Class
