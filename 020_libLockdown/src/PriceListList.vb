' Holds a set of price list rows in one dataset and hands out each one wrapped as a PriceList over
' the live row. The DBFind overloads all lead into one query method. That method can clear the
' loaded rows and can restrict the load to lists the user may see, then fills the dataset by ID,
' name, ID list or customer entities. Find searches only the rows already loaded, and BuildList
' turns them into an SQL IN list. Enumeration either walks the live table through Item and Count
' or walks a snapshot taken when it starts.
Imports clDatabase

Public Class PriceListList
    Inherits TableCollectionBase(Of PriceList)

    Protected _ds As dsPricelists
    ''' <summary>
    ''' The PriceLists table of _ds; Item, Find, Add and Remove all work on it.
    ''' </summary>
    Protected _table As dsPricelists.PriceListsDataTable

    Public Sub New()
        _ds = New dsPricelists
        _table = _ds.PriceLists
        ' Only the first auto-increment column is changed, since the loop stops there.
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                ' New rows get negative keys so they cannot collide with the keys loaded from the database.
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        MyBase._Baseds = _ds
        MyBase.Basetable = _table
    End Sub

    ''' <summary>
    ''' The new PriceList adds its row to this collection's dataset, so it counts as a member at
    ''' once.
    ''' </summary>
    Public Function NewPriceList() As PriceList
        Return New PriceList(_ds)
    End Function

#Region "Database"
    Public Enum DBFindEnum
        All = 1
        ByID = 2
        ByName = 3
        ByIDList = 4
        ''' <summary>
        ''' Takes the next value, 5.
        ''' </summary>
        ByID_OrderBy_Description
    End Enum

    ''' <summary>
    ''' Clears the loaded rows first and applies no user restriction.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing) As Object
        Return DBFind(True, Type, Value)
    End Function

    ''' <summary>
    ''' GetAll False loads only the price lists the current user may see.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object, ByVal GetAll As Boolean) As Object
        ' GetAll True gives an unrestricted load, and the loaded rows are always cleared first.
        Return DBFind(True, Type, Value, Not GetAll)
    End Function

    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing) As Object
        Return DBFind(ClearRecords, Type, Value, False)
    End Function

    ''' <summary>
    ''' With AddUserRestriction only the price lists whose AllowedUserID is 0, the current user or a
    ''' group of the user are loaded, the same rule as for bank accounts.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal AddUserRestriction As Boolean) As Object
        ' Returns Nothing in every case. A Type with no Case runs no query, leaving the dataset
        ' cleared or as it was.
        With Globals.GlobalSettings.Database
            Dim adapter As IDbDataAdapter = .TableAdapters.PriceLists.DataAdapter
            If ClearRecords Then Clear()
            _iCurrentRow = 0
            If AddUserRestriction Then
                ' The restriction is added through a throwaway BankAccountList on the shared
                ' database object, so it must come before the query below runs.
                Call New BankAccountList().AddUserRestriction(Globals.GlobalSettings.Database, False)
            End If
            Select Case Type
                Case DBFindEnum.All
                    ' The not-equal-to-0 test matches every list whose ID is not 0.
                    .DBSelectQuery(ClearRecords, _ds, adapter, "PriceListID", 0, SearchParameter.ParamTestEnum.NotEqual)
                Case DBFindEnum.ByID
                    .DBSelectQuery(ClearRecords, _ds, adapter, "PriceListID", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ByName
                    .DBSelectQuery(ClearRecords, _ds, adapter, "Name", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ByIDList
                    ' Value is an IN list in the form BuildList returns, such as "(-1,2,7)".
                    .DBSelectQuery(ClearRecords, _ds, adapter, "PriceListID", Value, SearchParameter.ParamTestEnum.InList)
                Case DBFindEnum.ByID_OrderBy_Description
                    ' The price lists of the customers in the entity ID list Value, by name.
                    .AddSelectParameter(" PriceListID IN (SELECT PriceListID FROM CustomerDetails WHERE EntityID IN " & Value & ")", 0, SearchParameter.ParamTestEnum.Passthrough)
                    ' NoTest adds no filter, only the ascending sort by Name.
                    .AddSelectParameter("Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .DBSelectQuery(ClearRecords, _ds, adapter)
            End Select
        End With
        Return Nothing
    End Function
#End Region

    Public Enum FindEnum
        ByID = 1
        WarehousePricelistID = 2
    End Enum

    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As PriceList
        Dim rows() As DataRow = Nothing
        Select Case Type
            Case FindEnum.ByID
                ' Val reads the leading number of Value, so "12", 12 and "12abc" all give
                ' "PriceListID = 12". Only rows already loaded are searched.
                rows = _table.Select("PriceListID = " & CLng(Val(Value)))
            Case FindEnum.WarehousePricelistID
                rows = _table.Select("WarehousePricelistID = " & CLng(Val(Value)))
        End Select
        If rows Is Nothing OrElse rows.Length = 0 Then Return Nothing
        ' When several rows match, the first one is used. The result wraps that row, so edits go
        ' straight into this collection's table.
        Return New PriceList(CType(rows(0), dsPricelists.PriceListsRow))
    End Function

    Public Enum BuildListEnum
        PriceListID = 1
    End Enum

    ''' <summary>
    ''' The price list IDs as an IN list: "(-1,2,7)"; "(-1)" when empty.
    ''' </summary>
    Public Function BuildList(ByVal Type As BuildListEnum) As String
        ' The leading -1 keeps the list from being empty, so "IN (-1)" is still valid SQL when the
        ' collection has no rows.
        Dim sb As New System.Text.StringBuilder("(-1")
        For Each pl As PriceList In Me
            ' Enumerates through Me, so an active filter limits which IDs are listed.
            sb.Append(",").Append(pl.PriceListID)
        Next
        Return sb.Append(")").ToString
    End Function

