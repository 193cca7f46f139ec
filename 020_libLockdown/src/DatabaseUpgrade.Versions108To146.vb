' Runs the schema and data upgrade steps for database versions 108 through 146 as part of the
' DatabaseUpgrade class. The DataStructure steps send DDL or UPDATE text through
' Database.SQLNonQueryNoTimeout. The Data steps load business objects such as UserList,
' TransactionList and FinancialEntityList, or write registry settings, and save them back through
' their own DBUpdate or DBNew calls. Several Data steps set GlobalSettings.CurrentUser before
' working on objects and set it back to Nothing afterwards. Later steps depend on earlier ones:
' version 140 creates the internal user, which versions 142 and 144 then look up, and columns
' added in one version are changed in later versions.
Imports clDatabase
Imports System.Management
Imports System.Security.Cryptography

Imports System.Data.SqlClient

Partial Public Class DatabaseUpgrade

#Region "Version 108"

    'Set the current landavel interface to one of those that are enabled to take advantage of some conversion code
    Private Sub UpgradeVersion108Data(ByRef Database As Database)
		' Loads every user so that one with the IsAdmin flag can act as the current user while the
		' interface options are read and written.
		Dim rsUsers As New UserList
		Dim rsUser As User
		rsUsers.DBFind(UserList.DBFindEnum.AllUsers, 0)
		For Each rsUser In rsUsers
			If rsUser.IsAllowed(User.UserAccessFlag.IsAdmin) Then
				Exit For
			End If
		Next
		GlobalSettings.CurrentUser = rsUser

		' The ElseIf order is a priority list, and only the first enabled interface is chosen. If
		' none is enabled, CurrentLANDAVELInterface is left unchanged.
		If GlobalSettings.UserOptions.CashlessImportEnabled() Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.Cashless
		ElseIf GlobalSettings.UserOptions.ComnetixInterfaceEnabled Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.ComnetiX
		ElseIf GlobalSettings.UserOptions.BellavanLANDAVELImport() Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.DataNetBooking
		ElseIf GlobalSettings.UserOptions.EtsInterfaceEnabled Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.ETS
		ElseIf GlobalSettings.UserOptions.SyrevelInterfaceEnabled Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.GenericLANDAVEL1
		ElseIf GlobalSettings.UserOptions.GoldenEagleInterfaceEnabled Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.GoldenEagle
		ElseIf GlobalSettings.UserOptions.NetDataInterfaceEnabled Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.Netdata
		ElseIf GlobalSettings.UserOptions.NewWorldInterfaceEnabled Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.NewWorld
		ElseIf GlobalSettings.UserOptions.SmartInterfaceEnable Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.Smart
		ElseIf GlobalSettings.UserOptions.SouthernSoftwareInterfaceEnabled Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.SouthernSoftware
		ElseIf GlobalSettings.UserOptions.EnableSRWitsImport Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.SRWITS
		ElseIf GlobalSettings.UserOptions.SunGardOSSIInterfaceEnabled Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.SunGardOSSI
		ElseIf GlobalSettings.UserOptions.SynergisticInterfaceEnabled Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.SynergisticSoftware
		ElseIf GlobalSettings.UserOptions.PrinebexInterfaceEnabled Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.Prinebex
		ElseIf GlobalSettings.UserOptions.TiberonInterfaceEnabled Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.Tiburon
		ElseIf GlobalSettings.UserOptions.WiseInterfaceEnabled Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.Wise
		ElseIf GlobalSettings.UserOptions.WITSImportEnabled Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.WITS
		ElseIf GlobalSettings.UserOptions.WTHInterfaceEnable Then
			GlobalSettings.UserOptions.CurrentLANDAVELInterface = TFFileIOBase.Interfaces.WTH
		End If

		' Resets the global user so later steps and the running program do not carry on as the
		' admin picked for this upgrade.
		GlobalSettings.CurrentUser = Nothing
    End Sub

#End Region

