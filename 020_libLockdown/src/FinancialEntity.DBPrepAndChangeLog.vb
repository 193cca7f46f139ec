' Implements the database hooks of the FinancialEntity partial class, plus a few lookups that use
' the same data. Before a new entity is saved, DBNewPrep assigns its ledger reference and
' placeholder IDs. After the insert, DBNewPost creates the opening transaction and the group's
' accounts, then calls UpdateChangeLog and the enabled external exports. Before an update,
' DBUpdatePrep logs changes and sets per-interface "export required" flags, comparing the row's
' Original and Current versions. UpdateChangeLog writes entity history and closes and reopens per
' diem records, using the SSNChanged, PerDiemChanged and PinChanged helpers.
#Region " Imports "

Imports clDatabase.dsEntitiesTableAdapters
Imports Newtonsoft.Json

#End Region

Partial Public Class FinancialEntity
	Inherits TableBase
	Implements ISecurityItem

#Region " Fields "

#End Region

#Region " Methods "

	''' <summary>
	''' Returns the date a new fund sweep for this entity should start. That is the end date of its
	''' latest sweep, or of the one before it when IgnoreMostRecent is True. It falls back to
	''' DateOpened when no sweep transaction for this entity is found, or when only one exists and
	''' the latest is ignored.
	''' </summary>
	Public Function GetLastFundSweepEndDate(ByVal IgnoreMostRecent As Boolean) As Date

		' Default to date entity was opened.
		Dim dt As Date = DateOpened()

		' Get the last fund sweep.
		Dim fsdl As New FundSweepDetailsList
		' Loads fund sweep details newest end date first, so the sweep IDs taken next come from
		' the most recent sweep.
		fsdl.DBFind(True, FundSweepDetailsList.DBFindEnum.OrderByEndDateDesc, "")

		' If there was a previous sweep:
		If fsdl.Count > 0 Then

			' Build list from first sweepID which will include ALL sweeps with the same sweepid.
			Dim sweepidlist As String = fsdl.BuildTransactionIDList()
			' The sweep details are cleared so the same list object can be reused for the lookup
			' by parent transaction further down.
			fsdl.Clear()

			' Read by parents, and then find the most recent child date written for this entity.
			Dim tl As New TransactionList
			' Reads the parent sweep transactions, skipping voids, and rebuilds the ID list from
			' the ones that remain.
			tl.DBFind(True, TransactionList.DBFindEnum.TransactionIDInListNoVoids, sweepidlist)
			sweepidlist = tl.BuildTransactionIDList
			' Finds child transactions of those parents where this entity is primary or secondary,
			' newest DateWritten first; index 0 is the latest sweep for this entity.
			tl.DBFind(True, TransactionList.DBFindEnum.ChildTransactions_WithPrimaryOrSecEntity_DateWrittenDesc, sweepidlist, EntityID, Nothing)
			sweepidlist = ""

			' If at least one sweep transaction was found for this entity. . .
			Dim t As Transaction = Nothing
			If tl.Count > 0 Then

				' If last sweep is to be ignored, get the second transaction if there is one.
				If IgnoreMostRecent Then
					' Example: with children written on two sweeps, IgnoreMostRecent picks index
					' 1, the older sweep; with only one child, t stays Nothing and DateOpened is
					' returned.
					If tl.Count > 1 Then
						t = tl.Item(1)
					Else
						t = Nothing
					End If
				Else
					t = tl.Item(0)
				End If

				' Read FS detail by this TransactionID (parent)
				If t IsNot Nothing Then
					' The sweep detail is keyed by the parent transaction, not by the child found
					' above.
					fsdl.DBFind(True, FundSweepDetailsList.DBFindEnum.ByTransactionID, t.ParentTransactionID)

					' Get the end date which will be the start date for new sweep.
					If fsdl.Count > 0 Then
						dt = fsdl.Item(0).EndDate
					Else
						' A sweep transaction with no matching detail row is treated as an error
						' rather than falling back to DateOpened.
						Throw New Exception("Fund sweep not found for TransactionID " & t.ParentTransactionID)
					End If
				End If
			End If
			tl = Nothing
		End If
		fsdl = Nothing
		Return dt
	End Function

	''' <summary>
	''' Returns the facility of the first primary resident restriction this entity matches, or
	''' Nothing if it matches none.
	''' </summary>
	Public Function GetFacility() As Facility

		Dim frc As RestrictionCheck
		Dim f As Facility = Nothing
		For Each r As Restriction In GlobalSettings.PrimaryResidentRestrictions
			frc = New RestrictionCheck(r.RestrictionID)
			' The loop stops at the first match, so the order of PrimaryResidentRestrictions
			' decides the facility when several restrictions match.
			If frc.RestrictionMatches(Me, False).Count > 0 Then
				f = CType(GlobalSettings.FacilitiesByPrimaryRestrictionID(r.RestrictionID), Facility)
				Exit For
			End If
		Next
		Return f
	End Function

	''' <summary>
	''' Runs before a new entity is inserted; it sets the ledger reference, fills placeholder IDs,
	''' and for residents sets bank accounts from the restriction.
	''' </summary>
	Protected Overrides Sub DBNewPrep()

		Dim db As clDatabase.Database = GlobalSettings.Database

		' Get the next ledger reference
		Dim LedgerReference As Integer
		Dim RegKey As String
		' Only some groups keep a ledger counter in the registry. For groups with an empty key,
		' LedgerReference keeps its default of 0, and 0 is written to the row.
		Select Case EntityGroup
			Case EntityGroupEnum.Resident
				RegKey = ""
			Case EntityGroupEnum.ResidentFund
				RegKey = "ResidentFundLedgerRefSite"
			Case EntityGroupEnum.SiteFund
				RegKey = "SiteFundLedgerRefSite"
			Case EntityGroupEnum.Unspecified
				RegKey = ""
			Case EntityGroupEnum.Vendor
				RegKey = "VendorLedgerRefSite"
			Case EntityGroupEnum.CustomerSite
				RegKey = "CustSiteLedgerRef"
			Case EntityGroupEnum.Employer
				RegKey = ""
			Case EntityGroupEnum.Bondsman
				RegKey = ""
			Case Else
				RegKey = ""
		End Select
		If RegKey.Length > 0 Then
			' Example: a stored value of "41" gives reference 42. The save passes "42" as the new
			' value and "41", the value read, as its third argument. A missing setting reads as
			' "0", so the first entity gets 1.
			LedgerReference = CInt(GlobalSettings.Registry.GetSettingDBSafe(RegKey, "0", db))
			LedgerReference += 1
			GlobalSettings.Registry.SaveSettingDBSafe(RegKey, LedgerReference.ToString(), (LedgerReference - 1).ToString(), db, False)
		End If
		_row.LedgerReference = LedgerReference

		' A non-resident whose SSNString is still "0" gets a fresh GUID in "N" format, 32 hex
		' digits without hyphens, so each such entity has its own value.
		If EntityGroup <> EntityGroupEnum.Resident And Me._row.SSNString = "0" Then Me._row.SSNString = Guid.NewGuid.ToString("N")
		' BookingID "0" becomes "NonResident" for every non-resident group, and for residents only
		' when they are in the NotHoused subgroup.
		If (EntityGroup <> EntityGroupEnum.Resident And Me._row.BookingID = "0") Or _
		(EntityGroup = EntityGroupEnum.Resident And ResidentSubGroup = ResidentSubGroups.NotHoused And Me._row.BookingID = "0") Then Me._row.BookingID = "NonResident"

		' Set resident bank accounts according to restriction
		If Me.EntityGroup = EntityGroupEnum.Resident Then ChangeBankAccountsByRestriction()

	End Sub

	''' <summary>
	''' Runs after a new entity is inserted, once EntityID is known. It creates the opening
	''' transaction and group accounts, then runs the change log, the enabled exports and the web
	''' status update.
	''' </summary>
	Protected Overrides Sub DBNewPost()

		Dim db As clDatabase.Database
		db = GlobalSettings.Database

		Dim acctlist As AccountList = GlobalSettings.GetAccountList()

		Dim an As Account
		' An opening transaction is created only when none was attached beforehand. Either way,
		' every account created below is tied to Me.Transaction.
		If Me.Transaction Is Nothing Then
			Me.Transaction = New Transaction
			Me.Transaction.IsCleared = True
			Me.Transaction.Type = Transaction.TransactionType.OpenEntity
			Me.Transaction.PrimaryEntityID = EntityID
			Dim opentranComment As String = ""
			Select Case Me.EntityGroup
				Case EntityGroupEnum.Resident
					opentranComment = "Opening Resident"
				Case EntityGroupEnum.ResidentFund
					opentranComment = "Opening Resident Fund"
				Case EntityGroupEnum.SiteFund
					opentranComment = "Opening Site Fund"
				Case EntityGroupEnum.Vendor
					opentranComment = "Opening Vendor"
				Case EntityGroupEnum.CustomerSite
					opentranComment = "Opening Customer Site"
				Case EntityGroupEnum.Bondsman
					opentranComment = "Opening Bondsman"
				Case Else
					opentranComment = "Opening Entity"
			End Select
			Me.Transaction.CommentOrig = opentranComment
			Me.Transaction.DBNew()
		End If

		' Each group gets its own set of accounts. Residents get one resident-balance liability
		' with number 1 on their primary bank account. Site funds, vendors and customer sites use
		' the ledger reference from DBNewPrep.
		Select Case Me.EntityGroup

			Case EntityGroupEnum.Resident
				an = acctlist.NewAccount(AccountList.AccountType.LIAB_RESIDENT_BALANCES, 1, Me._row.Name(), PrimaryBankAccountID)
				an.EntityID = EntityID
				an.Transaction = Me.Transaction
				an.DBNew()

			Case EntityGroupEnum.SiteFund
				an = acctlist.NewAccount(AccountList.AccountType.RETAINED_EARNINGS_UNREAL, Me._row.LedgerReference, Me._row.Name.ToString, 0)
				an.EntityID = EntityID
				an.Transaction = Me.Transaction
				an.DBNew()

			Case EntityGroupEnum.Vendor
				an = acctlist.NewAccount(AccountList.AccountType.LIAB_VENDOR_PAYABLES, Me.LedgerReference(), Me._row.Name.ToString, 0)
				an.EntityID = EntityID
				an.Transaction = Me.Transaction
				an.DBNew()

				an = acctlist.NewAccount(AccountList.AccountType.ASSET_VENDOR_RECEIVABLES, Me.LedgerReference(), Me._row.Name.ToString, 0)
				an.EntityID = EntityID
				an.Transaction = Me.Transaction
				an.DBNew()

			Case EntityGroupEnum.CustomerSite
				an = acctlist.NewAccount(AccountList.AccountType.LIAB_CUSTOMERSITE_PAYABLES, Me.LedgerReference(), Me._row.Name.ToString, 0)
				an.EntityID = EntityID
				an.Transaction = Me.Transaction
				an.DBNew()

				an = acctlist.NewAccount(AccountList.AccountType.ASSET_CUSTOMERSITE_RECEIVABLES, Me.LedgerReference(), Me._row.Name.ToString, 0)
				an.EntityID = EntityID
				an.Transaction = Me.Transaction
				an.DBNew()

			Case EntityGroupEnum.Employer

			' Inventory entities create no accounts; instead they get one InventoryProduct row per
			' product in GlobalSettings.AllProducts, keyed by this EntityID.
			Case EntityGroupEnum.Inventory
				'create a inventory product record for every product
				Dim aipl As New InventoryProductList
				For Each ap As Product In GlobalSettings.AllProducts
					Dim aip As InventoryProduct
					aip = aipl.NewInventoryProduct()
					aip.InventoryID = CInt(EntityID)
					aip.ProductID = ap.ProductID
					aip.DBUpdate()
				Next

			Case EntityGroupEnum.Bondsman

			' Employer and Bondsman are listed as deliberate no-ops. Any group with no case here,
			' ResidentFund and Unspecified included, ends in this exception, so a new
			' EntityGroupEnum value needs its own case.
			Case Else
				Throw New Exception("Unhandled entity creation.")
		End Select
		' Empties the shared account list from GlobalSettings and clears its PoolLock flag once
		' the accounts are written.
		If acctlist IsNot Nothing Then
			acctlist.Clear()
			acctlist.PoolLock = False
		End If

		' NewEntity is True here, so a history row is written even when nothing changed (if
		' history is enabled), and a per diem record is opened if one is assigned.
		UpdateChangeLog(True)

		' Export to ICS Enforcer if enabled.
		If GlobalSettings.UserOptions.ICSEnforcerExportPath("").Trim().Length > 0 AndAlso GlobalSettings.UserOptions.ICSEnforcerEnabled("") Then ICSEnforcerExport()

		' Export to all lockdowns and xfr services
		If GlobalSettings.UserOptions.CalbemexInterfaceEnabled("") Then CalbemexExport()
		If GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled("") Then CalbemexDebitExport()
		If GlobalSettings.UserOptions.CysaRiaInterfaceEnabled("") Then CysaRiaExport()
		If GlobalSettings.UserOptions.RALSAVIADebitInterfaceEnabled("") Then RALSAVIAExport()
		If GlobalSettings.UserOptions.SyvedexDebitInterfaceEnabled("") Then SyvedexExport()
		If GlobalSettings.UserOptions.CTIDebitInterfaceEnabled("") Then CTIExport()
		If GlobalSettings.UserOptions.TALSALIADebitInterfaceEnabled("") AndAlso GlobalSettings.UserOptions.TALSALIADebitInterfaceInmateAPIEnabled("") Then TALSALIAExport(True)
		If GlobalSettings.UserOptions.RentaNexInterfaceEnabled("") Then RentanexExport()
		If GlobalSettings.UserOptions.CurrentLANDAVELInterface("") = TFFileIOBase.Interfaces.CalrevelDeposit Then CalrevelExport()
		If GlobalSettings.UserOptions.ICSKioskInterfaceEnabled("") Then ICSKioskExport()
		' Passes the PIN flag that DBUpdatePrep may have set; other interfaces only need their
		' export method called.
		If GlobalSettings.UserOptions.LANVAVIODebitInterfaceEnabled("") Then ICMVPhoneTime.GetInmateAccount(Me, _ICMVPINUpdateRequired)

		' Sends an Add record followed by a Modify record. Any failure is written to the event log
		' rather than thrown, so the insert is not rolled back.
		If GlobalSettings.UserOptions.CysaRiaXMLInterfaceEnabled("") Then
			Try
				Dim p As New CysariaXML
				p.ExportResident(Me, CysariaXML.RecordType.Add)
				p.ExportResident(Me, CysariaXML.RecordType.Modify)
			Catch ex As Exception
				EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
			End Try
		End If

		If GlobalSettings.UserOptions.CysaRiaWSInterfaceEnabled("") Then CysaRiaWSExport()
		If GlobalSettings.UserOptions.DRABEVOPinServiceEnabled("") Then DRABEVOPinServiceExport()
		If GlobalSettings.UserOptions.GTLICMPinServiceEnabled("") Then GTLICMPinServiceExport()

		If GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled("") AndAlso GlobalSettings.UserOptions.GTLVACIExportInmate("") Then GTLVACIExport(GlobalSettings.UserOptions.GTLVACIDebitInterfaceSiteNumber(""))
		If GlobalSettings.UserOptions.ReliancePhoneTimeEnabled("") Then RelianceExport(False)
		If GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled("") Then CalbemexServiceExport()
		If GlobalSettings.UserOptions.LatticeUseRealtimeDebitService("") Then LatticeRealtimeExport(False)
		If GlobalSettings.UserOptions.PhoneRenmerenDebitTimeEnabled("") Then RenmerenRealtimeExport(False)
		If GlobalSettings.UserOptions.ICSWebServiceEnabled("") Then ZenriVioExport(False)
		If GlobalSettings.UserOptions.QuaviLiaWSInterfaceEnabled("") Then QuaviLiaExport(False)
		If GlobalSettings.UserOptions.ComAppDebitWSInterfaceEnabled("") Then ComAppDebitExport(False)
		If GlobalSettings.UserOptions.HomeWAVDebitTimeTransfersEnabled("") Then HomeWAVExport()
		If GlobalSettings.UserOptions.CSGDebitInterfaceEnabled("") Then CSGExport()

		' Only resident entities are pushed to the web status service, and only when both the
		' resident XML export and web exports are on. True marks this as a new entity.
		If Me.EntityGroup = EntityGroupEnum.Resident AndAlso GlobalSettings.UserOptions.ResidentXMLExportEnabled("") AndAlso GlobalSettings.UserOptions.WebExportsEnabled("") Then UpdateWebResidentStatus(True)

	End Sub

	''' <summary>
	''' Maps a ResidentIDTypes value to a display label; the return type is Object, and any value
	''' not listed returns Nothing.
	''' </summary>
	Public Function GetIDTypeName(ByVal [Type] As ResidentIDTypes)

		Dim idtype As Object
		Select Case [Type]
			Case ResidentIDTypes.ResidentIDString
				idtype = "Resident ID String"
			Case ResidentIDTypes.PhoneOrderID
				idtype = "Phone Order ID"
			Case ResidentIDTypes.BookingID
				idtype = "Booking ID"
			Case ResidentIDTypes.DOCNumber
				idtype = "DOC Number"
			Case ResidentIDTypes.FederalID
				idtype = "Federal ID"
			Case ResidentIDTypes.SocialSecurityID
				idtype = "SSN"
		End Select
		Return idtype

	End Function

	''' <summary>
	''' Runs before an existing entity is updated. The row still holds its Original values here, so
	''' UpdateChangeLog and the IsFieldModified checks can see what changed.
	''' </summary>
	Protected Overrides Function DBUpdatePrep()

		UpdateChangeLog(False)

		' Customer sites are cached in GlobalSettings, so the cache is reloaded whenever one is
		' updated.
		If EntityGroup = EntityGroupEnum.CustomerSite Then GlobalSettings.LoadCustomerSites()

		' Set resident bank accounts according to restriction
		If Me.EntityGroup = EntityGroupEnum.Resident Then ChangeBankAccountsByRestriction()

		If GlobalSettings.UserOptions.CysaRiaXMLInterfaceEnabled("") Then
			' The CysaRia XML, Lattice and Renmeren flags are reset on every update. The ICMV, SYMERIA,
			' Calbemex, ICS, CysaRia, Turnkey, ComApp, HomeWAV and CSG flags are only ever set True
			' in this method, so they stay set across updates here.
			_CysariaXMLExportRequired = False
			If IsFieldModified("LastName") OrElse IsFieldModified("FirstName") OrElse IsFieldModified("PIN") Then
				_CysariaXMLExportRequired = True
			End If
		End If

		' Each interface block below catches and logs its own exceptions, so a failed check for
		' one interface does not stop the others or the update.
		If GlobalSettings.UserOptions.LANVAVIODebitInterfaceEnabled("") Then
			Try
				If IsFieldModified("PIN") Then
					_ICMVPINUpdateRequired = True
				End If
			Catch ex As Exception
				EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
			End Try
		End If

		If GlobalSettings.UserOptions.GTLVACIDebitInterfaceEnabled("") Then
			Try
				If IsFieldModified("PIN") Then
					_VACIPINUpdateRequired = True
				End If
			Catch ex As Exception
				EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
			End Try
		End If

		If GlobalSettings.UserOptions.LatticeUseRealtimeDebitService("") Then
			_LatticeRealtimeExportRequired = False
			If IsFieldModified("LastName") OrElse IsFieldModified("FirstName") OrElse IsFieldModified("MiddleName") OrElse IsFieldModified("PIN") Then
				_LatticeRealtimeExportRequired = True
			End If
		End If

		If GlobalSettings.UserOptions.PhoneRenmerenDebitTimeEnabled("") Then
			_RenmerenRealtimeExportRequired = False
			If IsFieldModified("LastName") OrElse IsFieldModified("FirstName") OrElse IsFieldModified("MiddleName") OrElse IsFieldModified("PIN") Then
				_RenmerenRealtimeExportRequired = True
			End If
		End If

		If GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled("") Then
			Try
				If IsFieldModified("PIN") OrElse IsFieldModified("Location1") OrElse IsFieldModified("Location2") OrElse IsFieldModified("Location3") OrElse IsFieldModified("Location4") Then
					_CalbemexUpdateRequired = True
				End If
			Catch ex As Exception
				EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
			End Try
		End If

		If GlobalSettings.UserOptions.ICSWebServiceEnabled("") Then
			Try
				If IsFieldModified("LastName") OrElse IsFieldModified("FirstName") OrElse IsFieldModified("MiddleName") OrElse IsFieldModified("SocialSecurityID") OrElse IsFieldModified("PIN") OrElse IsFieldModified("Location1") OrElse IsFieldModified("Location2") OrElse IsFieldModified("Location3") OrElse IsFieldModified("Location4") Then
					_ICSUpdateRequired = True
				End If
			Catch ex As Exception
				EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
			End Try
		End If

		If GlobalSettings.UserOptions.CysaRiaWSInterfaceEnabled("") Then
			Try
				If IsFieldModified("PIN") OrElse IsFieldModified("Location1") OrElse IsFieldModified("Location2") OrElse IsFieldModified("Location3") OrElse IsFieldModified("Location4") Then
					_CysaRiaUpdateRequired = True
				End If
			Catch ex As Exception
				EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
			End Try
		End If

		If GlobalSettings.UserOptions.QuaviLiaWSInterfaceEnabled("") Then
			Try
				If IsFieldModified("LastName") OrElse IsFieldModified("FirstName") OrElse IsFieldModified("MiddleName") OrElse IsFieldModified("PIN") OrElse IsFieldModified("Location1") OrElse IsFieldModified("Location2") OrElse IsFieldModified("Location3") OrElse IsFieldModified("Location4") Then
					_QuaviLiaExportRequired = True
				End If
			Catch ex As Exception
				EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
			End Try
		End If

		If GlobalSettings.UserOptions.ComAppDebitWSInterfaceEnabled("") Then
			Try
				If IsFieldModified("LastName") OrElse IsFieldModified("FirstName") OrElse IsFieldModified("MiddleName") OrElse IsFieldModified("PIN") OrElse IsFieldModified("Location1") OrElse IsFieldModified("Location2") OrElse IsFieldModified("Location3") OrElse IsFieldModified("Location4") Then
					_ComAppDebitExportRequired = True
				End If
			Catch ex As Exception
				EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
			End Try
		End If

		If GlobalSettings.UserOptions.HomeWAVDebitTimeTransfersEnabled("") Then
			Try
				If IsFieldModified("LastName") OrElse IsFieldModified("FirstName") OrElse IsFieldModified("MiddleName") OrElse IsFieldModified("SurName") OrElse IsFieldModified("PIN") OrElse IsFieldModified("Location1") OrElse IsFieldModified("Location2") OrElse IsFieldModified("Location3") OrElse IsFieldModified("Location4") Then
					_HomeWAVDebitExportRequired = True
				End If
			Catch ex As Exception
				EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
			End Try
		End If

		If GlobalSettings.UserOptions.CSGDebitInterfaceEnabled("") Then
			Try
				' This interface also watches IsActive and Birthday, which the other interfaces do
				' not check.
				If IsFieldModified("IsActive") OrElse IsFieldModified("FirstName") OrElse IsFieldModified("LastName") OrElse IsFieldModified("PIN") OrElse IsFieldModified("Birthday") OrElse
						IsFieldModified("Location1") OrElse IsFieldModified("Location2") OrElse IsFieldModified("Location3") OrElse IsFieldModified("Location4") Then
					_CSGDebitExportRequired = True
				End If
			Catch ex As Exception
				EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)
			End Try
		End If


		' When any location changes on a row that has saved values, the old locations are copied
		' into _TempEntity and _LocationChangedDeletePreorders is set. The preorders can then be
		' found by the location the entity had before.
		If GlobalSettings.UserOptions.DeletePreorderOnCustomerChange("") Then
			Try
				If IsFieldModified("Location1") OrElse IsFieldModified("Location2") OrElse IsFieldModified("Location3") OrElse IsFieldModified("Location4") Then
					If _row.HasVersion(DataRowVersion.Original) Then
						_TempEntity = New FinancialEntity()
						_TempEntity.Location1 = _row("Location1", DataRowVersion.Original)
						_TempEntity.Location2 = _row("Location2", DataRowVersion.Original)
						_TempEntity.Location3 = _row("Location3", DataRowVersion.Original)
						_TempEntity.Location4 = _row("Location4", DataRowVersion.Original)
						_LocationChangedDeletePreorders = True
					End If
				End If
			Catch ex As Exception
				EventLogEntry(Me.GetType, ex.Message, EventLogType.Error)

			End Try
		End If

		' For residents, a web status update with False (not a new entity) is sent only when
		' NeedsServiceUpload is set and web exports are on.
		If Me.EntityGroup = EntityGroupEnum.Resident AndAlso GlobalSettings.UserOptions.ResidentXMLExportEnabled("") AndAlso Me.NeedsServiceUpload Then
			If GlobalSettings.UserOptions.WebExportsEnabled("") Then UpdateWebResidentStatus(False)
		End If

	End Function

	''' <summary>
	''' Writes an entity history row and keeps the per diem records in step with PerDiemCustomerID.
	''' With NewEntity True, every history flag is set and the per diem branch always runs.
	''' </summary>
	Private Function UpdateChangeLog(ByVal NewEntity As Boolean)

		If GlobalSettings.UserOptions.EnableEntityHistory("") Then
			If LocationChanged() Or _
			SSNChanged() Or
			PerDiemChanged() Or
			PinChanged() Or
			NewEntity Then
				Dim ehl As New EntityHistoryList
				Dim eh As EntityHistory = ehl.NewEntityHistory
				eh.EntityID = Me.EntityID
				eh.Location1 = Me.Location1()
				eh.Location2 = Me.Location2()
				eh.Location3 = Me.Location3()
				eh.Location4 = Me.Location4()
				eh.SSN = Me.ResidentIDString()
				eh.PerDiemCustomerID = Me.PerDiemCustomerID
				eh.Pin = Me.PhonePassword()
				' Each flag records which kind of change produced the row; a new entity has all
				' four set.
				If LocationChanged() Or NewEntity Then eh.IsLocationChange = True
				If SSNChanged() Or NewEntity Then eh.IsIDChange = True
				If PerDiemChanged() Or NewEntity Then eh.IsPerDiemChange = True
				If PinChanged() Or NewEntity Then eh.IsPinChange = True
				eh.DBNew()
			End If
		End If

		' Entity per diem
		If PerDiemChanged() Or NewEntity Then

			' Get existing record.
			Dim limit As Integer
			Dim pdc As PerDiem
			Dim dl As New PerDiemList
			Dim wasclosed As Boolean = False
			' Only the first open per diem record found for this entity is closed.
			dl.DBFind(True, PerDiemList.DBFindEnum.OpenByEntityID, Me.EntityID())
			If dl.Count > 0 Then

				' Close last per diem
				pdc = dl.Item(0)
				pdc.UserIDClose = CInt(GlobalSettings.CurrentUser.UserID)

				' lets see if there is a DB setting for how to close
				Dim pdt As New CustomerDetailList()

				pdt.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, pdc.PerDiemEntityID)
				Dim pdtc As CustomerDetail
				If pdt.Count > 0 Then
					pdtc = pdt.Item(0)
				Else
					pdtc = Nothing
				End If

				' With no customer detail, or PerdiemType 0, the PerDiemChargeEndDate option
				' decides the end date. PerdiemType 1 always ends today, and any other type ends
				' yesterday. wasclosed is set True only when the end date is today.
				If pdtc Is Nothing OrElse pdtc.PerdiemType = 0 Then ' do the current setting
					If GlobalSettings.UserOptions.PerDiemChargeEndDate("") Then
						pdc.DateEnd = modMisc.DateToday()
						wasclosed = True
					Else
						pdc.DateEnd = modMisc.DateToday.Subtract(New TimeSpan(1, 0, 0, 0))
					End If
				ElseIf pdtc.PerdiemType = 1 Then
					pdc.DateEnd = modMisc.DateToday()
					wasclosed = True
				Else
					pdc.DateEnd = modMisc.DateToday.Subtract(New TimeSpan(1, 0, 0, 0))
				End If

				pdc.IsClosed = True
				pdc.DateClosed = modMisc.DateNow()
				' Example: a record started today and closed with an end date of yesterday has a
				' start after its end. It is deleted rather than closed, so no days are charged.
				If pdc.DateStart > pdc.DateEnd Then
					pdc.Delete()
				Else
					' A self-funded per diem (PerDiemEntityID equal to this entity) with a
					' positive PerDiemSelfRate is billed to the PerDiemSelfFundID entity. Example:
					' 5 days charged at a rate of 300 bills 1500.
					If pdc.PerDiemEntityID = Me.EntityID AndAlso GlobalSettings.UserOptions.PerDiemSelfRate("") > 0 Then
						Dim sl As New FinancialEntityList
						sl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.PerDiemSelfFundID(""))
						If sl.Count > 0 Then
							limit = pdc.GetDaysCharged
							BillInternal(Nothing, sl.Item(0), CLng(limit * GlobalSettings.UserOptions.PerDiemSelfRate("")), "Per Diem Invoicing on Release", Transaction.BillTypeEnum.SalesFees, GlobalSettings.CashDrawer.BankAccountID, 0, DateNow, DateNow, "", 0, 0, 0, False, 0, False, False, Nothing, 0, 0)
						End If
					End If
				End If
				' DBUpdate runs in both branches, so the deleted record goes through it as well.
				pdc.DBUpdate()
			End If

			' The ID number is the EntityID
			If Me.PerDiemCustomerID > 0 Then
				dl.Clear()
				pdc = dl.NewPerDiem
				' If the old record ended today, the new one starts tomorrow so the two never
				' share a day. Otherwise the old one ended yesterday, and the new one starts
				' today.
				If wasclosed = False Then
					pdc.DateStart = DateToday()
				Else
					pdc.DateStart = DateToday.AddDays(1)
				End If
				pdc.UserIDOpen = CInt(GlobalSettings.CurrentUser.UserID)
				pdc.DateOpened = modMisc.DateNow()
				pdc.IsClosed = False
				pdc.EntityID = CInt(Me.EntityID())
				pdc.PerDiemEntityID = Me.PerDiemCustomerID
				pdc.DBNew()
			End If
		End If

	End Function

	''' <summary>
	''' Returns True only when the row has a saved Original version and its SSNString differs from
	''' Current. A newly added row therefore always reports False.
	''' </summary>
	Private Function SSNChanged() As Boolean
		Dim ssnmodified As Boolean = False
		If _row.HasVersion(DataRowVersion.Original) Then
			If CStr(_row("SSNString", DataRowVersion.Original)) <> CStr(_row("SSNString", DataRowVersion.Current)) Then
				ssnmodified = True
			End If
		End If
		Return ssnmodified
	End Function

	''' <summary>
	''' Same Original-versus-Current comparison for PerDiemCustomerID, converted to Integer before
	''' comparing; False for a row without an Original version.
	''' </summary>
	Private Function PerDiemChanged() As Boolean
		Dim pdchanged As Boolean = False
		If _row.HasVersion(DataRowVersion.Original) Then
			If CInt(_row("PerDiemCustomerID", DataRowVersion.Original)) <> CInt(_row("PerDiemCustomerID", DataRowVersion.Current)) Then
				pdchanged = True
			End If
		End If
		Return pdchanged
	End Function

	''' <summary>
	''' Same comparison for the Pin column, converted to Integer, so values that convert to the same
	''' number are treated as unchanged.
	''' </summary>
	Private Function PinChanged() As Boolean
		Dim pinmodified As Boolean = False
		If _row.HasVersion(DataRowVersion.Original) Then
			If CInt(_row("Pin", DataRowVersion.Original)) <> CInt(_row("Pin", DataRowVersion.Current)) Then
				pinmodified = True
			End If
		End If
		Return pinmodified
	End Function

#End Region

End Class
