' Reads and writes named settings in a Registry table, where each row belongs to one scope
' (global, site, facility, station, cash drawer or user) given by a Priority number and an ID. A
' RegPriorityAssignments table fixes the single priority at which each name is read and written.
' The instance's site, facility, station, user and cash drawer IDs pick the row within that
' priority. Construction migrates an older table layout when needed, can preload a name-to-value
' cache for the current context, and then builds the history recorder that saves use. Reads try
' the cache, then the assigned priority's row, then the caller's default. Saves keep any existing
' assignment, insert or update the row, record history and refresh the cache.
Imports System.Data.SqlClient
Public Class Registry

    ''' <summary>
    ''' Maps trimmed setting names to trimmed values for the current context only. Keys are stored
    ''' trimmed, so lookups with surrounding spaces miss it.
    ''' </summary>
    Private dctRegistryCache As New Hashtable
    Private _SiteID As Long
    Private _FacilityID As Long
    Private _StationID As Long
    Private _UserID As Long
    ''' <summary>
    ''' Starts at 0 from the constructor and changes only through CashDrawerID. It supplies the ID
    ''' that rows at the CashDrawer priority must match.
    ''' </summary>
    Private _CashDrawerID As Long
    Private RegistryHistoryDataAccess As RegistryHistoryDataAccess

    Private _CacheEnabled As Boolean = True
    ''' <summary>
    ''' This built-in list is merged with the comma-separated RegHistoryIgnoreList setting and
    ''' handed to the history data access at construction.
    ''' </summary>
    Private _RegHistoryIgnoreListDefault As New List(Of String)(New String() {"GenericJMSWSLastImport", "LastTRIPImport", "eForceWebInterfaceLastImport", "LastDSIImport", "LastHDIImport", "LastJailManagement2kImport", "LastVisionAirRMSImport", "LastDSIEvolutionOMSImport", "LastOSSIDirectImport", "LastBratevioDirectImport", "LastOSSIDirectBondImport", "SpillmanWS46LastImport", "LegacyLANDAVELLastImport", "JailTrackerLastImportedFile", "LastTransysaACHImport", "LastResidentImport", "AlriVoLastSalesImport", "UnionLastInventoryImport", "IXVELIOLastBalanceImport", "SELROLORLastBalanceImport", "JPayLastImportExport", "JPayV2LastImportExport", "DRABEVOLastImportExport", "LastTelmateOrderImport", "LastTelmateKioskImport", "SpillmanWS62PlusLastImport", "PrintingLock", "LastAtmFeeReportElectionInProgress", "LastAtmFeeReportElectionInProgress", "LastAtmFeeReportElectionClose", "LastAtmFeeReportElected", "LastAtmFeeReportElectionInProgress", "LastAtmFeeReportElectionInProgress", "LastAtmFeeReportElectionClose", "LastAtmFeeReportElected", "IXVELIOOrderDetailsLastExport", "IXVELIOGrossSalesLastExport", "KSDOCJUVOrderDetailsLastExport", "KSDOCJUVGrossSalesLastExport", "IXVELIOCreditDetailsLastExport", "KSDOCJUVCreditDetailsLastExport", "LastAtmFeeReportAttemptTime", "LastTransferHistoryCleanup", "ICSRefundTransID", "FileTransferLast", "AddNumberSite", "DefaultCashReceiptType", "SiteFundLedgerRefSite", "SiteInvoiceReference", "LastAtmFeeReportAttempt", "ACHImportError", "AutoTransactionDateTimeFailed", "LastCheckNumber", "LastCheckComment", "LastMoneyOrderNumber", "LastMoneyOrderComment", "PostingRestrictionID", "LastAtmFeeReport", "LastCustInvcNum", "WarehousePassword", "LastIssueExport", "LastFrequentIssueExport", "RequestedIssueDownloadDateRange", "LastFullResidentWebExport", "LockdownTransferDepositInfoLastTransactionID", "LockdownTransferLastMessagesDownload", "LockdownTransferLastDepositInfoDownload", "LastDebtNumberUsed", "EdovoLastSyncedTransaction", "PendingExportFailure", "CashDrawerBalanceStatus", "HandheldUnpostedCountStatus", "OpenUnfinalizedInvoiceStatus", "BondOutNotificationStatus", "BondingInterfaceError", "OMSLastFullSync", "OMSLastPartialSync", "LastSQLStatsUpdate", "LastLTProductUpload"})

    ''' <summary>
    ''' Each value is stored in Registry.Priority and RegPriorityAssignments.Priority. Broader
    ''' scopes have larger numbers, and NoneAssigned (0) means a name has no assignment row.
    ''' </summary>
    Public Enum Priority
        [Global] = 500
        Site = 400
        Facility = 300
        Station = 200
        CashDrawer = 150
        User = 100
        NoneAssigned = 0
    End Enum

    Public Property CashDrawerID As Integer
        Get
            Return _CashDrawerID
        End Get
        Set(ByVal value As Integer)
            _CashDrawerID = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and saves check this flag on every call. Turning it off does not empty the cache, so
    ''' turning it back on reuses whatever entries are still held.
    ''' </summary>
    Public Property CacheEnabled As Boolean
        Get
            Return _CacheEnabled
        End Get
        Set(value As Boolean)
            _CacheEnabled = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the bracketed filter that pins a query to one scope row. For example, Station with a
    ''' station ID of 7 gives " (Priority = 200 AND ID = 7)", because CStr of an enum member yields
    ''' its number.
    ''' </summary>
    Private Function SQLWhereCriteria(ByVal Priority As Priority)
        Dim sSQLWhereCriteria As String = ""
        Dim IDValue As Integer = GetIDForPriority(Priority)
        Select Case Priority
            Case Registry.Priority.Global
                sSQLWhereCriteria &= " (Priority = " & CStr(Registry.Priority.Global)
            Case Registry.Priority.Site
                sSQLWhereCriteria &= " (Priority = " & CStr(Registry.Priority.Site)
            Case Registry.Priority.Facility
                sSQLWhereCriteria &= " (Priority = " & CStr(Registry.Priority.Facility)
            Case Registry.Priority.Station
                sSQLWhereCriteria &= " (Priority = " & CStr(Registry.Priority.Station)
            Case Registry.Priority.User
                sSQLWhereCriteria &= " (Priority = " & CStr(Registry.Priority.User)
            Case Registry.Priority.CashDrawer
                sSQLWhereCriteria &= " (Priority = " & CStr(Registry.Priority.CashDrawer)
        End Select

        sSQLWhereCriteria &= " AND ID = " & CStr(IDValue) & ")"
        Return sSQLWhereCriteria
    End Function

    ''' <summary>
    ''' Global rows always use ID 0. Every other priority takes the matching context ID held by the
    ''' instance, converted from Long to Integer, and NoneAssigned falls through to 0.
    ''' </summary>
    Private Function GetIDForPriority(Priority As Priority) As Integer
        Dim IDValue As Integer
        Select Case Priority
            Case Registry.Priority.Global
                IDValue = 0
            Case Registry.Priority.Site
                IDValue = _SiteID
            Case Registry.Priority.Facility
                IDValue = _FacilityID
            Case Registry.Priority.Station
                IDValue = _StationID
            Case Registry.Priority.User
                IDValue = _UserID
            Case Registry.Priority.CashDrawer
                IDValue = _CashDrawerID
        End Select
        Return IDValue
    End Function

    Public Sub New(Database As Database, SiteID As Long, FacilityID As Long, StationID As Long, UserID As Long)
        Me.New(Database, SiteID, FacilityID, StationID, UserID, True)
    End Sub

    ''' <summary>
    ''' The context IDs must be set before LoadCache and before any save, because both match rows
    ''' through GetIDForPriority.
    ''' </summary>
    Public Sub New(Database As Database, SiteID As Long, FacilityID As Long, StationID As Long, UserID As Long, CacheEnabled As Boolean)

        _SiteID = SiteID
        _FacilityID = FacilityID
        _StationID = StationID
        _UserID = UserID
        _CashDrawerID = 0

        Dim SchemaCheck = 0
        ' A Registry table without an ID column is treated as the older layout and is converted
        ' once, in place.
        SchemaCheck = Database.SQLScalar("select count(*) from information_schema.columns where table_name = 'Registry' and column_name = 'ID' ")
        If SchemaCheck < 1 Then
            ' Every existing row starts at Global. This step has to come before the rename,
            ' because the next update still reads the old StationID column.
            Dim SQL = "ALTER TABLE Registry ADD Priority int NOT NULL DEFAULT " & CStr(Registry.Priority.Global)
            Database.SQLNonQueryNoTimeout(SQL)
            ' Rows tied to a station become Station priority, and their station number becomes the
            ' row ID once the column is renamed below.
            SQL = "UPDATE Registry SET Priority = " & CStr(Registry.Priority.Station) & " WHERE StationID > 0"
            Database.SQLNonQueryNoTimeout(SQL)
            SQL = "sp_rename 'Registry.StationID', 'ID', 'COLUMN'"
            Database.SQLNonQueryNoTimeout(SQL)
            ' The per-scope columns are added back empty with default 0, after the old SiteID and
            ' UserID data has been dropped.
            SQL = "ALTER TABLE Registry ADD StationID [int] DEFAULT 0"
            Database.SQLNonQueryNoTimeout(SQL)
            SQL = "ALTER TABLE Registry DROP COLUMN SiteID"
            Database.SQLNonQueryNoTimeout(SQL)
            SQL = "ALTER TABLE Registry DROP COLUMN UserID"
            Database.SQLNonQueryNoTimeout(SQL)
            SQL = "ALTER TABLE Registry ADD UserID [int] DEFAULT 0"
            Database.SQLNonQueryNoTimeout(SQL)
            SQL = "ALTER TABLE Registry ADD SiteID [int] DEFAULT 0"
            Database.SQLNonQueryNoTimeout(SQL)
            SQL = "CREATE TABLE RegPriorityAssignments (Name char(50) PRIMARY KEY NOT NULL, Priority int NOT NULL)"
            Database.SQLNonQueryNoTimeout(SQL)
            ' Name is the primary key here, so a name found at more than one priority is
            ' assigned its highest one.
            SQL = "INSERT INTO RegPriorityAssignments(Name, Priority) SELECT Name, MAX(Priority) FROM Registry GROUP BY Name"
            Database.SQLNonQueryNoTimeout(SQL)
        End If
        Me.CacheEnabled = CacheEnabled

        ' The cache is loaded before the history ignore list is read, so that read can be served
        ' from the cache.
        If Me.CacheEnabled Then LoadCache(Database, SiteID, FacilityID, StationID, UserID)

        Me.RegistryHistoryDataAccess = New clDatabase.RegistryHistoryDataAccess(Database, GetRegHistoryIgnoreList(Database))
    End Sub

    ''' <summary>
    ''' Splitting an empty setting gives a list holding one empty string. Union then adds the
    ''' defaults and removes duplicate names.
    ''' </summary>
    Private Function GetRegHistoryIgnoreList(Database As Database) As List(Of String)
        Dim SQLIgnoreList As String = GetSettingDB("RegHistoryIgnoreList", "", Database, True)
        Dim LIST As List(Of String) = SQLIgnoreList.Split(",").ToList
        LIST = LIST.Union(_RegHistoryIgnoreListDefault).ToList
        Return LIST
    End Function

    ''' <summary>
    ''' Replaces the context IDs, so later reads and saves also target the new context, not just the
    ''' cache.
    ''' </summary>
    Public Function LoadCache(Database As Database, SiteID As Long, FacilityID As Long, StationID As Long, UserID As Long)
        _SiteID = SiteID
        _FacilityID = FacilityID
        _StationID = StationID
        _UserID = UserID

        ' Clearing first keeps values that belonged to the previous context out of the cache.
        Me.ClearAllCacheItems()

        Dim dtr As IDataReader
        ' The join keeps only rows stored at their name's assigned priority and flagged as cache
        ' items.
        dtr = Database.GetReader("SELECT r.Name, r.Value, r.ID, r.Priority FROM Registry AS r JOIN RegPriorityAssignments AS ra on r.Name = ra.Name WHERE r.Priority = ra.Priority AND r.CacheItem = 1 ")
        Try
        While dtr.Read
            ' A row is cached only when its ID matches the context ID for its priority. For
            ' example, a Station row with ID 7 loads only when the station ID is 7.
            Dim ValueForPriority As Integer = GetIDForPriority(dtr.Item("Priority"))
            If ValueForPriority = dtr.Item("ID") Then
                ' If several rows qualify for one name, the first one read wins.
                If Not dctRegistryCache.ContainsKey(Trim(dtr.Item("Name"))) Then
                    dctRegistryCache.Add(Trim(dtr.Item("Name")), Trim(dtr.Item("Value")))
                End If
            End If
        End While
        Finally
            dtr.Close()
            Database.CloseConnection()
        End Try

    End Function

    ''' <summary>
    ''' A name with no assignment row, or a null priority, reports NoneAssigned (0). Callers treat
    ''' that as "never saved".
    ''' </summary>
    Public Function GetSettingPriorityDB(sName As String, Database As Database) As Priority
        Dim oValue = Database.SQLScalar("SELECT  Priority FROM RegPriorityAssignments WHERE Name = @Name", New SqlParameter() {New SqlParameter("@Name", Trim(sName))})
        If oValue Is Nothing OrElse oValue Is DBNull.Value Then oValue = Registry.Priority.NoneAssigned
        Return CInt(oValue)
    End Function

    ''' <summary>
    ''' Clearing the cached value matters because a new priority can select a different row on the
    ''' next read.
    ''' </summary>
    Public Sub SaveSettingPriorityDB(sName As String, Value As Priority, Database As Database)
        Dim SQL As String
        Dim paramBindings As New ArrayList
        Dim iCount = Database.SQLScalar("SELECT Count(*) FROM RegPriorityAssignments WHERE Name = @Name", New SqlParameter() {New SqlParameter("@Name", If(sName, String.Empty))})
        paramBindings.Add(New SqlParameter("@Name", If(sName, String.Empty)))
        If iCount = 0 Then
            'This is a new setting so insert it
            SQL = "INSERT INTO RegPriorityAssignments VALUES (@Name, " & CInt(Value) & ")"
        Else
            'This setting already exists so update it
            SQL = "UPDATE RegPriorityAssignments SET Priority = " & CInt(Value) & " WHERE Name = @Name"
        End If
        ClearCacheItem(sName)
        Database.SQLNonQuery(SQL, False, paramBindings)
    End Sub

    ''' <summary>
    ''' Passes UseCache False, so the value always comes from the database and is never written into
    ''' the cache.
    ''' </summary>
    Public Function GetSettingDBSafe(ByVal sName As String, ByVal sDefaultValue As String, Database As Database) As String
        Return GetSettingDB(sName, sDefaultValue, Database, False)
    End Function

    Public Function GetSettingDB(ByVal sName As String, ByVal sDefaultValue As String, Database As Database, Optional ByVal UseCache As Boolean = True, Optional ByVal UseTransaction As Boolean = False) As String
        Dim sReturnValue As String

        'if the caching has been setup and hasn't been turned off for this call
        'check to see if the value is in the site cache and return that value from the cache if it is
        If _CacheEnabled And UseCache And dctRegistryCache.ContainsKey(sName) Then
            'check for DBNull
            If IsDBNull(dctRegistryCache.Item(sName)) Then
                sReturnValue = ""
            Else
                sReturnValue = dctRegistryCache.Item(sName)
            End If
        Else
            'if the value is not in the cache then look it up at the priority assigned to the setting
            Dim oValue
            Dim bFound As Boolean = False
            Dim Priority As Priority = GetSettingPriorityDB(sName, Database)

            ' An unassigned name returns the caller's default without querying Registry.
            If Priority = Registry.Priority.NoneAssigned Then
                sReturnValue = sDefaultValue
            Else
                'otherwise pull the value from the database
                oValue = Database.SQLScalar("SELECT Value FROM Registry WHERE Name = @Name AND " & SQLWhereCriteria(Priority), New SqlParameter() {New SqlParameter("@Name", Trim(sName))}, UseTransaction)

                'check whether a record was found
                If oValue Is Nothing OrElse oValue Is DBNull.Value Then
                    'if there are no records then default to the default value at the begining
                    sReturnValue = sDefaultValue
                Else
                    'if a record is found then use that value
                    sReturnValue = oValue
                    bFound = True
                End If
            End If
            'update the cache for getting all like this because it should make sure that a global value won't screw up future call
            If _CacheEnabled AndAlso UseCache AndAlso bFound Then
                ' Only a stored value is cached, not the default; the cached copy is trimmed,
                ' this call's return is not.
                If dctRegistryCache.ContainsKey(Trim(sName)) Then
                    dctRegistryCache.Item(Trim(sName)) = Trim(sReturnValue)
                Else
                    dctRegistryCache.Add(Trim(sName), Trim(sReturnValue))

                End If
            End If
        End If
        Return sReturnValue
    End Function

    ''' <summary>
    ''' Reports whether some row holds exactly this value for the name. The search is narrowed by ID
    ''' only when ID is above 0, and by priority only when one is given.
    ''' </summary>
    Public Function SettingHasValue(ByVal sName As String, ByVal Value As String, Database As Database, SettingPriority As Priority, ID As Long) As Boolean
        Dim sReturnValue As String
        Dim oValue
        Dim SQL As String = "SELECT Value FROM Registry WHERE Name = @Name AND Value = @Value"
        If ID > 0 Then SQL += " AND ID = " + ID.ToString
        ' ToString("D") writes the enum's number, for example "200" for Station.
        If SettingPriority <> Registry.Priority.NoneAssigned Then SQL += " AND PRIORITY = " + SettingPriority.ToString("D")

        oValue = Database.SQLScalar(SQL, New SqlParameter() {New SqlParameter("@Name", Trim(sName)), New SqlParameter("@Value", If(Value, String.Empty))})

        'check whether a record was found
        If oValue Is Nothing OrElse oValue Is DBNull.Value Then
            sReturnValue = False
        Else
            'if a record is found then use that value
            sReturnValue = True
        End If
        Return sReturnValue
    End Function

    ''' <summary>
    ''' Returns the UserID column of the first matching row, or 0 when no row matches or the column
    ''' is null. ID and priority filters apply under the same conditions as SettingHasValue.
    ''' </summary>
    Public Function GetSettingUserID(ByVal sName As String, Database As Database, SettingPriority As Priority, ID As Long) As Integer
        Dim oValue
        Dim result As Integer = 0
        Dim paramBindings As New List(Of SqlParameter)
        Dim SQL As String = "SELECT UserID FROM Registry WHERE Name = @Name"
        paramBindings.Add(New SqlParameter("@Name", sName))
        If ID > 0 Then
            SQL += " AND ID = @ID"
            paramBindings.Add(New SqlParameter("@ID", ID))
        End If
        If SettingPriority <> Registry.Priority.NoneAssigned Then
            SQL += " AND Priority = @Priority"
            paramBindings.Add(New SqlParameter("@Priority", CInt(SettingPriority).ToString("D")))
        End If
        oValue = Database.SQLScalar(SQL, paramBindings.ToArray)
        'check whether a record was found
        If oValue Is Nothing OrElse oValue Is DBNull.Value Then
            result = 0
        Else
            'if a record is found then use that value
            result = oValue
        End If
        Return result
    End Function

    ''' <summary>
    ''' Uses the legacy overload with both scope flags set, so a name with no assignment is first
    ''' assigned Global.
    ''' </summary>
    Public Function SaveSettingDB(ByVal sName As String, ByVal sValue As String, Database As Database, Optional ByVal Cache As Boolean = True) As String

        SaveSettingDB(sName, sValue, _SiteID, 0, 0, True, True, Database, Cache, "")
    End Function

    Public Function SaveSettingDBSafe(ByVal sName As String, ByVal sValue As String, ByVal sPriorValue As String, Database As Database, Cache As Boolean) As String

        SaveSettingDB(sName, sValue, _SiteID, 0, 0, True, True, Database, Cache, sPriorValue)
    End Function

    ''' <summary>
    ''' The scope flags only choose a priority: both True gives Global, site flag False gives
    ''' Station, and users flag False gives User, which overrides Station. The stored row's ID is
    ''' later taken from the instance's context for that priority, not from these ID arguments.
    ''' </summary>
    Public Function SaveSettingDB(ByVal sName As String, ByVal sValue As String, ByVal SiteID As Long, ByVal StationID As Long, ByVal UserID As Long, ByVal bSiteWideSetting As Boolean, ByVal bAllUsersSetting As Boolean, Database As Database, Optional ByVal Cache As Boolean = True, Optional ByVal sPriorValue As String = "") As String
        'this is an overload call to provide the ability to call the save using the old API with the
        'scope from sitewide, station wide, user wide, combos of just station and user and then all of those
        'have no donor so use the global setting
        Dim StationOrDefaultStation As Long
        Dim NewSettingPriority As Priority = Registry.Priority.Global
        If bSiteWideSetting Then
            StationOrDefaultStation = 0
        Else
            StationOrDefaultStation = StationID
            NewSettingPriority = Registry.Priority.Station
        End If
        Dim UserOrDefaultUser As Long
        If bAllUsersSetting Then
            UserOrDefaultUser = 0
        Else
            UserOrDefaultUser = UserID
            NewSettingPriority = Registry.Priority.User
        End If
        Return SaveSettingDB(sName, sValue, NewSettingPriority, Database, Cache, sPriorValue)
    End Function

    Public Function SaveSettingDB(ByVal sName As String, ByVal sValue As String, ByVal Priority As Priority, Database As Database, ByVal Cache As Boolean, ByVal sPriorValue As String) As String
        SaveSettingDB(sName, sValue, Priority, Database, Cache, sPriorValue, False)
    End Function

    Public Function SaveSettingDB(ByVal sName As String, ByVal sValue As String, ByVal Priority As Priority, Database As Database, ByVal Cache As Boolean, ByVal sPriorValue As String, UseTransaction As Boolean) As String
        SaveSettingDB(sName, sValue, Priority, Database, Cache, sPriorValue, UseTransaction, 0)
    End Function

    ''' <summary>
    ''' A non-zero UserID is also written to the row's UserID column, on both insert and update.
    ''' </summary>
    Public Function SaveSettingDB(ByVal sName As String, ByVal sValue As String, ByVal Priority As Priority, Database As Database, ByVal Cache As Boolean, ByVal sPriorValue As String, UseTransaction As Boolean, UserID As Integer) As String
        Dim paramBindings As New ArrayList
        Dim sReturnValue As String
        Dim SettingPriority As Priority
        Dim oValue As String

        Dim SettingFirstTime As Boolean = False

        'use the priority already assigned to the setting, otherwise assign the passed priority
        SettingPriority = GetSettingPriorityDB(sName, Database)
        ' A non-zero enum value counts as True here. An existing assignment therefore overrides
        ' the requested priority, and only a first save records the passed priority.
        If SettingPriority Then
            Priority = SettingPriority
        Else
            SaveSettingPriorityDB(sName, Priority, Database)
        End If

        ' The value is trimmed before it is bound, so the stored text never carries surrounding
        ' spaces.
        paramBindings.Add(New SqlParameter("@Value", Trim(sValue)))
        paramBindings.Add(New SqlParameter("@Name", If(sName, String.Empty)))
        'Find value in DB

        oValue = Database.SQLScalar("SELECT value FROM Registry WHERE Name = @Name AND " & SQLWhereCriteria(Priority), New SqlParameter() {New SqlParameter("@Name", Trim(sName))}, UseTransaction)

        ' No row at this priority and context means an insert follows instead of an update.
        If oValue Is Nothing Then
            'setting not in the DB so mark as SettingFirstTime
            SettingFirstTime = True
        End If

        ' Saving a value equal to the stored one touches neither the table nor the history.
        If oValue <> sValue Then
            'if the value the db is not the same as the new one then update it
            oValue = Trim(oValue)
            sValue = Trim(sValue)
            ' The ID for the row comes from the instance's context for the chosen priority. For
            ' example, a User save while the user ID is 12 writes ID 12.
            Dim NewID = GetIDForPriority(Priority)
            If SettingFirstTime Then
                If UserID > 0 Then
                    Database.SQLNonQuery("INSERT INTO Registry (Priority, ID, Name, UserID, Value) VALUES (" & CInt(Priority) & ", " & CStr(NewID) & ", @Name, " & UserID & ", @Value)", UseTransaction, paramBindings)
                Else
                    Database.SQLNonQuery("INSERT INTO Registry (Priority, ID, Name, Value) VALUES (" & CInt(Priority) & ", " & CStr(NewID) & ", @Name, @Value)", UseTransaction, paramBindings)
                End If
            Else
                Dim SQL As String = String.Format("UPDATE Registry SET  Value = @Value{0} WHERE " & SQLWhereCriteria(Priority) & " AND Name = @Name", IIf(UserID > 0, ", UserID = " & UserID, String.Empty))
                ' A prior value makes the update conditional. If another writer has changed the
                ' row since, nothing is updated, but history and the cache below still take the
                ' new value.
                If sPriorValue.Length > 0 Then
                    paramBindings.Add(New SqlParameter("@PriorValue", sPriorValue))
                    SQL &= " AND Value = @PriorValue"
                End If
                Database.SQLNonQuery(SQL, UseTransaction, paramBindings)
            End If
            ' History gets the trimmed old and new values plus the instance's user and station
            ' IDs, not the UserID argument.
            Me.RegistryHistoryDataAccess.RecordHistory(sName, GetIDForPriority(Priority), CInt(Priority), oValue, sValue, _UserID, _StationID)

        End If

        'post processing of the setting after update to change the value
        If _CacheEnabled And Cache Then
            If dctRegistryCache.ContainsKey(Trim(sName)) Then
                dctRegistryCache.Item(Trim(sName)) = Trim(sValue)
            Else
                dctRegistryCache.Add(Trim(sName), Trim(sValue))
            End If
        End If
        Return sReturnValue
    End Function

    ''' <summary>
    ''' Deletes the name's rows at every priority and ID; a prior value limits which rows go, and
    ''' the assignment is removed once no rows remain.
    ''' </summary>
    Public Function DeleteSettingDB(ByVal sName As String, ByVal SiteID As Long, ByVal StationID As Long, ByVal UserID As Long, ByVal bSiteWideSetting As Boolean, ByVal bAllUsersSetting As Boolean, Database As Database, Optional ByVal Cache As Boolean = True, Optional ByVal sPriorValue As String = "") As String
        Dim sReturnValue As String
        Dim sSQL As String
        Dim paramBindings As New ArrayList
        paramBindings.Add(New SqlParameter("@Name", If(sName, String.Empty)))

        'delete the setting
        sSQL = "DELETE FROM Registry WHERE Name = @Name"
        If sPriorValue.Length > 0 Then
            paramBindings.Add(New SqlParameter("@PriorValue", sPriorValue))
            sSQL &= " AND Value = @PriorValue"
        End If
        Database.SQLNonQuery(sSQL, False, paramBindings)

        'now delete its priority assignment
        sSQL = "DELETE FROM RegPriorityAssignments WHERE Name = @Name AND NOT EXISTS (SELECT 1 FROM Registry WHERE Name = @Name)"
        Database.SQLNonQuery(sSQL, False, New ArrayList From {New SqlParameter("@Name", If(sName, String.Empty))})

        'remove the setting from the site cache if it exists if using a cache and it should be in there
        If Cache Then
            If dctRegistryCache.ContainsKey(Trim(sName)) Then
                dctRegistryCache.Remove(Trim(sName))
            End If
        End If
    End Function

    Public Sub ClearCacheItem(ByVal sName As String)
        ' Matches the name exactly, so a name passed with surrounding spaces will not remove its
        ' trimmed cache entry.
        If dctRegistryCache.ContainsKey(sName) Then
            dctRegistryCache.Remove(sName)
        End If
    End Sub

    Public Sub ClearAllCacheItems()
        dctRegistryCache.Clear()
    End Sub

End Class