#Region "Version 109"

    Private Sub UpgradeVersion109DataStructure(ByRef Database As Database)
		Dim strSQL As String

		' Because the column is NOT NULL with a DEFAULT, SQL Server fills the default of 0 into
		' every existing InventoryDetails row, so the ALTER succeeds on a table that already has
		' data.
		strSQL = "ALTER TABLE InventoryDetails ADD QtyShipped INT NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 110"

    Private Sub UpgradeVersion110Data(ByRef Database As Database)
		Dim rsEntities As New FinancialEntityList
		Dim rsEntity As FinancialEntity
		Dim rsContacts As New ContactList
		Dim rsContact As Contact

		' Only entities in the Resident group are loaded; contacts of other entity groups are left
		' as they are.
		rsEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)

		'Contact Types
		'Primary = 0
		'Unspecified = 1
		'Emergency = 2
		'Family = 3

		For Each rsEntity In rsEntities
			' The same ContactList object is filled again for each resident, so it holds only that
			' resident's contacts on each pass.
			rsContacts.DBFind(ContactList.DBFindEnum.ByEntityID, rsEntity.EntityID)
			If rsContacts.Count > 0 Then
				For Each rsContact In rsContacts
					' Every Unspecified contact of the resident is changed. A resident with two
					' Unspecified contacts therefore ends up with two Primary contacts, while
					' Emergency and Family contacts are left alone.
					If rsContact.Type = Contact.ContactType.Unspecified Then
						'For residents there was no primary, change to primary
						rsContact.Type = Contact.ContactType.Primary
						' Each changed contact is saved on its own with DBUpdate(Nothing), so a
						' failure partway leaves the earlier contacts already converted.
						rsContact.DBUpdate(Nothing)
					End If
				Next
			End If
		Next
    End Sub

#End Region

