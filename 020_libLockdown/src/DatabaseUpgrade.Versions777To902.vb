Imports clDatabase
Imports ICSharpCode.SharpZipLib.Zip
Imports Newtonsoft.Json
Imports System.Threading

Partial Public Class DatabaseUpgrade

#Region "Section : Common"

#Region "Version 7.7.7.7"
    ''' <summary>
    ''' Every schema step here is wrapped in an IF NOT EXISTS check against the catalog views, so
    ''' running a version again leaves an existing column or table as it is. Adding a NOT NULL
    ''' column with DEFAULT 0 fills every existing row with 0.
    ''' </summary>
    Private Sub UpgradeVersion777DataStructure(ByRef Database As Database)
        Dim SQL As String = String.Empty

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'VendingOnly' AND object_id = object_id(N'Restrictions'))
                BEGIN
	                ALTER TABLE Restrictions ADD VendingOnly BIT NOT NULL DEFAULT 0
                END

                IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'NoVending' AND object_id = object_id(N'Restrictions'))
                BEGIN
	                ALTER TABLE Restrictions ADD NoVending BIT NOT NULL DEFAULT 0
                END"
        ' Both checks go in one batch. The second column is added even when the first one already
        ' exists, because each IF guards only its own ALTER.
        Database.SQLNonQuery(SQL)
    End Sub
#End Region

#Region "Version 7.7.7.8"
    ''' <summary>
    ''' Each column gets its own guarded call, so a run that stopped partway finishes the rest on
    ''' the next run. None of the three columns has a default, so existing rows read NULL.
    ''' </summary>
    Private Sub UpgradeVersion778DataStructure(ByRef Database As Database)
        Dim SQL As String = String.Empty

        SQL = "If Not Exists( Select * from sys.Columns where Name = N'DLNumber' and Object_ID = Object_ID(N'KioskTransactions'))
                begin 
                    alter table KioskTransactions add DLNumber varchar(50)
                end"
        Database.SQLNonQuery(SQL)

        SQL = "If Not Exists( Select * from sys.Columns where Name = N'DepositorDOB' and Object_ID = Object_ID(N'KioskTransactions'))
                begin 
                    alter table KioskTransactions add DepositorDOB date 
                end"

        Database.SQLNonQuery(SQL)

        SQL = "If Not Exists( Select * from sys.Columns where Name = N'DepositorDOB' and Object_ID = Object_ID(N'TransactionDetails'))
                begin 
                    alter table TransactionDetails add DepositorDOB date
                end"
        Database.SQLNonQuery(SQL)
    End Sub
#End Region

#Region "Version 7.7.7.9"
    ''' <summary>
    ''' The three drawer columns are nullable and have no default, so existing CashDrawers rows
    ''' carry NULL in each until something writes a value.
    ''' </summary>
    Private Sub UpgradeVersion779DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'MaxFillCount' AND object_id = object_id(N'CashDrawers'))
            BEGIN
                ALTER TABLE CashDrawers ADD MaxFillCount INTEGER NULL
            END
 
            IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'AlertPercent' AND object_id = object_id(N'CashDrawers'))
            BEGIN
                ALTER TABLE CashDrawers ADD AlertPercent INTEGER NULL
            END
            IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'FillPercent' AND object_id = object_id(N'CashDrawers'))
            BEGIN
                ALTER TABLE CashDrawers ADD FillPercent INTEGER NULL
            END"
        Database.SQLNonQuery(SQL)
    End Sub
#End Region

#Region "Version 7.7.8.0"
    ''' <summary>
    ''' Existing Restrictions rows get FacilityID 0 through the NOT NULL DEFAULT, so no row is left
    ''' without a value.
    ''' </summary>
    Private Sub UpgradeVersion780DataStructure(ByRef Database As Database)
        Dim SQL As String = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'FacilityID' AND object_id = object_id(N'Restrictions'))
            BEGIN
                ALTER TABLE Restrictions ADD FacilityID INTEGER NOT NULL DEFAULT 0
            END"
        Database.SQLNonQuery(SQL)
    End Sub
#End Region

#Region "Version 7.7.8.1"
    ''' <summary>
    ''' Unlike the other structure steps, this one takes no Database argument and does nothing.
    ''' </summary>
    Private Sub UpgradeVersion781DataStructure()
        ' no data structure changes this version
    End Sub
#End Region

