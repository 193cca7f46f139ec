' Loads saved transaction rows into a typed dataset and returns SavedTransaction wrappers over
' them, on top of TableCollectionBase. DBFind clears the list on every call and refills it from
' the database. Some cases pass one column and value, and others first queue select parameters and
' groups on the shared Database object. Find searches only the rows already loaded. Item, Remove
' and the enumerator read the same table, or the base's FilteredRows while a filter is active, and
' build a new wrapper for each row they return.
Option Explicit On

Imports libLockdown.Globals.GlobalSettings
Imports clDatabase
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.Management

Public Class SavedTransactionList
    Inherits TableCollectionBase(Of SavedTransaction)

    Protected _ds As clDatabase.dsSavedTransactions
    Protected _table As clDatabase.dsSavedTransactions.SavedTransactionsDataTable

    Enum DBDeleteEnum
        ByID = 1
        All = 2
    End Enum
    Enum DBFindEnum
        ByID = 1
        All = 2
        ByEntityID = 3
        ByUserID = 4
    End Enum
    Enum FindEnum
        BySavedTransactionID = 1
    End Enum

    Public Sub New()
        MyBase.New()

        _ds = New clDatabase.dsSavedTransactions
        _table = _ds.SavedTransactions

        '' Ensure any existing DataSet is not set to add data
        Dim column As DataColumn
        ' With seed -1 and step -1 on the first auto-increment column, unsaved rows get IDs -1, -2
        ' and so on, apart from the positive IDs loaded from the database.
        For Each column In _ds.Tables(0).Columns
            If column.AutoIncrement Then
                column.AutoIncrementSeed = -1
                column.AutoIncrementStep = -1
                Exit For
            End If
        Next

        MyBase._Baseds = _ds
        MyBase.Basetable = _table

    End Sub

    Public Function NewSavedTransaction() As SavedTransaction
        ' SavedTransaction's constructor already adds the row to this list's table, so the result
        ' needs no Add.
        Return New SavedTransaction(_ds)
    End Function

    ''' <summary>
    ''' Find Row by value
    ''' </summary>
    ''' <param name="Type"></param>
    ''' <param name="Value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function DBFind(ByVal Type As SavedTransactionList.DBFindEnum, ByVal Value As Object) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.SavedTransactions.DataAdapter
        ' Unlike RestrictionRuleList, there is no option to keep the loaded rows: every search
        ' starts from an empty list.
        Me.Clear()
        Me._iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByID
                db.DBSelectQuery(True, _ds, da, "SavedTransactionID", Value)
            Case DBFindEnum.ByEntityID
                ' The parameter is queued on the Database object, and the DBSelectQuery call
                ' without column arguments then runs the queued criteria.
                db.AddSelectParameter("EntityID", Value)
                db.DBSelectQuery(True, _ds, da)
            Case DBFindEnum.ByUserID
                ' User is in any group which has been assigned this transaction
                ' First find any assignments to this group
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("UserID", Value, , , , 1)
                ' Or the saved transaction's UserID is 0, meaning it's available for all groups, not just for this user.
                db.AddSelectParameter("UserID", 0, , , , 1)
                ' Select all SavedTransaction rows which match the assignment criteria OR have UserID = 0
                db.AddSelectParameter("UserID IN (SELECT GroupID FROM UserGroupAssignments where UserID = " & CLng(Value) & ")", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough, , , 1)
                ' Name is added only so the results come back in ascending Name order, with NoTest
                ' as its test.
                db.AddSelectParameter("Name", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                db.DBSelectQuery(True, _ds, da)

            Case DBFindEnum.All
                ' All is expressed as SavedTransactionID greater than 0, which covers every stored
                ' row with a positive ID.
                db.DBSelectQuery(True, _ds, da, "SavedTransactionID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
        End Select

    End Function

    ''' <summary>
    ''' Find Row by value
    ''' </summary>
    ''' <param name="Type"></param>
    ''' <param name="Value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Overloads Function Find(ByVal Type As SavedTransactionList.FindEnum, ByVal Value As Object) As SavedTransaction
        Dim savedtransactions() As clDatabase.dsSavedTransactions.SavedTransactionsRow

        Select Case Type
            Case FindEnum.BySavedTransactionID
                ' This searches the rows already in _table and does not query the database.
                savedtransactions = CType(_table.Select("SavedTransactionID = " & Value.ToString), clDatabase.dsSavedTransactions.SavedTransactionsRow())
        End Select

        ' GetUpperBound(0) is the count minus one. No match gives -1 and returns Nothing, one
        ' match gives 0 and returns a wrapper, and two matches give 1 and throw.
        If savedtransactions.GetUpperBound(0) > 0 Then
            'There should only be one item in a Find.
            Throw New Exception("Multiple saved transactions found with the same identifier.")
        ElseIf savedtransactions.GetUpperBound(0) < 0 Then
            'no rows found
            Return Nothing
        Else
            Return New SavedTransaction(savedtransactions(0))
        End If

    End Function

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' While a filter is active, index counts within FilteredRows, and otherwise within the whole
    ''' table. The setter always throws.
    ''' </summary>
    Public Property Item(ByVal index As Integer) As SavedTransaction
        Get
            If Not _bFilterActive Then
                Return New SavedTransaction(_table(index))
            Else
                Return New SavedTransaction(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As SavedTransaction)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As SavedTransaction)
        ' The exact-type test refuses subclasses of SavedTransaction too.
        If value.GetType Is GetType(SavedTransaction) Then
            _table.AddSavedTransactionsRow(CType(value.DataRow, dsSavedTransactions.SavedTransactionsRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, SavedTransaction))
    End Sub

    Public Overrides Function Remove(ByVal value As SavedTransaction) As Boolean
        ' Removal is refused under a filter. Otherwise the first row with an equal ID, including
        ' an unsaved negative one, is taken out of the table rather than marked Deleted, and the
        ' method returns False if no row matches.
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        Dim row As dsSavedTransactions.SavedTransactionsRow
        For Each row In _table.Rows
            If row.SavedTransactionID = value.SavedTransactionID Then
                ' Return must follow the removal at once. Continuing the For Each over a changed
                ' Rows collection would throw.
                _table.Rows.Remove(row)
                Return True
            End If
        Next
        Return False
    End Function

