''' <summary>
''' Reads and writes named settings in a Registry table. Each name has one scope level, recorded in
''' RegPriorityAssignments, and each stored row is keyed by that level plus the ID of the site,
''' facility, station or user it belongs to (0 for global). An instance keeps the four IDs it was
''' built with. GetIDForPriority turns a level into the matching ID, and SQLWhereCriteria puts that
''' ID into lookups and updates. A Shared Hashtable caches values; LoadCache fills it, GetSettingDB
''' adds misses to it, and the save, delete and priority methods keep it in step.
''' </summary>
Public Class Registry

    Private _SiteID As Long
    Private _FacilityID As Long
    Private _StationID As Long
    Private _UserID As Long
    ''' <summary>
    ''' Shared by every Registry instance in the process and maps trimmed names to trimmed values,
    ''' so building or reloading any instance clears it for all of them.
    ''' </summary>
    Shared dctRegistryCache As New Hashtable
    ''' <summary>
    ''' Stored as these numbers in both tables, with a larger number for a broader scope;
    ''' NoneAssigned (0) means the name has no assignment row.
    ''' </summary>
    Public Enum Priority
        GlobalPriority = 500
        Site = 400
        Facility = 300
        Station = 200
        User = 100
        NoneAssigned = 0
    End Enum

    Sub New(ByVal Database As Database, ByVal SiteID As Long, ByVal FacilityID As Long, ByVal StationID As Long, ByVal UserID As Long)
        _SiteID = SiteID
        _FacilityID = FacilityID
        _StationID = StationID
        _UserID = UserID
        Dim result As Integer = 0
        result = Database.SQLScalar("select count(*) from information_schema.columns where table_name = 'Registry' and column_name = 'ID' ")
        If result < 1 Then
            Throw New Exception("Lockdown must be upgraded to version 6 or greater before running the booking service.")
        End If
        Me.LoadCache(Database, SiteID, FacilityID, StationID, UserID)
    End Sub

    ''' <summary>
    ''' Rebinds this instance to new IDs and rebuilds the shared cache from scratch; the result is
    ''' always Nothing.
    ''' </summary>
    Public Function LoadCache(ByVal Database As Database, ByVal SiteID As Long, ByVal FacilityID As Long, ByVal StationID As Long, ByVal UserID As Long)
        Me._SiteID = SiteID
        Me._FacilityID = FacilityID
        Me._StationID = StationID
        Me._UserID = UserID
        Me.ClearAllCacheItems()
        Dim SQLString As String = ""
        ' Returns only rows flagged CacheItem = 1 that sit at the level their name is currently
        ' assigned to.
        SQLString = "SELECT r.Name, r.Value, r.ID, r.Priority FROM Registry AS r JOIN RegPriorityAssignments AS ra on r.Name = ra.Name WHERE r.Priority = ra.Priority AND r.CacheItem = 1 "
        Dim Reader As IDataReader = Database.GetReader(SQLString)
        Dim IDValue As Integer

        Try
        Do While Reader.Read()
            ' Keeps a row only when its ID equals this instance's ID for that level. With
            ' StationID 7, a row at Priority 200 and ID 7 is cached and one at ID 8 is skipped.
            ' Global rows need ID 0. If two kept rows trim to the same name, the first one read
            ' wins.
            IDValue = GetIDForPriority(Reader("Priority"))

            If IDValue = Reader("ID") Then
                If dctRegistryCache.ContainsKey(Trim(Reader("Name"))) = False Then
                    dctRegistryCache.Add(Trim(CStr(Reader("Name"))), Trim(CStr(Reader("Value"))))
                End If
            End If
        Loop

        Finally
            ' Runs even when reading throws, and it also closes the database connection.
            Reader.Close()
            Database.CloseConnection()
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Builds the bracketed filter that pairs a level with this instance's ID for it. Because &amp;
    ''' turns the enum into its number, Site with SiteID 3 gives " (Priority = 400 AND ID = 3)".
    ''' </summary>
    Private Function SQLWhereCriteria(ByVal Priority As Priority)
        Dim IDValue As Integer
        Dim result = ""

        IDValue = GetIDForPriority(Priority)

        Select Case Priority
            Case Priority.GlobalPriority
                result = result & " (Priority = " & Priority.GlobalPriority
            Case Priority.Site
                result = result & " (Priority = " & Priority.Site
            Case Priority.Facility
                result = result & " (Priority = " & Priority.Facility
            Case Priority.Station
                result = result & " (Priority = " & Priority.Station
            Case Priority.User
                result = result & " (Priority = " & Priority.User
        End Select

        result = result & " AND ID = " & IDValue & ")"

        Return result
    End Function

    ''' <summary>
    ''' GlobalPriority gives 0, which is the ID global rows are stored with; NoneAssigned also falls
    ''' through to 0.
    ''' </summary>
    Private Function GetIDForPriority(ByVal Priority As Priority) As Integer
        Dim result As Integer

        Select Case Priority
            Case Priority.GlobalPriority
                result = 0
            Case Priority.Site
                result = Me._SiteID
            Case Priority.Facility
                result = Me._FacilityID
            Case Priority.Station
                result = Me._StationID
            Case Priority.User
                result = Me._UserID
        End Select

        Return result
    End Function

    ''' <summary>
    ''' Per instance, although the cache it governs is shared.
    ''' </summary>
    Public Property CacheEnabled As Boolean = True

    ''' <summary>
    ''' Returns NoneAssigned when there is no assignment row or its Priority is NULL.
    ''' </summary>
    Public Function GetSettingPriorityDB(ByVal sName As String, ByVal Database As Database) As Priority

        Dim result As Object = Database.SQLScalar("SELECT  Priority FROM RegPriorityAssignments WHERE Name = '" & EscapeSQL(Trim(sName)) & "'")  'lets get the value from the databases

        If result Is Nothing OrElse result Is DBNull.Value Then
            result = Priority.NoneAssigned 'return the default value
        End If

        Return result

    End Function

    Public Sub SaveSettingPriorityDB(ByVal sName As String, ByVal Value As Priority, ByVal Database As Database)

        Dim SQLString As String = ""
        Dim Counter As Integer = Database.SQLScalar("SELECT Count(*) FROM RegPriorityAssignments WHERE Name = '" & EscapeSQL(sName) & "'")

        If Counter = 0 Then 'lets put it into the database.
            SQLString = "INSERT INTO RegPriorityAssignments VALUES ('" & EscapeSQL(sName) & "', " & Value & ")"
        Else
            SQLString = "UPDATE RegPriorityAssignments SET Priority = " & Value & " WHERE Name = '" & EscapeSQL(sName) & "'"
        End If

        ' The cached value was read at the old level, so it is dropped before the level changes;
        ' the name is used exactly as given, without trimming.
        Me.ClearCacheItem(sName)
        Database.SQLNonQuery(SQLString)
    End Sub

    ''' <summary>
    ''' Always reads the database and leaves the cache unchanged.
    ''' </summary>
    Public Function GetSettingDBSafe(ByVal sName As String, ByVal sDefaultValue As String, ByVal Database As Database) As String
        Return GetSettingDB(sName, sDefaultValue, Database, False)
    End Function

    Public Function GetSettingDB(ByVal sName As String, ByVal sDefaultValue As String, ByVal Database As Database, Optional ByVal UseCache As Boolean = True) As String

        Dim sTemp As String
        Dim objResult

        ' The cache is checked with the name as passed, while its keys are stored trimmed, so a
        ' name with surrounding spaces always goes to the database.
        If _CacheEnabled And UseCache And dctRegistryCache.ContainsKey(sName) Then
            'that the setting is there
            If IsDBNull(dctRegistryCache.Item(sName)) Then
                sTemp = ""
            Else
                sTemp = dctRegistryCache.Item(sName)
            End If
        Else
            ' Reads only the one row at the assigned level for this instance's ID. For a name
            ' assigned Station with StationID 7, only Priority 200 and ID 7 counts, with no
            ' fallback to broader levels.
            Dim Priority As Priority = GetSettingPriorityDB(sName, Database)

            If Priority = Priority.NoneAssigned Then
                'If priority = 0 then return the default value
                'NOTE- it may be that the sdefaultvalue is set to 0 which is valid
                sTemp = sDefaultValue
            Else
                'else we should have a priority
                objResult = Database.SQLScalar("SELECT Value FROM Registry WHERE Name = '" & EscapeSQL(Trim(sName)) & "' AND " & SQLWhereCriteria(Priority))
                If objResult Is Nothing OrElse objResult Is DBNull.Value Then
                    sTemp = sDefaultValue 'return the default value
                Else
                    sTemp = CStr(objResult)
                End If
            End If

            ' Defaults are cached too, so later calls for this name return the first stored
            ' default until the entry is cleared. The cached copy is trimmed, but this call
            ' returns sTemp untrimmed.
            If UseCache Then
                If dctRegistryCache.ContainsKey(Trim(sName)) = True Then
                    dctRegistryCache.Item(Trim(sName)) = Trim(sTemp)
                Else
                    dctRegistryCache.Add(Trim(sName), Trim(sTemp))
                End If
            End If
        End If

        Return sTemp

    End Function

    ''' <summary>
    ''' Both scope flags are True, so the requested level stays GlobalPriority with ID 0, unless the
    ''' name already has a level assigned.
    ''' </summary>
    Public Function SaveSettingDB(ByVal sName As String, ByVal sValue As String, ByVal Database As Database, Optional ByVal Cache As Boolean = True) As String
        'this is SiteID Specific and that's fine
        SaveSettingDB(sName, sValue, Me._SiteID, 0, 0, True, True, Database, Cache)
    End Function

    Public Function SaveSettingDBSafe(ByVal sName As String, ByVal sValue As String, ByVal sPriorValue As String, ByVal Database As Database, ByVal Cache As Boolean) As String
        'this is SiteID Specific and that's fine
        SaveSettingDB(sName, sValue, Me._SiteID, 0, 0, True, True, Database, Cache, sPriorValue)
    End Function

    Public Function SaveSettingDB(ByVal sName As String, ByVal sValue As String, ByVal SiteID As Long, ByVal StationID As Long, ByVal UserID As Long, ByVal bSiteWideSetting As Boolean, ByVal bAllUsersSetting As Boolean, ByVal Database As Database, Optional ByVal Cache As Boolean = True, Optional ByVal sPriorValue As String = "") As String

        Dim StationIDSetting As Long
        Dim UserIDSetting As Long
        Dim SettingPriority As Priority = Priority.GlobalPriority

        If bSiteWideSetting = True Then StationIDSetting = 0 Else StationIDSetting = StationID : SettingPriority = Priority.Station
        If bAllUsersSetting = True Then UserIDSetting = 0 Else UserIDSetting = UserID : SettingPriority = Priority.User

        Return SaveSettingDB(sName, sValue, SettingPriority, Database, Cache, sPriorValue)

    End Function

    Public Function SaveSettingDB(ByVal sName As String, ByVal sValue As String, ByVal Priority As Priority, ByVal Database As Database, ByVal Cache As Boolean, ByVal sPriorValue As String) As String
        Dim Counter As Integer
        Dim SaveQuery As String

        ' A name keeps the level it was first saved at, because an existing assignment overrides
        ' the Priority argument. Saving a User-assigned name with Station therefore writes the row
        ' for this instance's UserID.
        Dim ExistingPriority As Priority = GetSettingPriorityDB(sName, Database)

        If ExistingPriority <> Registry.Priority.NoneAssigned Then
            Priority = ExistingPriority
        Else
            SaveSettingPriorityDB(sName, Priority, Database)
        End If

        Counter = Database.SQLScalar("SELECT COUNT(Name) FROM Registry WHERE Name = '" & EscapeSQL(Trim(sName)) & "' AND " & SQLWhereCriteria(Priority))
        If Counter < 1 Then
            'need to insert SettingPriority
            Dim IDValue As Integer = GetIDForPriority(Priority)
            Database.SQLNonQuery("INSERT INTO Registry (Priority, ID, Name, Value) VALUES (" & Priority & ", " & IDValue & ", '" & EscapeSQL(Trim(sName)) & "', '" & EscapeSQL(Trim(sValue)) & "')")
        Else

            SaveQuery = "UPDATE Registry SET " & " Value = '" & EscapeSQL(Trim(sValue)) & "' WHERE " & SQLWhereCriteria(Priority) & " AND Name = '" & EscapeSQL(sName) & "'"

            ' With a prior value, the update changes nothing unless the row still holds that
            ' value; the insert path above ignores sPriorValue.
            If sPriorValue.Length > 0 Then
                SaveQuery = SaveQuery & " AND Value = '" & EscapeSQL(sPriorValue) & "'"
            End If

            Database.SQLNonQuery(SaveQuery)

        End If

        If _CacheEnabled And Cache Then
            ' After a conditional update the stored value is unknown, so the entry is dropped and
            ' the next read goes to the database.
            If sPriorValue.Length > 0 Then
                Me.ClearCacheItem(Trim(sName))
            ElseIf dctRegistryCache.ContainsKey(Trim(sName)) Then
                dctRegistryCache.Item(Trim(sName)) = Trim(sValue)
            Else
                dctRegistryCache.Add(Trim(sName), Trim(sValue))
            End If
        End If

    End Function

    Public Function DeleteSettingDB(ByVal sName As String, ByVal SiteID As Long, ByVal StationID As Long, ByVal UserID As Long, ByVal bSiteWideSetting As Boolean, ByVal bAllUsersSetting As Boolean, ByVal Database As Database, Optional ByVal Cache As Boolean = True, Optional ByVal sPriorValue As String = "") As String
        Dim DeletePriority As Priority = GetSettingPriorityDB(sName, Database)
        Dim DeleteID As Long = 0
        ' Site uses the SiteID argument and Facility uses this instance's FacilityID. Station and
        ' User use their arguments unless the matching flag is set. Every other level, including
        ' an unassigned name, uses 0.
        Select Case DeletePriority
            Case Priority.Site
                DeleteID = SiteID
            Case Priority.Facility
                DeleteID = Me._FacilityID
            Case Priority.Station
                If bSiteWideSetting = False Then DeleteID = StationID
            Case Priority.User
                If bAllUsersSetting = False Then DeleteID = UserID
        End Select
        Dim DeleteQuery As String = "DELETE FROM Registry WHERE Name = '" & EscapeSQL(sName) & "' AND Priority = " & CInt(DeletePriority) & " AND ID = " & DeleteID

        If sPriorValue.Length > 0 Then
            DeleteQuery = DeleteQuery & " AND Value = '" & EscapeSQL(sPriorValue) & "'"
        End If

        Database.SQLNonQuery(DeleteQuery)

        ' Counts rows of this name at every level and ID, sending Nothing as an empty string. The
        ' assignment goes only when no row is left, so other scopes' rows keep it.
        If Database.SQLScalar("SELECT COUNT(*) FROM Registry WHERE Name = @Name", New System.Data.SqlClient.SqlParameter("@Name", If(sName, String.Empty))) = 0 Then
            DeleteQuery = "DELETE FROM RegPriorityAssignments WHERE Name = '" & EscapeSQL(sName) & "'"
            Database.SQLNonQuery(DeleteQuery)
        End If
        If Cache Then
            If dctRegistryCache.ContainsKey(Trim(sName)) Then
                dctRegistryCache.Remove(Trim(sName))
            End If
        End If

    End Function

    ''' <summary>
    ''' Matches exactly; keys are stored trimmed, so pass a trimmed name.
    ''' </summary>
    Public Sub ClearCacheItem(ByVal sName As String)
        If dctRegistryCache.ContainsKey(sName) Then
            dctRegistryCache.Remove(sName)
        End If
    End Sub

    Public Sub ClearAllCacheItems()
        dctRegistryCache.Clear()
    End Sub


    ''' <summary>
    ''' Doubles single quotes so the text fits inside a quoted SQL literal, and treats Nothing as
    ''' empty; it's becomes it''s.
    ''' </summary>
    Private Function EscapeSQL(ByVal Input As String) As String
        EscapeSQL = If(Input, "").Replace("'", "''")
    End Function

End Class
