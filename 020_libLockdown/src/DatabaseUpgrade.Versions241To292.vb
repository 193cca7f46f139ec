' Schema and data upgrade steps for database versions 241 through 292, each a separate method of
' the partial DatabaseUpgrade class. Structure steps send DDL through
' Database.SQLNonQueryNoTimeout or SQLNonQuery. Data steps instead load business objects such as
' user lists, site funds and transactions, change them, and save each one with DBUpdate. Several
' steps build on earlier ones: DebitReleases is created in 242 and extended in 243, 278, 280 and
' 289; 260 renames columns added in 258; and the view created in 274 reads the rowversion columns
' added in 253. The steps must therefore run in version order. Most ALTER TABLE ADD statements
' fail if the column already exists, so each step can succeed only once per database.
Imports System.Guid

Partial Public Class DatabaseUpgrade

    ''' <summary>
    ''' For each of the nine JobAssignments hour columns, this finds the system-named default
    ''' constraint, drops it, then retypes the column to numeric(6,2) NOT NULL. SQL Server will not
    ''' alter a column's type while a default is bound to it, which is why each lookup and drop
    ''' comes first. The defaults are not recreated afterwards.
    ''' </summary>
    Private Sub UpgradeVersion241DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String
        Dim constraint_name As String

        ' The query matches on table name, column name and the IsDefaultCnst property together.
        ' This picks the column's default constraint and not any check or foreign key constraint
        ' on the same column. The constraint name has to be looked up because it was generated by
        ' the server and differs between databases.
        constraint_name = CStr(Database.SQLScalar("SELECT OBJECT_NAME(constid) " & _
                                              "FROM sysconstraints " & _
                                              "WHERE OBJECT_NAME(id) = 'JobAssignments' AND COL_NAME(id, colid) = 'UnpaidHoursWorked' AND OBJECTPROPERTY(constid, 'IsDefaultCnst') = 1"))
        ' The constraint name is concatenated straight into the DROP statement. The drop must
        ' finish before the ALTER COLUMN below, or the retype is rejected.
        sql = "ALTER TABLE JobAssignments DROP CONSTRAINT " & constraint_name
        Database.SQLNonQueryNoTimeout(sql)
        ' numeric(6,2) holds six digits, two of them after the point, so the largest value is
        ' 9999.99. Any existing row with a larger value, or with a NULL, makes this statement
        ' fail.
        sql = "ALTER TABLE JobAssignments ALTER COLUMN UnpaidHoursWorked numeric(6,2) NOT NULL"
        Database.SQLNonQueryNoTimeout(sql)

        constraint_name = CStr(Database.SQLScalar("SELECT OBJECT_NAME(constid) " & _
                                              "FROM sysconstraints " & _
                                              "WHERE OBJECT_NAME(id) = 'JobAssignments' AND COL_NAME(id, colid) = 'UnpaidOTHoursWorked' AND OBJECTPROPERTY(constid, 'IsDefaultCnst') = 1"))
        sql = "ALTER TABLE JobAssignments DROP CONSTRAINT " & constraint_name
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE JobAssignments ALTER COLUMN UnpaidOTHoursWorked numeric(6,2) NOT NULL"
        Database.SQLNonQueryNoTimeout(sql)

        constraint_name = CStr(Database.SQLScalar("SELECT OBJECT_NAME(constid) " & _
                                              "FROM sysconstraints " & _
                                              "WHERE OBJECT_NAME(id) = 'JobAssignments' AND COL_NAME(id, colid) = 'UnpaidBonusHoursWorked' AND OBJECTPROPERTY(constid, 'IsDefaultCnst') = 1"))
        sql = "ALTER TABLE JobAssignments DROP CONSTRAINT " & constraint_name
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE JobAssignments ALTER COLUMN UnpaidBonusHoursWorked numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)

        ' The lookup spells the column 'WK1Hours' and the ALTER spells it 'Wk1Hours'. Both refer
        ' to the same column only under a case-insensitive collation. The same holds for WK2
        ' through WK6 below.
        constraint_name = CStr(Database.SQLScalar("SELECT OBJECT_NAME(constid) " & _
                                              "FROM sysconstraints " & _
                                              "WHERE OBJECT_NAME(id) = 'JobAssignments' AND COL_NAME(id, colid) = 'WK1Hours' AND OBJECTPROPERTY(constid, 'IsDefaultCnst') = 1"))
        sql = "ALTER TABLE JobAssignments DROP CONSTRAINT " & constraint_name
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE JobAssignments ALTER COLUMN Wk1Hours numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)

        constraint_name = CStr(Database.SQLScalar("SELECT OBJECT_NAME(constid) " & _
                                              "FROM sysconstraints " & _
                                              "WHERE OBJECT_NAME(id) = 'JobAssignments' AND COL_NAME(id, colid) = 'WK2Hours' AND OBJECTPROPERTY(constid, 'IsDefaultCnst') = 1"))
        sql = "ALTER TABLE JobAssignments DROP CONSTRAINT " & constraint_name
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE JobAssignments ALTER COLUMN Wk2Hours numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)

        constraint_name = CStr(Database.SQLScalar("SELECT OBJECT_NAME(constid) " & _
                                              "FROM sysconstraints " & _
                                              "WHERE OBJECT_NAME(id) = 'JobAssignments' AND COL_NAME(id, colid) = 'WK3Hours' AND OBJECTPROPERTY(constid, 'IsDefaultCnst') = 1"))
        sql = "ALTER TABLE JobAssignments DROP CONSTRAINT " & constraint_name
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE JobAssignments ALTER COLUMN Wk3Hours numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)

        constraint_name = CStr(Database.SQLScalar("SELECT OBJECT_NAME(constid) " & _
                                              "FROM sysconstraints " & _
                                              "WHERE OBJECT_NAME(id) = 'JobAssignments' AND COL_NAME(id, colid) = 'WK4Hours' AND OBJECTPROPERTY(constid, 'IsDefaultCnst') = 1"))
        sql = "ALTER TABLE JobAssignments DROP CONSTRAINT " & constraint_name
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE JobAssignments ALTER COLUMN Wk4Hours numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)

        constraint_name = CStr(Database.SQLScalar("SELECT OBJECT_NAME(constid) " & _
                                              "FROM sysconstraints " & _
                                              "WHERE OBJECT_NAME(id) = 'JobAssignments' AND COL_NAME(id, colid) = 'WK5Hours' AND OBJECTPROPERTY(constid, 'IsDefaultCnst') = 1"))
        sql = "ALTER TABLE JobAssignments DROP CONSTRAINT " & constraint_name
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE JobAssignments ALTER COLUMN Wk5Hours numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)

        constraint_name = CStr(Database.SQLScalar("SELECT OBJECT_NAME(constid) " & _
                                              "FROM sysconstraints " & _
                                              "WHERE OBJECT_NAME(id) = 'JobAssignments' AND COL_NAME(id, colid) = 'WK6Hours' AND OBJECTPROPERTY(constid, 'IsDefaultCnst') = 1"))
        sql = "ALTER TABLE JobAssignments DROP CONSTRAINT " & constraint_name
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE JobAssignments ALTER COLUMN Wk6Hours numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)

        ' The PayrollDetails columns are retyped without any constraint lookup. Each ALTER
        ' therefore succeeds only if no default constraint is bound to that column.
        sql = "ALTER TABLE PayrollDetails ALTER COLUMN HoursPaid numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE PayrollDetails ALTER COLUMN OTHoursPaid numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE PayrollDetails ALTER COLUMN BonusHoursPaid numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE PayrollDetails ALTER COLUMN Wk1Hours numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE PayrollDetails ALTER COLUMN Wk2Hours numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE PayrollDetails ALTER COLUMN Wk3Hours numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE PayrollDetails ALTER COLUMN Wk4Hours numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE PayrollDetails ALTER COLUMN Wk5Hours numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE PayrollDetails ALTER COLUMN Wk6Hours numeric(6,2) NOT NULL "
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion242DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        ' Creates DebitReleases with an identity key starting at 1 and incrementing by 1. The
        ' columns added in 243, 278, 280 and 289 extend this table, so this step must have run
        ' before those.
        sql = "CREATE TABLE DebitReleases (DebitReleaseID int PRIMARY KEY IDENTITY(1,1), " & _
              "TransactionID int NOT NULL, " & _
              "EntityID int NOT NULL, " & _
              "CardNumber varchar(1000) NOT NULL, " & _
              "IsLoaded bit NOT NULL, " & _
              ")"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion243DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        ' A NOT NULL column added with a DEFAULT is filled with that default in every existing
        ' row. This step fills ACHTransID with 0, and the same rule applies to each ADD ... NOT
        ' NULL DEFAULT below.
        sql = "ALTER TABLE DebitReleases ADD ACHTransID int NOT NULL Default 0"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion244DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        ' Guid.ToString with no format argument produces the 36-character hyphenated form, which
        ' fits the char(36) column exactly. The text is placed inside single quotes as the default
        ' literal.
        sql = "ALTER TABLE TransactionDetails ADD SignatureGuid char(36) NOT NULL Default '" & System.Guid.Empty.ToString & "'"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion245DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        ' Existing cash drawers get BookingKioskStatus 1 and existing pending loads get
        ' CashDrawerID 0.
        sql = "ALTER TABLE CashDrawers ADD BookingKioskStatus int NOT NULL Default 1"
        Database.SQLNonQueryNoTimeout(sql)

        sql = "ALTER TABLE PendingCashLoads ADD CashDrawerID int NOT NULL Default 0"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion246DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        ' The same Qty50Cent column, with the same default, is added to both PendingCashLoads and
        ' TransactionDetails.
        sql = "ALTER TABLE PendingCashLoads ADD Qty50Cent int NOT NULL Default 0"
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE TransactionDetails ADD Qty50Cent int NOT NULL Default 0"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion247DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        sql = "ALTER TABLE Users ADD UserIDString varchar(20) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE CustomerEntities ADD PickerID int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion248DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        ' The day and month in '1/1/1900' are both 1, so the literal converts to the same date
        ' under either month-first or day-first session settings.
        sql = "ALTER TABLE CustomerEntities ADD DatePicked datetime NOT NULL DEFAULT '1/1/1900'"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    ''' <summary>
    ''' Sets each user's and group's ChangeCheckNumber permission to match their current Checks
    ''' permission, as read by IsPersonalAllowed. Users without Checks have ChangeCheckNumber
    ''' explicitly set to False.
    ''' </summary>
    Private Sub UpgradeVersion249Data(ByVal Database As clDatabase.Database)
        Dim usr As User
        Dim usrList As New UserList

        usrList.DBFind(UserList.DBFindEnum.AllUsersAndGroups, 0)
        For Each usr In usrList
            usr.SetSecurity(User.UserAccessFlag.ChangeCheckNumber, usr.IsPersonalAllowed(User.UserAccessFlag.Checks))
            ' Each user is saved separately, so a failure partway through leaves earlier users
            ' already updated.
            usr.DBUpdate(Nothing)
        Next usr
    End Sub

    Private Sub UpgradeVersion250DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        sql = "ALTER TABLE TransactionDetails ADD Printed bit NOT NULL Default 0"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion251DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        sql = "ALTER TABLE PendingCashLoads ADD Qty2 int NOT NULL Default 0"
        Database.SQLNonQueryNoTimeout(sql)

        sql = "ALTER TABLE PendingCashLoads ADD AddDate datetime NOT NULL Default '1/1/1900'"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion252DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        sql = "ALTER TABLE Entities ADD HeldForAgency varchar(500) NOT NULL Default ''"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion253DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        ' SQL Server fills a rowversion column automatically and changes it on every update of the
        ' row. A table may hold only one such column. The view created in 274 exposes these two
        ' columns as EntityVersion and BalanceVersion.
        sql = "ALTER TABLE Entities ADD EntityVersion rowversion"
        Database.SQLNonQueryNoTimeout(sql)

        sql = "ALTER TABLE Accounts ADD AccountVersion rowversion"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion254DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String
        Dim constraint_name As String

        ' The unique constraint is found through its backing index in sysindexes, by a name
        ' starting with 'UQ'. This is the prefix SQL Server gives unnamed unique constraints. The
        ' lowercase table name matches only under a case-insensitive collation.
        constraint_name = CStr(Database.SQLScalar("select name from sysindexes " & _
                                              "where object_name(id) = 'interfacetransactiondetails' and name like 'UQ%'"))
        ' The constraint is dropped first because a column covered by a unique index cannot have
        ' its type changed. The ALTER of InterfaceTransactionID below depends on this order.
        sql = "ALTER TABLE InterfaceTransactionDetails DROP CONSTRAINT " & constraint_name
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE InterfaceTransactionDetails ADD InterfaceCode int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE InterfaceTransactionDetails alter column InterfaceTransactionID varchar(100) NOT NULL"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion256DataStructure(ByVal Database As clDatabase.Database)
        Dim sqlStr As String

        sqlStr = "ALTER TABLE ResidentWorkerJob ADD PreloadDays [bit] NOT NULL DEFAULT 1"
        Database.SQLNonQuery(sqlStr)
    End Sub

    Private Sub UpgradeVersion257DataStructure(ByVal Database As clDatabase.Database)
        Dim sqlStr As String

        sqlStr = "ALTER TABLE AutoTransactions ADD IsRefunded [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQuery(sqlStr)
    End Sub

    Private Sub UpgradeVersion258DataStructure(ByVal Database As clDatabase.Database)
        Dim sqlStr As String

        ' Giving the default a fixed name means it can be dropped later by that name, with no
        ' sysconstraints lookup like the one in the 241 step.
        sqlStr = "ALTER TABLE Entities ADD InitCollectAvgDays [int] NOT NULL CONSTRAINT DF_Entities_InitCollectAvgDays DEFAULT 1"
        Database.SQLNonQueryNoTimeout(sqlStr)

        sqlStr = "ALTER TABLE Entities ADD CollectWithPayroll [int] NOT NULL CONSTRAINT DF_Entities_CollectWithPayroll DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlStr)

        ' The 260 step renames this column to InitialCollectBalance. sp_rename does not rename the
        ' default constraint, so the constraint keeps the name
        ' DF_TransactionDetails_InitialCollectAmount.
        sqlStr = "ALTER TABLE TransactionDetails ADD InitialCollectAmount [int] NOT NULL CONSTRAINT DF_TransactionDetails_InitialCollectAmount DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlStr)
    End Sub

    ''' <summary>
    ''' Grants CheckbookViewing to active users, by two rules. Users with Checks get it only when
    ''' upgrading from version 255 or earlier; admins get it regardless. For example, a non-admin
    ''' with Checks gets the flag when CurrentVersion is 250 but not when it is 257. Users matching
    ''' neither rule are left unchanged and are not saved.
    ''' </summary>
    Private Sub UpgradeVersion259Data(ByVal Database As clDatabase.Database, ByVal CurrentVersion As Integer)

        Dim usrList As New UserList()
        usrList.DBFind(UserList.DBFindEnum.AllActiveUsers, 0)
        For Each usr As User In usrList
            ' The ElseIf branch is reached only when the first test fails. A Checks holder
            ' upgrading from a later version still gets the flag here if they are also an admin.
            If usr.IsPersonalAllowed(User.UserAccessFlag.Checks) AndAlso CurrentVersion <= 255 Then
                usr.SetSecurity(User.UserAccessFlag.CheckbookViewing, True)
                usr.DBUpdate(Nothing)
            ElseIf usr.IsPersonalAllowed(User.UserAccessFlag.IsAdmin) Then
                usr.SetSecurity(User.UserAccessFlag.CheckbookViewing, True)
                usr.DBUpdate(Nothing)
            End If

        Next
    End Sub

    Private Sub UpgradeVersion260DataStructure(ByVal Database As clDatabase.Database)

        Dim sqlStr As String
        ' sp_rename with the 'COLUMN' type renames the column in place and keeps its data. Any SQL
        ' that refers to InitialCollectAmount or CollectWithPayroll by name stops resolving after
        ' this runs.
        sqlStr = "sp_rename 'TransactionDetails.InitialCollectAmount', 'InitialCollectBalance', 'COLUMN'"
        Database.SQLNonQueryNoTimeout(sqlStr)
        sqlStr = "sp_rename 'Entities.CollectWithPayroll', 'AvgBalancePayrollCollection', 'COLUMN'"
        Database.SQLNonQueryNoTimeout(sqlStr)
    End Sub

    ''' <summary>
    ''' Copies CollectPercent into PayrollCollectionPercent for every entity returned in the
    ''' SiteFund entity group, saving each entity in turn.
    ''' </summary>
    Private Sub UpgradeVersion260Data(ByVal Database As clDatabase.Database, ByVal CurrentVersion As Integer)
        Dim siteFundList As New FinancialEntityList()
        siteFundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund)
        For Each siteFund As FinancialEntity In siteFundList
            siteFund.PayrollCollectionPercent = siteFund.CollectPercent
            siteFund.DBUpdate(Nothing)
        Next
    End Sub

    Private Sub UpgradeVersion262DataStructure(ByVal Database As clDatabase.Database)

        Dim sqlStr As String
        ' The constraint name ends in InitUserID although the column is UserID. Later steps that
        ' drop this default must use the name exactly as written here.
        sqlStr = "ALTER TABLE ProductPricing ADD UserID [int] NOT NULL CONSTRAINT DF_ProductPricing_InitUserID DEFAULT 1"
        Database.SQLNonQueryNoTimeout(sqlStr)

        ' DateToday() is evaluated when the statement is built, and its text becomes a fixed
        ' default literal. Existing rows, and later inserts that omit DateChanged, all receive the
        ' date of the upgrade rather than their own insert date.
        sqlStr = "ALTER TABLE ProductPricing ADD DateChanged [datetime] NOT NULL DEFAULT '" & DateToday() & "'"
        Database.SQLNonQueryNoTimeout(sqlStr)
    End Sub
    Private Sub UpgradeVersion263DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String
        ' The primary key is declared NONCLUSTERED, so the table has no clustered index. The
        ' TransactionType and Name columns accept NULL.
        sql = "CREATE TABLE [dbo].[TransactionTypes] ([TransactionTypeID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & _
              "[TransactionType] [int]," & _
              "[Name] varchar(50))"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    ''' <summary>
    ''' Adds one TransactionTypesList entry per named member of the Transaction.TransactionType
    ''' enum. For an enum, GetFields also returns the instance field value__ alongside the
    ''' constants. The loop skips exactly the first field returned, which assumes value__ comes
    ''' first.
    ''' </summary>
    Private Sub UpgradeVersion264Data(ByVal Database As clDatabase.Database)
        Dim fields() As System.Reflection.FieldInfo = GetType(Transaction.TransactionType).GetFields()
        Dim typeList As New TransactionTypesList
        Dim newTransactionType As TransactionType
        Dim i As Integer = 0
        For Each field As System.Reflection.FieldInfo In fields
            ' The counter i is raised only once, on the first field. After that, i stays at 1 and
            ' every later field takes this branch.
            If i > 0 Then
                newTransactionType = typeList.NewTransactionType()
                newTransactionType.Name = field.Name
                ' GetValue(Nothing) reads the static enum constant as a boxed enum, and CInt
                ' converts it to its underlying integer. For example, a member with value 5
                ' produces a record whose Name is the member's name and whose ia is 5.
                newTransactionType.ia = CInt(field.GetValue(Nothing))
                newTransactionType.DBUpdate(Nothing)
            Else
                i += 1
            End If
        Next
    End Sub

    Private Sub UpgradeVersion266DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String
        ' Existing rows in both tables get PropertyGroupID 0 through the named default
        ' constraints.
        sql = "ALTER TABLE InventoryProducts ADD PropertyGroupID int NOT NULL CONSTRAINT DF_InventoryProducts_PropertyGroupID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sql)
        sql = "ALTER TABLE RestrictionRules ADD PropertyGroupID int NOT NULL CONSTRAINT DF_RestrictionRules_PropertyGroupID DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    ''' <summary>
    ''' Sets five permissions on every user, group and internal account to equal that account's
    ''' IsAllowed admin status. Admins gain all five flags. Non-admins have all five set to False,
    ''' even if they held any of them before.
    ''' </summary>
    Private Sub UpgradeVersion267Data(ByVal Database As clDatabase.Database)
        Dim usrList As New UserList()
        usrList.DBFind(UserList.DBFindEnum.AllUsersAndGroupsPlusInternal, 0)
        Dim isAdmin As Boolean
        For Each usr As User In usrList
            isAdmin = usr.IsAllowed(User.UserAccessFlag.IsAdmin)
            usr.SetSecurity(User.UserAccessFlag.PayrollJobEdit, isAdmin)
            usr.SetSecurity(User.UserAccessFlag.Settlements, isAdmin)
            usr.SetSecurity(User.UserAccessFlag.ACHMoneyReceipt, isAdmin)
            usr.SetSecurity(User.UserAccessFlag.DebitCards, isAdmin)
            usr.SetSecurity(User.UserAccessFlag.PickerTracking, isAdmin)
            usr.DBUpdate(Nothing)
        Next
    End Sub
    Private Sub UpgradeVersion268DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String
        sql = "ALTER TABLE ResidentProperty ADD TransID int NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion269DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        ' Every column except the identity key is NOT NULL and has no default. Each insert into
        ' EntityMessages must therefore supply all of them. Both ReplyParentGUID and GUID are
        ' char(36), sized for the hyphenated GUID text form.
        sql = "CREATE TABLE [dbo].[EntityMessages] ([EntityMessageID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & _
              "[RecipientEntityID] [int] NOT NULL," & _
              "[SenderEntityID] [int] NOT NULL," & _
              "[SendDate] [datetime] NOT NULL," & _
              "[ReceiveDate] [datetime] NOT NULL," & _
              "[ReadDate] [datetime] NOT NULL," & _
              "[ReviewDate] [datetime] NOT NULL," & _
              "[ReviewUserID] [int] NOT NULL," & _
              "[EditorUserID] [int] NOT NULL," & _
              "[ReviewStatus] [int] NOT NULL," & _
              "[Subject_Orig] [varchar] (200) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL," & _
              "[Subject_Edited] [varchar] (200) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL," & _
              "[Message_Orig] [varchar](max) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL," & _
              "[Message_Edited] [varchar](max) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL," & _
              "[IsRead] [bit] NOT NULL," & _
              "[ReplyParentGUID] [char](36) NOT NULL," & _
              "[IsExternalEmail] [bit] NOT NULL," & _
              "[IsExportedToEmailServer] [bit] NOT NULL," & _
              "[GUID] [char](36) NOT NULL," & _
              "[BillTransactionID] [int] NOT NULL)"
        Database.SQLNonQueryNoTimeout(sql)

        ' Holds one row per resident and contact pair, with flags for whether email is allowed and
        ' whether the link is active. These columns also have no defaults.
        sql = "CREATE TABLE [dbo].[CommunicationLinks] ([CommunicationLinkID] [int] IDENTITY (1, 1) PRIMARY KEY  NONCLUSTERED NOT NULL ," & _
              "[ResidentEntityID] [int] NOT NULL," & _
              "[ContactEntityID] [int] NOT NULL," & _
              "[IsEmailAllowed] [bit] NOT NULL," & _
              "[IsActive] [bit] NOT NULL)"
        Database.SQLNonQueryNoTimeout(sql)

    End Sub

    Private Sub UpgradeVersion270DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String
        sql = ""
        sql = "ALTER TABLE Entities ADD AutoTransWriteOffDebt [bit] NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion271DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String
        ' The three Status columns become Tag columns. Code and SQL that still use the old names
        ' fail once this runs, and the Tags table comes in the next step.
        sql = "sp_rename 'Transactions.Status', 'Tag', 'COLUMN'"
        Database.SQLNonQueryNoTimeout(sql)
        sql = "sp_rename 'Transactions.StatusUserID', 'TagUser', 'COLUMN'"
        Database.SQLNonQueryNoTimeout(sql)
        sql = "sp_rename 'Transactions.StatusDate', 'TagDate', 'COLUMN'"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion272DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        ' The primary key has no NONCLUSTERED option, so SQL Server makes it the table's clustered
        ' index.
        sql = "CREATE TABLE Tags (TagID int IDENTITY(1,1) PRIMARY KEY NOT NULL, Name varchar(50) NOT NULL, IsActive bit NOT NULL)"
        Database.SQLNonQueryNoTimeout(sql)

    End Sub

    Private Sub UpgradeVersion274DataStructure(ByVal Database As clDatabase.Database)
        Dim sqlStr As String

        ' The sysobjects check skips creation when the view already exists, so this step does not
        ' fail on a rerun. CREATE VIEW must be the only statement in its batch, which is why it is
        ' wrapped in exec().
        sqlStr = "if not exists (select * from sysobjects where name='WVCalrevelView' and xtype='V') " & _
                 "exec ('CREATE VIEW [dbo].[WVCalrevelView] AS " & _
                 "SELECT TOP (100) PERCENT dbo.Entities.SSNString AS InmateID, dbo.Accounts.EntityID, dbo.Entities.LastName, " & _
                 "dbo.Entities.FirstName, dbo.Entities.MiddleName, dbo.Entities.SurName AS Suffix, " & _
                 "dbo.Entities.Location1, dbo.Entities.Location2, dbo.Entities.Location3, " & _
                 "dbo.Entities.Location4, dbo.Entities.Gender, dbo.Entities.IsActive, " & _
                 "dbo.Entities.DateOpened, dbo.Entities.DateClosed AS ReleaseDate, " & _
                 "dbo.Accounts.Balance, dbo.Entities.EntityVersion, dbo.Accounts.AccountVersion " & _
                       "AS BalanceVersion FROM         dbo.Accounts INNER JOIN dbo.Entities " & _
                       "ON dbo.Accounts.EntityID = dbo.Entities.EntityID AND dbo.Accounts.AccountNumber = 2000 " & _
                       "AND dbo.Entities.EntityGroup = 4 AND dbo.Accounts.BankAccountID = dbo.Entities.BankAccountID')"

        Database.SQLNonQueryNoTimeout(sqlStr)
    End Sub
    ''' <summary>
    ''' TagEditing is set to mirror SiteFundEdit, and TagTransactions is set to whether FundBilling
    ''' or Billing is held. Both flags are assigned explicitly for every account, so any earlier
    ''' values are replaced before each save.
    ''' </summary>
    Private Sub UpdateVersion273Data(ByVal Database As clDatabase.Database)
        Dim usrList As New UserList()
        usrList.DBFind(UserList.DBFindEnum.AllUsersAndGroupsPlusInternal, 0)
        For Each usr As User In usrList
            If usr.IsPersonalAllowed(User.UserAccessFlag.SiteFundEdit) Then
                usr.SetSecurity(User.UserAccessFlag.TagEditing, True)
            Else
                usr.SetSecurity(User.UserAccessFlag.TagEditing, False)
            End If
            ' Or evaluates both permission checks, but the result is the same as with OrElse
            ' because neither check changes state.
            If usr.IsPersonalAllowed(User.UserAccessFlag.FundBilling) Or
               usr.IsPersonalAllowed(User.UserAccessFlag.Billing) Then
                usr.SetSecurity(User.UserAccessFlag.TagTransactions, True)
            Else
                usr.SetSecurity(User.UserAccessFlag.TagTransactions, False)
            End If
            usr.DBUpdate(Nothing)
        Next
    End Sub

    Private Sub UpgradeVersion275DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String
        sql = "ALTER TABLE Restrictions ADD IsOverridable bit NOT NULL CONSTRAINT DF_Restrictions_IsOverridable DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sql)

    End Sub

    Private Sub UpgradeVersion276DataStructure(ByVal Database As clDatabase.Database)
        Dim sqlStr As String
        sqlStr = ""
        ' No NULL or NOT NULL is given, so the columns' nullability after this follows the
        ' session's ANSI null default settings. If any existing value is longer than 100
        ' characters, the statement fails.
        sqlStr = "ALTER TABLE ResidentProperty ALTER COLUMN Location1 varchar(100)"
        Database.SQLNonQueryNoTimeout(sqlStr)
        sqlStr = "ALTER TABLE ResidentProperty ALTER COLUMN Location2 varchar(100)"
        Database.SQLNonQueryNoTimeout(sqlStr)
        sqlStr = "ALTER TABLE ResidentProperty ALTER COLUMN Location3 varchar(100)"
        Database.SQLNonQueryNoTimeout(sqlStr)
    End Sub

    Private Sub UpgradeVersion277DataStructure(ByVal Database As clDatabase.Database)
        Dim sqlStr As String
        sqlStr = ""
        sqlStr = "ALTER TABLE TransactionDetails ADD DebtNumber varchar(100) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(sqlStr)
    End Sub

    Private Sub UpgradeVersion278DataStructure(ByVal Database As clDatabase.Database)
        Dim sqlStr As String
        sqlStr = ""
        sqlStr = "ALTER TABLE DebitReleases ADD ErrorMessage varchar(1000) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(sqlStr)
    End Sub

    Private Sub UpgradeVersion280DataStructure(ByVal Database As clDatabase.Database)
        Dim sql As String

        ' VoidACHTransID sits beside the ACHTransID column from 243, and existing rows get 0 in
        ' both.
        sql = "ALTER TABLE DebitReleases ADD VoidACHTransID int NOT NULL Default 0"
        Database.SQLNonQueryNoTimeout(sql)
    End Sub

    Private Sub UpgradeVersion281DataStructure(ByVal Database As clDatabase.Database)
        Dim sqlStr As String
        ' Because NEWID() is evaluated once per row, each existing entity receives its own
        ' distinct GUIDRef value when the column is added, rather than all sharing one.
        sqlStr = "ALTER TABLE Entities ADD GUIDRef uniqueidentifier NOT NULL DEFAULT NEWID()"
        Database.SQLNonQueryNoTimeout(sqlStr)
    End Sub

    Private Sub UpgradeVersion282DataStructure(ByVal Database As clDatabase.Database)
        Dim sqlStr As String
        sqlStr = "ALTER TABLE Entities ADD ReleaseDisposition varchar(100) NOT NULL DEFAULT ''"
        Database.SQLNonQueryNoTimeout(sqlStr)
    End Sub

    Private Sub UpgradeVersion283DataStructure(ByVal Database As clDatabase.Database)
        Dim sqlStr As String
        sqlStr = "ALTER TABLE CustomerDetails ADD PerdiemType INT NOT NULL DEFAULT 0"
        Database.SQLNonQueryNoTimeout(sqlStr)
    End Sub

    ''' <summary>
    ''' This is declared as a Function with no return type and no Return statement, so it yields
    ''' Nothing as Object; only its side effect matters. The same holds for each Function from here
    ''' to the end.
    ''' </summary>
    Private Function UpgradeVersion284DataStructure(ByRef Database As clDatabase.Database)
        Dim sqlStr As String

        ' varchar(8000) is the largest varchar length below max. The nullability rule from the 276
        ' step applies here as well.
        sqlStr = "ALTER TABLE Entities ALTER COLUMN Comment [varchar] (8000)"
        Database.SQLNonQuery(sqlStr)
    End Function

    Private Function UpgradeVersion285DataStructure(ByRef Database As clDatabase.Database)
        Dim sqlStr As String

        sqlStr = "ALTER TABLE TransactionDetails ADD RedirectEntityId int NOT NULL DEFAULT 0"
        Database.SQLNonQuery(sqlStr)
    End Function

    ''' <summary>
    ''' Finds unlinked ACH withdrawals. For each one not already voided, it clears the cleared flag
    ''' and the reconcile link, saves, then voids it with a fixed reason text. The save happens
    ''' before Void, so the stored row is already unreconciled when the void runs.
    ''' </summary>
    Private Function UpgradeVersion286Data(ByRef Database As clDatabase.Database)
        Dim translist As New TransactionList
        Dim trans As Transaction

        translist.DBFind(True, TransactionList.DBFindEnum.UnlinkedACHWithdrawals, 0)
        For Each trans In translist
            ' Skipping transactions that are already voided means each transaction is voided at
            ' most once, even if this step runs again.
            If Not trans.IsVoided Then
                trans.IsCleared = False
                trans.ReconcileID = 0
                trans.DBUpdate(Nothing)
                trans.Void(Nothing, "Voiding Duplicate ACH Withdrawals", False, Now, Now, "", False, Nothing)
            End If
        Next
    End Function

    Private Function UpgradeVersion287DataStructure(ByRef Database As clDatabase.Database)
        Dim sqlStr As String

        sqlStr = "ALTER TABLE Restrictions ADD PostOnlyItemsWithin bit NOT NULL DEFAULT 0"
        Database.SQLNonQuery(sqlStr)
    End Function

    Private Function UpgradeVersion288DataStructure(ByRef Database As clDatabase.Database)
        Dim sqlStr As String

        sqlStr = "ALTER TABLE PendingCashLoads ADD Processed bit NOT NULL DEFAULT 0"
        Database.SQLNonQuery(sqlStr)

        ' The ItemGuid default is built the same way as the SignatureGuid default in the 244 step.
        sqlStr = "ALTER TABLE PendingCashLoads ADD ItemGuid char(36) NOT NULL Default '" & Guid.Empty.ToString() & "'"
        Database.SQLNonQuery(sqlStr)
    End Function

    Private Function UpgradeVersion289DataStructure(ByRef Database As clDatabase.Database)
        Dim sqlStr As String

        sqlStr = "ALTER TABLE DebitReleases ADD CardHash varchar(100) NOT NULL Default ''"
        Database.SQLNonQuery(sqlStr)

        ' LoadTransactionGUID takes the same 36-character default form, and CardHash defaults to
        ' an empty string.
        sqlStr = "ALTER TABLE DebitReleases ADD LoadTransactionGUID char(36) NOT NULL Default '" & Guid.Empty.ToString() & "'"
        Database.SQLNonQuery(sqlStr)
    End Function

    ''' <summary>
    ''' Only grants InmateToInmateBilling, to Billing holders. Accounts without Billing keep
    ''' whatever value they had and are not saved.
    ''' </summary>
    Private Function UpgradeVersion290Data(ByRef Database As clDatabase.Database)
        Dim usrList As New UserList()
        usrList.DBFind(UserList.DBFindEnum.AllUsersAndGroupsPlusInternal, 0)
        For Each usr As User In usrList
            If usr.IsPersonalAllowed(User.UserAccessFlag.Billing) Then
                usr.SetSecurity(User.UserAccessFlag.InmateToInmateBilling, True)
                usr.DBUpdate(Nothing)
            End If
        Next
    End Function

    Private Function UpgradeVersion291DataStructure(ByRef Database As clDatabase.Database)
        Dim sqlStr As String

        ' The named default matches the DF_Table_Column pattern used in the 258 and 266 steps.
        sqlStr = "ALTER TABLE TransactionDetails ADD AchFundingTransID int NOT NULL CONSTRAINT DF_TransactionDetails_AchFundingTransID DEFAULT 0"
        Database.SQLNonQuery(sqlStr)
    End Function

    ''' <summary>
    ''' Changes a global user option rather than the database schema. The new billing method is
    ''' switched off only when the deposit interface option is enabled; otherwise nothing is
    ''' changed.
    ''' </summary>
    Private Function UpgradeVersion291Data(ByRef Database As clDatabase.Database)

        If GlobalSettings.UserOptions.WesternUnionDepositInterfaceEnabled() Then
            GlobalSettings.UserOptions.WesternUnionNewBillingMethod() = False
        End If
    End Function

    Private Function UpgradeVersion292DataStructure(ByRef Database As clDatabase.Database)
        Dim sqlStr As String

        ' Existing cash drawers get MinAmtForBankingFee 0 through the named default constraint.
        sqlStr = "ALTER TABLE CashDrawers ADD MinAmtForBankingFee int NOT NULL CONSTRAINT DF_CashDrawers_MinAmtForBankingFee DEFAULT 0"
        Database.SQLNonQuery(sqlStr)
    End Function


End Class
