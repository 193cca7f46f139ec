' Wraps the entity's data row (_row) in typed properties, some of which validate input or derive a
' value, such as the age computed from the birthday. A calling restriction is cached with a
' timestamp and refreshed after five minutes. Releases are tracked in two places that must stay in
' step: EntityRelease records in the database, and the process-wide
' GlobalSettings.EntityReleasesBeingReleased hashtable, which maps EntityReleaseID to EntityID.
' Callers go through BeginRelease, then UpdateReleaseStatus, then EndRelease;
' duplicate-transaction protection follows the same pattern with BeginDupeProtection,
' UpdateProtectionStatus and EndProtection over TransactionDupeProtection records.
' DBNewInsertEntityID inserts the row with an explicit EntityID, and the OpenEntity overloads fill
' in defaults before delegating.
Option Explicit On

Partial Public Class FinancialEntity
	Inherits TableBase
	Implements ISecurityItem

	Public Property BookInDate() As Date
		Get
			Return _row.BookInDate
		End Get
		Set(ByVal Value As Date)
			' A value outside this window is dropped without any error, so the row keeps its
			' earlier BookInDate and the caller is not told.
			If Value >= "1/1/1800" And Value < "1/1/2050" Then
				'DateTime does not allow dates outside the 1800's to 2050
				_row.BookInDate = Value
			End If
		End Set
	End Property
	Public ReadOnly Property Age() As Integer
		Get
			Dim B As Integer
			Dim tmpDate As Date

			' DateDiff with DateInterval.Year counts calendar-year boundaries only, so a birthday
			' of 15 Oct 1990 checked on 1 Jun 2024 gives 34 here, before the correction below.
			B = Math.Abs(DateDiff(DateInterval.Year, _row.Birthday, DateToday))

			'DateDiff will return 1 year even if the persons birthday
			'is later in the year.  Don't want that
			Try
				' This builds this year's birthday to compare against today. A 29 February
				' birthday moves to 1 March in a non-leap year, so the person ages on 1 March.
				If _row.Birthday.Month = 2 And _row.Birthday.Day = 29 Then
					'It's a leap year
					If Date.IsLeapYear(DateToday().Year) Then
						tmpDate = New Date(DateToday().Year, _row.Birthday.Month, _row.Birthday.Day)
					Else
						tmpDate = New Date(DateToday().Year, 3, 1)
					End If
				Else
					tmpDate = New Date(DateToday().Year, _row.Birthday.Month, _row.Birthday.Day)
				End If
			Catch ex As Exception
				' If the date cannot be built, 1 January is used instead; it is never after today,
				' so no year is taken off.
				tmpDate = New Date(DateToday().Year, 1, 1)
			End Try
			' Continuing the example, 15 Oct 2024 is after 1 Jun 2024, so 34 becomes 33, the
			' completed years.
			If tmpDate > DateToday() Then
				B = B - 1
			End If

			Return B
		End Get
	End Property
	Public Property PrivilegeLevel() As Long
		Get
			Return _row.PrivilegeLevel
		End Get
		Set(ByVal Value As Long)
			_row.PrivilegeLevel = Value
		End Set
	End Property
	Public ReadOnly Property SoundexLastName() As String
		Get
			Return _row.SoundexLastName
		End Get
	End Property
	Public ReadOnly Property LedgerReference() As Integer
		Get
			Return _row.LedgerReference
		End Get
	End Property
	Public Property SavingsEnabled As Boolean
		Get
			Return _row.SavingsEnabled
		End Get
		Set(Value As Boolean)
			_row.SavingsEnabled = Value
		End Set
	End Property
	Public Property PerDiemCustomerID() As Integer
		Get
			Return _row.PerDiemCustomerID
		End Get
		Set(Value As Integer)
			' Zero is accepted; only negative IDs are rejected.
			If Value >= 0 Then
				_row.PerDiemCustomerID = Value
			Else
				Throw New ArgumentException("Per Diem Customer ID cannot be negative.")
			End If
		End Set
	End Property

	Public Property PhonePassword() As Integer
		Get
			Return _row.PIN
		End Get
		Set(Value As Integer)
			' This property is stored in the PIN column; zero is allowed and negatives throw
			' before the row is touched.
			If Value >= 0 Then
				_row.PIN = Value
			Else
				Throw New ArgumentException("PhonePassword cannot be negative.")
			End If
		End Set
	End Property

	Public Property AllowMedSavingsBillCollect() As Boolean
		Get
			Return _row.AllowMedSavingsBillCollect
		End Get
		Set(ByVal Value As Boolean)
			_row.AllowMedSavingsBillCollect = Value
		End Set
	End Property

	Public Property CollectOnlyWhileClosed() As Boolean
		Get
			Return _row.CollectOnlyWhileClosed
		End Get
		Set(ByVal Value As Boolean)
			_row.CollectOnlyWhileClosed = Value
		End Set
	End Property

	Public Function GetCallingRestriction() As Restriction
		' The cached restriction counts as stale once its timestamp is more than five minutes old,
		' and UpdateCallingRestriction runs before the field is returned.
		If _CallingRestrictionDateSet < DateNow.AddMinutes(-5) Then
			UpdateCallingRestriction()
		End If
		Return _CallingRestriction
	End Function

	Public Sub SetCallingRestriction(Value As Restriction)
		' The value is stamped with the current time, so calls to GetCallingRestriction within the
		' next five minutes return it without a refresh.
		_CallingRestriction = Value
		_CallingRestrictionDateSet = DateNow()
	End Sub

	Public Function GetCallingRestrictionDateSet() As Date
		Return _CallingRestrictionDateSet
	End Function

	' Tests the Global Dictionary containing residents in the process
	'  of being released by this release in case their in the midst
	'  of an import.
	Public Function IsReleasing() As Boolean
		' If the in-memory hashtable has no entry, the database is the fallback. The first
		' EntityRelease record for the entity counts as releasing while its step is neither
		' ReleaseFinished nor ErrorReleasing. With no record the local stays Nothing and the
		' result is False.
		Dim CheckDB As Boolean = False
		' The hashtable is keyed by EntityReleaseID, so finding an entity means a linear search of
		' its values.
		If Not Globals.GlobalSettings.EntityReleasesBeingReleased.ContainsValue(CInt(EntityID)) Then
			Dim myRelease As EntityReleaseList
			myRelease = New EntityReleaseList
			myRelease.DBFind(EntityReleaseList.DBFindEnum.ByEntityID, EntityID)

			Dim MyEntityRelease As EntityRelease

			If myRelease IsNot Nothing AndAlso
			  myRelease.Count > 0 Then
				MyEntityRelease = myRelease.Item(0)
			End If

			If MyEntityRelease IsNot Nothing AndAlso
			  MyEntityRelease.ReleaseStep <> EntityRelease.ReleaseSteps.ReleaseFinished AndAlso
			  MyEntityRelease.ReleaseStep <> EntityRelease.ReleaseSteps.ErrorReleasing Then
				CheckDB = True
			End If
		Else
			CheckDB = True
		End If

		Return CheckDB
	End Function
