' Wraps a typed dataset of user rows as a strongly typed collection of User objects. The rows hold
' both individual users and groups, which are marked by IsGroupTemplate 1. DBFind loads rows by
' queueing conditions on the shared Database object and running a select through the Users table
' adapter. Find, Item and the enumerators then read only what is in memory. Add and Remove change
' only the in-memory table, and the nested enumerator walks either the live table or a snapshot
' taken when it is created.
Imports clDatabase
Public Class UserList
    Inherits TableCollectionBase(Of User)
    Protected _ds As New clDatabase.dsUsers
    Protected _table As clDatabase.dsUsers.UsersDataTable = _ds.Users
    ''' <summary>
    ''' Makes the first auto-increment column count down from -1, so users created in memory get
    ''' keys -1, -2, -3 and so on, which cannot clash with zero or positive keys loaded from the
    ''' database.
    ''' </summary>
    Public Sub New()
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' Hands the same dataset and table to the base class, so its members and this class share
        ' one set of rows.
        Me._Baseds = _ds
        Me.Basetable = _table
    End Sub
    Public Function NewUser() As User
        Return New User(Me._ds)
    End Function

    Public Enum DBFindEnum
        AllActiveUsers = 1
        ByUserName = 2
        ByUserID = 3
        AllUsers = 4
        AllGroups = 5
        AllActiveGroups = 6
        AllUsersAndGroups = 7
        AllActiveUsersAndGroups = 8
        InternalUsers = 9
        AllPlusInternal = 10
        ByDefaultFacilityID = 11
        AllUsersAndGroupsPlusInternal = 12
        UsersInGroupList = 13
        ActiveByDefaultFacilityID = 14
        ByBarcode = 15
        LockdownUser = 16
        ByCashDrawerID = 17
        ActiveUsersByAccountType = 18
        ActiveImportedUsers = 19
        ATMLogin = 20
        ActiveGroupsAssignedToUser = 21
    End Enum
    ''' <summary>
    ''' Shorthand that always clears the list first; Value defaults to Nothing for searches that
    ''' need none.
    ''' </summary>
    Public Overloads Function DBFind(ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing) As Object
        Me.DBFind(True, Type, Value)
    End Function
    ''' <summary>
    ''' With ClearRecords False, the rows already loaded are kept and the flag is passed on to
    ''' DBSelectQuery, so several searches can accumulate in one list; _iCurrentRow is reset to 0
    ''' either way. Each case queues its extra conditions with AddSelectParameter before its
    ''' DBSelectQuery call, and some also pass one last column, value and test inline. Value is used
    ''' only by the cases that refer to it, and a Type outside the enum runs no query.
    ''' </summary>
    Public Overloads Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        With Globals.GlobalSettings.Database
            Dim adapter As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.Users.DataAdapter
            If ClearRecords Then
                Me.Clear()
            End If
            Me._iCurrentRow = 0
            Select Case Type
                ' Users proper are rows with IsGroupTemplate 0 and IsInternal 0; this case also
                ' requires IsActive 1.
                Case DBFindEnum.AllActiveUsers
                    .AddSelectParameter("IsGroupTemplate", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsInternal", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter, "IsActive", "1", SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ByUserName
                    .DBSelectQuery(ClearRecords, _ds, adapter, "Username", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ByUserID
                    .DBSelectQuery(ClearRecords, _ds, adapter, "UserID", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.AllUsers
                    .AddSelectParameter("IsInternal", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    ' IsActive is not tested, so inactive users are included.
                    .DBSelectQuery(ClearRecords, _ds, adapter, "IsGroupTemplate", "0", SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.AllGroups
                    .AddSelectParameter("IsInternal", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    ' Groups are the rows with IsGroupTemplate 1, returned here whether active or
                    ' not.
                    .DBSelectQuery(ClearRecords, _ds, adapter, "IsGroupTemplate", "1", SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.AllActiveGroups
                    .AddSelectParameter("IsInternal", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsGroupTemplate", "1", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsActive", "1", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.AllUsersAndGroups
                    ' We should be able to search across deleted users to see warning for existing ones.
                    .AddSelectParameter("IsInternal", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    ' UserID <> "0" acts as a match-all, so together with the IsInternal test this
                    ' returns every non-internal user and group, including inactive ones.
                    .DBSelectQuery(ClearRecords, _ds, adapter, "UserID", "0", SearchParameter.ParamTestEnum.NotEqual)
                Case DBFindEnum.AllActiveUsersAndGroups
                    .AddSelectParameter("IsInternal", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    ' Only IsInternal and IsActive are tested, so both users and groups come back.
                    .DBSelectQuery(ClearRecords, _ds, adapter, "IsActive", "1", SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.InternalUsers
                    ' Returns internal rows of either kind, whether active or not.
                    .DBSelectQuery(ClearRecords, _ds, adapter, "IsInternal", "1", SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.AllPlusInternal
                    ' The same as AllUsers but without the IsInternal test.
                    .DBSelectQuery(ClearRecords, _ds, adapter, "IsGroupTemplate", "0", SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ByDefaultFacilityID
                    .DBSelectQuery(ClearRecords, _ds, adapter, "DefaultFacilityID", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.AllUsersAndGroupsPlusInternal
                    ' The same match-all as AllUsersAndGroups but with no IsInternal test, so
                    ' every row with a non-zero UserID is returned.
                    .DBSelectQuery(ClearRecords, _ds, adapter, "UserID", "0", SearchParameter.ParamTestEnum.NotEqual)
                Case DBFindEnum.UsersInGroupList
                    ' Value goes to an InList test on UserID.
                    ' UserGroupAssignmentList.MakeUserAssignmentListString returns UserIDs in the
                    ' form "(0, 5, 7)".
                    .AddSelectParameter("UserID", Value, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.ActiveByDefaultFacilityID
                    .AddSelectParameter("IsActive", "1", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    ' Like ByDefaultFacilityID, but only rows with IsActive 1.
                    .DBSelectQuery(ClearRecords, _ds, adapter, "DefaultFacilityID", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ByBarcode
                    ' The barcode is matched against the UserIDString column.
                    .AddSelectParameter("UserIDString", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.LockdownUser
                    ' Matches the fixed user name LOCKDOWN; Value is ignored.
                    .AddSelectParameter("UserName", "LOCKDOWN", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.ByCashDrawerID
                    .AddSelectParameter("CashDrawerID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.ActiveUsersByAccountType
                    ' Value is the account type. The flags in this case and in ATMLogin are passed
                    ' as the integers 1 and 0, where other cases use strings.
                    .AddSelectParameter("AccountType", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsGroupTemplate", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsInternal", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.ActiveImportedUsers
                    ' Restricts to rows of the Facility account type that are also imported,
                    ' active, not groups and not internal.
                    .AddSelectParameter("AccountType", User.AccountTypeEnum.Facility, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsGroupTemplate", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsInternal", "0", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsImported", "1", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsActive", "1", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.ATMLogin
                    ' Value is the user name; only an active, non-group, non-internal account
                    ' matches.
                    .AddSelectParameter("UserName", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsGroupTemplate", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("IsInternal", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
                Case DBFindEnum.ActiveGroupsAssignedToUser
                    ' Joins each Users row's UserID to an assignment's GroupID and filters on the
                    ' assignment's UserID, so the result is the active group rows the user with
                    ' UserID Value belongs to. With assignments (UserID 5, GroupID 20) and (UserID
                    ' 5, GroupID 21), Value 5 returns rows 20 and 21 if both are active groups.
                    .AddJoinParameter("Users.UserID", "UserGroupAssignments.GroupID")
                    .AddSelectParameter("UserGroupAssignments.UserID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("Users.IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .AddSelectParameter("Users.IsGroupTemplate", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
            End Select
        End With
    End Function

    ''' <summary>
    ''' Searches only rows already in memory. GetUpperBound(0) is the count minus one, so two
    ''' matches give 1 and throw, one match gives 0 and is wrapped, and none gives -1 and yields
    ''' Nothing.
    ''' </summary>
    Public Overloads Function Find(ByVal UserID As Integer) As User
        Dim rows() As clDatabase.dsUsers.UsersRow = CType(Me._table.Select("UserID = " & UserID.ToString), clDatabase.dsUsers.UsersRow())

        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple users found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Find = Nothing
        Else
            Find = New User(rows(0))
        End If
    End Function
    Public Enum FindEnum
        ByBarcode = 1
        UserID = 2
    End Enum
    ''' <summary>
    ''' Follows the same match rules as Find(UserID), on a barcode or a UserID.
    ''' </summary>
    Public Overloads Function Find(ByVal SearchEnum As FindEnum, ByVal value As Object) As User
        Dim rows() As clDatabase.dsUsers.UsersRow
        Select Case SearchEnum
            Case FindEnum.ByBarcode
                ' Doubling each single quote keeps the value inside the filter's string literal:
                ' AB'12 becomes 'AB''12'.
                rows = CType(Me._table.Select("UserIDString = '" & value.ToString.Replace("'", "''") & "'"), clDatabase.dsUsers.UsersRow())
            Case FindEnum.UserID
                ' The value is left unquoted, so it must render as a number; a Nothing value
                ' throws on ToString in either branch.
                rows = CType(Me._table.Select("UserID = " & value.ToString), clDatabase.dsUsers.UsersRow())
        End Select

        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple users found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Find = Nothing
        Else
            Find = New User(rows(0))
        End If
    End Function
    ''' <summary>
    ''' The base class's untyped accessor, answered by the typed Item.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property


    ''' <summary>
    ''' With no filter, index is a position in the whole table; with a filter active, it is a
    ''' position in FilteredRows, so one index can name different rows depending on the filter. Each
    ''' read returns a new User over the same row, and the setter always throws.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As User
        Get
            ' Return the (index+1)th row in the table
            Dim row As clDatabase.dsUsers.UsersRow
            If Not Me._bFilterActive Then
                row = _table(index)
                Return New User(row)
            Else
                Dim oRow As DataRow = Me.FilteredRows.Item(index)
                row = CType(oRow, clDatabase.dsUsers.UsersRow)
                Dim oreturn As User = New User(row)
                Me.FilteredRows.Item(index) = row
                Return oreturn
            End If
        End Get
        Set(ByVal Value As User)
            'Shouldn't really be used... Values can be set either through the
            'Object or the Database methods. Besides, we can't necessarily set
            'a given field... being strictly typed requires that we specify a
            'setable proprty... we could have a setable property for every
            'database column... but that exposes the interface too much. We'll
            'Copy the Add method... with undefined fields.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As User)
        ' GetType Is compares the exact runtime type, so an instance of a class derived from User
        ' is rejected with "Bad data type"; Nothing fails earlier with a NullReferenceException.
        If value.GetType Is GetType(User) Then
            With value
                ' ADO.NET throws if this row already belongs to a table.
                _table.AddUsersRow(DirectCast(.DataRow, clDatabase.dsUsers.UsersRow))
            End With
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    'Strongly typed shouldn't prevent us from some generic functions
    Public Overrides Sub Remove(ByVal value As Object)
        ' Casts and forwards to the typed overload, so a value of another type raises
        ' InvalidCastException.
        Remove(CType(value, User))
    End Sub
    ''' <summary>
    ''' Refuses to run while a filter is active. Rows.Remove detaches the first row with a matching
    ''' UserID instead of marking it Deleted, so a later adapter update sends no delete for it. When
    ''' nothing matches, Remove is never assigned and returns the Boolean default False.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As User) As Boolean
        If Me._bFilterActive Then Throw New Exception("Remove attempted with filter active")
        Dim row As clDatabase.dsUsers.UsersRow
        For Each row In Me._table.Rows
            If row.UserID = value.UserID Then
                Me._table.Rows.Remove(row)
                Remove = True
                ' Leaving the loop at once keeps the For Each from stepping on through the
                ' collection it just changed.
                Exit For
            End If
        Next
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of User)
        ' The unlocked enumerator reads the parent live on each step; the locked one snapshots the
        ' rows matching the current filter and sort at creation.
        Return New UsersEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, False)
    End Function
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of User)
        Return New UsersEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, True)
    End Function

    'The Enumerator isn't as simple or as pritty as it could be in Visual Basic.NET
    'but might be more so in C# (which doesn't seem to want to make its way to the
    'compact framework)
    Public Class UsersEnumerator
        Implements System.Collections.Generic.IEnumerator(Of User)

        ''' <summary>
        ''' Starts at -1 so the first MoveNext lands on row 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As UserList
        ''' <summary>
        ''' Filled only for a locked enumerator; _IsLocked stays False otherwise.
        ''' </summary>
        Private _rows As System.Collections.Generic.List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Sub New(ByVal table As clDatabase.dsUsers.UsersDataTable, ByVal ParentList As UserList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                ' Copying the matching current rows, in sort order, into a List fixes both the
                ' count and the order this enumerator sees, whatever later happens to the table.
                Me._rows = New System.Collections.Generic.List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                Me._IsLocked = IsLocked
            End If
            Me._ParentList = ParentList
        End Sub

#Region " IEnumerator Implementation "

        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object _
        Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current()
            End Get
        End Property

        ''' <summary>
        ''' A locked enumerator reads its snapshot. An unlocked one checks the parent's filter on
        ''' every read, so toggling the filter during a loop switches between FilteredRows and the
        ''' whole table at the same index.
        ''' </summary>
        Public ReadOnly Property Current() As User Implements System.Collections.Generic.IEnumerator(Of User).Current
            Get
                Dim row As clDatabase.dsUsers.UsersRow
                If Me._IsLocked Then
                    row = CType(Me._rows.Item(Me._iCurrentRow), clDatabase.dsUsers.UsersRow)
                    Dim oreturn As User = New User(row)
                    Me._rows.Item(Me._iCurrentRow) = row
                    Return oreturn
                Else
                    If Me._ParentList.IsFilterActive Then
                        Dim oRow As DataRow = Me._ParentList.FilteredRows.Item(Me._iCurrentRow)
                        row = CType(oRow, clDatabase.dsUsers.UsersRow)
                        Dim oreturn As User = New User(row)
                        Me._ParentList.FilteredRows.Item(Me._iCurrentRow) = row
                        Return oreturn
                    Else
                        row = Me._ParentList._table(Me._iCurrentRow)
                        Return New User(row)
                    End If
                End If
            End Get

        End Property

        ' Implement the MoveNext() procedure of the IEnumerator interface
        ' Notice that there's no simple way to make this generic
        Public Function MoveNext() As Boolean _
        Implements System.Collections.IEnumerator.MoveNext
            Me._iCurrentRow += 1
            If Me._IsLocked Then
                If Me._iCurrentRow > Me._rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' The parent's Count is read fresh on each step, so users added or removed during
                ' an unlocked loop change where it stops.
                If Me._iCurrentRow > Me._ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        ' Implement the Reset() procedure of the IEnumerator interface
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' -1 makes the next MoveNext start again at the first row.
            Me._iCurrentRow = -1
        End Sub
#End Region

    End Class
End Class