#Region "Version 111"

    Private Sub UpgradeVersion111DataStructure(ByRef database As Database)
		Dim strSQL As String

		' Adds a second quantity counter beside the QtyShipped column from version 109, with
		' existing rows set to 0.
		strSQL = "ALTER TABLE InventoryDetails ADD QtyScanShipped INT NOT NULL DEFAULT 0"
		database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 112"

    Private Sub UpgradeVersion112DataStructure(ByRef database As Database)
		Dim strSQL As String
		Dim rsReader As SqlDataReader
		Dim alEntities As New ArrayList
		Dim intEntityID As Integer
		Dim blnFound As Boolean
		Dim alDuplicateStrings As ArrayList
		Dim strString As String
		Dim intIndex As Integer
		Dim objData As Object

		' The unique index has to be dropped first, because SQL Server will not alter a column
		' that an index depends on, and the duplicate clean-up below would break a unique index
		' anyway.
		strSQL = "DROP INDEX [dbo].[Entities].[IX_SSNString]"
		database.SQLNonQueryNoTimeout(strSQL)

		' Restating NOT NULL keeps the column non-nullable, because ALTER COLUMN without it may
		' make the column nullable.
		strSQL = "ALTER TABLE Entities ALTER COLUMN SSNString varchar(32) NOT NULL"
		database.SQLNonQueryNoTimeout(strSQL)

		'Find all entries with the same ssn string (blank)
		Try
			' Rows whose SSNString is '0' are handled on their own, so that they get unique values
			' and do not pass through the D-suffix renaming below.
			rsReader = database.GetReader("SELECT EntityID From Entities where SSNString = '0'")
			While rsReader.Read
				alEntities.Add(rsReader(0))
			End While
		Finally
			If Not rsReader Is Nothing AndAlso Not rsReader.IsClosed Then
				rsReader.Close()
			End If
		End Try

		For Each objData In alEntities
			intEntityID = objData
			' Guid "N" format is 32 hex digits with no dashes, which exactly fills the varchar(32)
			' set above. Each '0' row gets its own random value.
			strSQL = "Update Entities SET SSNString = '" & Guid.NewGuid.ToString("N") & "' WHERE EntityID = " & intEntityID
			database.SQLNonQueryNoTimeout(strSQL)
		Next


		alDuplicateStrings = New ArrayList

		Try
			' Groups by SSNString to find every value still held by more than one entity after the
			' '0' rows were replaced.
			rsReader = database.GetReader("SELECT SSNString FROM Entities GROUP BY SSNString HAVING COUNT(*) > 1")
			While rsReader.Read
				blnFound = True
				alDuplicateStrings.Add(rsReader(0))
			End While
		Finally
			If Not rsReader Is Nothing AndAlso Not rsReader.IsClosed Then
				rsReader.Close()
			End If
		End Try

		'Now find all with duplicate strings
		'This was only done for one site, so not a full implementation, just enough to upgrade them
		intIndex = 0
		For Each objData In alDuplicateStrings
			strString = CType(objData, String)
			alEntities.Clear()
			Try
				' Doubling single quotes escapes them inside the SQL string literal, so a value
				' such as O'Neil is matched correctly.
				rsReader = database.GetReader("SELECT EntityID FROM Entities WHERE SSNString = '" & strString.Replace("'", "''") & "'")
				While rsReader.Read
					alEntities.Add(rsReader(0))
				End While
			Finally
				If Not rsReader Is Nothing AndAlso Not rsReader.IsClosed Then
					rsReader.Close()
				End If
			End Try

			intIndex = 0
			' The first entity for a value keeps it unchanged, and the others get a numbered
			' suffix. For example, three rows sharing ABC become ABC, ABCD1 and ABCD2.
			For Each intEntityID In alEntities
				If intIndex <> 0 Then
					' RTRIM removes trailing pad spaces that may remain from the earlier
					' fixed-width column, so the suffix directly follows the text and the values
					' stay distinct.
					strSQL = "UPDATE ENTITIES SET SSNString = RTRIM(SSNString) + 'D" & intIndex.ToString & "' WHERE EntityID = " & intEntityID
					database.SQLNonQueryNoTimeout(strSQL)
				End If
				intIndex += 1
			Next
		Next

		' Recreates the unique index only after every duplicate has been renamed. If any duplicate
		' were left, this CREATE would fail.
		strSQL = "CREATE UNIQUE NONCLUSTERED INDEX [IX_SSNString] ON [dbo].[Entities]([SSNString]) ON [PRIMARY]"
		database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 113"

    Private Sub UpgradeVersion113DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Both report flags are added as NOT NULL bits with default 0, so every existing customer
		' starts with the option off.
		strSQL = "ALTER TABLE CustomerDetails ADD ReportResidentTotals BIT NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE CustomerDetails ADD ReportResidentPicklists BIT NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 114"

    Private Sub UpgradeVersion114Data(ByRef Database As Database)
		Dim rsUsers As New UserList
		Dim rsUser As User

		' Each user is given ScheduledPayments exactly when it has EditResidents, and the flag is
		' set explicitly either way rather than left as it was.
		rsUsers.DBFind(UserList.DBFindEnum.AllUsers, 0)
		For Each rsUser In rsUsers
			If rsUser.IsAllowed(User.UserAccessFlag.EditResidents) Then
				rsUser.SetSecurity(User.UserAccessFlag.ScheduledPayments, True)
			Else
				rsUser.SetSecurity(User.UserAccessFlag.ScheduledPayments, False)
			End If

			' Each user is saved individually inside the loop, unlike versions 126 and 133, which
			' save the whole list once.
			rsUser.DBUpdate(Nothing)
		Next

    End Sub

#End Region

#Region "Version 115"

    Private Sub UpgradeVersion115DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Existing inventory rows get an empty CreditReference. Being char(30), the stored value
		' is padded with spaces to 30 characters.
		strSQL = "ALTER TABLE InventoryDetails ADD CreditReference char(30) NOT NULL DEFAULT ''"

		Database.SQLNonQueryNoTimeout(strSQL)

    End Sub

#End Region

#Region "Version 116"

    Private Sub UpgradeVersion116DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Existing transactions get 0 in this new link column; version 124 later resets negative
		' values back to 0.
		strSQL = "ALTER TABLE Transactions ADD InventoryDetailID int NOT NULL DEFAULT 0"

		Database.SQLNonQueryNoTimeout(strSQL)

    End Sub

#End Region

#Region "Version 117"

    Private Sub UpgradeVersion117Data(ByVal Database As Database)
		'This version recalculates the amounts for the signature location on the check so that it works with universal board
		GlobalSettings.Registry.SaveSettingDB("ChkYpicSignature", "0.580729166666667", Database, True)
		' The last argument True is passed for both signature coordinates, as in the other
		' SaveSettingDB calls in this file.
		GlobalSettings.Registry.SaveSettingDB("ChkXpicSignature", "0.171296296296296", Database, True)
    End Sub