#Region "Entity Release"
	Public Function BeginRelease() As Boolean
		' This overload starts the release as a Normal station type.
		Return BeginRelease(EntityRelease.StationTypeEnum.Normal)
	End Function
	Public Function BeginRelease(ByVal StationType As EntityRelease.StationTypeEnum) As Boolean
		' If this process already has the entity registered, nothing is read or written, and True
		' is returned as if the release had just begun.
		If Not Globals.GlobalSettings.EntityReleasesBeingReleased.ContainsValue(CInt(EntityID)) Then
			Try
				Dim myRelease As New EntityReleaseList
				myRelease.DBFind(EntityReleaseList.DBFindEnum.ByEntityID, EntityID)
				Dim MyEntityRelease As EntityRelease
				' The release record is reused when one exists, so each entity keeps a single
				' EntityRelease row that is reset for every new release.
				If myRelease IsNot Nothing AndAlso
				  myRelease.Count = 0 Then
					MyEntityRelease = New EntityRelease
				Else
					MyEntityRelease = myRelease.Item(0)
				End If
				' The release goes ahead when the record is new, finished or errored. An existing
				' record still at an intermediate step, for example BeginRelease, gives Not(True
				' AndAlso True) = False and is not ErrorReleasing, so the Else returns False.
				If Not (Not MyEntityRelease.IsNew AndAlso
				  MyEntityRelease.ReleaseStep <> EntityRelease.ReleaseSteps.ReleaseFinished) OrElse
				  MyEntityRelease.ReleaseStep = EntityRelease.ReleaseSteps.ErrorReleasing Then
					'Must've crashed earlier on this release, so
					' begin it over again
				Else
					Return False
				End If
				' Every field is rewritten so a reused record carries this station, user, station
				' type and time, not those of the earlier release.
				MyEntityRelease.EntityID = EntityID
				MyEntityRelease.ReleaseStep = EntityRelease.ReleaseSteps.BeginRelease
				MyEntityRelease.LastUpdated = Date.Now
				MyEntityRelease.StationID = Globals.GlobalSettings.Station.StationID
				MyEntityRelease.StationType = StationType
				MyEntityRelease.UserID = Globals.GlobalSettings.CurrentUser.UserID
				If MyEntityRelease.IsNew Then
					MyEntityRelease.DBNew()
				Else
					MyEntityRelease.DBUpdate()
				End If
				' The release is registered only after the save, so the key is the EntityReleaseID
				' the record holds after DBNew or DBUpdate. Until this line runs, IsReleasing and
				' UpdateReleaseStatus do not see this release in memory.
				If Not Globals.GlobalSettings.EntityReleasesBeingReleased.ContainsKey(MyEntityRelease.EntityReleaseID) Then
					Globals.GlobalSettings.EntityReleasesBeingReleased.Add(MyEntityRelease.EntityReleaseID, MyEntityRelease.EntityID)
				End If
			Catch ex As Exception
				' Any failure during lookup or save reports False, just like a release blocked by
				' another in progress. A failure before registration leaves the hashtable
				' unchanged.
				Return False
			End Try
		End If

		Return True
	End Function
	Public Sub UpdateReleaseStatus(ByVal Status As EntityRelease.ReleaseSteps)
		' Unlike EndRelease, which quietly returns, this throws when the entity was not registered
		' by BeginRelease in this process.
		If Not Globals.GlobalSettings.EntityReleasesBeingReleased.ContainsValue(CInt(EntityID)) Then
			Throw New Exception("Resident is not being released")
		End If

		Dim MyRelease As New EntityReleaseList
		Dim MyEntityRelease As EntityRelease

		MyRelease.DBFind(EntityReleaseList.DBFindEnum.ByEntityID, EntityID)

		' The database is updated only when exactly one record matches. With zero or several, the
		' status is not saved and MyEntityRelease stays Nothing.
		If MyRelease.Count = 1 Then
			MyEntityRelease = MyRelease.Item(0)
			MyEntityRelease.ReleaseStep = Status
			MyEntityRelease.LastUpdated = Date.Now
			MyEntityRelease.DBUpdate()
		End If

		' Only the two terminal steps unregister the entity. Intermediate steps keep it in the
		' hashtable so later updates and EndRelease still find it.
		If Status = EntityRelease.ReleaseSteps.ErrorReleasing OrElse
		  Status = EntityRelease.ReleaseSteps.ReleaseFinished Then
			If MyEntityRelease IsNot Nothing Then
				Globals.GlobalSettings.EntityReleasesBeingReleased.Remove(MyEntityRelease.EntityReleaseID)
			Else
				' Without a single record the EntityReleaseID is unknown, so every entry whose
				' value is this entity ID is removed instead.
				RemoveReleasingEntity(Globals.GlobalSettings.EntityReleasesBeingReleased, CInt(EntityID))
			End If
		End If
	End Sub
	' Removes every entry in the releasing dictionary whose value is the given entity ID.
	Private Shared Sub RemoveReleasingEntity(ByVal Releasing As Hashtable, ByVal EntityID As Integer)
		' Keys are gathered first and removed afterwards because removing from a Hashtable while
		' enumerating it invalidates the enumerator and throws.
		Dim Keys As New ArrayList
		For Each Entry As DictionaryEntry In Releasing
			If CInt(Entry.Value) = EntityID Then Keys.Add(Entry.Key)
		Next
		For Each Key As Object In Keys
			Releasing.Remove(Key)
		Next
	End Sub
	Public Sub EndRelease(ByVal HasErrors As Boolean, ByVal strErrors As String)
		' An entity that is not registered makes this a no-op, so EndRelease can be called after a
		' BeginRelease that failed or returned early.
		If Not Globals.GlobalSettings.EntityReleasesBeingReleased.ContainsValue(CInt(EntityID)) Then
			Exit Sub
		End If

		' Either branch ends in a terminal step, so UpdateReleaseStatus also drops the entity from
		' the hashtable. Only the error branch writes strErrors to the event log.
		If HasErrors Then
			UpdateReleaseStatus(EntityRelease.ReleaseSteps.ErrorReleasing)
			EventLogEntry(Me.GetType(), strErrors, EventLogType.Error)
		Else
			UpdateReleaseStatus(EntityRelease.ReleaseSteps.ReleaseFinished)
		End If
	End Sub