#Region "Version 7.7.8.2"
    ''' <summary>
    ''' The Database argument is not used. Every change here goes through
    ''' GlobalSettings.UserOptions. For example, length 6 with minimum 2000 and no interface flags
    ''' becomes 100000, while length 4 with minimum 1000 and no flags stays unchanged.
    ''' </summary>
    Private Sub UpgradeVersion782Data(ByRef Database As Database)
        Dim DeleteSqlPassword As Boolean
        ' DeleteSqlPassword is True when either Calbemex interface or web debit service is on. It
        ' is also True when the debit interface is on without the SCP phone order ID append.
        If (GlobalSettings.UserOptions.CalbemexInterfaceEnabled() OrElse GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled()) OrElse
           (GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled() AndAlso Not GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID()) Then
            DeleteSqlPassword = True
        Else
            DeleteSqlPassword = False
        End If

        ' A six-digit passcode with a four-digit minimum of 1000 or 2000 gets its minimum raised
        ' to 100000, the smallest six-digit value. DeleteSqlPassword forces the same change
        ' whatever the length is.
        If (GlobalSettings.UserOptions.PasscodeLength = 6 AndAlso (GlobalSettings.UserOptions.MinimumPasscode = 1000 OrElse GlobalSettings.UserOptions.MinimumPasscode = 2000)) OrElse DeleteSqlPassword Then
            GlobalSettings.UserOptions.MinimumPasscode() = 100000

            ' Each active facility found is flagged in user options under its FacilityID, so after
            ' this the PIN reset is keyed per facility.
            Dim FacilityList As FacilityList = New FacilityList()
            ' Only active facilities are flagged for a PIN reset. Inactive ones keep their PINs.
            FacilityList.DBFind(FacilityList.DBFindEnum.AllActive)
            For Each FacilityObj As Facility In FacilityList
                GlobalSettings.UserOptions.CalbemexResetPinsForFacility(FacilityObj.FacilityID) = True
            Next
        End If
    End Sub
#End Region

#Region "Version 7.7.8.3"
    ''' <summary>
    ''' REPLACE removes every asterisk in the value, not only the first. For example, 'A*B*' becomes
    ''' 'AB'.
    ''' </summary>
    Private Sub UpgradeVersion783Data(ByRef Database As Database)
        ' Asterisks are stripped only from entities in group '4', one location column at a time. A
        ' NULL location stays NULL, and running this again changes nothing.
        Dim SQL As String = "UPDATE Entities SET Location1 = REPLACE(Location1, '*', '') WHERE EntityGroup = '4'"
        Database.SQLNonQuery(SQL)
        SQL = "UPDATE Entities SET Location2 = REPLACE(Location2, '*', '') WHERE EntityGroup = '4'"
        Database.SQLNonQuery(SQL)
        SQL = "UPDATE Entities SET Location3 = REPLACE(Location3, '*', '') WHERE EntityGroup = '4'"
        Database.SQLNonQuery(SQL)
        SQL = "UPDATE Entities SET Location4 = REPLACE(Location4, '*', '') WHERE EntityGroup = '4'"
        Database.SQLNonQuery(SQL)
    End Sub
#End Region

#Region "Version 8.8.8.4"
    ''' <summary>
    ''' PostingID is nullable with no default, so existing PreOrders rows carry NULL.
    ''' </summary>
    Private Sub UpgradeVersion884DataStructure(ByRef Database As Database)
        Dim SQL As String

        SQL = "IF NOT EXISTS (SELECT * FROM sys.columns WHERE Name = N'PostingID' AND Object_ID = Object_ID(N'PreOrders'))
                              BEGIN
	                              ALTER TABLE PreOrders ADD PostingID INT NULL
                              END"
        Database.SQLNonQuery(SQL)
    End Sub
#End Region

#Region "Version 8.8.8.5"
    Private Sub UpgradeVersion885DataStructure(ByRef Database As Database)
        Try
            ' A failure here is logged and stored in user options instead of being thrown, so the
            ' rest of the upgrade still runs. The ALTER fails when existing Accounts rows already
            ' repeat the five-column key.
            Dim database1 As Database = New Database(DataProviderType.SQLSERVER, GlobalSettings.StationConfig.DBConnectString(GlobalSettings.Site.DBName))
            Dim SQL As String = String.Empty
            ' The guard looks up the constraint only by name. Any other constraint over the same
            ' five columns does not stop the ALTER.
            SQL = "IF NOT EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE CONSTRAINT_NAME = 'UQ_Accounts_EntityID_AccountNumber_SubAccountKey_Type_BankAccountID')
                BEGIN
	              ALTER TABLE [dbo].[Accounts] ADD CONSTRAINT [UQ_Accounts_EntityID_AccountNumber_SubAccountKey_Type_BankAccountID] UNIQUE(EntityID, AccountNumber, SubAccountKey, Type, BankAccountID)
                END"
            database1.SQLNonQuery(SQL)
        Catch ex As Exception
            EventLogEntry(GetType(DatabaseUpgrade), "Failure to add unique constraint to Accounts : " & ex.ToString, EventLogType.Error)
            ' The stored message keeps the failed constraint visible after the upgrade has
            ' finished.
            GlobalSettings.UserOptions.FailedToAddUniqueIndexToAccounts() = "Lockdown : LOCK-6620 Unique constraint on Accounts table failed. See Lockdown logs. Facility"
        End Try
    End Sub
