' Presents the typed AutoTransactions data table as a collection of AutoTransaction objects, each
' built fresh around one row. DBFind clears the list, queues search parameters on the shared
' GlobalSettings.Database for the chosen case and then runs DBSelectQuery to fill the dataset;
' Find searches only rows already loaded. Item and the nested enumerator read rows either straight
' from the table or from the base class's FilteredRows when a filter is active, while a locked
' enumerator works on a snapshot taken at creation. The two Build methods turn the loaded rows
' into parenthesised, comma-separated ID lists.
Option Explicit On

Imports System.Collections.Generic
Imports clDatabase.dsAutoTransactions
Imports System.Data.SqlClient

Public Class AutoTransactionList
    Inherits TableCollectionBase(Of AutoTransaction)

    Public Enum DBDeleteEnum
        ByID = 1
        All = 2
    End Enum

    Public Enum DBFindEnum
        ByID = 1
        All = 2
        ByEntityID = 3
        ActiveByEntityID = 4
        DueBeforeDate = 5
        ByComment = 6
        ActiveOnDateByResidentAndFund = 7
        ByIDList = 8
        ActiveByProcessingMethodAndResidentIDList = 9
        ActiveByResidentIDList = 10
        ByPeriodTypeAndLength = 11
    End Enum

    Public Enum FindEnum
        ByAutoTransactionID = 1
    End Enum

    ''' <summary>
    ''' The dataset and its AutoTransactions table are shared with the base class through the
    ''' constructor, so base-class members and this class work on the same rows.
    ''' </summary>
    Protected _ds As New clDatabase.dsAutoTransactions
    Protected _table As clDatabase.dsAutoTransactions.AutoTransactionsDataTable = _ds.AutoTransactions

    Public Sub New()
        MyBase.New()
        _Baseds = _ds
        Basetable = _table
    End Sub

    ''' <summary>
    ''' The new object is created against this list's dataset.
    ''' </summary>
    Public Function NewAutoTransaction() As AutoTransaction
        Return New AutoTransaction(_ds)
    End Function

    ''' <summary>
    ''' Convenience overload for cases that need at most one value; Value2 and Value3 are passed as
    ''' Nothing.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing) As Object
        Return DBFind(Type, Value, Nothing, Nothing)
    End Function

    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object, ByVal Value3 As Object) As Object
        Dim Database As clDatabase.Database = GlobalSettings.Database
        Dim adp As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.AutoTransactions.DataAdapter

        ' Clearing and rewinding the row index first makes each query's results replace, rather
        ' than add to, what was loaded before.
        Clear()
        _iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.ActiveByEntityID
                ' AddSelectParameter calls accumulate on the Database object and are used by the
                ' DBSelectQuery that follows, so every parameter must be added before that call.
                Database.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Database.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                ' NoTest with an order setting adds no condition and only sorts, here newest start
                ' date first.
                Database.AddSelectParameter("DateStart", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                Database.DBSelectQuery(True, _ds, CType(adp, SqlDataAdapter))

            Case DBFindEnum.ByID
                ' A single criterion is passed straight to DBSelectQuery instead of being queued
                ' first.
                Database.DBSelectQuery(True, _ds, CType(adp, SqlDataAdapter), "AutoTransactionID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.ByEntityID
                Database.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
                ' IsActive is used only for ordering, so inactive rows are returned too, sorted
                ' after active ones and then by newest start date.
                Database.AddSelectParameter("IsActive", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                Database.AddSelectParameter("DateStart", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                Database.DBSelectQuery(True, _ds, CType(adp, SqlDataAdapter))

            Case DBFindEnum.All
                ' AutoTransactionID greater than 0 acts as a catch-all condition for loading every
                ' row.
                Database.DBSelectQuery(True, _ds, CType(adp, SqlDataAdapter), "AutoTransactionID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)

            Case DBFindEnum.DueBeforeDate
                Database.AddSelectParameter("DateNextDue", Value, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual)
                Database.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                ' Rows due on or before Value come back oldest start date first.
                Database.AddSelectParameter("DateStart", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                Database.DBSelectQuery(True, _ds, CType(adp, SqlDataAdapter))

            Case DBFindEnum.ByComment
                Database.AddSelectParameter("Comment", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Database.DBSelectQuery(True, _ds, CType(adp, SqlDataAdapter))

            Case DBFindEnum.ActiveOnDateByResidentAndFund
                ' Group 1 hangs under the top level with AND and group 2 under group 1 with OR, so
                ' the result is: DateAssigned before Value AND (DateDisabled after Value OR
                ' DateDisabled equal to 1/1/1900), AND the entity and secondary entity match.
                Database.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                Database.AddSelectGroup(2, 1, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                Database.AddSelectParameter("DateAssigned", Value, clDatabase.SearchParameter.ParamTestEnum.LessThan, , , 1)
                Database.AddSelectParameter("DateDisabled", Value, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, , , 2)
                Database.AddSelectParameter("DateDisabled", "1/1/1900", clDatabase.SearchParameter.ParamTestEnum.Equal, , , 2)
                Database.AddSelectParameter("EntityID", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Database.AddSelectParameter("SecEntityID", Value3, clDatabase.SearchParameter.ParamTestEnum.Equal)
                ' Sorts by ID only; the empty value is not tested.
                Database.AddSelectParameter("AutoTransactionID", "", clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                Database.DBSelectQuery(True, _ds, CType(adp, SqlDataAdapter))

            Case DBFindEnum.ByIDList
                ' Value is a list of desired auto transaction ids delimited by commas
                Database.AddSelectParameter("AutoTransactionID", Value, clDatabase.SearchParameter.ParamTestEnum.InList, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                Database.DBSelectQuery(True, _ds, CType(adp, SqlDataAdapter))

            Case DBFindEnum.ActiveByProcessingMethodAndResidentIDList
                ' Value is a list of desired entity ids delimited by commas
                Database.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)
                Database.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                ' Value2 supplies the processing method that every returned row must match.
                Database.AddSelectParameter("ProcessingMethod", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Database.DBSelectQuery(True, _ds, CType(adp, SqlDataAdapter))

            Case DBFindEnum.ActiveByResidentIDList
                ' Value is a comma-delimited entity ID list, and only active rows are kept.
                Database.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)
                Database.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Database.DBSelectQuery(True, _ds, CType(adp, SqlDataAdapter))

            Case DBFindEnum.ByPeriodTypeAndLength
                ' Value is the period type and Value2 the period length; both must match exactly.
                Database.AddSelectParameter("PeriodType", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Database.AddSelectParameter("PeriodLength", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Database.DBSelectQuery(True, _ds, CType(adp, SqlDataAdapter))
        End Select

    End Function

    ''' <summary>
    ''' Searches only rows already in memory, using a DataTable.Select expression built by
    ''' concatenating Value's text.
    ''' </summary>
    Public Function Find(Type As FindEnum, Value As Object) As AutoTransaction
        Dim rows As AutoTransactionsRow()

        Select Case Type
            Case FindEnum.ByAutoTransactionID
                rows = _table.Select("AutoTransactionID = " + Value.ToString())
        End Select

        ' GetUpperBound(0) is the row count minus one: 3 matches give 2 and throw, 0 matches give
        ' -1 and return Nothing, and exactly 1 match gives 0 and is wrapped.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple auto transactions found with the same identifier.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New AutoTransaction(rows(0))
        End If
    End Function

    ''' <summary>
    ''' Starting with -1 keeps the list from ever being empty: no items gives "(-1)", and IDs 5 and
    ''' 9 give "(-1,5,9)".
    ''' </summary>
    Public Function BuildAutoTransIDListString() As String
        Dim TempID As AutoTransaction, sTemp As String

        sTemp = "(-1"

        ' Iterates through GetEnumerator, so when a filter is active the rows come from
        ' FilteredRows.
        For Each TempID In Me
            sTemp &= "," & TempID.AutoTransactionID
        Next TempID

        sTemp &= ")"

        BuildAutoTransIDListString = sTemp

    End Function


    ''' <summary>
    ''' Each entity ID appears once: entities 7, 7, 3 give "(-1,7,3)".
    ''' </summary>
    Public Function BuildEntityIDListString() As String
        Dim TempID As AutoTransaction, sTemp As String
        Dim Entities As New ArrayList

        sTemp = "(-1"

        For Each TempID In Me
            ' The ArrayList records IDs already written so repeats are skipped.
            If Not Entities.Contains(TempID.EntityID) Then
                Entities.Add(TempID.EntityID)
                sTemp &= "," & TempID.EntityID
            End If
        Next TempID

        sTemp &= ")"

        BuildEntityIDListString = sTemp

    End Function


    ''' <summary>
    ''' Lets the base class fetch items as Object by forwarding to the typed Item.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Shadows hides the base Item. Without a filter, index counts rows of _table; with one, it
    ''' counts positions in FilteredRows. Each read wraps the row in a new AutoTransaction.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As AutoTransaction
        Get
            If Not _bFilterActive Then
                Dim autoTransactionRow As AutoTransactionsRow

                ' Return access specified data
                autoTransactionRow = _table.Item(index)
                Return New AutoTransaction(autoTransactionRow)
            Else
                Dim autoTransactionRow As AutoTransactionsRow
                Dim TempItem As AutoTransaction

                ' Return access specified data
                autoTransactionRow = CType(FilteredRows(index), AutoTransactionsRow)
                TempItem = New AutoTransaction(autoTransactionRow)
                FilteredRows(index) = autoTransactionRow
                Return TempItem
            End If
        End Get
        Set(ByVal Value As AutoTransaction)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' Only the exact AutoTransaction type is accepted; the GetType comparison also rejects
    ''' subclasses. The object's DataRow itself is added to _table.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As AutoTransaction)
        If value.GetType Is GetType(AutoTransaction) Then
            _table.AddAutoTransactionsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    ''' <summary>
    ''' Casts and forwards to the typed overload; a value that is not an AutoTransaction makes CType
    ''' throw.
    ''' </summary>
    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, AutoTransaction))
    End Sub

    ''' <summary>
    ''' Matches on AutoTransactionID rather than object identity, because Item and the enumerators
    ''' hand out new wrapper objects on every read. It returns True when a row is removed and False
    ''' when none matches.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As AutoTransaction) As Boolean
        Dim thisRow As AutoTransactionsRow

        ' Removal is refused while filtering because it changes the table underneath FilteredRows.
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        For Each thisRow In _table.Rows
            If thisRow.AutoTransactionID = value.AutoTransactionID Then
                _table.Rows.Remove(thisRow)
                Remove = True
                ' Leaving the loop at once matters, because continuing a For Each over Rows after
                ' removing from it would fail.
                Exit For
            End If
        Next thisRow
    End Function

    ''' <summary>
    ''' Unlocked: reads the list live, so row or filter changes during iteration affect what is
    ''' returned.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of AutoTransaction)
        Return New AutoTransactionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    ''' <summary>
    ''' Locked: the enumerator copies the rows matching the current filter and sort at creation and
    ''' iterates that fixed copy.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of AutoTransaction)
        Return New AutoTransactionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Walks the list by index, starting before the first row at -1. Current builds a new
    ''' AutoTransaction on each access.
    ''' </summary>
    Public Class AutoTransactionEnumerator
        Implements IEnumerator(Of AutoTransaction)


        Private _iCurrentRow As Integer = -1
        Private _ParentList As AutoTransactionList
        Private _rows As List(Of System.Data.DataRow)
        Private _IsLocked As Boolean


        ''' <summary>
        ''' Holds no resources, so there is nothing to release.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Sub New(ByVal table As AutoTransactionsDataTable, ParentList As AutoTransactionList, filter As String, sort As String, IsLocked As Boolean)
            If IsLocked Then
                ' _rows and _IsLocked are set only in locked mode; otherwise _rows stays Nothing
                ' and every access goes through the parent list.
                _rows = New List(Of System.Data.DataRow)(table.Select(filter, sort))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Public ReadOnly Property Current() As AutoTransaction Implements IEnumerator(Of AutoTransaction).Current
            Get
                If _IsLocked Then
                    ' Return access specified data
                    Dim autoTransactionRow As AutoTransactionsRow = CType(_rows(_iCurrentRow), AutoTransactionsRow)
                    Dim TempItem As New AutoTransaction(autoTransactionRow)
                    _rows(_iCurrentRow) = autoTransactionRow
                    Return TempItem

                Else

                    ' The filter state is checked on every access, so it follows changes made to
                    ' the parent list mid-iteration.
                    If _ParentList.IsFilterActive Then
                        ' Return access specified data
                        Dim autoTransactionRow As AutoTransactionsRow = CType(_ParentList.FilteredRows(_iCurrentRow), AutoTransactionsRow)
                        Dim TempItem As New AutoTransaction(autoTransactionRow)
                        _ParentList.FilteredRows(_iCurrentRow) = autoTransactionRow
                        Return TempItem
                    Else
                        ' Return access specified data
                        Dim autoTransactionRow As AutoTransactionsRow = _ParentList._table.Item(_iCurrentRow)
                        Return New AutoTransaction(autoTransactionRow)
                    End If
                End If
            End Get

        End Property

        ''' <summary>
        ''' Non-generic Current forwards to the typed property, so both give the same wrapped row.
        ''' </summary>
        Private ReadOnly Property CurrentObj() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        ''' <summary>
        ''' Incrementing before the bounds check means the first call moves from -1 to row 0; with 2
        ''' rows the third call reaches index 2 and returns False.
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
                ' The parent's Count is read on every call, so the end point moves if the list
                ' changes.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        ''' <summary>
        ''' Returns to the position before the first row, so the next MoveNext starts again at 0.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class
End Class
