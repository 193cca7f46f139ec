' Pulls bond records as XML from a configured web endpoint and reconciles them with the bonds
' already stored for active residents, all inside one database transaction. ImportBondRecords
' drives the run: GetWebXmlBonds fetches the node list, ConvertXmlToBondFormat turns each node
' into a ZuercherBond, and BondCompare decides whether a matched bond differs from the feed. New
' bonds are created, and changed ones are updated or moved to a new agency. Unpaid bonds missing
' from the feed are cancelled afterwards. The private lists and counters carry state between the
' main loop, the cancellation pass and the closing log entry.
Option Explicit On
Option Compare Binary
Imports System.Net
Imports System.Xml
Public Class ZuercherWebXMLBondInterface
	''' <summary>
	''' _Bonds and _BondDetails are loaded once per import. They are the lookup for matching feed
	''' nodes and also the set walked by the cancellation pass.
	''' </summary>
	Private _Bonds As New TransactionList
	Private _BondDetails As New TransactionDetailList
	''' <summary>
	''' Counters reported in the closing log entry; nothing in this class resets them, so repeated
	''' calls on one instance add to the previous totals.
	''' </summary>
	Private _BondUpdates As Integer = 0
	Private _BondErrors As Integer = 0
	Private _BondsReceived As Integer = 0
	Private _BondsCancelled As Integer = 0
	''' <summary>
	''' Tracking numbers of every node matched to a resident, whether or not it named an agency; any
	''' unpaid loaded detail whose citation number is not in this list is cancelled after the loop.
	''' </summary>
	Private _BondIDsInXML As New List(Of String)

	''' <summary>
	''' All reads and writes run in one joined database transaction. An exception outside the
	''' per-node handler, such as a failed fetch, rolls everything back, while a failure on one node
	''' is logged, counted in _BondErrors and skipped.
	''' </summary>
	Public Sub ImportBondRecords()
		Dim Agencies As New FinancialEntityList
		Dim Residents As New FinancialEntityList
		Dim Contacts As New ContactList
		Try
			Globals.GlobalSettings.Database.JoinTransaction()

			Dim BondNodes As XmlNodeList = GetWebXmlBonds()

			Agencies.DBFind(True, FinancialEntityList.DBFindEnum.BondFunds, 0)

			Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

			' Bonds are loaded only for active residents, so bonds of other residents are neither
			' matched nor cancelled.
			_Bonds.DBFind(True, TransactionList.DBFindEnum.AllBondsForEntityList, Residents.BuildEntityIDListString())
			_BondDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionIDList, _Bonds.BuildTransactionIDList)

			_BondsReceived = BondNodes.Count

			For Each BondNode As XmlNode In BondNodes
				Try
					Dim BondResult As ZuercherBond = ConvertXmlToBondFormat(BondNode)
					Dim BondDetail As TransactionDetail = Nothing
					Dim Agency As FinancialEntity = Nothing
					Dim Resident As FinancialEntity = Nothing
					Dim BondTransaction As Transaction = Nothing

					' A node whose jacket number matches no active resident, or that has no
					' tracking number, is skipped and does not protect any stored bond from
					' cancellation.
					Resident = Residents.Find(FinancialEntityList.FindEnum.ByResidentIDString, BondResult.Jacket_Number)
					If Not Resident Is Nothing AndAlso BondResult.Bond_Tracking_Num <> String.Empty Then
						_BondIDsInXML.Add(BondResult.Bond_Tracking_Num)
						If BondResult.Booking_Agency_Name.Trim.Length > 0 Then
							' The lookup name has single quotes doubled, whereas a newly created
							' agency stores the trimmed name upper-cased without that doubling.
							Agency = Agencies.Find(FinancialEntityList.FindEnum.ByName, BondResult.Booking_Agency_Name.Trim.Replace("'", "''"))
							BondDetail = _BondDetails.FindBondByCitationNumber(BondResult.Bond_Tracking_Num, _Bonds, True)

							If BondDetail IsNot Nothing Then BondTransaction = _Bonds.Find(BondDetail.TransactionID)

							' An unknown agency name creates a new active bond-fund entity and a
							' primary contact; the contact takes Agency.EntityID, so the agency is
							' saved first.
							If Agency Is Nothing Then
								Dim NewAgencyContact As Contact = Contacts.NewContact()
								Agency = Agencies.NewEntity()
								Agency.Name = BondResult.Booking_Agency_Name.Trim.ToUpper
								Agency.EntityGroup = FinancialEntity.EntityGroupEnum.SiteFund
								Agency.ResidentSubGroup = FinancialEntity.ResidentSubGroups.None
								Agency.CheckPayTo = BondResult.Booking_Agency_Name.Trim.ToUpper
								Agency.IsBondFund = True
								Agency.IsActive = True
								Agency.IndividualBondSweepChecks = True
								Agency.DBNew(Nothing)
								NewAgencyContact.EntityID = Agency.EntityID
								NewAgencyContact.Type = Contact.ContactType.Primary
								NewAgencyContact.DBNew(Nothing)
							End If

							If BondTransaction Is Nothing Then
								' Bond_Amount_Remaining already has enabled fees subtracted when a
								' warrant number is present, so no bond is created when the amount
								' does not exceed the fees. Example: 1000 remaining with a 1000
								' fee gives 0.
								If BondResult.Bond_Amount_Remaining > 0 Then
									' Fees are passed only when a fee option is enabled and the
									' warrant number is non-blank; each disabled fee is passed as
									' 0.
									If (Globals.GlobalSettings.UserOptions.BondFeeEnabled("") OrElse Globals.GlobalSettings.UserOptions.SecondBondFeeEnabled("")) AndAlso BondResult.Warrant_Number.Trim.Length > 0 Then
										Dim bondFeeAmount As Integer = 0
										Dim secondBondFeeAmount As Integer = 0
										If Globals.GlobalSettings.UserOptions.BondFeeEnabled("") Then bondFeeAmount = CInt(Globals.GlobalSettings.UserOptions.BondFee(""))
										If Globals.GlobalSettings.UserOptions.SecondBondFeeEnabled("") Then secondBondFeeAmount = CInt(Globals.GlobalSettings.UserOptions.SecondBondFee(""))
										Resident.CreateBond(Nothing, Agency, BondResult.Bond_Amount_Remaining, Transaction.BondTypes.Cash, BondResult.Comments, BondResult.Docket_Number, BondResult.Warrant_Number, BondResult.Bond_Tracking_Num, "", BondResult.Charge, True, True, True, "", #1/1/1900#, "", 0, DateNow, DateNow, "", bondFeeAmount, secondBondFeeAmount, False, BondResult.Offense_Date)
									Else
										Resident.CreateBond(Nothing, Agency, BondResult.Bond_Amount_Remaining, Transaction.BondTypes.Cash, BondResult.Comments, BondResult.Docket_Number, BondResult.Warrant_Number, BondResult.Bond_Tracking_Num, "", BondResult.Charge, True, True, True, "", #1/1/1900#, "", 0, DateNow, DateNow, "", 0, 0, False, BondResult.Offense_Date)
									End If

									_BondUpdates += 1
								End If
							Else
								' BondCompare returns True when any compared field differs, and
								' only transactions with UserID 2 are changed. The branches are
								' exclusive: an amount change is handled first, an agency change
								' only when the amount matches, and otherwise the descriptive
								' fields are rewritten.
								If BondCompare(BondResult, BondTransaction, BondDetail, Agency, Resident) AndAlso BondTransaction.UserID = 2 Then
									If Not BondTransaction.WriteAmount = BondResult.Bond_Amount_Remaining Then
										' The new amount must exceed what has already cleared.
										' Example: with ClrAmount 5000 and a feed amount of 3000,
										' an error is logged and the bond is left as it is.
										If BondTransaction.ClrAmount < BondResult.Bond_Amount_Remaining Then
											BondTransaction.WriteAmount = BondResult.Bond_Amount_Remaining
											BondTransaction.DBUpdate(Nothing)
											_BondUpdates += 1
											' The detail's fee amounts are reset from the current
											' options, or set to 0 when fees do not apply.
											If (Globals.GlobalSettings.UserOptions.BondFeeEnabled("") OrElse Globals.GlobalSettings.UserOptions.SecondBondFeeEnabled("")) AndAlso BondResult.Warrant_Number.Trim.Length > 0 Then
												If Globals.GlobalSettings.UserOptions.BondFeeEnabled("") Then BondDetail.BondFeeAmount = CInt(Globals.GlobalSettings.UserOptions.BondFee("")) Else BondDetail.BondFeeAmount = 0
												If Globals.GlobalSettings.UserOptions.SecondBondFeeEnabled("") Then BondDetail.SecondBondFeeAmount = CInt(Globals.GlobalSettings.UserOptions.SecondBondFee("")) Else BondDetail.SecondBondFeeAmount = 0
												BondDetail.DBUpdate(Nothing)
											Else
												BondDetail.BondFeeAmount = 0
												BondDetail.SecondBondFeeAmount = 0
												BondDetail.DBUpdate(Nothing)
											End If
										Else
											EventLogEntry(Me.GetType, "Cannot modify transaction ID:" & BondTransaction.TransactionID & " because amount paid is greater than the amount of the adjustment.", EventLogType.Error)
										End If
									ElseIf Not BondTransaction.SecEntityID = Agency.EntityID Then
										' Agency changes on bonds are handled by voiding the current bond
										' and adding a new transaction on the new agency.
										If BondTransaction.ClrAmount = 0 AndAlso Not BondTransaction.IsCleared AndAlso Not BondTransaction.IsVoided Then
											' Reached only for a bond with no cleared amount that
											' is neither cleared nor voided; any other bond stays
											' on its old agency. The old bond's comment is tagged
											' before it is cancelled, and a replacement bond is
											' then created from the feed values.
											BondTransaction.CommentOrig &= " - Sent to new agency."
											Transaction.CancelBond(BondTransaction, _BondDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, BondTransaction.TransactionID), TransactionDetail.BondStatuses.Cancelled, DateNow, DateNow, "")
											_BondsCancelled += 1
											_BondUpdates += 1
											If (Globals.GlobalSettings.UserOptions.BondFeeEnabled("") OrElse Globals.GlobalSettings.UserOptions.SecondBondFeeEnabled("")) AndAlso BondResult.Warrant_Number.Trim.Length > 0 Then
												Dim bondFeeAmount As Integer = 0
												Dim secondBondFeeAmount As Integer = 0
												If Globals.GlobalSettings.UserOptions.BondFeeEnabled("") Then bondFeeAmount = CInt(Globals.GlobalSettings.UserOptions.BondFee(""))
												If Globals.GlobalSettings.UserOptions.SecondBondFeeEnabled("") Then secondBondFeeAmount = CInt(Globals.GlobalSettings.UserOptions.SecondBondFee(""))
												Resident.CreateBond(Nothing, Agency, BondResult.Bond_Amount_Remaining, Transaction.BondTypes.Cash, BondResult.Comments, BondResult.Docket_Number, BondResult.Warrant_Number, BondResult.Bond_Tracking_Num, "", BondResult.Charge, True, True, True, "", #12:00:00 AM#, "", 0, DateNow, DateNow, "", bondFeeAmount, secondBondFeeAmount, False, BondResult.Offense_Date)
											Else
												Resident.CreateBond(Nothing, Agency, BondResult.Bond_Amount_Remaining, Transaction.BondTypes.Cash, BondResult.Comments, BondResult.Docket_Number, BondResult.Warrant_Number, BondResult.Bond_Tracking_Num, "", BondResult.Charge, True, True, True, "", #12:00:00 AM#, "", 0, DateNow, DateNow, "", 0, 0, False, BondResult.Offense_Date)
											End If
										End If
									Else
										' Amount and agency match here, so the difference lies in
										' comments, charge, docket, warrant or offense date; all
										' of them are overwritten with the trimmed feed values.
										BondTransaction.CommentOrig = BondResult.Comments.Trim
										BondTransaction.DBUpdate(Nothing)
										BondDetail.WarrantNumber = BondResult.Warrant_Number.Trim
										BondDetail.CauseNumber = BondResult.Charge.Trim
										BondDetail.BondOffenseDate = BondResult.Offense_Date
										BondDetail.CaseNumber = BondResult.Docket_Number.Trim
										BondDetail.DBUpdate(Nothing)
										_BondUpdates += 1
									End If
								End If
							End If
						End If
					End If
				Catch ex As Exception
					EventLogEntry(Me.GetType, ex.ToString(), EventLogType.Error)
					_BondErrors += 1
				End Try
			Next

			' Errors in the cancellation pass are swallowed. A failure stops any further
			' cancellations but still lets the summary be logged and the transaction committed.
			Try
				For Each Detail As TransactionDetail In _BondDetails
					' Any unpaid detail loaded above whose tracking number was absent from the
					' feed is cancelled. A failed feed never reaches here, because the whole
					' import rolls back first, and a feed with no bonds cancels nothing.
					If _BondsReceived > 0 AndAlso _BondIDsInXML IsNot Nothing AndAlso Detail IsNot Nothing AndAlso Not _BondIDsInXML.Contains(Detail.CitationNumber) AndAlso Detail.BondStatus = TransactionDetail.BondStatuses.Unpaid Then
						Dim tran As Transaction = _Bonds.Find(Detail.TransactionID)
						' As in the update path, only non-voided transactions with UserID 2 are
						' cancelled.
						If Not tran.IsVoided AndAlso tran.UserID = 2 Then
							Transaction.CancelBond(tran, Detail, TransactionDetail.BondStatuses.Cancelled, Now, Now, Nothing)
							_BondsCancelled += 1
						End If
					End If
				Next
			Catch ex As Exception
			End Try

			EventLogEntry(Me.GetType, _BondUpdates & " bonds created or updated.  " & _BondErrors & " bonds with errors.  " & _BondsCancelled & " bonds cancelled.", EventLogType.Information)
			Globals.GlobalSettings.Database.CommitTransaction()
		Catch ex As Exception
			' The rollback undoes every creation, update and cancellation made in this run, but
			' the counters keep their partial values.
			Globals.GlobalSettings.Database.RollbackTransaction()
			EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
		End Try
	End Sub

	Private Function BondCompare(ByVal BondResult As ZuercherBond, ByVal Bond As Transaction, ByVal BondDetail As TransactionDetail, ByVal Agency As FinancialEntity, ByVal Resident As FinancialEntity) As Boolean
		' Returns True for a missing transaction or when any field differs. It returns False only
		' when agency, charge, docket, comments, offense date, warrant and amount all match.
		' Offense dates are compared as short date strings, so time of day is ignored.
		BondCompare = True
		If Not Bond Is Nothing Then
			If Bond.SecEntityID = Agency.EntityID AndAlso
				BondResult.Charge.Trim = BondDetail.CauseNumber.Trim AndAlso
				BondDetail.CaseNumber = BondResult.Docket_Number.Trim AndAlso
				BondResult.Comments.Trim = Bond.CommentOrig.Trim AndAlso
				BondResult.Offense_Date.ToShortDateString = BondDetail.BondOffenseDate.ToShortDateString AndAlso
				BondResult.Warrant_Number.Trim = BondDetail.WarrantNumber.Trim AndAlso
				BondResult.Bond_Amount_Remaining = Bond.WriteAmount Then
				BondCompare = False
			Else
				BondCompare = True
			End If
		End If
	End Function

	Private Function GetWebXmlBonds() As XmlNodeList
		' The endpoint comes from a user option, and a Timeout of -1 makes the request wait with
		' no time limit.
		Dim request As WebRequest = WebRequest.Create(Globals.GlobalSettings.UserOptions.SpillmanWS62PlusBondingEndpoint(""))
		request.Timeout = -1

		Using response As WebResponse = request.GetResponse()
			Dim dataStream = response.GetResponseStream()

			Dim Status As HttpWebResponse = CType(response, HttpWebResponse)
			' Any status whose numeric code starts with 2 is accepted; any other status throws,
			' which rolls back the whole import.
			If Not CInt(Status.StatusCode).ToString.StartsWith("2") Then
				Throw New Exception("The Zuercher bond web request responded with code " & Status.StatusCode.ToString())
			End If

			Dim xmlDoc As New System.Xml.XmlDocument()
			xmlDoc.Load(dataStream)
			' The document's root element must be named data, and each child node is treated as
			' one bond. A missing root yields Nothing here, and the resulting exception aborts the
			' import.
			Return xmlDoc.SelectSingleNode("data").ChildNodes
		End Using
	End Function

	''' <summary>
	''' A missing child element makes SelectSingleNode return Nothing. The resulting exception is
	''' caught per node in ImportBondRecords and counted as an error.
	''' </summary>
	Private Function ConvertXmlToBondFormat(ByVal XmlBond As XmlNode) As ZuercherBond
		ConvertXmlToBondFormat = New ZuercherBond
		' Leading zeros are stripped from the jacket number unless non-numeric resident IDs are
		' allowed, so 000123 becomes 123.
		If Globals.GlobalSettings.UserOptions.ResidentIDAllowNonnumeric("") Then
			ConvertXmlToBondFormat.Jacket_Number = XmlBond.SelectSingleNode("Jacket_Number").InnerText
		Else
			ConvertXmlToBondFormat.Jacket_Number = XmlBond.SelectSingleNode("Jacket_Number").InnerText.TrimStart(CChar("0"))
		End If
		Dim TempAmount As String = XmlBond.SelectSingleNode("Bond_Amount_Remaining").InnerText
		Dim TempLong As Long = 0
		' Dollar signs and decimal points are removed before parsing, so $125.00 becomes 12500.
		' Text that still does not parse, such as one containing a comma, yields 0.
		If Long.TryParse(TempAmount.Replace("$", "").Replace(".", ""), TempLong) Then
			ConvertXmlToBondFormat.Bond_Amount_Remaining = TempLong
		Else
			ConvertXmlToBondFormat.Bond_Amount_Remaining = 0
		End If

		Dim TempDate As String = XmlBond.SelectSingleNode("Offense_Date_Date").InnerText
		Dim DateResult As Date = New Date
		If Date.TryParse(TempDate, DateResult) Then
			ConvertXmlToBondFormat.Offense_Date = DateResult
		Else
			' An offense date that cannot be parsed falls back to 1/1/1900.
			ConvertXmlToBondFormat.Offense_Date = #1/1/1900#
		End If

		ConvertXmlToBondFormat.Booking_Agency_Name = XmlBond.SelectSingleNode("Booking_Agency_Name").InnerText
		ConvertXmlToBondFormat.Docket_Number = XmlBond.SelectSingleNode("Docket_Number").InnerText
		ConvertXmlToBondFormat.Warrant_Number = XmlBond.SelectSingleNode("Warrant_Number").InnerText
		ConvertXmlToBondFormat.Bond_Tracking_Num = XmlBond.SelectSingleNode("Bond_Tracking_Num").InnerText
		ConvertXmlToBondFormat.Charge = XmlBond.SelectSingleNode("Charge").InnerText
		ConvertXmlToBondFormat.Comments = XmlBond.SelectSingleNode("Comments").InnerText

		' With a non-blank warrant number, enabled fees are subtracted from the amount. Example:
		' 12500 with fees of 1000 and 500 leaves 11000, and the result can reach zero or below.
		If ConvertXmlToBondFormat.Warrant_Number.Trim <> String.Empty Then
			Dim bondFeeAmount As Integer = 0
			Dim secondBondFeeAmount As Integer = 0
			If Globals.GlobalSettings.UserOptions.BondFeeEnabled("") Then bondFeeAmount = CInt(Globals.GlobalSettings.UserOptions.BondFee(""))
			If Globals.GlobalSettings.UserOptions.SecondBondFeeEnabled("") Then secondBondFeeAmount = CInt(Globals.GlobalSettings.UserOptions.SecondBondFee(""))
			ConvertXmlToBondFormat.Bond_Amount_Remaining = ConvertXmlToBondFormat.Bond_Amount_Remaining - bondFeeAmount - secondBondFeeAmount
		End If
	End Function

	''' <summary>
	''' Holds one feed node's values after conversion, with Bond_Amount_Remaining holding the parsed
	''' digits minus any fees already removed.
	''' </summary>
	Private Structure ZuercherBond
		Dim Jacket_Number As String
		Dim Booking_Agency_Name As String
		Dim Docket_Number As String
		Dim Warrant_Number As String
		Dim Offense_Date As Date
		Dim Bond_Amount_Remaining As Long
		Dim Bond_Tracking_Num As String
		Dim Charge As String
		Dim Comments As String
	End Structure
End Class