#End Region

#Region "Version 8.8.8.6"
    Private Sub UpgradeVersion886Data(ByRef Database As Database)
        ' This always overwrites whatever maximum was configured before. The value is stored as a
        ' string.
        GlobalSettings.UserOptions.ResidentMaxPurchaseAmount() = "999999"
    End Sub
#End Region

#Region "Version 8.8.8.7 & 8.8.9.0"

    ''' <summary>
    ''' Both columns are nullable with no default, so existing restrictions read NULL for the flag
    ''' as well as the time, not 0.
    ''' </summary>
    Private Sub UpgradeVersion887DataStructure(ByRef Database As Database)
        Dim SQL As String = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'UseAlternatePostTime' AND object_id = object_id(N'Restrictions'))
            BEGIN
                ALTER TABLE Restrictions ADD UseAlternatePostTime Bit Null
            END"

        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'AlternatePostTime' AND object_id = object_id(N'Restrictions'))
            BEGIN
                ALTER TABLE Restrictions ADD AlternatePostTime DateTime Null
            END"

        Database.SQLNonQuery(SQL)
    End Sub

#End Region

#Region "Version 8.8.8.8 & 8.8.9.1"

    Private Sub UpgradeVersion888DataStructure(ByRef Database As Database)
        ' The primary key is nonclustered and no other index is created, so the table is stored
        ' without a clustered index. Every column except the identity is NOT NULL with no default,
        ' so each insert has to supply all five values.
        Dim SQL As String = "IF NOT EXISTS (SELECT * FROM sys.Tables WHERE Name = N'PhoneTimeRefundRetries')
                BEGIN
	                CREATE TABLE [dbo].[PhoneTimeRefundRetries](
	                [PhoneTimeRefundRetriesID] [int] IDENTITY(1,1) NOT NULL,
	                [PrimaryEntityID] [int] NOT NULL,
	                [SecondaryEntityID] [int] NOT NULL,
	                [Amount] [int] NOT NULL,
	                [IsComplete] [bit] NOT NULL,
	                [Type] [int] NOT NULL,
                PRIMARY KEY NONCLUSTERED 
                (
	                [PhoneTimeRefundRetriesID] ASC
                )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
                ) ON [PRIMARY]
                 END"

        Database.SQLNonQuery(SQL)

    End Sub

#End Region

#Region "Version 8.8.8.9 & 8.8.9.2"

    Private Sub UpgradeVersion889DataStructure(ByRef Database As Database)

        ' The column starts nullable. UpgradeVersion889Data then fills it, so that method depends
        ' on this one having run.
        Dim SQL As String = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'CheckPrintedDateTime' AND object_id = object_id(N'TransactionDetails'))
            BEGIN
                ALTER TABLE TransactionDetails ADD CheckPrintedDateTime [datetime] Null
            END"

        Database.SQLNonQuery(SQL)

    End Sub

    Private Sub UpgradeVersion889Data(ByRef Database As Database)

        ' Every detail of a type 2000 transaction gets the transaction's DateWritten, whether or
        ' not it already had a print date.
        Dim SQL As String = "UPDATE td SET td.CheckPrintedDateTime = t.DateWritten FROM Transactions t JOIN TransactionDetails td ON td.TransactionID = t.transactionid WHERE  t.transactiontype = 2000"
        ' The JOIN reaches only transactions that already have detail rows. Transactions with no
        ' detail are handled by the loop below.
        Database.SQLNonQuery(SQL)

        ' Any detail still without a print date gets 1900-01-01, so no detail row is left NULL
        ' after this.
        SQL = "UPDATE Transactiondetails SET CheckPrintedDateTime ='1900-1-1'  where CheckPrintedDateTime is null"
        Database.SQLNonQuery(SQL)

        ' Transactions are read in batches of at most 10000. A batch of exactly 10000 causes
        ' another query, and a smaller batch ends the loop.
        Dim RecordLimit As Integer = 10000
        Dim ContinueQuerying As Boolean = True
        Dim TransactionList As New TransactionList

        While ContinueQuerying

            ' Each pass asks for up to RecordLimit transactions from the
            ' AllChecksWithNullPrintDate query. The three Nothing arguments leave the other
            ' filters of DBFindV2 unset.
            TransactionList.DBFindV2(True, libLockdown.TransactionList.DBFindEnum.AllChecksWithNullPrintDate, Nothing, Nothing, Nothing, RecordLimit)
            ' The batch's transaction IDs are joined into one list, so the details for the whole
            ' batch are loaded in a single query and not one query per transaction.
            Dim TransacionIDList As String = TransactionList.BuildTransactionIDList
            ' The count is tested before the batch is processed, so the last partial batch is
            ' still handled. For example, queries returning 10000, 10000 and then 5000 rows make
            ' three passes.
            If TransactionList.Count < RecordLimit Then ContinueQuerying = False
            Dim TransactionDetailList As New TransactionDetailList
            TransactionDetailList.DBFind(True, libLockdown.TransactionDetailList.DBFindEnum.ByTransactionIDList, TransacionIDList)
            For Each oTransaction As Transaction In TransactionList
                ' The lookup runs in memory against the details loaded for this batch. It returns
                ' Nothing when the transaction has no detail among them.
                Dim oTransactionDetail As TransactionDetail = TransactionDetailList.Find(TransactionDetailList.FindEnum.ByTransactionID, oTransaction.TransactionID)
                ' A detail created here gets the same print date rule as the bulk update above.
                If oTransactionDetail Is Nothing Then 'Rare possiblity, Transaction exists, but detail does not
                    oTransactionDetail = TransactionDetailList.NewTransactionDetail
                    oTransactionDetail.TransactionID = oTransaction.TransactionID
                    ' This matches the bulk update, so a created detail looks the same as an
                    ' updated one.
                    oTransactionDetail.CheckPrintedDateTime = oTransaction.DateWritten
                    ' DBNew inserts the new detail. Fields not set here keep whatever
                    ' NewTransactionDetail gave them.
                    oTransactionDetail.DBNew()
                End If
            Next
        End While

    End Sub