#Region "Collection Overrides"

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    Default Public Overloads Property Item(ByVal index As Integer) As PriceList
        Get
            ' Each call builds a new wrapper over the row at index, taken from the whole table or
            ' from the filtered rows.
            If _bFilterActive = False Then
                Return New PriceList(_table.Item(index))
            Else
                Return New PriceList(CType(FilteredRows(index), dsPricelists.PriceListsRow))
            End If
        End Get
        Set(ByVal Value As PriceList)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As PriceList)
        ' Only the exact PriceList type is accepted, so a subclass is rejected. The row must not
        ' already belong to a table, or AddPriceListsRow throws.
        If value.GetType Is GetType(PriceList) Then
            _table.AddPriceListsRow(CType(value.DataRow, dsPricelists.PriceListsRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Me.Remove(CType(value, PriceList))
    End Sub

    Public Overrides Function Remove(ByVal value As PriceList) As Boolean
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        ' Rows already marked Deleted are skipped, and only the first row with the same ID is
        ' taken out. Rows.Remove detaches that row rather than marking it Deleted.
        For Each r As dsPricelists.PriceListsRow In _table.Rows
            If r.RowState <> DataRowState.Deleted AndAlso r.PriceListID = value.PriceListID Then
                _table.Rows.Remove(r)
                Return True
            End If
        Next
        Return False
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of PriceList)
        Return New PriceListsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of PriceList)
        Return New PriceListsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Public Class PriceListsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of PriceList)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As PriceListList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub New(ByVal table As dsPricelists.PriceListsDataTable, ByVal ParentList As PriceListList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            ' A locked enumerator snapshots the rows that match the filter and sort, leaving out
            ' deleted ones. An unlocked one keeps no rows and reads through the parent list.
            If IsLocked Then
                ' A snapshot of the matching rows, so changes to the table while enumerating do not shift it.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = True
            End If
            _ParentList = ParentList
        End Sub

        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub

        Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As PriceList Implements System.Collections.Generic.IEnumerator(Of PriceList).Current
            Get
                If _IsLocked Then
                    Return New PriceList(CType(_rows(_iCurrentRow), dsPricelists.PriceListsRow))
                Else
                    ' Unlocked enumeration goes through Item, so it follows the parent's filter
                    ' and sees rows added or removed while it runs.
                    Return _ParentList.Item(_iCurrentRow)
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            ' The cursor starts at -1, so the first call moves to row 0. The bound is checked
            ' after the step.
            _iCurrentRow += 1
            If _IsLocked Then Return _iCurrentRow < _rows.Count
            Return _iCurrentRow < _ParentList.Count
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class

#End Region

End Class