#End Region

#Region "Version 118"

    Private Sub UpgradeVersion118Data(ByVal Database As Database)
        'This data upgrade just sets a setting to record the date the version 5 upgrade was done
		GlobalSettings.Registry.SaveSettingDB("Version5UpgradeDate", CStr(Now), Database, True)
    End Sub

#End Region


#Region "Version 119"

    Private Sub UpgradeVersion119DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' All five bond-related columns are NOT NULL with defaults, so existing TransactionDetails
		' rows get 0 or an empty string.
		strSQL = "ALTER TABLE TransactionDetails ADD BondStatus int NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE TransactionDetails ADD WarrantNumber varchar(63) NOT NULL DEFAULT ''"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE TransactionDetails ADD CitationNumber varchar(63) NOT NULL DEFAULT ''"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE TransactionDetails ADD ArrestNumber varchar(63) NOT NULL DEFAULT ''"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE TransactionDetails ADD DisburseTransactionID int NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region


#Region "Version 120"

    Private Sub UpgradeVersion120DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Every Location column across Entities, EntityHistory and CustomerEntities, plus
		' Locations.Name, is widened to varchar(100). NOT NULL is repeated on each ALTER so the
		' columns stay non-nullable.
		strSQL = "ALTER TABLE Entities ALTER COLUMN Location1 varchar(100) NOT NULL"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE Entities ALTER COLUMN Location2 varchar(100) NOT NULL"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE Entities ALTER COLUMN Location3 varchar(100) NOT NULL"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE Entities ALTER COLUMN Location4 varchar(100) NOT NULL"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE EntityHistory ALTER COLUMN Location1 varchar(100) NOT NULL"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE EntityHistory ALTER COLUMN Location2 varchar(100) NOT NULL"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE EntityHistory ALTER COLUMN Location3 varchar(100) NOT NULL"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE EntityHistory ALTER COLUMN Location4 varchar(100) NOT NULL"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE Locations ALTER COLUMN Name varchar(100) NOT NULL"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE CustomerEntities ALTER COLUMN Location1 varchar(100) NOT NULL"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE CustomerEntities ALTER COLUMN Location2 varchar(100) NOT NULL"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE CustomerEntities ALTER COLUMN Location3 varchar(100) NOT NULL"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE CustomerEntities ALTER COLUMN Location4 varchar(100) NOT NULL"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 121"

    Private Sub UpgradeVersion121DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Existing entities get 0 (off) for individual bond sweep checks.
		strSQL = "ALTER TABLE Entities ADD IndividualBondSweepChecks bit NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region


#Region "Version 122"

    Private Sub UpgradeVersion122DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Existing customers get 0 for the bulk product list report option.
		strSQL = "ALTER TABLE CustomerDetails ADD ReportBulkProductList [bit] NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region


