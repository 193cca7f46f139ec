''' <summary>
''' Keeps per-diem rows in a typed dataset table and hands them out as PerDiem objects, each built
''' new from a row whenever one is read. The constructor passes the dataset and table to the base
''' collection. DBFind fills the table by adding select parameters to the shared database object and
''' then running a select query through the PerDiem data adapter. Item, Add, Remove and the
''' enumerators read or change rows in that same table, and reads switch to FilteredRows while the
''' base filter is active. The plain enumerator reads the list live, while the locked one walks a
''' snapshot of rows taken when it is created.
''' </summary>
Public Class PerDiemList : Inherits TableCollectionBase(Of PerDiem)
    ''' <summary>
    ''' The dataset owns the PerDiem table below, and NewPerDiem builds new objects against this
    ''' same dataset.
    ''' </summary>
    Protected _ds As New clDatabase.dsPerDiem
    Protected _table As clDatabase.dsPerDiem.PerDiemDataTable = _ds.PerDiem

    Sub New()
        Dim col As DataColumn
        ' Only the first auto-increment column of the first table is changed. With seed -1 and
        ' step -1, rows added locally get keys -1, -2, -3 and so on, counting down from -1.
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' The base members work on these same dataset and table objects.
        _Baseds = _ds
        Basetable = _table

    End Sub

    Public Function NewPerDiem() As PerDiem
        Return (New PerDiem(_ds))
    End Function

    Public Enum DBFindEnum
        ByID = 1
        All = 2
        ByEntityID = 3
        OpenByEntityID = 4

        QUAD_ByEntityIDPerDiemEntityIDStartDateEndDate = 1000
        TRI_ByPerDiemEntityIDStartDateEndDate = 1001
    End Enum

    ''' <summary>
    ''' ByID and All always pass True as the first argument of DBSelectQuery. The entity searches
    ''' pass ClearRecords through, so with False their results are added to rows already loaded.
    ''' </summary>
    Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Value As Object) As Object
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.PerDiem.DataAdapter

        If ClearRecords = True Then
            Clear()
        End If


        Me._iCurrentRow = 0  '-- used to track enumerator instances
        Select Case Type
            Case (DBFindEnum.ByID)
                db.DBSelectQuery(True, _ds, da, "PerDiemID", Value)
            Case (DBFindEnum.All)
                ' All is written as a search for PerDiemID not equal to "0".
                db.DBSelectQuery(True, _ds, da, "PerDiemID", "0", clDatabase.SearchParameter.ParamTestEnum.NotEqual)
            Case (DBFindEnum.ByEntityID)
                db.AddSelectParameter("EntityID", Value)
                ' This entry asks for descending order on DateStart, so the latest start dates
                ' come first.
                db.AddSelectParameter("DateStart", 0, Nothing, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case (DBFindEnum.OpenByEntityID)
                db.AddSelectParameter("EntityID", Value)
                ' Limits the search to rows whose IsClosed is 0.
                db.AddSelectParameter("IsClosed", 0)
                db.AddSelectParameter("DateStart", 0, Nothing, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, da)
        End Select

    End Function

    Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Value1 As Object, Value2 As Object, Value3 As Object, Value4 As Object) As Object
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.PerDiem.DataAdapter

        If ClearRecords = True Then
            Clear()
        End If

        Me._iCurrentRow = 0  '-- used to track enumerator instances
        Select Case Type
            Case (DBFindEnum.QUAD_ByEntityIDPerDiemEntityIDStartDateEndDate)
                ' CInt and CDate throw when the passed values can't be converted, before any
                ' parameter is added.
                Dim EntityID As Integer = CInt(Value1)
                Dim perdiemEntityID As Date = CDate(Value2)
                Dim startDate As Date = CDate(Value3)
                db.AddSelectParameter("EntityID", Value1)
                db.AddSelectParameter("PerDiemEntityID", Value2)
                db.AddSelectParameter("DateStart", Value2, Nothing, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
            Case DBFindEnum.TRI_ByPerDiemEntityIDStartDateEndDate
                ' Value1 is the PerDiemEntityID, Value2 the start date and Value3 the end date of
                ' the period searched. Each conversion throws when its value doesn't fit the type.
                Dim PerDiemEntityID As Integer = CInt(Value1)
                Dim startDate As Date = CDate(Value2)
                Dim endDate As Date = CDate(Value3)
                db.AddSelectParameter("PerDiemEntityID", PerDiemEntityID)
                db.AddSelectParameter("DateStart", startDate, Nothing, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)

                ' Group 1 is declared with an AND operation under group 0, and groups 2 to 5 are
                ' declared with OR under group 1. Each group is one way a per diem can touch the
                ' period from startDate to endDate.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)

                db.AddSelectGroup(2, 1, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                ' Group 2 matches rows with IsClosed "0" whose DateStart is on or before endDate.
                ' For a period of 1 to 31 March, an open row started 20 March fits.
                db.AddSelectParameter("IsClosed", "0", , , , 2)
                db.AddSelectParameter("DateStart", endDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual, , , 2)

                db.AddSelectGroup(3, 1, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                ' Group 3 matches closed rows that start on or before startDate and end after
                ' endDate. A closed row from 15 February to 10 April covers all of 1 to 31 March.
                db.AddSelectParameter("IsClosed", "1", , , , 3)
                db.AddSelectParameter("DateStart", startDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual, , , 3)
                db.AddSelectParameter("DateEnd", endDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, , , 3)

                db.AddSelectGroup(4, 1, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                ' Group 4 matches closed rows that start after startDate and no later than
                ' endDate, such as a row starting 10 March.
                db.AddSelectParameter("IsClosed", "1", , , , 4)
                db.AddSelectParameter("DateStart", startDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, , , 4)
                db.AddSelectParameter("DateStart", endDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual, , , 4)

                db.AddSelectGroup(5, 1, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                ' Group 5 matches closed rows that end after startDate and no later than endDate.
                ' A closed row from 15 February to 10 March fits because 10 March is after 1 March
                ' and not after 31 March.
                db.AddSelectParameter("IsClosed", "1", , , , 5)
                db.AddSelectParameter("DateEnd", startDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, , , 5)
                db.AddSelectParameter("DateEnd", endDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual, , , 5)

                db.DBSelectQuery(ClearRecords, _ds, da)
        End Select

    End Function

    Protected Overloads Overrides ReadOnly Property ChildItem(index As Integer) As Object
        Get
            Return (Item(index))
        End Get
    End Property

    ''' <summary>
    ''' Each read wraps the row in a new PerDiem, so two reads of one index give two separate
    ''' objects over the same row. While the filter is active, the index counts into FilteredRows
    ''' and not into the table.
    ''' </summary>
    Public Overloads Property Item(index As Integer) As PerDiem
        Get
            If _bFilterActive = False Then
                Dim table As clDatabase.dsPerDiem.PerDiemRow = _table(index)
                Return (New PerDiem(table))
            Else
                Return (New PerDiem(FilteredRows(index)))
            End If
        End Get
        Set(Value As PerDiem)
            Throw (New System.Exception("Item Set NOT IMPLEMENTED"))
        End Set

    End Property


    Overrides Sub Add(value As PerDiem)
        ' The exact type must match, so an object of a class derived from PerDiem is rejected.
        If value.GetType Is GetType(PerDiem) Then
            Me._table.AddPerDiemRow(CType(value.DataRow, clDatabase.dsPerDiem.PerDiemRow))
        Else
            Throw (New System.Exception("Bad data type"))
        End If
    End Sub

    Overrides Sub Remove(value As Object)
        Remove(CType(value, PerDiem))
    End Sub

    Overrides Function Remove(value As PerDiem) As Boolean

        ' Removal works against the whole table, so it is refused while a filter is active.
        If Me._bFilterActive Then
            Throw (New System.Exception("Remove attempted with filter active"))
        End If
        Dim row As clDatabase.dsPerDiem.PerDiemRow


        ' Only the first row with a matching PerDiemID is removed. Exit For stops the loop right
        ' after the collection changes. If no row matches, the function returns its default of
        ' False.
        For Each row In Me._table.Rows
            If row.PerDiemID = value.PerDiemID Then
                Me._table.Rows.Remove(row)
                Remove = True
                Exit For
            End If
        Next


    End Function

    Class PerDiemEnumerator : Implements IEnumerator(Of PerDiem)
        ''' <summary>
        ''' Starts at -1, so the first MoveNext moves to index 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As PerDiemList
        Private _rows As List(Of System.Data.DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose

        End Sub

        Sub New(table As clDatabase.dsPerDiem.PerDiemDataTable, ParentList As PerDiemList, filter As String, sort As String, IsLocked As Boolean)
            ' Only a locked enumerator takes a snapshot, using the current filter and sort. An
            ' unlocked one ignores filter and sort and reads through the parent on each access.
            If IsLocked Then
                Me._rows = New List(Of DataRow)(table.Select(filter, sort, System.Data.DataViewRowState.CurrentRows))
                Me._IsLocked = IsLocked
            End If
            Me._ParentList = ParentList
        End Sub

        Private ReadOnly Property IE_Current As Object Implements System.Collections.IEnumerator.Current

            Get
                Return Me.Current
            End Get
        End Property

        Public ReadOnly Property Current As PerDiem Implements System.Collections.Generic.IEnumerator(Of PerDiem).Current
            Get
                If Me._IsLocked Then
                    Dim dbRow As clDatabase.dsPerDiem.PerDiemRow = CType(Me._rows(Me._iCurrentRow), clDatabase.dsPerDiem.PerDiemRow)
                    Return (New PerDiem(dbRow))
                Else
                    ' The parent's filter state is checked again on every read, so a filter set or
                    ' cleared during enumeration changes which rows the index points at.
                    If Me._ParentList.IsFilterActive Then
                        Dim dbRow As clDatabase.dsPerDiem.PerDiemRow = CType(Me._ParentList.FilteredRows(Me._iCurrentRow), clDatabase.dsPerDiem.PerDiemRow)
                        Return (New PerDiem(dbRow))
                    Else
                        Dim dbRow As clDatabase.dsPerDiem.PerDiemRow = Me._ParentList._table(Me._iCurrentRow)
                        Return (New PerDiem(dbRow))
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.Generic.IEnumerator(Of PerDiem).MoveNext
            ' The index is advanced first and then checked against the count. With three rows,
            ' MoveNext returns True for 0, 1 and 2 and returns False once the index reaches 3.
            Me._iCurrentRow += 1
            If Me._IsLocked Then
                If Me._iCurrentRow > Me._rows.Count - 1 Then Return (False)
            Else
                If Me._iCurrentRow > Me._ParentList.Count - 1 Then Return (False)
            End If
            Return (True)
        End Function

        Public Sub Reset() Implements System.Collections.Generic.IEnumerator(Of PerDiem).Reset
            Me._iCurrentRow = -1
        End Sub
    End Class

    Public Overrides Function GetEnumerator() As IEnumerator(Of PerDiem)
        ' Passes False, so this enumerator reads the list live.
        Return (New PerDiemEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, False))
    End Function

    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of PerDiem)
        ' Passes True, so this enumerator walks a snapshot of the rows that match the filter and
        ' sort current at this moment.
        Return (New PerDiemEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, True))
    End Function

End Class 'PerDiemList
