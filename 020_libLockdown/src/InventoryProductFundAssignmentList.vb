''' <summary>
''' Wraps one typed table of fund assignments as a collection of InventoryProductFundAssignment
''' objects, each built fresh around a table row whenever it is read. DBFind fills the table from
''' the database through the shared Database object, and Find searches only the rows already loaded.
''' Reads follow the base class's filter state: when a filter is active, Item and the unlocked
''' enumerator index the base's FilteredRows instead of the table. Locked enumerators take a
''' snapshot with Select when they are created, so later table changes do not move their positions.
''' </summary>
Public Class InventoryProductFundAssignmentList
    Inherits TableCollectionBase(Of InventoryProductFundAssignment)

    Protected _ds As clDatabase.dsInventoryProductFundAssignments
    Protected _table As clDatabase.dsInventoryProductFundAssignments.InventoryProductFundAssignmentsDataTable

    '*** Standard constructors for when the base dataset and table already exist
    '*** These typically get used to add individual objects to the database

    Public Sub New()
        '*** Initialize our data

        _ds = New clDatabase.dsInventoryProductFundAssignments
        _table = _ds.InventoryProductFundAssignments

        '*** Look thru our table and find AutoIncrement fields
        Dim column As DataColumn
        ' Only the first table of the dataset is scanned, and every auto-increment column in it is
        ' changed, because the loop does not stop at the first match.
        For Each column In _ds.Tables(0).Columns
            If column.AutoIncrement = True Then
                '*** Set them to negative so they don't conflict with existing data
                column.AutoIncrementSeed = -1
                column.AutoIncrementStep = -1
            End If
        Next

        '*** Prep our Systems.Collections.CollectionBase to use our data
        _Baseds = _ds
        Basetable = _table
    End Sub

    Public Function NewInventoryProductFundAssignment() As InventoryProductFundAssignment
        ' The new object's row is created in this list's dataset and added to its table, with
        ' FacilityID, FundID and InventoryProductID set to 0 and a negative ID from the seed
        ' above.
        Return New InventoryProductFundAssignment(_ds)
    End Function

    ''' <summary>
    ''' Searches only rows already in memory, so DBFind must load them first. The integers go
    ''' straight into the Select expression: for example, 5 and 12 give "FacilityID = 5 And
    ''' InventoryProductID = 12".
    ''' </summary>
    Public Function Find(ByVal FacilityID As Integer, ByVal InventoryProductID As Integer) As InventoryProductFundAssignment
        '*** Try to find by our unique ID (not the AutoIndex ID)
        Dim u As clDatabase.dsInventoryProductFundAssignments.InventoryProductFundAssignmentsRow() = _
            _table.Select("FacilityID = " & FacilityID & " And InventoryProductID = " & InventoryProductID)
        ' GetUpperBound(0) is the match count minus one, so 1 or more means two or more matches,
        ' -1 means none and 0 means exactly one.
        If u.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple preorders found with the same identifier.")
        ElseIf u.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New InventoryProductFundAssignment(u(0))
        End If
    End Function

    '*** Type can apply to just one criteria or to several.
    '*** Once again, eliminate what you don't need.
    Public Enum DBFindEnum
        All = 0
        ByFacilityIDAndInventoryProductID
        ByInventoryProductID
    End Enum
    ''' <summary>
    ''' The meaning of Value1 and Value2 depends on Type. For ByFacilityIDAndInventoryProductID they
    ''' are the facility and then the product. For ByInventoryProductID, Value1 is the product and
    ''' Value2 is ignored. All adds no parameter.
    ''' </summary>
    Public Overloads Function DBFind(ByVal ClearRecords As Boolean, _
            ByVal Type As DBFindEnum, _
            ByVal Value1 As Object, _
            ByVal Value2 As Object) _
            As Object
        Dim Database As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.InventoryProductFundAssignments.DataAdapter
        If ClearRecords Then
            Clear()
        End If
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.All
            Case DBFindEnum.ByFacilityIDAndInventoryProductID
                Database.AddSelectParameter("FacilityID", Value1)
                Database.AddSelectParameter("InventoryProductID", Value2)
            Case DBFindEnum.ByInventoryProductID
                Database.AddSelectParameter("InventoryProductID", Value1)
            Case Else
                ' Reached only by a Type value outside the enum, such as an integer cast to
                ' DBFindEnum.
                Throw New Exception("Unhandled query in InventoryProductFundAssignment")
        End Select

        ' The parameters are added to the shared Database object before this call, which itself is
        ' given only the flag, the dataset and the adapter.
        Database.DBSelectQuery(ClearRecords, _ds, da)

    End Function

