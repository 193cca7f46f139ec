' Holds journal entries loaded from the database in a typed DataSet and hands them out as
' JournalEntry wrappers built on demand over each row. The DBFind overloads add date tests to the
' shared Database object and then call the core DBFind, which adds the key tests and runs the
' select into this list's DataSet. DBSum uses the same parameter mechanism to run a sum query. The
' filter inherited from the base class drives indexing, enumeration and the transaction batches
' built by BuildTransactionIDArray, so Remove refuses to run while a filter is active. The live
' enumerator indexes the list at each step, while the locked one walks a snapshot of rows taken
' when it is created.
Option Explicit On

Imports clDatabase
Imports clDatabase.dsJournal

Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Linq
Imports System.Collections.Generic

Public Class JournalList
    Inherits TableCollectionBase(Of JournalEntry)

    ''' <summary>
    ''' _ds owns the Journal table and _table is that same table in typed form; the constructor
    ''' hands both to the base class.
    ''' </summary>
    Protected _ds As New dsJournal
    Protected _table As JournalDataTable = _ds.Journal

    Public Sub New()
        Dim column As DataColumn
        ' Only the first auto-increment column is changed, so rows added locally get keys -1, -2,
        ' -3 and so on, counting down.
        For Each column In _ds.Tables(0).Columns
            If column.AutoIncrement Then
                column.AutoIncrementSeed = -1
                column.AutoIncrementStep = -1
                Exit For
            End If
        Next
        _Baseds = _ds
        Basetable = _table
    End Sub

    Public Function NewEntry() As JournalEntry
        Return New JournalEntry(_ds)
    End Function

    Private Function BuildTransactionIDList(ByRef TransArray As ArrayList, ByVal FilterString As String) As String
        ' The list starts with -1, so even with no entries the result is "(-1)", which is still
        ' valid inside an IN test; with transactions 5 and 7 it becomes "(-1,5,7)".
        Dim sTransList As String = "(-1"
        'create the whole list
        Dim aEntry As JournalEntry
        Dim iCounter As Integer = 0
        ' The filter excludes every transaction already placed in an earlier batch, so each call
        ' picks up only the entries that are not yet covered.
        ActivateFilter(FilterString, "", DataViewRowState.CurrentRows)
        For Each aEntry In Me
            ' Entries are counted whether or not their ID is new. Entries 0 to 2000 of the
            ' filtered view are examined, and the loop leaves at the next one. TransArray is
            ' shared by reference across calls, so each ID lands in one batch only.
            If (Not TransArray.Contains(aEntry.TransactionID)) AndAlso (iCounter <= 2000) Then
                TransArray.Add(aEntry.TransactionID)
                sTransList &= "," & aEntry.TransactionID
            ElseIf iCounter > 2000 Then
                Exit For
            End If
            iCounter += 1
        Next
        sTransList &= ")"

        BuildTransactionIDList = sTransList
    End Function

    Public Function BuildTransactionIDArray() As String()
        Dim TransArray As New ArrayList
        Dim FilterString As New Text.StringBuilder

        ' The result is the highest array index, so Count 4000 gives 2, then 1 after the Mod
        ' check, which yields two slots.
        Dim len As Integer = Count / 2000
        If Count Mod 2000 = 0 Then 'get rid of extra
            len -= 1
        End If

        Dim sTransArray(len) As String

        For I As Integer = 0 To len
            Dim sTransList As String
            ' The filter passed in is the one built so far, so the first pass runs unfiltered with
            ' an empty string.
            sTransList = BuildTransactionIDList(TransArray, FilterString.ToString)

            If I > 0 Then
                FilterString.Append(" AND ")
            Else
                FilterString.Append(" ")
            End If
            ' The filter grows by one clause per batch, for example " TransactionID NOT IN (-1,5)
            ' AND TransactionID NOT IN (-1,9)".
            FilterString.Append("TransactionID NOT IN " & sTransList)
            sTransArray(I) = sTransList
        Next
        ' The filter is cleared so that indexing and enumeration see all rows again.
        DeactivateFilter()
        Return sTransArray
    End Function

    Public Enum DBSumEnum
        CRAmount_ByAccountID = 1000
        DBAmount_ByAccountID = 2000
    End Enum
    ''' <summary>
    ''' Sums CRAmount or DBAmount for one account over the inclusive DatePosted range. An unmatched
    ''' Type adds only the date tests and returns 0.
    ''' </summary>
    Public Shared Function DBSum(ByVal Type As DBSumEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal StartDate As Date, ByVal EndDate As Date) As Integer
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.Journal.DataAdapter
        Dim DB As Database = Globals.GlobalSettings.Database
        Dim retval As Double = 0
        'always add a date parameter
        DB.AddSelectParameter("DatePosted", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        DB.AddSelectParameter("DatePosted", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)

        Select Case Type
            Case DBSumEnum.CRAmount_ByAccountID
                DB.AddSelectParameter("AccountID", Value1)
                retval = DB.DBSumQuery(da, "CRAmount")
            Case DBSumEnum.DBAmount_ByAccountID
                DB.AddSelectParameter("AccountID", Value1)
                retval = DB.DBSumQuery(da, "DBAmount")
        End Select
        ' The Double sum is scaled to whole cents on conversion to Integer, so 12.34 becomes 1234.
        DBSum = retval * 100
    End Function
    Public Enum DBFindEnum
        ByAccountID = 1
        ByEntityID = 2
        ByTransactionID = 3
        All = 4
        ByAccountIDInList = 5
        ByEntityIDList = 6
    End Enum
    ''' <summary>
    ''' The date overloads add DatePosted bounds to the Database object first, and the core DBFind
    ''' then appends its own tests before the query runs.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal type As DBFindEnum, ByVal Value As Object, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim DB As Database = Globals.GlobalSettings.Database
        'always add a date parameter
        DB.AddSelectParameter("DatePosted", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        DB.AddSelectParameter("DatePosted", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
        DBFind(ClearRecords, type, Value)
    End Function
    Public Function DBFind(ByVal type As DBFindEnum, ByVal Value As Object, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim DB As Database = Globals.GlobalSettings.Database
        'always add a date parameter
        DB.AddSelectParameter("DatePosted", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        DB.AddSelectParameter("DatePosted", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
        DBFind(True, type, Value)
    End Function
    ''' <summary>
    ''' Only a lower date bound is set here, and existing records are always cleared.
    ''' </summary>
    Public Function DBFind(ByVal type As DBFindEnum, ByVal Value As Object, ByVal StartDate As Date)
        Dim DB As Database = Globals.GlobalSettings.Database
        'always add a date parameter
        DB.AddSelectParameter("DatePosted", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        DBFind(True, type, Value)
    End Function
    ''' <summary>
    ''' Runs one select into _ds for the chosen lookup. ClearRecords both empties this list first
    ''' and is passed on to DBSelectQuery.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object)
        Dim DB As Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.Journal.DataAdapter
        If ClearRecords Then
            Clear()
        End If
        ' Resets the base class's row cursor so that the newly loaded rows are read from the
        ' start.
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByAccountID
                DB.AddSelectParameter("AccountID", Value)
                ' The NoTest parameter adds no condition; it only orders the results by
                ' DatePosted, newest first.
                DB.AddSelectParameter("DatePosted", "0", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending)
                DB.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByEntityID
                ' Value is reduced to a whole number by SafeID before it is placed in the raw
                ' subquery text.
                DB.AddSelectParameter(" AccountID IN " & "(SELECT DISTINCT AccountID FROM Accounts WHERE EntityID = " & SafeID(Value) & ") ", 0, SearchParameter.ParamTestEnum.Passthrough)
                DB.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByTransactionID
                DB.AddSelectParameter("TransactionID", Value)
                DB.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.All
                ' All always passes True to DBSelectQuery, whatever ClearRecords is, and uses
                ' EntryID with NoTest rather than any filter.
                DB.DBSelectQuery(True, _ds, da, "EntryID", 0, SearchParameter.ParamTestEnum.NoTest)
            Case DBFindEnum.ByAccountIDInList
                DB.AddSelectParameter("AccountID IN " & SafeIDList(Value), 0, SearchParameter.ParamTestEnum.Passthrough)
                DB.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByEntityIDList
                DB.AddSelectParameter(" AccountID IN " & "(SELECT DISTINCT AccountID FROM Accounts WHERE EntityID IN " & SafeIDList(Value) & ") ", 0, SearchParameter.ParamTestEnum.Passthrough)
                DB.DBSelectQuery(ClearRecords, _ds, da)
        End Select
    End Function

    ''' <summary>
    ''' Returns the number as text if Value parses as a Long, for example "42" gives "42", and
    ''' otherwise returns "-1" (for instance for "abc" or Nothing).
    ''' </summary>
    Private Shared Function SafeID(ByVal Value As Object) As String
        Dim id As Long
        If Long.TryParse(Convert.ToString(Value), id) Then Return id.ToString()
        Return "-1"
    End Function

    ''' <summary>
    ''' Accepts only a parenthesised, comma-separated list of integers such as "(3, -4,5)", the same
    ''' form that BuildList produces. Anything else, such as "3,4", becomes "(-1)".
    ''' </summary>
    Private Shared Function SafeIDList(ByVal Value As Object) As String
        Dim list As String = Convert.ToString(Value)
        If Regex.IsMatch(list, "^\s*\(\s*-?\d+(\s*,\s*-?\d+)*\s*\)\s*$") Then Return list
        Return "(-1)"
    End Function

    Public Enum BuildListEnum
        AccountID
    End Enum
    ''' <summary>
    ''' Builds a distinct list of AccountIDs in enumeration order, so any active filter applies.
    ''' Accounts 5, 5 and 9 give "(-1,5,9)".
    ''' </summary>
    Public Function BuildList(ByVal ListType As BuildListEnum) As String
        'need to build a list of all the various fields we need
        Dim retVal As New StringBuilder
        Dim IDList As New List(Of Integer) 'list will have dups, but we'll only add the entity ID if not presently in the list

        retVal.Append("(-1")
        For Each entity As JournalEntry In Me
            If Not IDList.Contains(entity.AccountID) Then
                Select Case ListType
                    Case BuildListEnum.AccountID
                        retVal.Append(String.Format(",{0}", entity.AccountID))
                End Select
                IDList.Add(entity.AccountID)
            End If
        Next

        retVal.Append(")")
        Return retVal.ToString
    End Function

    Protected Overrides ReadOnly Property [ChildItem](index As Integer) As Object
        Get
            Return [Item](index)
        End Get
    End Property

    ''' <summary>
    ''' Each read wraps the row in a new JournalEntry. The index counts into the filtered rows while
    ''' a filter is active, and into the whole table otherwise.
    ''' </summary>
    Default Public Overloads Property [Item](index As Integer) As JournalEntry
        Get
            If Not _bFilterActive Then
                Return New JournalEntry(_table(index))
            Else
                Return New JournalEntry(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As JournalEntry)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property


    Public Overrides Sub Add(ByVal value As JournalEntry)
        ' The exact-type check rejects subclasses of JournalEntry. The entry's own row is then
        ' added to the table.
        If value.GetType Is GetType(JournalEntry) Then
            _table.AddJournalRow(DirectCast(value.DataRow, JournalRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Me.Remove(CType(value, JournalEntry))
    End Sub

    ''' <summary>
    ''' Matches on EntryID by a linear scan, and returns False if no row has that ID.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As JournalEntry) As Boolean
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        'find which row has the same EntryID
        'yes, I know this is SLOW
        Dim aRow As JournalRow
        Dim foundrow As DataRow = Nothing
        For Each aRow In _table.Rows
            If aRow.EntryID = value.EntryID Then
                foundrow = aRow
                Exit For
            End If
        Next
        If foundrow IsNot Nothing Then
            ' Rows.Remove takes the row out of the table, which is different from calling Delete
            ' on it.
            _table.Rows.Remove(foundrow)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The unlocked enumerator ignores the filter and sort it receives and reads the parent list at
    ''' each step, so it follows later changes to the list or its filter.
    ''' </summary>
    Public Overrides Function GetEnumerator() As IEnumerator(Of JournalEntry)
        Return New JournalEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of JournalEntry)
        Return New JournalEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function


    Public Class JournalEnumerator
        Implements IEnumerator(Of JournalEntry)
        Dim _iCurrentRow As Integer = -1
        Dim _ParentList As JournalList
        Dim _rows As List(Of DataRow)
        Dim _IsLocked As Boolean

        Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of JournalEntry).Dispose
        End Sub
        ''' <summary>
        ''' Only a locked enumerator takes a snapshot, using Select with the current filter and sort
        ''' over current rows.
        ''' </summary>
        Sub New(table As JournalDataTable, ParentList As JournalList, filter As String, sort As String, IsLocked As Boolean)
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        ReadOnly Property Current As JournalEntry Implements System.Collections.Generic.IEnumerator(Of JournalEntry).Current
            Get
                If _IsLocked Then
                    Return New JournalEntry(_rows(_iCurrentRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New JournalEntry(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New JournalEntry(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property
        Private ReadOnly Property ICurrent As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            If _IsLocked Then
                If _iCurrentRow + 1 > _rows.Count - 1 Then Return False
                _iCurrentRow += 1
                Return True
            Else
                ' The bound is re-read from the parent's Count on every step.
                If _iCurrentRow + 1 > _ParentList.Count - 1 Then Return False
                _iCurrentRow += 1
                Return True
            End If
        End Function
        Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class
End Class