#Region "Version 123"

    Private Sub UpgradeVersion123DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' KioskTransactions starts with an identity primary key from 1. CCNumber and CCExpiration
		' are varbinary, and the timestamp column is filled in by SQL Server on every row change.
		strSQL = "CREATE TABLE [dbo].[KioskTransactions]([KioskTransactionID] [int] PRIMARY KEY IDENTITY(1,1) NOT NULL,[ReceiptNumber] [char](50) NOT NULL,[TransactionType] [int] NOT NULL,[Amount] [int] NOT NULL,[FeeAmount] [int] NOT NULL,[QtyCredit] [int] NOT NULL,[Qty1] [int] NOT NULL,[Qty5] [int] NOT NULL,[Qty10] [int] NOT NULL,[Qty20] [int] NOT NULL,[Qty50] [int] NOT NULL,[Qty100] [int] NOT NULL,[DatePosted] [datetime] NOT NULL,[Comment] [varchar](255) NOT NULL,[Depositor] [varchar](100) NOT NULL,[CCNumber] [varbinary](25) NOT NULL,[CCAuthorization] [varchar](50) NOT NULL,[CCLocation] [varchar](50) NOT NULL,[CCTransactionID] [varchar](50) NOT NULL,[CCExpiration] [varbinary](50) NOT NULL,[EntityID] [int] NOT NULL,[GiftCardNumber] [varchar](50) NOT NULL,[ATMCode] [varchar](25) NOT NULL,[IsPosted] [bit] NOT NULL,[IsComplete] [bit] NOT NULL,[Timestamp] [timestamp] NOT NULL)"
		Database.SQLNonQueryNoTimeout(strSQL)

		' Existing cash drawers get an empty KioskCode.
		strSQL = "ALTER TABLE CashDrawers ADD KioskCode varchar(25) NOT NULL DEFAULT ''"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 124"

    Private Sub UpgradeVersion124Data(ByVal Database As Database)
		Dim strSQL As String

		' Every InventoryDetails row with Type 5 is rewritten to Type 4.
		strSQL = "UPDATE InventoryDetails SET Type = 4 WHERE Type = 5"
		Database.SQLNonQueryNoTimeout(strSQL)

		' Negative InventoryDetailID values are reset to 0, the default given to that column in
		' version 116.
		strSQL = "UPDATE Transactions SET InventoryDetailID = 0 WHERE InventoryDetailID < 0"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 125"

    Private Sub UpgradeVersion125DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' The new GUID column is char(36), the length of a GUID in its dashed text form, and
		' existing kiosk rows get an empty string.
		strSQL = "ALTER TABLE KioskTransactions ADD GUID char(36) NOT NULL DEFAULT ''"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 126"

    Private Sub UpgradeVersion126Data(ByVal database As Database)
		Dim rsUsers As New UserList
		Dim rsUser As User

		' Covers active users and groups. ATMMoneyCount is copied from ATMManagement for each of
		' them, so it can be turned on or off.
		rsUsers.DBFind(UserList.DBFindEnum.AllActiveUsersAndGroups, 0)
		For Each rsUser In rsUsers
			rsUser.SetSecurity(User.UserAccessFlag.ATMMoneyCount, rsUser.IsAllowed(User.UserAccessFlag.ATMManagement))
		Next
		' A single DBUpdate on the list saves the changes made in the loop.
		rsUsers.DBUpdate()
    End Sub

#End Region

#Region "Version 127"

    Private Sub UpgradeVersion127Data(ByVal database As Database)
		' Turns the bond options and credit card settings on for every database that reaches this
		' version.
		GlobalSettings.Registry.SaveSettingDB("BondOptionsEnabled", "True", database, True)
		GlobalSettings.Registry.SaveSettingDB("CreditCardEnable", "True", database, True)
    End Sub

#End Region


#Region "Version 128"

    Private Sub UpgradeVersion128DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Existing customers get 0 for the bulk product report units option.
		strSQL = "ALTER TABLE CustomerDetails ADD BulkProductReportUnits [bit] NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region


#Region "Version 129"

    Private Sub UpgradeVersion129DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Both new percentage columns default to -1 for existing restriction funds.
		strSQL = "ALTER TABLE RestrictionFunds ADD CollectPercentInitial int NOT NULL DEFAULT -1"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE RestrictionFunds ADD CollectPercentOverTime int NOT NULL DEFAULT -1"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 130"

    Private Sub UpgradeVersion130DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Existing cash drawers default to active (1).
		strSQL = "ALTER TABLE CashDrawers ADD IsActive bit NOT NULL DEFAULT 1"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 131"

    Private Sub UpgradeVersion131DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Existing users get -1 in CashDrawerID.
		strSQL = "ALTER TABLE Users ADD CashDrawerID int NOT NULL DEFAULT -1"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

    Private Sub UpgradeVersion131Data(ByVal Database As Database)
		Dim rsReader As SqlDataReader
		Dim rsUsers As New UserList
		Dim rsUser As User
		Dim strSQL As String
    End Sub

#End Region

