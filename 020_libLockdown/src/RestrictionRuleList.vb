' Loads restriction rule rows into a typed dataset and hands them out as RestrictionRule wrappers,
' on top of TableCollectionBase. The constructor builds the dataset and gives it and its table to
' the base class. DBFind then fills that table through GlobalSettings.Database and its
' RestrictionRules adapter. Item and the enumerator read the same table, or the base's
' FilteredRows while a filter is active, and wrap a row only when it is read. Add and Remove
' change the table directly.
Option Explicit On

Imports libLockdown.Globals.GlobalSettings
Imports clDatabase
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.Management

Public Class RestrictionRuleList
    Inherits TableCollectionBase(Of RestrictionRule)

    Protected _ds As clDatabase.dsRestrictionRules
    Protected _table As clDatabase.dsRestrictionRules.RestrictionRulesDataTable

    Enum DBFindEnum
        ByID = 1
        All = 2
        ByRestrictionID = 3
        ByPropertyGroupID = 4
        ByRestrictionIDList = 5
    End Enum

    Public Sub New()
        MyBase.New()

        _ds = New clDatabase.dsRestrictionRules
        _table = _ds.RestrictionRules

        '' Ensure any existing DataSet is not set to add data
        Dim column As DataColumn
        ' Only the first auto-increment column of the first table is changed. With seed -1 and
        ' step -1, rows made locally get IDs -1, -2, -3 and so on, which cannot clash with the
        ' positive IDs loaded from the database.
        For Each column In _ds.Tables(0).Columns
            If column.AutoIncrement Then
                column.AutoIncrementSeed = -1
                column.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' The base class shares these exact objects, so whatever it does to its table acts on the
        ' rows this class reads and writes.
        MyBase._Baseds = _ds
        MyBase.Basetable = _table

    End Sub

    Public Function NewRestrictionRule() As RestrictionRule
        Return New RestrictionRule(_ds)
    End Function

    ''' <summary>
    ''' Find Row by value
    ''' </summary>
    ''' <param name="Type"></param>
    ''' <param name="Value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DBFind(ByVal Type As RestrictionRuleList.DBFindEnum, ByVal Value As Object)
        DBFind(True, Type, Value)
    End Function
    ''' <summary>
    ''' When ClearRecords is False, the loaded rows and the current position are kept and the flag
    ''' is passed on to DBSelectQuery, so several searches can add to one list.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As RestrictionRuleList.DBFindEnum, ByVal Value As Object)
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.RestrictionRules.DataAdapter
        If ClearRecords Then
            Me.Clear()
            Me._iCurrentRow = 0
        End If

        Select Case Type
            Case DBFindEnum.ByID
                db.DBSelectQuery(ClearRecords, _ds, da, "RestrictionRuleID", Value)
            Case DBFindEnum.All
                ' All is expressed as RestrictionRuleID greater than 0, so it matches every stored
                ' rule that has a positive ID.
                db.DBSelectQuery(ClearRecords, _ds, da, "RestrictionRuleID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
            Case DBFindEnum.ByRestrictionID
                db.DBSelectQuery(ClearRecords, _ds, da, "RestrictionID", Value)
            Case DBFindEnum.ByPropertyGroupID
                db.DBSelectQuery(ClearRecords, _ds, da, "PropertyGroupID", Value)
            Case DBFindEnum.ByRestrictionIDList
                ' Here Value is a list of restriction IDs tested with InList, not one ID tested
                ' for equality.
                db.DBSelectQuery(ClearRecords, _ds, da, "RestrictionID", Value, SearchParameter.ParamTestEnum.InList)
        End Select

    End Function

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' While a filter is active, index counts within FilteredRows, and otherwise within the whole
    ''' table. Each get builds a new wrapper around the row.
    ''' </summary>
    Public Property Item(ByVal index As Integer) As RestrictionRule
        Get
            If Not _bFilterActive Then
                Return New RestrictionRule(_table(index))
            Else
                Return New RestrictionRule(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As RestrictionRule)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As RestrictionRule)
        ' The exact-type test refuses subclasses as well as other types.
        If value.GetType Is GetType(RestrictionRule) Then
            _table.AddRestrictionRulesRow(CType(value.DataRow, dsRestrictionRules.RestrictionRulesRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        ' CType throws if value is not a RestrictionRule, before any row is examined.
        Remove(CType(value, RestrictionRule))
    End Sub

    Public Overrides Function Remove(ByVal value As RestrictionRule) As Boolean
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        Dim row As dsRestrictionRules.RestrictionRulesRow
        For Each row In _table.Rows
            If row.RestrictionRuleID = value.RestrictionRuleID Then
                ' Return must follow the removal at once. Continuing the For Each over a changed
                ' Rows collection would throw.
                _table.Rows.Remove(row)
                Return True
            End If
        Next
    End Function

#Region "EnumeratorStuff"
    ''' <summary>
    ''' In locked mode the enumerator copies the matching rows when it is built and walks that copy.
    ''' In unlocked mode it reads the parent's live rows at each step and ignores the filter and
    ''' sort strings.
    ''' </summary>
    Public Class RestrictionRulesEnumerator
        Implements IEnumerator(Of RestrictionRule)

        Dim _iCurrentRow As Integer
        Dim _ParentList As RestrictionRuleList
        Dim _rows As List(Of DataRow)
        Dim _IsLocked As Boolean

        Public Sub New(ByVal table As dsRestrictionRules.RestrictionRulesDataTable, ByVal ParentList As RestrictionRuleList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            _iCurrentRow = -1

            If IsLocked Then
                ' Select with CurrentRows leaves out rows marked Deleted, and the copy keeps later
                ' table changes from shifting this walk.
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
        Public ReadOnly Property Current As RestrictionRule Implements IEnumerator(Of RestrictionRule).Current
            Get
                Dim row As dsRestrictionRules.RestrictionRulesRow
                If _IsLocked Then
                    row = DirectCast(_rows.Item(_iCurrentRow), dsRestrictionRules.RestrictionRulesRow)
                    Return New RestrictionRule(row)
                Else
                    ' Unlocked reads follow the parent's filter state at the moment Current is
                    ' read.
                    If _ParentList.IsFilterActive Then
                        row = DirectCast(_ParentList.FilteredRows(_iCurrentRow), dsRestrictionRules.RestrictionRulesRow)
                        Return New RestrictionRule(row)
                    Else
                        row = _ParentList._table.Item(_iCurrentRow)
                        Return New RestrictionRule(row)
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
            ' Starting from -1 with three rows, the first three calls move to 0, 1 and 2 and
            ' return True, and the fourth moves to 3 and returns False.
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' Count is read again on every call, so rows added or removed mid-loop change
                ' where the walk stops.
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

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of RestrictionRule)
        Return New RestrictionRulesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of RestrictionRule)
        ' This takes a snapshot of the rows that match the current filter, in the current sort
        ' order, so the list itself may change during the walk.
        Return New RestrictionRulesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

#End Region

End Class
