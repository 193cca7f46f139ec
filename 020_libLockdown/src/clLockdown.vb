' Defines the site layer: a result type for quantity changes, a Site record that wraps one row of
' the Sites table and manages that site's SQL Server database, a SiteList collection filled from
' the site database, and SiteOptions, which read and write per-site settings through
' GlobalSettings.SiteRegistry. Site works over a dsSites row and overrides the TableBase hooks
' DBNewPrep, DBNewPost, Validate and DBSave. When a new site is saved, DBNewPost either restores a
' backup or attaches a blank database named PelnoLioDB followed by the SiteID. SiteList hands out
' fresh Site wrappers over its own table rows, either live or from a snapshot taken when
' enumeration starts. PeriodClose moves expense and income balances into retained earnings
' accounts inside one database transaction.
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.IO
Imports System.Collections.Generic
Imports System.Security.Permissions
Imports System.Security.Principal
Imports System.Web.Services.Protocols
Imports System.Data
Imports System.Security
Imports System.Runtime.InteropServices
Imports System.Data.Common
Imports System.Runtime.Serialization.Formatters.Binary

Imports clDatabase.DataProviderType
Imports clDatabase.SearchParameter

Imports System.ServiceModel
Imports System.Management

Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

Imports clDatabase
Imports System.Web
Imports System.Net.Http