#Region "EnumeratorStuff"
    ''' <summary>
    ''' In locked mode the enumerator walks a copy of the rows that matched when it was built. In
    ''' unlocked mode it reads the parent's live table or FilteredRows each time Current is read,
    ''' and ignores the filter and sort strings.
    ''' </summary>
    Public Class SavedTransactionEnumerator
        Implements IEnumerator(Of SavedTransaction)

        Dim _iCurrentRow As Integer
        Dim _ParentList As SavedTransactionList
        Dim _rows As List(Of DataRow)
        Dim _IsLocked As Boolean

        Public Sub New(ByVal table As dsSavedTransactions.SavedTransactionsDataTable, ByVal ParentList As SavedTransactionList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            _iCurrentRow = -1

            If IsLocked Then
                ' CurrentRows leaves out rows marked Deleted, and later table changes do not alter
                ' the copy.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If

            _ParentList = ParentList
        End Sub

        ''' <summary>Current item in my item list
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Current As SavedTransaction Implements IEnumerator(Of SavedTransaction).Current
            Get
                Dim row As dsSavedTransactions.SavedTransactionsRow
                If _IsLocked Then
                    row = DirectCast(_rows.Item(_iCurrentRow), dsSavedTransactions.SavedTransactionsRow)
                    Return New SavedTransaction(row)
                Else
                    If _ParentList.IsFilterActive Then
                        row = DirectCast(_ParentList.FilteredRows(_iCurrentRow), dsSavedTransactions.SavedTransactionsRow)
                        Return New SavedTransaction(row)
                    Else
                        row = _ParentList._table.Item(_iCurrentRow)
                        Return New SavedTransaction(row)
                    End If
                End If

            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Private ReadOnly Property _Current As Object Implements IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            ' Starting at -1, the first call moves to row 0; with two rows, the third call reaches
            ' 2 and returns False.
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' The parent's Count is read again on every call, so adding or removing rows
                ' mid-loop changes where the walk stops.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of SavedTransaction)
        Return New SavedTransactionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of SavedTransaction)
        ' This snapshot honours the current filter and sort, so the list may be edited while the
        ' snapshot is walked.
        Return New SavedTransactionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

#End Region

End Class