#Region "Version 132"

    Private Sub UpgradeVersion132DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Existing entities get sub-group 0.
		strSQL = "ALTER TABLE Entities ADD EntitySubGroup int NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 133"

    Private Sub UpgradeVersion133Data(ByVal database As Database)
		Dim rsUsers As New UserList
		Dim rsUser As User
		' Unlike version 126, this covers inactive users and groups as well; SavingsTransfers is
		' copied from ReceiveMoney for each of them.
		rsUsers.DBFind(UserList.DBFindEnum.AllUsersAndGroups, 0)
		For Each rsUser In rsUsers
			rsUser.SetSecurity(User.UserAccessFlag.SavingsTransfers, rsUser.IsAllowed(User.UserAccessFlag.ReceiveMoney))
		Next
		rsUsers.DBUpdate()
    End Sub

#End Region


#Region "Version 134"

    Private Sub UpgradeVersion134DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Existing transaction details default to not ignoring bond release.
		strSQL = "ALTER TABLE TransactionDetails ADD IgnoreBondRelease bit NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region


#Region "Version 135"

    Private Sub UpgradeVersion135DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' ItemDescription and Comment are fixed-width char columns, so values read back are padded
		' with spaces up to 100 and 2000 characters.
		strSQL = "CREATE TABLE [dbo].[ResidentProperty] ([ResidentPropertyID] [int] IDENTITY (1, 1) NOT NULL PRIMARY KEY CLUSTERED,[ItemDescription] [char] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ,[Type] [int] NOT NULL,[IsActive] [bit] NOT NULL,[EntityID] [int] NOT NULL,[IsVoid] [bit] NOT NULL,[Location1] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ,[Location2] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ,[Location3] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ,[UserID] [int] NOT NULL, [Amount] [int] NOT NULL, [Comment] [char] (2000) NOT NULL,[DateReceived] [datetime] NOT NULL,[DateReleased] [datetime] NOT NULL,) ON [PRIMARY]"
		Database.SQLNonQueryNoTimeout(strSQL)

		' PropertyGroup gets its AllowDuplicates and PreBuiltLocations columns later, in versions
		' 141 and 143.
		strSQL = "CREATE TABLE [dbo].[PropertyGroup] ([PropertyGroupID] [int] IDENTITY (1, 1) NOT NULL PRIMARY KEY CLUSTERED,[GroupName] [char] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL ,[IsActive] [bit] NOT NULL,) ON [PRIMARY]"
		Database.SQLNonQueryNoTimeout(strSQL)

    End Sub

#End Region

#Region "Version 136"


    Private Sub UpgradeVersion136DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' PendingCashLoads keeps the note and coin counts as smallint, the same type as the coin
		' columns added to TransactionDetails below.
		strSQL = "CREATE TABLE [dbo].[PendingCashLoads] ([PendingCashLoadID] [int] IDENTITY (1, 1) NOT NULL PRIMARY KEY CLUSTERED,[EntityID] [int] NOT NULL ,[Qty1] [smallint] NOT NULL,[Qty5] [smallint] NOT NULL,[Qty10] [smallint] NOT NULL,[Qty20] [smallint] NOT NULL,[Qty50] [smallint] NOT NULL,[Qty100] [smallint] NOT NULL,[Qty1Cent] [smallint] NOT NULL,[Qty5Cent] [smallint] NOT NULL,[Qty10Cent] [smallint] NOT NULL,[Qty25Cent] [smallint] NOT NULL,[Qty100Cent] [smallint] NOT NULL,[StationID] [int] NOT NULL, ) ON [PRIMARY]"
		Database.SQLNonQueryNoTimeout(strSQL)

		' Each coin count column is added as NOT NULL with default 0, so existing transaction
		' details record zero coins.
		strSQL = "ALTER TABLE TransactionDetails ADD [Qty1Cent] [smallint] NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE TransactionDetails ADD [Qty5Cent] [smallint] NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE TransactionDetails ADD [Qty10Cent] [smallint] NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE TransactionDetails ADD [Qty25Cent] [smallint] NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE TransactionDetails ADD [Qty100Cent] [smallint] NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)

    End Sub

#End Region

