' A DataSet-backed list of user access records, handed out as UserAuth wrappers. DBFind and
' DBFindWithDate load rows through the global Database. They first add select groups and
' parameters for the chosen query type, then run one select, which can be capped by a Top count
' and can keep earlier rows. Find searches only what is already loaded, by UserAuthID. Item and
' the enumerators wrap rows on demand from the table or the base class's FilteredRows. The locked
' enumerator takes a filtered, sorted snapshot instead.
Imports clDatabase
Imports log4net
Imports libDebitCards
Imports clUpdate
Imports System.DirectoryServices.AccountManagement
Imports System.Security.Permissions
Imports System.Runtime.InteropServices
Imports System.ServiceModel

Public Class UserAuthList
    Inherits TableCollectionBase(Of UserAuth)

    Protected _ds As dsUserAuths
    Protected _table As dsUserAuths.UserAuthsDataTable

    Sub New()
        'Set up the data structures
        _ds = New dsUserAuths
        _table = _ds.UserAuths

        'Set up the autoincrement values
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        _Baseds = _ds
        Basetable = _table
    End Sub


    Public Function NewUserAuth() As UserAuth
        Return New UserAuth(_ds)
    End Function


    Public Enum DBFindEnum
        AllByDate
        AllForUserByDate
        NeedingCleanup
        ByUserAuthID
        LastAttemptsForUsername
    End Enum

    ''' <summary>
    ''' Uses the widest date range, from 1/1/1900 up to modMisc.DateNow(), which only affects the
    ''' date-based query types.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, Optional ByVal Top As Integer = 0)
        Return DBFindWithDate(ClearRecords, Type, #1/1/1900#, modMisc.DateNow(), Value, Top)
    End Function

    ''' <summary>
    ''' With ClearRecords False the list keeps its rows, and the same flag goes to DBSelectQuery, so
    ''' results accumulate. A Top above zero is passed on to the select; zero or less runs it
    ''' without one. Several cases test AccessEnd against 1/1/1900, picking out records whose end
    ''' was left at that date.
    ''' </summary>
    Public Function DBFindWithDate(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal StartDate As DateTime, ByVal EndDate As Date, ByVal Value As Object, Optional ByVal Top As Integer = 0)
        Dim retval
        Dim db As Database = GlobalSettings.Database
        Dim da = GlobalSettings.Database.TableAdapters.UserAuths.DataAdapter

        If ClearRecords Then Me.Clear()

        _iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.ByUserAuthID
                db.AddSelectParameter("UserAuthID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            ' Parameters whose last argument is 0 go in group 0, and those with 1 go in group 1,
            ' which is created with an OR operation. The tests are AccessStart after StartDate,
            ' plus AccessEnd either before EndDate or equal to 1/1/1900.
            Case DBFindEnum.AllByDate
                db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("AccessStart", StartDate, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("AccessEnd", EndDate, SearchParameter.ParamTestEnum.LessThan, SearchParameter.OrderCriteriaEnum.Ascending, False, 1)
                db.AddSelectParameter("AccessEnd", #1/1/1900#, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
            ' The same date tests as AllByDate, with UserID from Value added to group 0.
            Case DBFindEnum.AllForUserByDate
                db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("AccessStart", StartDate, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("AccessEnd", EndDate, SearchParameter.ParamTestEnum.LessThan, SearchParameter.OrderCriteriaEnum.Ascending, False, 1)
                db.AddSelectParameter("AccessEnd", #1/1/1900#, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("UserID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            ' Value is a cutoff time. This selects rows whose AccessHeartbeat is older than the
            ' cutoff and whose AccessEnd is still 1/1/1900, both tests in group 0.
            Case DBFindEnum.NeedingCleanup
                db.AddSelectParameter("AccessHeartbeat", Value, SearchParameter.ParamTestEnum.LessThan, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("AccessEnd", #1/1/1900#, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            ' Matches Username from Value, with AccessStart before EndDate sorted descending, so
            ' the newest attempts come first. With a Top of, for example, 5, that count is passed
            ' to the select.
            Case DBFindEnum.LastAttemptsForUsername
                db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("Username", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("AccessStart", EndDate, SearchParameter.ParamTestEnum.LessThan, SearchParameter.OrderCriteriaEnum.Descending, False, 1)
        End Select
        If Top > 0 Then
            db.DBSelectQuery(ClearRecords, _ds, da, Top)
        Else
            db.DBSelectQuery(ClearRecords, _ds, da)
        End If
        Return retval
    End Function

    'Searches
    Public Enum FindEnum
        UserAuthID
    End Enum
    ''' <summary>
    ''' Searches only rows already loaded, using a DataTable.Select expression built from value.
    ''' GetUpperBound(0) is -1 when nothing matches, which returns Nothing, and 0 for one match. Two
    ''' or more matches, e.g. an upper bound of 1, throw.
    ''' </summary>
    Public Function Find(ByVal FindType As FindEnum, ByVal value As Object) As UserAuth
        Dim rows() As dsUserAuths.UserAuthsRow

        Select Case FindType
            Case FindEnum.UserAuthID
                ' value is concatenated into the expression unquoted, so it must be a numeric ID.
                rows = _table.Select("UserAuthID = " & value.ToString)
        End Select

        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple user auths found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New UserAuth(rows(0))
        End If
    End Function

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read wraps the row in a new UserAuth, from FilteredRows when a filter is active;
    ''' assigning through the indexer always throws.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As UserAuth
        Get
            If Not _bFilterActive Then
                Return New UserAuth(_table(index))
            Else
                Return New UserAuth(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As UserAuth)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property


    Public Overrides Sub Add(ByVal value As UserAuth)
        ' Requires an exact type match, so a subclass of UserAuth is rejected.
        If value.GetType Is GetType(UserAuth) Then
            _table.AddUserAuthsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub


    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, UserAuth))
    End Sub

    ''' <summary>
    ''' Matches on UserID, not UserAuthID, so every loaded record for that user is removed; returns
    ''' True if any were. Rows are collected before removal because the table's Rows cannot change
    ''' while For Each walks it.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As UserAuth) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If
        Dim row As dsUserAuths.UserAuthsRow
        Dim rows As New List(Of dsUserAuths.UserAuthsRow)

        For Each row In _table.Rows
            If row.UserID = value.UserID Then rows.Add(row)
        Next
        For Each row In rows
            _table.Rows.Remove(row)
        Next
        Return rows.Count > 0
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of UserAuth)
        Return New UserAuthEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)

    End Function
    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of UserAuth)
        Return New UserAuthEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Locked mode walks a list fixed at construction. Unlocked mode reads the parent's table or
    ''' FilteredRows on every Current call, so changes made during a loop show up.
    ''' </summary>
    Public Class UserAuthEnumerator
        Implements System.Collections.Generic.IEnumerator(Of UserAuth)

        Private _iCurrentRow As Integer = -1
        Dim _ParentList As UserAuthList
        Dim _rows As List(Of DataRow)
        Dim _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        'Enumerators in VB were a pain.  Implementing IENumerable requires two identical Current properties. One to override the Object, the other to show the class type
        Sub New(ByVal table As dsUserAuths.UserAuthsDataTable, ByVal ParentList As UserAuthList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            ' filter and sort apply only in locked mode, through table.Select; the unlocked path
            ' ignores both.
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As UserAuth Implements System.Collections.Generic.IEnumerator(Of UserAuth).Current
            Get
                If _IsLocked Then
                    Return New UserAuth(_rows(_iCurrentRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New UserAuth(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New UserAuth(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' Starting at -1, the first call moves to row 0. With two rows, calls return True, True,
        ''' then False once the index reaches 2. Unlocked mode checks against the parent's Count.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function
        ''' <summary>
        ''' Back to -1, so the next MoveNext lands on the first row again.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class
End Class