#Region " Standard Code "

    Overloads Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    Overloads Public Property Item(ByVal index As Integer) As InventoryProductFundAssignment
        Get
            ' Without a filter, the index is a position in the table's rows. With one, it is a
            ' position in the base's FilteredRows, so the same index can give a different row.
            If Not _bFilterActive Then
                Dim row As clDatabase.dsInventoryProductFundAssignments.InventoryProductFundAssignmentsRow = _table.Item(index)
                Return New InventoryProductFundAssignment(row)
            Else
                Dim rows As List(Of DataRow) = FilteredRows
                Dim row As clDatabase.dsInventoryProductFundAssignments.InventoryProductFundAssignmentsRow = rows(index)
                Dim o As New InventoryProductFundAssignment(row)
                rows(index) = row
                Return o
            End If
        End Get
        Set(ByVal Value As InventoryProductFundAssignment)
            '*** See note below.
            '*** This Set mechanism should ALWAYS be disabled unless it copys the underlying values
            '   into the table - simply replacing row is not acceptable.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' The exact runtime type is compared, so a subclass of InventoryProductFundAssignment is
    ''' refused. Building the probe instance creates a separate dataset and row, which serve only to
    ''' supply the type.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As InventoryProductFundAssignment)
        '*** Verify that value is a generic
        Dim i As New InventoryProductFundAssignment
        If value.GetType Is i.GetType Then
            ' The typed Add puts the row into this table, and under the standard DataTable rules
            ' it fails for a row that already belongs to a table.
            _table.AddInventoryProductFundAssignmentsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overloads Overrides Sub Remove(ByVal value As Object)
        ' CType throws InvalidCastException for an object that is not an
        ' InventoryProductFundAssignment.
        Remove(CType(value, InventoryProductFundAssignment))
    End Sub

    ''' <summary>
    ''' Matches by the auto-increment ID, so a new object matches by its negative ID. Returns False
    ''' when nothing matches, because the return value is never set in that case.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As InventoryProductFundAssignment) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If
        Dim row As clDatabase.dsInventoryProductFundAssignments.InventoryProductFundAssignmentsRow
        For Each row In _table.Rows
            If row.InventoryProductFundAssignmentID = value.InventoryProductFundAssignmentID Then
                ' Rows.Remove takes the row out of the table rather than marking it Deleted. Exit
                ' For follows at once, so the loop never resumes over the changed collection.
                _table.Rows.Remove(row)
                Remove = True
                Exit For
            End If
        Next
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of InventoryProductFundAssignment)
        ' An unlocked enumerator reads the parent list live at each step, so adds or removes
        ' during the loop shift what comes next.
        Return New InventoryProductFundAssignmentsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of InventoryProductFundAssignment)
        ' A locked enumerator applies the filter, sort and current-row state once, at creation,
        ' and then iterates over that result.
        Return New InventoryProductFundAssignmentsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As IEnumerator
        ' Works like the locked enumerator but with a caller-chosen row state; for example,
        ' DataViewRowState.Added visits only new rows.
        Return New InventoryProductFundAssignmentsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

    Public Class InventoryProductFundAssignmentsEnumerator
        Implements IEnumerator(Of InventoryProductFundAssignment)

        ''' <summary>
        ''' Starts at -1 so that the first MoveNext moves to position 0.
        ''' </summary>
        Dim _iCurrentRow As Integer = -1
        Dim _ParentList As InventoryProductFundAssignmentList
        Dim _rows As List(Of DataRow)
        Dim _IsLocked As Boolean

        Public Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of InventoryProductFundAssignment).Dispose
        End Sub

        Public Sub New(ByVal table As clDatabase.dsInventoryProductFundAssignments.InventoryProductFundAssignmentsDataTable, ByVal ParentList As InventoryProductFundAssignmentList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)
            If IsLocked Then
                ' Only a locked enumerator has a snapshot. For an unlocked one, _rows stays
                ' Nothing and _IsLocked stays False.
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        ''' <summary>
        ''' Each read builds a new wrapper around the row at the current position, so two reads give
        ''' distinct objects over the same row.
        ''' </summary>
        Public ReadOnly Property Current() As InventoryProductFundAssignment Implements System.Collections.Generic.IEnumerator(Of InventoryProductFundAssignment).Current
            Get
                '*** See notes in PreorderList.enumerator routine
                Dim row As clDatabase.dsInventoryProductFundAssignments.InventoryProductFundAssignmentsRow
                If _IsLocked Then
                    row = _rows(_iCurrentRow)
                    Dim i As New InventoryProductFundAssignment(row)
                    _rows(_iCurrentRow) = row
                    Return i
                Else
                    If _ParentList.IsFilterActive Then
                        row = _ParentList.FilteredRows(_iCurrentRow)
                        Dim i As New InventoryProductFundAssignment(row)
                        _ParentList.FilteredRows(_iCurrentRow) = row
                        Return i
                    Else
                        ' Without a filter, rows are taken straight from the parent's table by
                        ' position.
                        row = _ParentList._table(_iCurrentRow)
                        Return New InventoryProductFundAssignment(row)
                    End If
                End If

            End Get
        End Property

        ''' <summary>
        ''' A locked enumerator stops at the snapshot's size; an unlocked one stops at the parent's
        ''' Count, which is read again on each call.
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

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' After Reset, a locked enumerator replays the same snapshot; the snapshot is not
            ' taken again.
            _iCurrentRow = -1
        End Sub
    End Class

#End Region

End Class