#Region "Version 137"

    Private Sub UpgradeVersion137DataStructure(ByVal Database As Database)
		Dim strSQL As String

		strSQL = "ALTER TABLE TransactionDetails ADD DepositorName varchar(35) NOT NULL DEFAULT ''"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE TransactionDetails ADD DepositorAddress varchar(75) NOT NULL DEFAULT ''"
		Database.SQLNonQueryNoTimeout(strSQL)


		' Existing cash drawers get 1900-01-01 as the last uncounted receipt print time, which is
		' earlier than any real print.
		strSQL = "ALTER TABLE CashDrawers ADD LastUncountedReceiptPrint datetime NOT NULL DEFAULT '1900-1-1'"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region


#Region "Version 138"

    Private Sub UpgradeVersion138DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' These columns are added to ResidentProperty, the table created in version 135. Existing
		' items get an empty ItemNumber and a LastUser of -1.
		strSQL = "ALTER TABLE ResidentProperty ADD ItemNumber varchar(35) NOT NULL DEFAULT ''"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE ResidentProperty ADD LastUser [int] NOT NULL DEFAULT -1"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 139"

    Private Sub UpgradeVersion139DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Existing transaction details default to CaseClosed = 0.
		strSQL = "ALTER TABLE TransactionDetails ADD CaseClosed bit NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 140"

    Private Sub UpgradeVersion140DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' The UpgradeVersion140Data step below sets IsInternal on the new user, so it relies on
		' this column being present.
		strSQL = "ALTER TABLE Users ADD IsInternal bit NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

    Private Sub UpgradeVersion140Data(ByVal Database As Database)
		' Creates the internal Lockdown user with the IsAdmin flag. Versions 142 and 144 later
		' find it through the InternalUsers lookup.
		Dim rsUser As New User

		With rsUser
			.UserName = "Lockdown"
			.Password = "<INTERNAL_USER_PASSWORD>"
			.FirstName = "Lockdown"
			.LastName = "User"
			.IsInternal = True
			.SetSecurity(User.UserAccessFlag.IsAdmin, True)
			' DBNew(Nothing) inserts the new user, so running this step twice would create a
			' second internal user.
			.DBNew(Nothing)
		End With
    End Sub

#End Region

#Region "Version 141"

    Private Sub UpgradeVersion141DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Existing property groups default to not allowing duplicates.
		strSQL = "ALTER TABLE PropertyGroup ADD AllowDuplicates bit NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 142"

    Private Sub UpgradeVersion142Data(ByVal Database As Database)
		Dim rsUsers As New UserList
		Dim rsUser As User

		' First pass: each user found by AllUsers that has ReceiveMoney also gets CreditCards.
		' Users without ReceiveMoney are left as they are.
		rsUsers.DBFind(UserList.DBFindEnum.AllUsers, 0)

		For Each rsUser In rsUsers
			If rsUser.IsAllowed(User.UserAccessFlag.ReceiveMoney) Then
				rsUser.SetSecurity(User.UserAccessFlag.CreditCards, True)
			End If
		Next

		' The list is saved before it is reused for the internal users, so the first pass is not
		' lost.
		rsUsers.DBUpdate()

		'Lockdown User
		rsUsers.DBFind(UserList.DBFindEnum.InternalUsers, 0)
		' Second pass: every internal user gets CreditCards whatever its ReceiveMoney flag is.
		For Each rsUser In rsUsers
			rsUser.SetSecurity(User.UserAccessFlag.CreditCards, True)
		Next
		rsUsers.DBUpdate()
    End Sub

#End Region

#Region "Version 143"

    Private Sub UpgradeVersion143DataStructure(ByVal Database As Database)
		Dim strSQL As String

		' Existing property groups get PreBuiltLocations = 0, and existing property items get an
		' empty BatchNumber.
		strSQL = "ALTER TABLE PropertyGroup ADD PreBuiltLocations bit NOT NULL DEFAULT 0"
		Database.SQLNonQueryNoTimeout(strSQL)

		strSQL = "ALTER TABLE ResidentProperty ADD BatchNumber varchar(35) NOT NULL DEFAULT ''"
		Database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