#End Region

#Region "Version 9.9.0.0"

    Private Sub UpgradeVersion890DataStructure(ByRef Database As Database)

        ' Existing DebitReleases rows get ReleaseType 0 through the NOT NULL DEFAULT.
        Dim SQL As String = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'ReleaseType' AND object_id = object_id(N'DebitReleases'))
                              BEGIN
                                  ALTER TABLE DebitReleases ADD ReleaseType [smallint] NOT NULL DEFAULT 0
                              END"

        Database.SQLNonQuery(SQL)

    End Sub

#End Region

#Region "Version 9.9.1.0"

    Private Sub UpgradeVersion891DataStructure(ByRef Database As Database)

        ' The Forfeitures identity starts at 1. The ForfeitureID column added to
        ' TransactionDetails below is a plain nullable int with no foreign key declared.
        Dim SQL As String = "IF NOT EXISTS (SELECT * FROM sys.Tables WHERE Name = N'Forfeitures')
                BEGIN
	                CREATE TABLE [dbo].[Forfeitures](
	                [ForfeitureID] [int] IDENTITY(1,1) NOT NULL,
	                [ForfeitureDate] [datetime2](7) NULL,
                PRIMARY KEY CLUSTERED 
                (
	                [ForfeitureID] ASC
                )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
                ) ON [PRIMARY]
                 END"

        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'ForfeitureID' AND object_id = object_id(N'TransactionDetails'))
           BEGIN
                ALTER TABLE TransactionDetails ADD ForfeitureID [int] Null
            END"

        Database.SQLNonQuery(SQL)

    End Sub

    Private Sub UpgradeVersion891Data(ByRef Database As Database)

        ' The lookup uses the ForfeitureEntityID configured in user options, and only the first
        ' entity returned is used.
        Dim feList As New FinancialEntityList
        ' With no financial entity for the configured forfeiture ID, nothing is migrated and no
        ' Forfeiture row is created.
        feList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.ForfeitureEntityID)
        If feList.Count > 0 Then
            Dim forfeitureEntity As FinancialEntity = feList(0)

            Dim forfeitureCheck As Transaction = Nothing
            Dim tList As New TransactionList
            ' Only the first active check returned for the forfeiture entity sets the cutoff. Any
            ' other checks found are ignored.
            tList.DBFind(True, TransactionList.DBFindEnum.ActiveChecksByEntity, forfeitureEntity.EntityID)
            If tList.Count > 0 Then
                forfeitureCheck = tList(0)
            End If
            ' Without an active check for the forfeiture entity, the cutoff stays at 1900-01-01,
            ' so every forfeiture payment qualifies.
            Dim datemax As DateTime = New DateTime(1900, 1, 1)
            If forfeitureCheck IsNot Nothing Then
                datemax = forfeitureCheck.DateWritten
            End If

            ' The cutoff is formatted as yyyy-MM-dd, which drops the time of day. Payments written
            ' on the check's own day after midnight therefore still pass the > test. Only type
            ' 4500 payments without a detail get a new zero-quantity detail. The second statement
            ' then sets ForfeitureID 1 on all details under type 4000 forfeiture parents,
            ' including details that already existed.
            Dim SQL As String = String.Format("Insert Into TransactionDetails (TransactionID,qty1,qty2,qty5,qty10,qty20,qty50,qty100,IsVending,DepositorDOB,CheckPrintedDateTime,ForfeitureID) 
                Select Payment.TransactionID,0,0,0,0,0,0,0,0,'1900-01-01','1900-01-01',1 from Transactions T
                Join Transactions Payment on Payment.ParentTransactionID = T.TransactionID and Payment.TransactionType = 4500 AND Payment.DateWritten > '{0}'
                left Join TransactionDetails TD on Payment.TransactionID = TD.TransactionID where T.CommentOrig = 'ABANDONED ACCOUNT FORFEITURE'
                and TD.TransactionID is null

                Update TD Set TD.ForfeitureID = 1 From TransactionDetails TD
                Join Transactions Payment on Payment.TransactionID = TD.TransactionID
                Join Transactions T on T.TransactionID = Payment.ParentTransactionID and t.TransactionType = 4000 and t.CommentOrig = 'ABANDONED ACCOUNT FORFEITURE'", datemax.ToString("yyyy-MM-dd"))
            ' Both the INSERT and the UPDATE go in one batch, so new details are created before
            ' the UPDATE marks them along with the existing ones.
            Database.SQLNonQuery(SQL)

            Dim tdList As New TransactionDetailList
            ' The single Forfeiture row takes its date from the first detail found. It is created
            ' only when at least one detail was marked.
            tdList.DBFind(True, TransactionDetailList.DBFindEnum.ByForfeitureID, 1)
            If tdList.Count > 0 Then
                Dim Forfeiture As New Forfeiture
                ' The date comes from the parent transaction of whichever detail the list returns
                ' first.
                Forfeiture.ForfeitureDate = tdList.Item(0).Transaction.DateWritten
                Forfeiture.DBNew()
            End If
        End If
    End Sub

#End Region

#Region "Version 9.9.2.0"

    Private Sub UpgradeVersion892DataStructure(ByRef Database As Database)

        Dim SQL As String = String.Empty

        ' Each new flag is NOT NULL DEFAULT 0, so existing customers and transfers read as not
        ' using the web service transfer.
        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebserviceFileTransfer' AND object_id = object_id(N'CustomerDetails'))
            BEGIN
                ALTER TABLE CustomerDetails ADD WebserviceFileTransfer BIT NOT NULL DEFAULT 0
            END"

        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebserviceFileTransfer' AND object_id = object_id(N'FileTransfers'))
            BEGIN
                ALTER TABLE FileTransfers ADD WebserviceFileTransfer BIT NOT NULL DEFAULT 0
            END"

        Database.SQLNonQuery(SQL)

        ' The DEFAULT gives existing FileTransfers rows a non-null value for WebPackEmailCode, so
        ' code reading the column does not meet NULL.
        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebPackEmailCode' AND object_id = object_id(N'FileTransfers'))
            BEGIN
                ALTER TABLE FileTransfers ADD WebPackEmailCode VARCHAR(255) NOT NULL DEFAULT '' 
            END"

        Database.SQLNonQuery(SQL)

    End Sub

    ''' <summary>
    ''' The FileTransferLast setting is saved at Facility priority through the given Database, not
    ''' through a new connection.
    ''' </summary>
    Public Sub UpgradeVersion892Data(ByVal Database As Database)
        GlobalSettings.Registry.SaveSettingPriorityDB("FileTransferLast", Registry.Priority.Facility, Database)
    End Sub

#End Region

#Region "Version 9.9.3.0"

    Private Sub UpgradeVersion893DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing restrictions get PriorityLvl 0 through the NOT NULL DEFAULT.
        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'PriorityLvl' AND object_id = object_id(N'Restrictions'))
            BEGIN
				Alter Table Restrictions Add PriorityLvl int NOT NULL DEFAULT 0
            END"
        Database.SQLNonQuery(SQL)
    End Sub