''' <summary>
''' Carries the result of setting a quantity: the reason it was limited or refused, a message, and
''' the Restriction or Preorder involved, if any. Unset fields stay at NotLimited, an empty message
''' and Nothing.
''' </summary>
Public Class SetQuantityResponse

    Public Enum SetQuantityResponseType
        NotLimited
        LowBalance
        SpendingLimit
        PrivilegeLimit
        RestrictionLimit
        BadItem
        OutOfStock
        AccountClosed
        NotAuthorized
        CommissaryBlocked
        BelowMinimum
        InterfaceFailure
    End Enum


    Private _ErrorMsg As String = ""
    ''' <summary>
    ''' NotLimited is the default, so a response that is never touched reads as an unrestricted
    ''' success.
    ''' </summary>
    Private _ErrorType As SetQuantityResponseType = SetQuantityResponseType.NotLimited
    Private _Restriction As Restriction = Nothing

    Public Property ErrorMessage() As String
        Get
            Return _ErrorMsg
        End Get
        Set(ByVal Value As String)
            _ErrorMsg = Value
        End Set
    End Property

    Public Property Type() As SetQuantityResponseType
        Get
            Return _ErrorType
        End Get
        Set(ByVal Value As SetQuantityResponseType)
            _ErrorType = Value
        End Set
    End Property

    Public Property Restriction() As Restriction
        Get
            Return _Restriction
        End Get
        Set(ByVal Value As Restriction)
            _Restriction = Value
        End Set
    End Property

    Private _Preorder As Preorder

    Public Property Preorder As Preorder
        Get
            Return _Preorder
        End Get
        Set(value As Preorder)
            _Preorder = value
        End Set
    End Property

End Class
''' <summary>
''' Wraps one dsSites.SitesRow. Every property reads or writes that row directly, except RestorePath
''' and UseTestRestore, which live only on this object and are read only when the row is first
''' inserted.
''' </summary>
Public Class Site
    Inherits TableBase

    Protected _row As dsSites.SitesRow

    ''' <summary>
    ''' Builds a private dsSites holding a single new row with the NewData defaults.
    ''' </summary>
    Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsSites
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row without copying it, so several Site objects over the same row all see
    ''' the same values.
    ''' </summary>
    Public Sub New(ByRef row As dsSites.SitesRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new default row to the caller's dataset, which is how SiteList.NewSite puts new sites
    ''' into its own table.
    ''' </summary>
    Public Sub New(ByRef ds As dsSites)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Fills in defaults before adding the row, so the row is valid the moment it enters the table:
    ''' Name "Main Site", Code "Default", active and not training. DBNewPrep later replaces Code
    ''' with a numbered value.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsSites)
        _row = ds.Sites.NewSitesRow
        _Baserow = _row
        _row.Name = "Main Site"
        _row.Code = "Default"
        _row.IsActive = True
        _row.IsTraining = False
        ds.Sites.AddSitesRow(_row)
    End Sub

    ReadOnly Property SiteID() As Long
        Get
            Return _row.SiteID
        End Get
    End Property

    Property Name() As String
        Get
            Return _row.Name.Trim
        End Get
        Set(ByVal Value As String)
            ' TruncateStringForDB is given the row and column name so the value can be cut to fit
            ' the column.
            _row.Name = TruncateStringForDB(_row, "Name", Value)
        End Set
    End Property

    Private _RestorePath As String = ""
    Public Property RestorePath() As String
        Get
            Return _RestorePath
        End Get
        Set(ByVal Value As String)
            _RestorePath = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the SQL Server database name from the SiteID; site 7 gives PelnoLioDB7. ADO.NET
    ''' throws when current values of a Deleted row are read, so for a deleted row the Original
    ''' version of SiteID is used instead.
    ''' </summary>
    ReadOnly Property DBName() As String
        Get
            If _row.RowState = _
            DataRowState.Deleted Then
                'Use the original row in this case.
                Return "PelnoLioDB" & _row("SiteID", DataRowVersion.Original)
            Else
                Return "PelnoLioDB" & Me._row.SiteID.ToString
            End If
        End Get
    End Property

    Shared ReadOnly Property BackupPassword() As String
        Get
            ' Shared by Backup, full backups, file restores and DeleteDatabase, so a backup made
            ' by one of them can be restored by another.
            Return "<backup-password>"
        End Get
    End Property

    Property Code() As String
        Get
            Return _row.Code.Trim
        End Get
        Set(ByVal Value As String)
            ' Blank or whitespace-only values are ignored, so assigning through this property
            ' never clears the code.
            If Value.Trim.Length > 0 Then
                _row.Code = TruncateStringForDB(_row, "Code", Value)
            End If
        End Set
    End Property

    Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActive = Value
        End Set
    End Property

    Property IsTraining() As Boolean
        Get
            Return _row.IsTraining
        End Get
        Set(ByVal Value As Boolean)
            _row.IsTraining = Value
        End Set
    End Property

    Private _UseTestRestore As Boolean = False
    Public Property UseTestRestore() As Boolean
        Get
            Return _UseTestRestore
        End Get
        Set(ByVal Value As Boolean)
            _UseTestRestore = Value
        End Set
    End Property

    ''' <summary>
    ''' Only an empty Name is rejected; a name made only of spaces has length above zero and passes.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.Name.Length < 1 Then
            Throw New ArgumentException("Site Name must be specified.")
        End If
    End Sub

    ''' <summary>
    ''' Gives each new site a sequential code from the LastSiteCode setting in the site database. A
    ''' stored "41" (or the default "0" when absent) is incremented to 42, and 42 becomes the row's
    ''' Code. The previous value is passed along with the new one to SaveSettingDBSafe.
    ''' </summary>
    Protected Overrides Sub DBNewPrep()
        Dim db As Database
        Dim SettingValue As Integer

        db = GlobalSettings.SiteDatabase

        SettingValue = GlobalSettings.SiteRegistry.GetSettingDBSafe(RegKey.LastSiteCode, "0", db)
        SettingValue += 1
        GlobalSettings.SiteRegistry.SaveSettingDBSafe(RegKey.LastSiteCode, SettingValue.ToString, (SettingValue - 1).ToString, db, False)

        ' The Integer is converted implicitly to its string form for the Code column.
        _row.Code = SettingValue

    End Sub

    ''' <summary>
    ''' With a RestorePath, the site's database comes from that backup: a directory goes to
    ''' RestoreWithTransactions without the password, and a file goes to Restore with
    ''' BackupPassword. Without one, a blank database is created. Both paths take the name from this
    ''' row's SiteID, so DBName and the database created here agree.
    ''' </summary>
    Protected Overrides Sub DBNewPost()

        If _RestorePath.Length > 0 Then
            'If this is a restore from another site, prepare to call the restore.
            Dim CheckAttributes As FileAttributes = File.GetAttributes(_RestorePath)

            ' File.GetAttributes throws if RestorePath names nothing that exists, so a bad path
            ' fails before any restore is attempted.
            If CheckAttributes.HasFlag(FileAttributes.Directory) = True Then
                GlobalSettings.Database.RestoreWithTransactions(DBName, GlobalSettings.StationConfig.ServerDatabaseFolder, _RestorePath, _UseTestRestore)
            Else
                GlobalSettings.Database.Restore(DBName, GlobalSettings.StationConfig.ServerDatabaseFolder, _RestorePath, BackupPassword, _UseTestRestore)
            End If

            'Create Site folder here
            CreateSiteFolder()

        Else
            'Create an entirely new default database
            InitializeNewSiteDB(_row.SiteID)
        End If
    End Sub

    ''' <summary>
    ''' Copies the blank PelnoLioBlank.mdf and .ldf files from the process's current directory,
    ''' renames them to the site's database name and attaches them to the server. The overwrite flag
    ''' is False, so an existing file of that name makes CopyTo throw instead of replacing a live
    ''' database.
    ''' </summary>
    Private Sub InitializeNewSiteDB(ByVal SiteID As Integer)
        'InitializeNewSiteDB initializes the new database for the site.
        Dim DBFileName As String
        Dim boolFound As Boolean

        Dim siteFolder As DirectoryInfo
        Dim siteDBFolder As DirectoryInfo
        Dim fiLocalDB As FileInfo
        Dim targetDB As Database

        'First create a directory off the shared folder for the site's database.
        siteFolder = New DirectoryInfo(GlobalSettings.StationConfig.SharedFolder)
        DBFileName = "PelnoLioDB" & SiteID.ToString

        'If the file does not exist, create the site. This check is very unlikely to be bypassed.
        boolFound = False

        ' Looks for an existing Database subfolder, ignoring case and surrounding spaces, so a
        ' folder named "database" is reused rather than created again.
        For Each siteDBFolder In siteFolder.GetDirectories
            If siteDBFolder.Name.Trim.ToUpper = "DATABASE" Then
                boolFound = True
                Exit For
            End If
        Next

        If boolFound = False Then
            siteFolder.CreateSubdirectory("Database")
        End If

        'Save it, and copy in files from the blank folder.
        Dim TargetSqlDBPath As String = GlobalSettings.StationConfig.DatabaseFolder

        Dim mdfFile = New FileInfo(System.Environment.CurrentDirectory & "\PelnoLioBlank.mdf")
        mdfFile.CopyTo(TargetSqlDBPath & "\" & DBFileName & ".mdf", False)

        Dim ldfFile = New FileInfo(System.Environment.CurrentDirectory & "\PelnoLioBlank.ldf")
        ldfFile.CopyTo(TargetSqlDBPath & "\" & DBFileName & ".ldf", False)

        targetDB = New Database(DataProviderType.SQLSERVER, GlobalSettings.StationConfig.DBConnectString(""))

        ' Attach is given file paths under ServerDatabaseFolder, while the copies above were
        ' written under DatabaseFolder, so the attach only finds them when both settings refer to
        ' the same directory.
        targetDB.Attach(DBFileName, GlobalSettings.StationConfig.ServerDatabaseFolder & "\" & DBFileName & ".mdf", GlobalSettings.StationConfig.ServerDatabaseFolder & "\" & DBFileName & ".ldf")

    End Sub

    ''' <summary>
    ''' Makes sure the shared folder has a Database subfolder for a site restored from backup. It
    ''' uses the same case-insensitive check as InitializeNewSiteDB, but copies no files.
    ''' </summary>
    Private Sub CreateSiteFolder()

        Dim siteFolder As DirectoryInfo
        Dim siteDBFolder As DirectoryInfo
        Dim DBFileName As String = "PelnoLioDB" & SiteID.ToString

        Dim boolFound As Boolean


        'First create a directory off the shared folder for the site's database.
        siteFolder = New DirectoryInfo(GlobalSettings.StationConfig.SharedFolder)

        'If the file does not exist, create the site. This check is very unlikely to be bypassed.
        boolFound = False

        For Each siteDBFolder In siteFolder.GetDirectories
            If siteDBFolder.Name.Trim.ToUpper = "DATABASE" Then
                boolFound = True
                Exit For
            End If
        Next

        If boolFound = False Then
            siteFolder.CreateSubdirectory("Database")
        End If

        Dim TargetSqlDBPath As String = siteFolder.FullName & "\Database"


    End Sub


    ''' <summary>
    ''' Writes a full password-protected backup named after the site Code, such as 42.bak, into the
    ''' DBBackupPath setting. LastBackupDate in the user options is updated only when this is the
    ''' site currently loaded in GlobalSettings.
    ''' </summary>
    Function Backup()
        'This function performs a backup of the current site database.
        GlobalSettings.Database.Backup(DBName, Code.Trim & ".bak", GlobalSettings.SiteOptions.DBBackupPath, BackupPassword)
        If SiteID = GlobalSettings.Site.SiteID Then GlobalSettings.UserOptions.LastBackupDate = Now()

    End Function

    ''' <summary>
    ''' Creates the offsite backup folder if needed, then runs one backup type. The file name is a
    ''' 14-digit yyyyMMddHHmmss stamp plus _Full.bak, _Diff.bak or _Log.bak. An AutoOffsiteBackup
    ''' record is inserted right after the backup call, then updated to ReadyToCompress. The
    ''' function returns True whenever no exception escapes.
    ''' </summary>
    Function BackupDatabaseByType(bType As LockdownTransfer.ILockdownTransferBackupType) As Boolean
        'This function performs an automated database backup.
        Dim ClassBool As Boolean = False
        Dim strFileName As String = DateNow.ToString("yyyyMMddHHmmss")
        Dim dbBackupPath As String = GlobalSettings.SiteOptions.DBOffsiteBackupPath

        If Not Directory.Exists(dbBackupPath) Then
            Directory.CreateDirectory(dbBackupPath)
        End If

        Dim ThisBackup As New AutoOffsiteBackup
        ThisBackup.BackupType = bType

        'Below call the specific data transfer method based on the type specified
        Select Case bType
            Case LockdownTransfer.ILockdownTransferBackupType.Full
                strFileName &= "_Full.bak"
                ThisBackup.FileName = strFileName
                ' Only the full backup is given BackupPassword; the differential and log calls
                ' below receive none.
                GlobalSettings.Database.Backup(DBName, strFileName, dbBackupPath, BackupPassword)
                ThisBackup.DBNew()
            Case LockdownTransfer.ILockdownTransferBackupType.Differential
                strFileName &= "_Diff.bak"
                ThisBackup.FileName = strFileName
                GlobalSettings.Database.BackupDifferential(DBName, strFileName, dbBackupPath)
                ThisBackup.DBNew()
            Case LockdownTransfer.ILockdownTransferBackupType.Transaction
                strFileName &= "_Log.bak"
                ThisBackup.FileName = strFileName
                GlobalSettings.Database.BackupLog(DBName, strFileName, dbBackupPath)
                ThisBackup.DBNew()
            ' None throws before any AutoOffsiteBackup record is written.
            Case LockdownTransfer.ILockdownTransferBackupType.None
                Throw New NotImplementedException
        End Select

        ClassBool = True

        ThisBackup.BackupStatus = AutoOffsiteBackup.BackupStatuses.ReadyToCompress
        ThisBackup.DBUpdate()

        Return ClassBool

    End Function

    ''' <summary>
    ''' Sends the changed rows through the Sites adapter of the site database, not
    ''' GlobalSettings.Database.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.SiteDatabase.TableAdapters.Sites.DataAdapter, rows)
    End Sub

    ''' <summary>
    ''' Closes the period as of DatePosted. Each expense and income account's balance, minus changes
    ''' recorded after DatePosted, is moved into retained earnings under a new posted PeriodClose
    ''' transaction. Example: a balance of 500 with 120 recorded after DatePosted closes 380.
    ''' Everything happens between JoinTransaction and CommitTransaction; any failure rolls back and
    ''' rethrows the innermost exception.
    ''' </summary>
    Function PeriodClose(ByRef Database As Database, ByRef MainTransaction As Transaction, ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long) As Long

        Dim ExpenseAccounts As New AccountList
        Dim expenseAcct As Account
        Dim EquityAccounts As New AccountList
        Dim acctRetainedEarnings As Account
        Dim acctRetainedEarningsUnreal As Account
        Dim TransChangeAmount As Long
        Dim changes As New AccountChanges
        Dim PeriodCloseTran As Transaction


        ' Non-managers are stopped before anything is loaded or written.
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) = False Then
            Throw New libLockdown.SecurityException
        End If

        ' Changes since DatePosted are loaded before the transaction is joined, so the amounts
        ' subtracted below reflect activity already saved.
        changes.SinceDate = DatePosted
        changes.LoadChangesByAccountID(GlobalSettings.Database)
        changes.LoadChangesByAccountNumber(GlobalSettings.Database)


        Try
            Database.JoinTransaction()


            ' The period-close transaction carries zero amounts and is posted at once. It is the
            ' parent that each DBAdjust below links its entries to.
            PeriodCloseTran = New Transaction
            PeriodCloseTran.PrimaryEntityID = 0
            PeriodCloseTran.SecEntityID = 0
            PeriodCloseTran.Type = Transaction.TransactionType.PeriodClose
            PeriodCloseTran.WriteAmount = 0
            PeriodCloseTran.ClrAmount = 0
            PeriodCloseTran.CommentOrig = Comment
            PeriodCloseTran.IsPosted = True
            PeriodCloseTran.ReissueNumber = ReissueNumber
            PeriodCloseTran.OrigTransactionID = OrigTransactionID
            PeriodCloseTran.DateWritten = DateWritten
            PeriodCloseTran.DatePosted = DatePosted
            ' An empty GUIDReference leaves the property at its default rather than assigning an
            ' empty string.
            If GUIDReference.Length > 0 Then PeriodCloseTran.GUIDReference = GUIDReference
            'The parent should be the period close transaction in the database.
            If Not MainTransaction Is Nothing Then PeriodCloseTran.ParentTransactionID = MainTransaction.TransactionID
            PeriodCloseTran.DBNew()
            PeriodCloseTran.Post(True)

            EquityAccounts.DBFind(True, AccountList.DBFindEnum.AllByType, Account.AccountType.Equity)

            ' Picks out the realized and unrealized retained earnings accounts by account number
            ' from all equity accounts.
            For Each ThisAccount As Global.libLockdown.Account In EquityAccounts
                If ThisAccount.AccountNumber = AccountList.AccountType.RETAINED_EARNINGS Then acctRetainedEarnings = ThisAccount
                If ThisAccount.AccountNumber = AccountList.AccountType.RETAINED_EARNINGS_UNREAL Then acctRetainedEarningsUnreal = ThisAccount
            Next

            ExpenseAccounts.DBFind(True, AccountList.DBFindEnum.AllByType, Account.AccountType.Expense)
            For Each expenseAcct In ExpenseAccounts
                TransChangeAmount = expenseAcct.Balance - changes.GetBalanceChangeByID(expenseAcct.AccountID, expenseAcct.IsDebitBalance)
                ' Accounts whose closing amount is zero are skipped, so no empty adjustments are
                ' written.
                If TransChangeAmount <> 0 Then
                    ' Realized sales and resident write-off expenses close to unrealized retained
                    ' earnings; every other expense closes to ordinary retained earnings. Here the
                    ' retained earnings account calls DBAdjust with the expense account as
                    ' argument.
                    If expenseAcct.AccountNumber = AccountList.AccountType.EXPENSE_REALIZED_SALES Or expenseAcct.AccountNumber = AccountList.AccountType.EXPENSE_RESIDENT_WRITEOFF Then
                        acctRetainedEarningsUnreal.DBAdjust(Database, PeriodCloseTran, expenseAcct, TransChangeAmount, Comment, DateWritten, DatePosted)
                    Else
                        acctRetainedEarnings.DBAdjust(Database, PeriodCloseTran, expenseAcct, TransChangeAmount, Comment, DateWritten, DatePosted)
                    End If
                End If
            Next

            ' ExpenseAccounts is reused for the income accounts. DBFind replaces its contents.
            ExpenseAccounts.DBFind(True, AccountList.DBFindEnum.AllByType, Account.AccountType.Income)
            For Each expenseAcct In ExpenseAccounts
                TransChangeAmount = expenseAcct.Balance - changes.GetBalanceChangeByID(expenseAcct.AccountID, expenseAcct.IsDebitBalance)
                If TransChangeAmount <> 0 Then
                    ' Income sales charged closes to unrealized retained earnings and other income
                    ' to ordinary retained earnings. The call order is the reverse of the expense
                    ' loop: the income account calls DBAdjust with the retained earnings account
                    ' as argument.
                    If expenseAcct.AccountNumber = AccountList.AccountType.INCOME_SALES_CHARGED Then
                        expenseAcct.DBAdjust(Database, PeriodCloseTran, acctRetainedEarningsUnreal, TransChangeAmount, Comment, DateWritten, DatePosted)
                    Else
                        expenseAcct.DBAdjust(Database, PeriodCloseTran, acctRetainedEarnings, TransChangeAmount, Comment, DateWritten, DatePosted)
                    End If
                End If
            Next

            Database.CommitTransaction()
            ' The period start date is reloaded only after the commit succeeds, so the new date is
            ' not picked up if the close rolls back.
            GlobalSettings.LoadPeriodStartDate()

            Return PeriodCloseTran.TransactionID

        Catch ex As Exception
            Database.RollbackTransaction()
            PeriodClose = Nothing
            ' GetBaseException rethrows the innermost exception, so the caller sees the root
            ' error, not its wrappers.
            Throw ex.GetBaseException
        End Try

    End Function

    ''' <summary>
    ''' Loads contacts for entity 0 and returns the first one of Primary type. If there are contacts
    ''' but none is Primary, the loop leaves the last contact enumerated in newcontact, and that one
    ''' is returned. With no contacts, a new one is created through the list.
    ''' </summary>
    Public Function GetPrimaryContact() As Contact

        Dim cList As New ContactList
        cList.DBFind(ContactList.DBFindEnum.ByEntityID, 0)

        Dim newcontact As Contact

        If cList.Count > 0 Then
            For Each newcontact In cList
                If newcontact.Type = Contact.ContactType.Primary Then Exit For
            Next

        Else
            newcontact = cList.NewContact()
        End If

        Return newcontact
    End Function


    ''' <summary>
    ''' Drops the site's database by name, passing the backup path and BackupPassword along to Drop.
    ''' </summary>
    Function DeleteDatabase()
        'This function deletes the selected database.
        GlobalSettings.Database.Drop(DBName, GlobalSettings.SiteOptions.DBBackupPath, BackupPassword)
    End Function