#Region "Version 144"

    Private Sub UpgradeVersion144Data(ByVal Database As Database)
		Dim rsRealTransaction As TransactionList
		Dim rsRealTransaction2 As TransactionList
		Dim rsTransaction As Transaction
		Dim rsTransaction2 As Transaction
		Dim rsUsers As UserList

        rsUsers = New UserList
        ' Needs at least one internal user, such as the one created in version 140; the first one
        ' found becomes the current user while the bank accounts are loaded.
        rsUsers.DBFind(UserList.DBFindEnum.InternalUsers, 0)
        GlobalSettings.CurrentUser = rsUsers(0)
        GlobalSettings.LoadBankAccounts()

		'For each check that is voided, if the original was written and cleared the checking account before the review was voided, then change the void postdate
		'to the original clear posting date.  Do the same for reissues.
        rsRealTransaction = New TransactionList
		' Goes through every voided check. rsRealTransaction2 is created once and refilled by the
		' lookups for each check.
		rsRealTransaction.DBFind(True, TransactionList.DBFindEnum.VoidedChecks, 0)
		rsRealTransaction2 = New TransactionList
		For Each rsTransaction In rsRealTransaction
            rsRealTransaction2.DBFind(True, TransactionList.DBFindEnum.ReissuesForTransaction, rsTransaction)
            rsRealTransaction2.DBFind(False, TransactionList.DBFindEnum.VoidsForTransaction, rsTransaction)
			' When the lookups find more than one related row, the check was reissued or voided
			' more than once, so related checks are matched by check number instead.
			If rsRealTransaction2.Count > 1 Then
                rsRealTransaction2.DBFind(True, TransactionList.DBFindEnum.CheckByNumber, rsTransaction.CheckNumber)
                ' The filter keeps only checks on the same bank account, so the same check number
                ' on another account is ignored.
                rsRealTransaction2.ActivateFilter("BankAccountID = " + CStr(rsTransaction.BankAccountID), "", DataViewRowState.CurrentRows)
                For Each rsTransaction2 In rsRealTransaction2
					' Only Check or CheckReissue rows are used. For example, a void dated the 10th
					' against a related check posted the 8th matches because 10 > 8, and the
					' voided check is then moved relative to the 8th.
					If (rsTransaction.DateVoided > rsTransaction2.DatePosted Or rsTransaction.DatePosted > rsTransaction2.DatePosted) And (rsTransaction2.Type = Transaction.TransactionType.CheckReissue Or rsTransaction2.Type = Transaction.TransactionType.Check) Then
                        rsTransaction.PostDateChange(rsTransaction2.DatePosted, Transaction.PostingChangeType.MakeDateLessThanTarget, True)
					End If
				Next
			Else
				' Single-void case: if the check was written after it was posted, for example
				' written on the 5th and posted on the 1st, the posting is moved relative to the
				' written date.
				If rsTransaction.DateWritten > rsTransaction.DatePosted Then
                    rsTransaction.PostDateChange(rsTransaction.DateWritten, Transaction.PostingChangeType.MakeDateGreaterThanTarget, True)
                ElseIf rsTransaction.DateVoided < rsTransaction.DatePosted Then
                    ' Otherwise, a void dated before the posting is moved relative to the check's
                    ' own post date, with False as the last argument instead of True.
                    rsTransaction.PostDateChange(rsTransaction.DatePosted, Transaction.PostingChangeType.MakeDateGreaterThanTarget, False)
				End If
			End If
		Next

		' Clears the internal user set as current at the start of this step.
		GlobalSettings.CurrentUser = Nothing
		'Setting this to nothing so that it will reload next time.
		GlobalSettings.BankAccounts = Nothing
    End Sub

#End Region

#Region "Version 145"

    Private Sub UpgradeVersion145DataStructure(ByVal database As Database)
		Dim strSQL As String

		' Existing restrictions default to NoMoneyReceipts = 0.
		strSQL = "ALTER TABLE Restrictions ADD NoMoneyReceipts bit NOT NULL DEFAULT 0"
		database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region


#Region "Version 146"

    Private Sub UpgradeVersion146DataStructure(ByVal database As Database)
		Dim strSQL As String

		' Existing resident property rows get an empty ReleasedTo.
		strSQL = "ALTER TABLE ResidentProperty ADD ReleasedTo varchar(35) NOT NULL DEFAULT ''"
		database.SQLNonQueryNoTimeout(strSQL)
    End Sub

#End Region

End Class