#End Region
#Region "Dupe Protection"
	Public Function BeginDupeProtection(ByVal SecEntityID As Integer, ByVal ThirdEntityID As Integer, ByVal TransType As Transaction.TransactionType, ByVal TransSubType As Integer) As Boolean
		' Transactions that ValidForProtection rejects skip all bookkeeping and report True. The
		' matching Update and End calls also skip them, so the three stay consistent for the same
		' arguments.
		If TransactionDupeProtection.ValidForProtection(EntityID, SecEntityID, ThirdEntityID, TransType, TransSubType) Then
			Try
				Dim myProtectionList As New TransactionDupeProtectionList
				' The record is found by all five keys (entity, secondary and third entity, type
				' and subtype), so each combination has its own protection row, reused when it
				' exists.
				myProtectionList.DBFind(True,
														TransactionDupeProtectionList.DBFindMultiEnum.DupeProtectionForInmateAndTransactionType,
														EntityID, SecEntityID, ThirdEntityID, CInt(TransType), TransSubType)
				Dim MyProtection As TransactionDupeProtection
				If IsNothing(myProtectionList) OrElse
					myProtectionList.Count = 0 Then
					MyProtection = New TransactionDupeProtection
				Else
					MyProtection = myProtectionList.Item(0)
				End If
				' This uses the same gate as BeginRelease: new, finished or errored records may
				' start again. A record left at any other step blocks the transaction.
				If Not (Not MyProtection.IsNew AndAlso
					 MyProtection.StepStatus <> TransactionDupeProtection.StepStatuEnum.FinishTransaction) OrElse
					 MyProtection.StepStatus = TransactionDupeProtection.StepStatuEnum.ErrorTransaction Then
					'Must've crashed earlier on this transaction
				Else
					' This throw is inside the Try, so the Catch below intercepts it, writes the
					' debug line and throws a new TransactionProtectedException with the same
					' arguments.
					Throw New TransactionProtectedException(EntityID, SecEntityID, ThirdEntityID, TransType, TransSubType, True)
				End If
				MyProtection.EntityID = EntityID
				MyProtection.SecEntityID = SecEntityID
				MyProtection.ThirdEntityID = ThirdEntityID
				MyProtection.TransactionType = TransType
				MyProtection.TransactionSubType = TransSubType
				' This writes only the database record. UpdateProtectionStatus looks the
				' protection up in GlobalSettings.DuplicateTransProtections, not in the database.
				MyProtection.StepStatus = TransactionDupeProtection.StepStatuEnum.BeginTransaction
				If MyProtection.IsNew Then
					MyProtection.DBNew()
				Else
					MyProtection.DBUpdate()
				End If

				Return True

			Catch ex As Exception
				Debug.WriteLine(String.Format("Lockdown: BeginDupeProtection - EntityID {0}; SecEntityID {1}; ThirdEntityID {2}; TransType {3}; TransSubType {4}", EntityID, SecEntityID, ThirdEntityID, TransType, TransSubType))
				' Every failure, whether a blocked duplicate or a database error, reaches the
				' caller as TransactionProtectedException, so this function never returns False.
				Throw New TransactionProtectedException(EntityID, SecEntityID, ThirdEntityID, TransType, TransSubType, True)
			End Try
		Else 'If ValidDupeProtection Then
			'The transaction isn't valid for protection reasons
			Return True
		End If 'If ValidDupeProtection Then
	End Function
	Public Sub UpdateProtectionStatus(ByVal Status As TransactionDupeProtection.StepStatuEnum, ByVal SecEntityID As Integer, ByVal ThirdEntityID As Integer, ByVal TransType As Transaction.TransactionType, ByVal TransSubType As Integer)
		If TransactionDupeProtection.ValidForProtection(EntityID, SecEntityID, ThirdEntityID, TransType, TransSubType) Then
			Dim MyProtection As TransactionDupeProtection

			' The lookup uses only the in-memory list. A protection that is not in the list
			' throws, unlike EndProtection, which also searches the database.
			MyProtection = Globals.GlobalSettings.DuplicateTransProtections.FindMulti(EntityID, SecEntityID, ThirdEntityID, TransType, TransSubType)

			If Not IsNothing(MyProtection) Then
				UpdateProtectionStatus(MyProtection, Status)
			Else
				Throw New TransactionProtectedException(EntityID, SecEntityID, ThirdEntityID, TransType, TransSubType, False)
			End If
		End If
	End Sub
	Public Sub UpdateProtectionStatus(ByVal DupeProtection As TransactionDupeProtection, ByVal Status As TransactionDupeProtection.StepStatuEnum)

		' The status is saved before the list entry is removed. If DBUpdate throws, the protection
		' stays in GlobalSettings.DuplicateTransProtections.
		DupeProtection.StepStatus = Status
		DupeProtection.DBUpdate()
		' Only terminal statuses drop the record from the shared list; intermediate steps leave it
		' there for later updates.
		If Status = TransactionDupeProtection.StepStatuEnum.FinishTransaction OrElse
			Status = TransactionDupeProtection.StepStatuEnum.ErrorTransaction Then
			Globals.GlobalSettings.DuplicateTransProtections.Remove(DupeProtection)
		End If

	End Sub
	Public Sub EndProtection(ByVal SecEntityID As Integer, ByVal ThirdEntityID As Integer, ByVal TransType As Transaction.TransactionType, ByVal TransSubType As Integer, ByVal HasErrors As Boolean, ByVal strErrors As String)
		If TransactionDupeProtection.ValidForProtection(EntityID, SecEntityID, ThirdEntityID, TransType, TransSubType) Then
			Dim MyProtection As TransactionDupeProtection

			MyProtection = Globals.GlobalSettings.DuplicateTransProtections.FindMulti(EntityID, SecEntityID, ThirdEntityID, TransType, TransSubType)
			' As a fallback, all pending protections are loaded from the database and searched
			' with the same five keys. This lets a transaction be closed even when the in-memory
			' list has lost it.
			If IsNothing(MyProtection) Then
				Dim MyPendingProtections As New TransactionDupeProtectionList
				MyPendingProtections.DBFind(True,
																		TransactionDupeProtectionList.DbFindEnum.ByAllPendingProtections, 0)
				MyProtection = MyPendingProtections.FindMulti(EntityID, SecEntityID, ThirdEntityID, TransType, TransSubType)
			End If
			If IsNothing(MyProtection) Then
				Throw New TransactionProtectedException(EntityID, SecEntityID, ThirdEntityID, TransType, TransSubType, False)
			End If

			' The record is passed to the overload below, which sets a terminal status and so
			' removes it from the shared list if present.
			EndProtection(MyProtection, HasErrors, strErrors)
		End If 'If ValidDupeProtection Then
	End Sub
	Public Sub EndProtection(ByVal DupeProtection As TransactionDupeProtection, ByVal HasErrors As Boolean, ByVal strErrors As String)
		' The error branch saves ErrorTransaction and logs strErrors; otherwise FinishTransaction
		' is saved. Either one lets BeginDupeProtection run the same combination again.
		If HasErrors Then
			UpdateProtectionStatus(DupeProtection, TransactionDupeProtection.StepStatuEnum.ErrorTransaction)
			EventLogEntry(Me.GetType(), strErrors, EventLogType.Error)
		Else
			UpdateProtectionStatus(DupeProtection, TransactionDupeProtection.StepStatuEnum.FinishTransaction)
		End If
	End Sub