End Class

''' <summary>
''' Holds the sites loaded by DBFind in its own dsSites table. Item and the enumerators build a new
''' Site wrapper over a table row on each access, so edits through any wrapper land in the shared
''' row.
''' </summary>
Public Class SiteList
    Inherits TableCollectionBase(Of Site)

    Protected _ds As New dsSites
    Protected _table As dsSites.SitesDataTable = _ds.Sites

    Sub New()
        MyBase.New()
        ' Makes the first auto-increment column count down from -1, so rows added before saving
        ' get negative temporary IDs that cannot clash with positive IDs from the database.
        For Each column As DataColumn In _ds.Tables(0).Columns
            If column.AutoIncrement = True Then
                column.AutoIncrementSeed = -1
                column.AutoIncrementStep = -1
                Exit For
            End If
        Next

        MyBase._Baseds = _ds
        MyBase.Basetable = _table

    End Sub

    ''' <summary>
    ''' The new row is added to this list's dataset, so it is saved together with the loaded rows.
    ''' </summary>
    Function NewSite() As Site

        Return New Site(_ds)

    End Function

    Enum DBFindEnum
        ByID = 1
        All
        AllActive
        ByName
    End Enum

    ''' <summary>
    ''' Clears the list and reloads it from the site database. ByID and ByName match Value exactly,
    ''' All takes every SiteID above 0, and AllActive adds IsActive = 1 and sorts by Name ascending.
    ''' AllActive collects its conditions with AddSelectParameter and then calls DBSelectQuery
    ''' without a column.
    ''' </summary>
    Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object)
        'Leave the Database variable empty to use the default db.
        Dim db As Database = GlobalSettings.SiteDatabase
        Dim da As IDbDataAdapter = db.TableAdapters.Sites.DataAdapter

        Me.Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByID
                db.DBSelectQuery(True, CType(_ds, DataSet), CType(da, SqlDataAdapter), "SiteID", Value)
            Case DBFindEnum.All
                db.DBSelectQuery(True, CType(_ds, DataSet), CType(da, SqlDataAdapter), "SiteID", "0", ParamTestEnum.GreaterThan)
            Case DBFindEnum.AllActive
                db.AddSelectParameter("SiteID", 0, ParamTestEnum.GreaterThan)
                db.AddSelectParameter("IsActive", 1)
                db.AddSelectParameter("Name", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                db.DBSelectQuery(True, CType(_ds, DataSet), CType(da, SqlDataAdapter))
            Case DBFindEnum.ByName
                db.DBSelectQuery(True, CType(_ds, DataSet), CType(da, SqlDataAdapter), "Name", Value)
        End Select


    End Function

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    Public Overloads Property Item(ByVal index As Integer) As Site
        Get
            ' With a filter active, the index counts within FilteredRows rather than the whole
            ' table, so the same index can name a different site.
            If _bFilterActive = False Then
                ' Return the table row.
                Return New Site(_table(index))
            Else
                Return New Site(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As Site)
            ' Assigning through Item always throws; rows are changed through the returned Site
            ' instead.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property


    Public Overloads Overrides Sub Add(ByVal value As Site)
        ' The exact type is compared, so a subclass of Site is rejected as a bad data type.
        If value.GetType Is GetType(Site) Then
            _table.AddSitesRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overloads Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, Site))
    End Sub

    ''' <summary>
    ''' Removes the first row whose SiteID matches. Rows.Remove takes the row out of the table
    ''' rather than marking it Deleted. If no row matches, the function returns False.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As Site) As Boolean

        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        For Each ThisSite As dsSites.SitesRow In _table.Rows
            If ThisSite.SiteID = value.SiteID Then
                _table.Rows.Remove(ThisSite)
                Remove = True
                ' Exit For right after the removal stops the loop before it reads the changed row
                ' collection again.
                Exit For
            End If
        Next

    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Site)
        Return New SitesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of Site)
        Return New SitesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Walks the list either over a snapshot of rows filtered and sorted when it is created
    ''' (locked) or by index over the parent's live rows (unlocked). _iCurrentRow starts at -1, so
    ''' MoveNext must be called before Current.
    ''' </summary>
    Class SitesEnumerator
        Implements IEnumerator(Of Site)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As SiteList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose

        End Sub

        Sub New(ByVal table As dsSites.SitesDataTable, ByVal ParentList As SiteList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked = True Then
                'In the locked case, build the list of rows to iterate at enumerator start. Otherwise, the enumerator still responds to data changes. _
                'Don't build the initial row list and move it later if needed, it messes up iteration.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                ' _IsLocked is set only here, so an unlocked enumerator keeps the default False
                ' and never touches _rows, which stays Nothing.
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current()
            End Get
        End Property

        Public ReadOnly Property Current() As Site Implements System.Collections.Generic.IEnumerator(Of Site).Current
            Get
                ' Each read of Current makes a new Site over the row, so two reads give different
                ' wrapper objects for the same row.
                If _IsLocked = True Then
                    'With IsLocked true, this will use the small list of rows prebuilt at enumerator initialization.
                    Return New Site(_rows(_iCurrentRow))
                    'rows are strongly typed to Sites Row class
                    'rows must convert the DataRow to the row of the data table in the parent.
                Else
                    'not locked, first reselect the correct rowlist in the base class.
                    If _ParentList.IsFilterActive = True Then
                        ' Unlocked enumeration ignores the filter and sort given to the
                        ' constructor and uses whatever filter the parent has when Current is
                        ' read.
                        Return New Site(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New Site(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked = True Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' The bound is the parent's Count, read on each step, so rows added or removed
                ' during enumeration change how far it goes.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class
End Class

''' <summary>
''' Reads and writes per-site settings in the site database through SiteRegistry. Each getter
''' supplies a default for a missing setting, such as DefaultSiteID 1, backup path C:\ and proxy
''' domain ".". Nothing is cached, so each read queries the registry again.
''' </summary>
Public Class SiteOptions

    Property DefaultSiteID() As Long
        Get
            ' CLng turns the stored string back into a Long.
            Return CLng(GlobalSettings.SiteRegistry.GetSettingDB(RegKey.DefaultSiteID, 1, GlobalSettings.SiteDatabase))
        End Get
        Set(ByVal Value As Long)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.DefaultSiteID, Value.ToString, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Public Property DBBackupPath() As String
        Get
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.DBBackupPath, "C:\", GlobalSettings.SiteDatabase)
        End Get
        Set(ByVal value As String)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.DBBackupPath, value.ToString, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Public Property DBOffsiteBackupPath() As String
        Get
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.DBOffsiteBackupPath, "C:\Lockdown\OffsiteDatabaseBackups\", GlobalSettings.SiteDatabase)
        End Get
        Set(ByVal value As String)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.DBOffsiteBackupPath, value.ToString, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Property IgnoreBackupOnUpdate() As Boolean
        Get
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.IgnoreBackupOnUpdate, False, GlobalSettings.SiteDatabase)
        End Get
        Set(ByVal Value As Boolean)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.IgnoreBackupOnUpdate, Value, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Public Property SiteGUID() As String
        Get
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.SiteGUID, "", GlobalSettings.SiteDatabase)
        End Get
        Set(ByVal Value As String)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.SiteGUID, Value.ToString, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Public Property SiteLicense() As String
        Get
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.SiteLicense, "", GlobalSettings.SiteDatabase)
        End Get
        Set(ByVal Value As String)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.SiteLicense, Value.ToString, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Public Property ImpersonationUser() As String
        Get
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.ImpersonUser, "", GlobalSettings.SiteDatabase)
        End Get
        Set(ByVal value As String)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.ImpersonUser, value, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Public Property ImpersonationDomain() As String
        Get
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.ImpersonDomain, ".", GlobalSettings.SiteDatabase)
        End Get
        Set(ByVal value As String)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.ImpersonDomain, value, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Public Property ImpersonationPassword() As String
        Get
            ' The stored value is encrypted. A blank stored value returns an empty string without
            ' being decrypted, so an unset password does not reach Decrypt.
            Dim Password As String
            Password = GlobalSettings.SiteRegistry.GetSettingDB(RegKey.ImpersonPass, "", GlobalSettings.SiteDatabase)
            If Password.Trim.Length > 0 Then
                Return Encryption.Decrypt(Password, "<impersonation-encryption-key>")
            Else
                Return ""
            End If

        End Get
        Set(ByVal value As String)
            Dim EncPass As String
            ' The setter always encrypts, even an empty value, so once saved the stored text is no
            ' longer blank.
            EncPass = Encryption.Encrypt(value, "<impersonation-encryption-key>")
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.ImpersonPass, EncPass, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Public Property ProxyServer() As String
        Get
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.ProxyServer, "", GlobalSettings.SiteDatabase)
        End Get
        Set(ByVal value As String)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.ProxyServer, value, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Public Property ProxyPort() As String
        Get
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.ProxyPort, "", GlobalSettings.SiteDatabase)
        End Get
        Set(ByVal value As String)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.ProxyPort, value, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Public Property ProxyUser() As String
        Get
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.ProxyUser, "", GlobalSettings.SiteDatabase)
        End Get
        Set(ByVal value As String)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.ProxyUser, value, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Public Property ProxyDomain() As String
        Get
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.ProxyDomain, ".", GlobalSettings.SiteDatabase)
        End Get
        Set(ByVal value As String)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.ProxyDomain, value, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    ''' <summary>
    ''' Same blank-check and encrypt-on-save pattern as ImpersonationPassword, with its own key.
    ''' </summary>
    Public Property ProxyPassword() As String
        Get
            Dim Password As String
            Password = GlobalSettings.SiteRegistry.GetSettingDB(RegKey.ProxyPass, "", GlobalSettings.SiteDatabase)
            If Password.Trim.Length > 0 Then
                Return Encryption.Decrypt(Password, "<proxy-encryption-key>")
            Else
                Return ""
            End If

        End Get
        Set(ByVal value As String)
            Dim EncPass As String
            EncPass = Encryption.Encrypt(value, "<proxy-encryption-key>")
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.ProxyPass, EncPass, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Public Property LastBackupDate() As Date
        Get
            ' The default string "1/1/1900" is converted to a Date on return, so a site with no
            ' recorded backup reads as that date.
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.LastBackupDate, "1/1/1900", GlobalSettings.SiteDatabase, False)
        End Get
        Set(ByVal value As Date)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.LastBackupDate, value.ToString, 0, 0, 0, True, True, GlobalSettings.SiteDatabase, False)
        End Set
    End Property

    Public Property LastTransferDate() As Date
        Get
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.LastTransferDate, "1/1/1900", GlobalSettings.SiteDatabase, False)
        End Get
        Set(ByVal value As Date)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.LastTransferDate, value.ToString, 0, 0, 0, True, True, GlobalSettings.SiteDatabase, False)
        End Set
    End Property

    ''' <summary>
    ''' Stored as the numeric value (see LogonType), so reordering these members would change what
    ''' existing stored values mean.
    ''' </summary>
    Enum LogonTypes
        Standard
        LDAPAuth

        'For Lockdown II, this is the version where Lockdown will start up, let the OS launch the startup page, the user will type in the _
        'LM session, and the LM will authenticate against the company's Intranet. The username will be compared to the LDAP database and _
        'imported if it does not already exist. All active users will be granted Resident and Staff permissions.
        SSO

    End Enum

    Public Property ActiveDirectoryDomain() As String
        Get
            Return GlobalSettings.SiteRegistry.GetSettingDB(RegKey.ActiveDirectoryDomain, "", GlobalSettings.SiteDatabase)
        End Get
        Set(ByVal value As String)
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.ActiveDirectoryDomain, value, 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

    Public Property LogonType() As LogonTypes
        Get
            ' The default "0" maps to Standard, the first member.
            Return CType(GlobalSettings.SiteRegistry.GetSettingDB(RegKey.LogonType, "0", GlobalSettings.SiteDatabase), LogonTypes)
        End Get
        Set(value As LogonTypes)
            ' Format "D" stores the number, not the name; SSO is saved as "2", which the getter
            ' converts back.
            GlobalSettings.SiteRegistry.SaveSettingDB(RegKey.LogonType, value.ToString("D"), 0, 0, 0, True, True, GlobalSettings.SiteDatabase)
        End Set
    End Property

End Class
