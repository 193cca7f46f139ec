' Holds fund sweep detail rows in one private typed dataset and hands them out as FundSweepDetails
' wrappers, each built fresh over its row. DBFind adds one select parameter to the shared database
' object, then fills the dataset through the FundSweepDetails adapter. Indexing and unlocked
' enumeration read the filtered rows when a filter is active, otherwise the whole table. Locked
' enumerators instead take a snapshot using the current filter, sort and row state.
Imports System.ComponentModel
Imports clDatabase.SearchParameter

Public Class FundSweepDetailsList
    Inherits TableCollectionBase(Of FundSweepDetails)
    Protected _ds As New clDatabase.dsFundSweepDetails
    Protected _table As clDatabase.dsFundSweepDetails.FundSweepDetailsDataTable = _ds.FundSweepDetails

    Public Sub New()
        ' Auto-increment columns of the first table count down from -1, so rows added in memory
        ' get -1, -2 and so on.
        For Each col As DataColumn In _ds.Tables.Item(0).Columns()
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
            End If
        Next

        _Baseds = _ds
        MyBase.Basetable = _table
    End Sub

    ''' <summary>
    ''' Add new item to this Collection
    ''' </summary>
    ''' <returns>New Item</returns>
    Public Function NewFundSweepDetails() As FundSweepDetails
        ' The FundSweepDetails constructor already adds the new row to this list's table, so the
        ' item needs no separate Add call.
        Return New FundSweepDetails(_ds)
    End Function


    ''' <summary>
    ''' Find FundSweepDetails records in the database and reload the list
    ''' </summary>
    ''' <param name="ClearRecords">Clear the list if True</param>
    ''' <param name="Type">Type of search</param>
    ''' <param name="Value">Value to search for</param>
    Public Overloads Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Dim oDatabase As clDatabase.Database = GlobalSettings.Database
        Dim da As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.FundSweepDetails.DataAdapter

        If (ClearRecords) Then
            Clear()
        End If

        _iCurrentRow = 0

        ' Each case adds exactly one parameter, and it must be in place before DBSelectQuery runs.
        ' An unknown Type throws before any query is made.
        Select Case (Type)
            Case DBFindEnum.ByTransactionID
                oDatabase.AddSelectParameter("TransactionID", Value, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 0)

            Case DBFindEnum.ByTransactionIDList
                oDatabase.AddSelectParameter("TransactionID", Value, ParamTestEnum.InList, OrderCriteriaEnum.None, False, 0)


            Case DBFindEnum.OrderByEndDateDesc
                oDatabase.AddSelectParameter("EndDate", "", ParamTestEnum.NoTest, OrderCriteriaEnum.Descending, False, 0)

            Case Else
                Throw New System.Exception("Unhandled Database Query")

        End Select

        ' ClearRecords is passed on here as well, so the same flag governs both the local Clear
        ' and the query.
        oDatabase.DBSelectQuery(ClearRecords, _ds, da)

    End Function

    Public Function BuildTransactionIDList() As String
        ' Starting with -1 means the text never holds an empty list. With IDs 5 and 7 the loop
        ' builds "(-1, 5, 7, ". Trimming the trailing space and comma and appending the
        ' parenthesis gives (-1, 5, 7). An empty list gives (-1).
        Dim szTransactionIDs As String = "(-1, "
        For Each fund As FundSweepDetails In Me
            szTransactionIDs += fund.TransactionID & ", "
        Next
        szTransactionIDs = szTransactionIDs.TrimEnd().TrimEnd(",") + ")"

        Return szTransactionIDs
    End Function


    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Get Item from List by index
    ''' </summary>
    ''' <param name="index">Index number into list</param>
    Default Public ReadOnly Property Item(ByVal index As Integer) As FundSweepDetails
        Get
            ' Each access builds a new wrapper over the same row. Changes made through it reach
            ' the table, but two reads of one index return different objects.
            If (Not _bFilterActive) Then
                Return New FundSweepDetails(_table.Item(index))
            End If
            Return New FundSweepDetails(FilteredRows.Item(index))
        End Get
    End Property


    Public Overrides Sub Add(ByVal value As FundSweepDetails)
        Dim oCheck As New FundSweepDetails()
        ' Compares exact runtime types, so a subclass of FundSweepDetails is rejected too. An
        ' accepted value has its row added to this list's table.
        If value.GetType Is oCheck.GetType() Then
            _table.AddFundSweepDetailsRow(value.DataRow)
        Else
            Throw New ArgumentException("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, FundSweepDetails))
    End Sub

    Public Overrides Function Remove(ByVal value As FundSweepDetails) As Boolean
        Dim rowDelete As clDatabase.dsFundSweepDetails.FundSweepDetailsRow

        ' Removal searches the full table, so it is blocked while the list exposes only filtered
        ' rows.
        If (_bFilterActive) Then
            Throw New System.Exception("Remove attempted with filter active")
        End If

        For Each rowDelete In _table.Rows
            ' Rows are matched by FundSweepDetailID, not by wrapper identity. A wrapper from
            ' another list with the same ID therefore removes this list's row.
            If rowDelete.FundSweepDetailID = value.FundSweepDetailID Then
                ' Only the first row with a matching ID is removed. Returning here stops the loop
                ' before it would step over the changed collection.
                _table.Rows.Remove(rowDelete)
                Return True
            End If
        Next
        Return False
    End Function

    Public Overrides Function GetEnumerator() As IEnumerator(Of FundSweepDetails)
        ' Unlocked enumeration reads the live list at each step, so the filter, sort and row state
        ' passed here go unused.
        Return New FundSweepDetailsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function


    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of FundSweepDetails)
        Return New FundSweepDetailsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Works like GetLockedEnumerator but lets the caller choose the row state, for example deleted
    ''' or original rows.
    ''' </summary>
    Public Overloads Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As System.Collections.Generic.IEnumerator(Of FundSweepDetails)
        Return New FundSweepDetailsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function


    ''' <summary>
    ''' Class to enumerate thru collection
    ''' </summary>
    Public Class FundSweepDetailsEnumerator
        Implements IEnumerator(Of FundSweepDetails)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As FundSweepDetailsList
        Private _Rows() As DataRow
        Private _IsLocked As Boolean

        Public Sub New(ByVal table As clDatabase.dsFundSweepDetails.FundSweepDetailsDataTable, ByVal ParentList As FundSweepDetailsList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal view As DataViewRowState)
            ' A locked enumerator selects the matching rows once. Adding or removing table rows
            ' afterwards does not change which rows it visits. An unlocked one leaves _Rows as
            ' Nothing.
            If (IsLocked) Then
                _Rows = table.Select(filter, sort, view)
                _IsLocked = True
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return (Me.Current)
            End Get
        End Property

        Public ReadOnly Property Current() As FundSweepDetails Implements System.Collections.Generic.IEnumerator(Of FundSweepDetails).Current
            Get
                ' Unlocked reads go to the parent's filtered rows or table by position each time
                ' Current is read.
                If (_IsLocked) Then
                    Return New FundSweepDetails(_Rows(_iCurrentRow))
                End If

                If (_ParentList.IsFilterActive) Then
                    Return New FundSweepDetails(_ParentList.FilteredRows(_iCurrentRow))
                End If

                Return New FundSweepDetails(_ParentList._table(_iCurrentRow))
            End Get
        End Property

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If (_IsLocked) Then
                If (_iCurrentRow > _Rows.Length - 1) Then
                    Return False
                End If
                Return True
            End If

            ' The bound comes from the parent's Count on every step, so rows added or removed
            ' during the loop shift what is visited.
            If (_iCurrentRow > _ParentList.Count() - 1) Then
                Return False
            End If
            Return True
        End Function

#Region "IDisposable Support"
        Private disposedValue As Boolean      ' To detect redundant calls

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' Each value selects one case in DBFind.
    ''' </summary>
    Public Enum DBFindEnum
        ByTransactionID
        ByTransactionIDList
        OrderByEndDateDesc
    End Enum

End Class