#End Region

#Region "Version 9.9.4.0"

    Private Sub UpgradeVersion894DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing products start with the alternate export code disabled, because the DEFAULT
        ' sets the bit to 0.
        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'OnsiteAltExportCodeEnabled' AND object_id = object_id(N'Products'))
            BEGIN
				Alter Table Products Add OnsiteAltExportCodeEnabled bit NOT NULL DEFAULT 0
            END"
        Database.SQLNonQuery(SQL)

        ' The column is INT, so the '' default converts to 0 for existing rows.
        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'OnSiteAltExportCode' AND object_id = object_id(N'Products'))
            BEGIN
				Alter Table Products Add OnSiteAltExportCode int not NULL DEFAULT ''
            END"
        Database.SQLNonQuery(SQL)
    End Sub

#End Region

#Region "Version 9.9.5.0"

    Private Sub UpgradeVersion895DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Relation and ContactType are NOT NULL with default 0, while VisitorID is nullable, so
        ' existing links read 0, 0 and NULL.
        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'Relation' AND object_id = object_id(N'CommunicationLinks'))
            BEGIN
				ALTER TABLE CommunicationLinks ADD Relation INT NOT NULL DEFAULT 0
            END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'VisitorID' AND object_id = object_id(N'CommunicationLinks'))
            BEGIN
				ALTER TABLE CommunicationLinks ADD VisitorID INT NULL
            END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'ContactType' AND object_id = object_id(N'CommunicationLinks'))
            BEGIN
				ALTER TABLE CommunicationLinks ADD ContactType INT NOT NULL DEFAULT 0
            END"
        Database.SQLNonQuery(SQL)
    End Sub