#End Region

	Public Sub CopyAllFieldsFromEntity(ByVal Entity As FinancialEntity)
		Dim X As Integer = 0

		' Columns are copied by position, so both rows must come from tables with the same column
		' order. X advances for skipped columns too, keeping it equal to the current column's
		' index.
		With _row
			For Each Col As DataColumn In .Table.Columns
				' The key and version of this entity are kept, so the result is a copy of the
				' other entity's data under this entity's identity.
				If Col.ColumnName <> "EntityID" And Col.ColumnName <> "EntityVersion" Then
					.Item(X) = Entity._row.Item(X)
				End If
				X += 1
			Next
		End With
	End Sub

	Public Sub DBNewInsertEntityID()
		Dim Insert As SqlClient.SqlCommand
		' The adapter's own insert command is saved here so the Finally block can put it back
		' after the temporary command is used.
		Insert = Globals.GlobalSettings.Database.TableAdapters("Entities").DataAdapter.InsertCommand

		Try
			' SQL Server applies IDENTITY_INSERT per session, so it affects the insert only if
			' SQLNonQuery uses the same session as Icmd. The OFF in the Finally block is needed
			' because only one table per session may have it on.
			Globals.GlobalSettings.Database.SQLNonQuery("SET IDENTITY_INSERT entities ON", True)

			' The DataTable normally treats EntityID as an autoincrement read-only key. Both flags
			' are lifted so the caller's EntityID stays in the row and is sent as @EntityID.
			DataRow.Table.Columns("EntityID").ReadOnly = False
			DataRow.Table.Columns("EntityID").AutoIncrement = False

			Dim Icmd As New SqlClient.SqlCommand
			Icmd.CommandType = CommandType.Text
			' Icmd borrows the original command's connection and transaction so the insert runs in
			' the same context DBNew would normally use.
			Icmd.Connection = Insert.Connection
			Icmd.Transaction = Insert.Transaction
			'Entities
			Icmd.CommandText = "INSERT INTO Entities(EntityID, Name, SSN, SSNString, BookingID, IsActive, DateOpened, DateClosed, Comment, FirstName, MiddleName, LastName, SurName, Location1, Location2, Location3, Location4, Race, Birthday, Gender, SoundexLastName, EntityGroup, LedgerReference, CheckPayTo, CollectPercent, CollectPriority, CashOnlySales, PrivilegeLevel, EthnicCode, DetailID, SavingsEnabled, PerDiemCustomerID, BookInDate, PIN, SSNPrefix, CollectSalesTax, SalesTaxPercent, SalesTaxInPrice, CollectPercentInit, MergeEntityID, IsBondFund, DebtWriteOffDays, TaxCollectionFundID, BankAccountID, MinDiscretionaryBalance, AllowedUserID, SocialSecurityID, DOCNumber, DriversLicense, IndividualBondSweepChecks, EntitySubGroup, PhotoFile, AllowNegativeBalance, MinimumShippingBalance) VALUES (@EntityID, @Name, @SSN, @SSNString, @BookingID, @IsActive, @DateOpened, @DateClosed, @Comment, @FirstName, @MiddleName, @LastName, @SurName, @Location1, @Location2, @Location3, @Location4, @Race, @Birthday, @Gender, @SoundexLastName, @EntityGroup, @LedgerReference, @CheckPayTo, @CollectPercent, @CollectPriority, @CashOnlySales, @PrivilegeLevel, @EthnicCode, @DetailID, @SavingsEnabled, @PerDiemCustomerID, @BookInDate, @PIN, @SSNPrefix, @CollectSalesTax, @SalesTaxPercent, @SalesTaxInPrice, @CollectPercentInit, @MergeEntityID, @IsBondFund, @DebtWriteOffDays, @TaxCollectionFundID, @BankAccountID, @MinDiscretionaryBalance, @AllowedUserID, @SocialSecurityID, @DOCNumber, @DriversLicense, @IndividualBondSweepChecks, @EntitySubGroup, @PhotoFile, @AllowNegativeBalance, @MinimumShippingBalance); SELECT EntityID, Name, SSN, SSNString, BookingID, IsActive, DateOpened, DateClosed, Comment, FirstName, MiddleName, LastName, SurName, Location1, Location2, Location3, Location4, Race, Birthday, Gender, SoundexLastName, EntityGroup, LedgerReference, CheckPayTo, CollectPercent, CollectPriority, CashOnlySales, PrivilegeLevel, EthnicCode, DetailID, SavingsEnabled, PerDiemCustomerID, BookInDate, PIN, SSNPrefix, CollectSalesTax, SalesTaxPercent, SalesTaxInPrice, CollectPercentInit, MergeEntityID, IsBondFund, DebtWriteOffDays, TaxCollectionFundID, BankAccountID, MinDiscretionaryBalance, AllowedUserID, SocialSecurityID, DOCNumber, DriversLicense, IndividualBondSweepChecks, EntitySubGroup, PhotoFile, AllowNegativeBalance, MinimumShippingBalance FROM Entities WHERE (EntityID = @EntityID)"
			' Each parameter names its source column, so values are taken from the DataRow when
			' the adapter runs. SqlClient binds by name, so adding @EntityID last does not matter.
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@Name", SqlDbType.VarChar, 50, "Name"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@SSN", SqlDbType.BigInt, 8, "SSN"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@SSNString", SqlDbType.VarChar, 32, "SSNString"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@BookingID", SqlDbType.VarChar, 20, "BookingID"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@IsActive", SqlDbType.Bit, 1, "IsActive"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@DateOpened", SqlDbType.DateTime, 8, "DateOpened"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@DateClosed", SqlDbType.DateTime, 8, "DateClosed"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@Comment", SqlDbType.VarChar, 2000, "Comment"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@FirstName", SqlDbType.VarChar, 50, "FirstName"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@MiddleName", SqlDbType.VarChar, 50, "MiddleName"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@LastName", SqlDbType.VarChar, 50, "LastName"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@SurName", SqlDbType.VarChar, 50, "SurName"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@Location1", SqlDbType.VarChar, 100, "Location1"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@Location2", SqlDbType.VarChar, 100, "Location2"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@Location3", SqlDbType.VarChar, 100, "Location3"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@Location4", SqlDbType.VarChar, 100, "Location4"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@Race", SqlDbType.VarChar, 20, "Race"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@Birthday", SqlDbType.DateTime, 8, "Birthday"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@Gender", SqlDbType.VarChar, 1, "Gender"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@SoundexLastName", SqlDbType.VarChar, 10, "SoundexLastName"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@EntityGroup", SqlDbType.Int, 4, "EntityGroup"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@LedgerReference", SqlDbType.Int, 4, "LedgerReference"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@CheckPayTo", SqlDbType.VarChar, 50, "CheckPayTo"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@CollectPercent", SqlDbType.Int, 4, "CollectPercent"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@CollectPriority", SqlDbType.Int, 4, "CollectPriority"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@CashOnlySales", SqlDbType.Bit, 1, "CashOnlySales"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@PrivilegeLevel", SqlDbType.Int, 4, "PrivilegeLevel"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@EthnicCode", SqlDbType.Int, 4, "EthnicCode"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@DetailID", SqlDbType.Int, 4, "DetailID"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@SavingsEnabled", SqlDbType.Bit, 1, "SavingsEnabled"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@PerDiemCustomerID", SqlDbType.Int, 4, "PerDiemCustomerID"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@BookInDate", SqlDbType.DateTime, 8, "BookInDate"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@PIN", SqlDbType.Int, 4, "PIN"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@SSNPrefix", SqlDbType.VarChar, 20, "SSNPrefix"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@CollectSalesTax", SqlDbType.Bit, 1, "CollectSalesTax"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@SalesTaxPercent", SqlDbType.Int, 4, "SalesTaxPercent"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@SalesTaxInPrice", SqlDbType.Bit, 1, "SalesTaxInPrice"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@CollectPercentInit", SqlDbType.Int, 4, "CollectPercentInit"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@MergeEntityID", SqlDbType.Int, 4, "MergeEntityID"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@IsBondFund", SqlDbType.Bit, 1, "IsBondFund"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@DebtWriteOffDays", SqlDbType.Int, 4, "DebtWriteOffDays"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@TaxCollectionFundID", SqlDbType.Int, 4, "TaxCollectionFundID"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@BankAccountID", SqlDbType.Int, 4, "BankAccountID"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@MinDiscretionaryBalance", SqlDbType.Int, 4, "MinDiscretionaryBalance"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@AllowedUserID", SqlDbType.Int, 4, "AllowedUserID"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@SocialSecurityID", SqlDbType.VarChar, 20, "SocialSecurityID"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@DOCNumber", SqlDbType.VarChar, 25, "DOCNumber"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@DriversLicense", SqlDbType.VarChar, 25, "DriversLicense"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@IndividualBondSweepChecks", SqlDbType.Bit, 1, "IndividualBondSweepChecks"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@EntitySubGroup", SqlDbType.Int, 4, "EntitySubGroup"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@PhotoFile", SqlDbType.VarChar, 40, "PhotoFile"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@AllowNegativeBalance", SqlDbType.Bit, 1, "AllowNegativeBalance"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@MinimumShippingBalance", SqlDbType.Int, 4, "MinimumShippingBalance"))
			Icmd.Parameters.Add(New SqlClient.SqlParameter("@EntityID", SqlDbType.Int, 4, "EntityID"))

			' The trailing SELECT in the text returns the inserted row, which the adapter can use
			' to refresh the DataRow with the server's values.
			Globals.GlobalSettings.Database.TableAdapters("Entities").DataAdapter.InsertCommand = Icmd

			DBNew()
		Finally
			' This runs even when DBNew throws, restoring the adapter command, the column flags
			' and IDENTITY_INSERT, so later ordinary inserts get generated IDs again.
			Globals.GlobalSettings.Database.TableAdapters("Entities").DataAdapter.InsertCommand = Insert
			DataRow.Table.Columns("EntityID").ReadOnly = True
			DataRow.Table.Columns("EntityID").AutoIncrement = True
			Globals.GlobalSettings.Database.SQLNonQuery("SET IDENTITY_INSERT entities OFF", True)
		End Try
	End Sub

	Public Function OpenEntity(ByVal Database As clDatabase.Database,
			ByVal InitialAdd As Long,
			ByVal AddType As Transaction.AddTypeEnum,
			ByVal IntakeComment As String,
			Optional ByVal AdmitKit As Boolean = False,
			Optional ByVal DateWritten As Date = Nothing,
			Optional ByVal DatePosted As Date = Nothing,
			Optional ByVal GUIDReference As String = "",
			Optional ByVal ReissueNumber As Long = 0,
			Optional ByVal OrigTransactionID As Long = 0,
			Optional ByVal SecondAdmitKit As Boolean = False) As Long
		' Passes an empty AddItemNumber, and today for dates left out. All other arguments go through unchanged.
		If DateWritten = Nothing Then DateWritten = DateNow()
		' Nothing for a Date is Date.MinValue, so a caller who passes MinValue explicitly also
		' gets DateNow for either date.
		If DatePosted = Nothing Then DatePosted = DateNow()
		Return OpenEntity(Database, InitialAdd, AddType, IntakeComment, AdmitKit, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, "", SecondAdmitKit)
	End Function
	Public Function OpenEntity(ByVal Database As clDatabase.Database,
			ByVal InitialAdd As Long,
			ByVal AddType As Transaction.AddTypeEnum,
			ByVal IntakeComment As String,
			ByVal AdmitKit As Boolean,
			ByVal DateWritten As Date,
			ByVal DatePosted As Date,
			ByVal GUIDReference As String,
			ByVal ReissueNumber As Long,
			ByVal OrigTransactionID As Long,
			ByVal AddItemNumber As String,
			ByVal SecondAdmitKit As Boolean) As Long
		' Every argument is passed through unchanged, with False filling the extra Boolean
		' parameter that the longer overload takes before SecondAdmitKit.
		Return OpenEntity(Database, InitialAdd, AddType, IntakeComment, AdmitKit, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, AddItemNumber, False, SecondAdmitKit)
	End Function

End Class