#End Region

#Region "Version 9.9.6.0"

    Private Sub UpgradeVersion896DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' With both defaults at 0, existing users are neither forced to reset their password nor
        ' locked out when the columns appear.
        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'ForcePasswordReset' AND object_id = object_id(N'Users'))
            BEGIN
				ALTER TABLE Users ADD ForcePasswordReset BIT NOT NULL DEFAULT 0
            END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'Lockout' AND object_id = object_id(N'Users'))
            BEGIN
				ALTER TABLE Users ADD Lockout BIT NOT NULL DEFAULT 0
            END"
        Database.SQLNonQuery(SQL)

        ' DateEnded is NOT NULL, so an entry that is still current carries 1900-01-01 instead of
        ' NULL. Password is fixed at 24 bytes.
        SQL = "IF NOT EXISTS (SELECT * FROM sys.Tables WHERE Name = N'PasswordHistory')
                BEGIN
                    CREATE TABLE PasswordHistory (
	                    PasswordHistoryID INT IDENTITY (1, 1) NOT NULL PRIMARY KEY,
	                    UserID INT NOT NULL,
	                    [Password] BINARY(24) NOT NULL,
	                    DateCreated DATETIME NOT NULL,
	                    DateEnded DATETIME NOT NULL,
	                    UserReset INT NULL
                    )
                END"
        Database.SQLNonQuery(SQL)
    End Sub

    ''' <summary>
    ''' This needs the PasswordHistory table from UpgradeVersion896DataStructure. Only active users
    ''' are loaded, so inactive users get no entry. Nothing checks for an existing entry, so each
    ''' run adds another row for every user who qualifies.
    ''' </summary>
    Public Sub UpgradeVersion896Data(ByVal Database As Database)
        ' An exception anywhere in the loop ends it for the remaining users and is logged through
        ' log4net rather than thrown to the caller.
        Try
            Dim UserList As New UserList()
            UserList.DBFind(UserList.DBFindEnum.AllActiveUsers)

            For Each user As User In UserList
                ' Users with Web2FA set are skipped as well as internal users.
                If Not user.Web2FA AndAlso Not user.IsInternal Then 'Only Internal users should not have history
                    ' PasswordHistoryID comes from the identity column. UserReset is not set here.
                    Dim passwordHist As New PasswordHistory
                    With passwordHist
                        .DateCreated = DateNow()
                        ' 1900-01-01 marks this entry as the user's current password.
                        .DateEnded = New DateTime(1900, 1, 1)
                        .PasswordBytes = user.PasswordBytes
                        .UserID = user.UserID
                    End With
                    ' Each entry is inserted on its own, one DBNew per user.
                    passwordHist.DBNew()
                End If

            Next
        Catch ex As Exception
            LogToLog4Net(ex.ToString, EventLogType.Error, New LogWrapper(Me.GetType()))
        End Try

    End Sub

#End Region

#Region "Version 9.9.7.0"

    Private Sub UpgradeVersion897DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Every ProductPricing and CustomerDetails column below gets its own guarded statement, so
        ' a run that stopped partway adds only the columns still missing. All of them default to
        ' 0, so existing rows read as untaxed with rate 0 until UpgradeVersion897Data copies the
        ' real values.
        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebTaxable' AND object_id = object_id(N'ProductPricing'))
                              BEGIN
                                  ALTER TABLE ProductPricing ADD WebTaxable BIT NOT NULL DEFAULT 0
                              END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebTaxable2' AND object_id = object_id(N'ProductPricing'))
                BEGIN
                    ALTER TABLE ProductPricing ADD WebTaxable2 BIT NOT NULL DEFAULT 0
                END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebTaxable3' AND object_id = object_id(N'ProductPricing'))
                BEGIN
                    ALTER TABLE ProductPricing ADD WebTaxable3 BIT NOT NULL DEFAULT 0
                END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebTaxable4' AND object_id = object_id(N'ProductPricing'))
                BEGIN
                    ALTER TABLE ProductPricing ADD WebTaxable4 BIT NOT NULL DEFAULT 0
                END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebTaxRate' AND object_id = object_id(N'ProductPricing'))
                BEGIN
                    ALTER TABLE ProductPricing ADD WebTaxRate INT NOT NULL DEFAULT 0
                END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebTaxRate2' AND object_id = object_id(N'ProductPricing'))
                BEGIN
                    ALTER TABLE ProductPricing ADD WebTaxRate2 INT NOT NULL DEFAULT 0
                END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebTaxRate3' AND object_id = object_id(N'ProductPricing'))
                BEGIN
                    ALTER TABLE ProductPricing ADD WebTaxRate3 INT NOT NULL DEFAULT 0
                END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebTaxRate4' AND object_id = object_id(N'ProductPricing'))
                BEGIN
                    ALTER TABLE ProductPricing ADD WebTaxRate4 INT NOT NULL DEFAULT 0
                END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebTaxRate' AND object_id = object_id(N'CustomerDetails'))
                BEGIN
                    ALTER TABLE CustomerDetails ADD WebTaxRate INT NOT NULL DEFAULT 0
                END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebTaxRate2' AND object_id = object_id(N'CustomerDetails'))
                BEGIN
                    ALTER TABLE CustomerDetails ADD WebTaxRate2 INT NOT NULL DEFAULT 0
                END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebTaxRate3' AND object_id = object_id(N'CustomerDetails'))
                BEGIN
                    ALTER TABLE CustomerDetails ADD WebTaxRate3 INT NOT NULL DEFAULT 0
                END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebTaxRate4' AND object_id = object_id(N'CustomerDetails'))
                BEGIN
                    ALTER TABLE CustomerDetails ADD WebTaxRate4 INT NOT NULL DEFAULT 0
                END"
        Database.SQLNonQuery(SQL)
    End Sub

    Private Sub UpgradeVersion897Data(ByVal Database As Database)
        Dim SQL As String

        ' These updates overwrite every row, so running them again resets all web tax settings to
        ' the in-store values. They depend on the columns from UpgradeVersion897DataStructure.
        SQL = "UPDATE CustomerDetails SET WebTaxRate = TaxRate"
        Database.SQLNonQuery(SQL)

        SQL = "UPDATE CustomerDetails SET WebTaxRate2 = TaxRate2"
        Database.SQLNonQuery(SQL)

        SQL = "UPDATE CustomerDetails SET WebTaxRate3 = TaxRate3"
        Database.SQLNonQuery(SQL)

        SQL = "UPDATE CustomerDetails SET WebTaxRate4 = TaxRate4"
        Database.SQLNonQuery(SQL)


        ' The web flags copy the IsTaxable columns one to one, and the web rates copy the TaxRate
        ' columns. For example, a row with TaxRate 5 ends with WebTaxRate 5.
        SQL = "UPDATE ProductPricing SET WebTaxable = IsTaxable"
        Database.SQLNonQuery(SQL)

        SQL = "UPDATE ProductPricing SET WebTaxable2 = IsTaxable2"
        Database.SQLNonQuery(SQL)

        SQL = "UPDATE ProductPricing SET WebTaxable3 = IsTaxable3"
        Database.SQLNonQuery(SQL)

        SQL = "UPDATE ProductPricing SET WebTaxable4 = IsTaxable4"
        Database.SQLNonQuery(SQL)


        SQL = "UPDATE ProductPricing SET WebTaxRate = TaxRate"
        Database.SQLNonQuery(SQL)

        SQL = "UPDATE ProductPricing SET WebTaxRate2 = TaxRate2"
        Database.SQLNonQuery(SQL)

        SQL = "UPDATE ProductPricing SET WebTaxRate3 = TaxRate3"
        Database.SQLNonQuery(SQL)

        SQL = "UPDATE ProductPricing SET WebTaxRate4 = TaxRate4"
        Database.SQLNonQuery(SQL)

    End Sub

#End Region

#Region "Version 9.9.8.0"

    Private Sub UpgradeVersion898DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' WebPricePaid is nullable with no default, so existing Preorders rows carry NULL.
        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'WebPricePaid' AND object_id = object_id(N'Preorders'))
                              BEGIN
                                  ALTER TABLE Preorders ADD WebPricePaid [int] NULL
                              END"
        Database.SQLNonQuery(SQL)
    End Sub

#End Region

#Region "Version 9.9.9.0"

    Private Sub UpgradeVersion899Data(ByVal Database As Database)
        Dim SQL As String

        ' The duplicate IDs are captured before the update, since after it the originals also
        ' carry a ForfeitureID above 0. A transaction with a single detail
        ' row has no match and is left alone.
        SQL = "DECLARE @DuplicateDetails TABLE (TransactionDetailID INTEGER)

        INSERT INTO @DuplicateDetails
        SELECT Dupe.TransactionDetailID FROM TransactionDetails Orig
        INNER JOIN TransactionDetails Dupe ON Orig.TransactionID = Dupe.TransactionID AND Orig.TransactionDetailID <> Dupe.TransactionDetailID
        WHERE Dupe.ForfeitureID > 0 AND ISNULL(Orig.ForfeitureID, 0) <= 0

        UPDATE Orig SET ForfeitureID = Dupe.ForfeitureID
        FROM TransactionDetails Orig
        INNER JOIN TransactionDetails Dupe ON Orig.TransactionID = Dupe.TransactionID AND Orig.TransactionDetailID <> Dupe.TransactionDetailID
        WHERE Dupe.ForfeitureID > 0 AND ISNULL(Orig.ForfeitureID, 0) <= 0

        DELETE FROM TransactionDetails WHERE TransactionDetailID IN (
	        SELECT * FROM @DuplicateDetails
        )"
        Database.SQLNonQuery(SQL)
    End Sub

#End Region

#Region "Version 9.9.10.0"

    Private Sub UpgradeVersion900Data(ByVal Database As Database)
        ' The guard checks the index name on Journal only, so running this again after the index
        ' exists does nothing. The index is keyed on AccountID, DatePosted and EntryID and carries
        ' the credit and debit amounts in the leaf.
        Dim SQL As String = "If Not Exists( Select * from sys.Indexes where Name = N'IX_Composite' and Object_ID = Object_ID(N'Journal')) 
                Begin
                   CREATE NONCLUSTERED INDEX [IX_Composite] ON [dbo].[Journal]
                   (
                       [AccountID] ASC,
                       [DatePosted] ASC,
                       [EntryID] ASC
                   )
                   INCLUDE([CRAmount],[DBAmount]) WITH (STATISTICS_NORECOMPUTE = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]
                End"
        ' This uses the call without a timeout. With ONLINE = OFF, Journal is locked while the
        ' index builds.
        Database.SQLNonQueryNoTimeout(SQL)
    End Sub

#End Region

#Region "Version 9.9.11.0"

    Private Sub UpgradeVersion901DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Both columns are NOT NULL DEFAULT 0, so existing prices start with exempt amount 0 and
        ' existing price lists start with SeparateExemptions off.
        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'TaxExemptAmount' AND object_id = object_id(N'ProductPricing'))
                              BEGIN
                                  ALTER TABLE ProductPricing ADD TaxExemptAmount [int] NOT NULL DEFAULT 0
                              END"
        Database.SQLNonQuery(SQL)

        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'SeparateExemptions' AND object_id = object_id(N'PriceLists'))
                BEGIN
                    ALTER TABLE PriceLists ADD SeparateExemptions [bit] NOT NULL DEFAULT 0
                END"
        Database.SQLNonQuery(SQL)
    End Sub

    Private Sub UpgradeVersion901Data(ByRef Database As Database)
        ' This depends on TaxExemptAmount from UpgradeVersion901DataStructure. Prices not returned
        ' by AllWithExemptAmount keep the default 0.
        Dim ProductPriceList As New ProductPriceList
        ' Only prices found by AllWithExemptAmount are copied. All changes are written in one
        ' DBUpdate after the loop.
        ProductPriceList.DBFind(ProductPriceList.DBFindEnum.AllWithExemptAmount)
        For Each oProductPrice As ProductPrice In ProductPriceList
            oProductPrice.TaxExemptAmount = oProductPrice.ExemptAmount
        Next
        ' DBUpdate runs once for the whole list, after every item's TaxExemptAmount has been set
        ' in memory.
        ProductPriceList.DBUpdate()
    End Sub

#End Region

#Region "Version 9.9.12.0"

    Private Sub UpgradeVersion902DataStructure(ByRef Database As Database)
        Dim SQL As String

        ' Existing restrictions get ExcludeFromKioskMenu 0, so none of them is excluded from the
        ' kiosk menu after the upgrade.
        SQL = "IF NOT EXISTS(SELECT * FROM sys.columns WHERE name = N'ExcludeFromKioskMenu' AND object_id = object_id(N'Restrictions'))
                              BEGIN
                                  ALTER TABLE Restrictions ADD ExcludeFromKioskMenu BIT NOT NULL DEFAULT 0
                              END"
        Database.SQLNonQuery(SQL)
    End Sub

#End Region

#End Region

End Class
