''' <summary>
''' Wraps rows of the PropertyGroup table as entity objects and provides a list that loads, searches
''' and enumerates them. A PropertyGroup holds one typed row, which it either creates with defaults
''' inside a dataset or takes over from an existing table. PropertyGroupList owns one dataset, and
''' its rows live in that dataset's table. DBFind fills the table from the database through the
''' shared global database object, and the two Find overloads then search only the rows already
''' loaded. Indexing and enumeration wrap a fresh PropertyGroup around a row on every access,
''' reading either the whole table or the base class's filtered rows; a locked enumerator reads from
''' a snapshot taken when it is created.
''' </summary>
Public Class PropertyGroup
    Inherits libLockdown.TableBase

#Region " Base Class Component Code "

    ''' <summary>
    ''' The typed row that every column wrapper reads and writes. It is also handed to the base
    ''' class as _Baserow, so both work on the same row.
    ''' </summary>
    Protected _row As clDatabase.dsPropertyGroup.PropertyGroupRow

    'Entity Creation
    Public Sub New()
        ' Builds a private dataset for the new row, so a group made this way belongs to no list's
        ' table until it is added to one.
        Dim ds As New clDatabase.dsPropertyGroup
        NewData(ds)
    End Sub

    'Entity Load
    Public Sub New(ByRef row As clDatabase.dsPropertyGroup.PropertyGroupRow)
        ' Takes over an existing row without applying defaults. The wrapper and the table share
        ' that row, so edits through the wrapper change the table directly.
        _row = row
        _Baserow = _row
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsPropertyGroup)
        ' PropertyGroupList.NewPropertyGroup uses this, so the new row goes into the list's own
        ' table and gets that table's negative generated IDs.
        NewData(ds)
    End Sub

    ''' <summary>
    ''' Every column gets a value while the row is still detached. The row is then added to the
    ''' dataset's table, which leaves it in the Added state for the next save.
    ''' </summary>
    Private Sub NewData(ByRef ds As clDatabase.dsPropertyGroup)
        _row = ds.PropertyGroup.NewPropertyGroupRow
        _Baserow = _row

        ' The autoincrement value that NewPropertyGroupRow generated is kept, so each new group
        ' gets an ID of its own.
        _row.IsActive = True
        _row.GroupName = ""
        _row.AllowDuplicates = False
        _row.PreBuiltLocations = False
        _row.IsZeroValueUponAssign = False
        ' Apart from IsActive, this is the only flag that defaults to True.
        _row.IsGivenResidentOnRelease = True
        _row.ReplacementDays = 0
        _row.IsFacilityProvided = False
        _row.IsInventoryTracked = False
        _row.ReturnPropertyGroupID = 0

        ds.PropertyGroup.AddPropertyGroupRow(_row)
    End Sub


    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Passes the rows to the base save handler together with the PropertyGroup data adapter
        ' from the global database settings.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.PropertyGroup.DataAdapter, rows)
    End Sub


#End Region

#Region " Column Wrappers "
    'Auto Increment Key
    Public Property PropertyGroupID() As Integer
        Get
            Return _row.PropertyGroupID
        End Get
        Set(value As Integer)
            _row.PropertyGroupID = value
        End Set
    End Property

    Public Property IsActive As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(value As Boolean)
            _row.IsActive = value
        End Set
    End Property
    Public Property GroupName() As String
        Get
            ' Trimming happens only on read, so Find(GroupName) compares against the stored column
            ' and not against this trimmed value.
            Return _row.GroupName.Trim
        End Get
        Set(value As String)
            _row.GroupName = TruncateStringForDB(_row, "GroupName", value)
        End Set
    End Property

    Public Property AllowDuplicates As Boolean
        Get
            Return _row.AllowDuplicates
        End Get
        Set(value As Boolean)
            _row.AllowDuplicates = value
        End Set
    End Property

    Public Property PreBuiltLocations As Boolean
        Get
            Return _row.PreBuiltLocations
        End Get
        Set(value As Boolean)
            _row.PreBuiltLocations = value
        End Set
    End Property

    Public Property IsZeroValueUponAssign As Boolean
        Get
            Return _row.IsZeroValueUponAssign
        End Get
        Set(value As Boolean)
            _row.IsZeroValueUponAssign = value
        End Set
    End Property

    Public Property IsGivenResidentOnRelease As Boolean
        Get
            Return _row.IsGivenResidentOnRelease
        End Get
        Set(value As Boolean)
            _row.IsGivenResidentOnRelease = value
        End Set
    End Property

    Public Property ReplacementDays As Integer
        Get
            Return _row.ReplacementDays
        End Get
        Set(value As Integer)
            _row.ReplacementDays = value
        End Set
    End Property

    Public Property IsFacilityProvided As Boolean
        Get
            Return _row.IsFacilityProvided
        End Get
        Set(value As Boolean)
            _row.IsFacilityProvided = value
        End Set
    End Property

    Public Property IsInventoryTracked As Boolean
        Get
            Return _row.IsInventoryTracked
        End Get
        Set(value As Boolean)
            _row.IsInventoryTracked = value
        End Set
    End Property

    Public Property ReturnPropertyGroupID As Integer
        Get
            Return _row.ReturnPropertyGroupID
        End Get
        Set(value As Integer)
            _row.ReturnPropertyGroupID = value
        End Set
    End Property
#End Region

#Region " Methods "


#End Region


End Class

Public Class PropertyGroupList
    Inherits TableCollectionBase(Of PropertyGroup)

    Protected _ds As New clDatabase.dsPropertyGroup
    Protected _table As clDatabase.dsPropertyGroup.PropertyGroupDataTable = _ds.PropertyGroup

    Public Sub New()

        ' Makes the first auto-increment column of the first table count down from -1. Rows
        ' created in this list then get IDs -1, -2, -3 and so on, which never match the
        ' PropertyGroupID >= 0 test the All queries use. Only this dataset changes; a
        ' PropertyGroup built with its parameterless constructor uses its own dataset.
        For Each column As DataColumn In _ds.Tables(0).Columns
            If column.AutoIncrement = True Then
                column.AutoIncrementSeed = -1
                column.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' Gives the base collection the same dataset and table that this class works on.
        _Baseds = _ds
        Basetable = _table
    End Sub


    'Accessor for related factory
    'Methods in this class can create entityset objects.
    Public Function NewPropertyGroup() As PropertyGroup
        ' The new group's row is added to this list's table at once, so it is counted and
        ' enumerated immediately.
        Return New PropertyGroup(_ds)
    End Function

#Region "DB Interaction "
    Public Enum DBFindEnum
        All = 1
        AllActive
        ByGroupName
        ByID
        AllActiveFacilityProvided
        AllActiveFacilityProvidedWithReplacement
        ByIDList
    End Enum

    ''' <summary>
    ''' Replaces the list contents with a database query. It clears the list, resets the base row
    ''' cursor, queues one select parameter per condition on the shared global database object, and
    ''' then runs DBSelectQuery to fill _ds. Because the parameters are queued on a shared object,
    ''' all of them must be added before DBSelectQuery runs.
    ''' </summary>
    Public Function DBFind(Type As DBFindEnum, Optional Value As Object = Nothing) As Object
        Dim sdo As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.PropertyGroup.DataAdapter

        Me.Clear()

        _iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.All
                ' The PropertyGroupID >= 0 test matches every non-negative ID. The GroupName entry
                ' with NoTest adds no condition, only ascending order by name.
                sdo.AddSelectParameter("PropertyGroupID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                sdo.AddSelectParameter("GroupName", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
            Case DBFindEnum.AllActive
                sdo.AddSelectParameter("PropertyGroupID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                sdo.AddSelectParameter("GroupName", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                sdo.AddSelectParameter("IsActive", 1, clDatabase.SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByGroupName
                sdo.AddSelectParameter("GroupName", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
            Case DBFindEnum.ByID
                sdo.AddSelectParameter("PropertyGroupID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
            Case DBFindEnum.ByIDList
                sdo.AddSelectParameter("PropertyGroupID", Value, clDatabase.SearchParameter.ParamTestEnum.InList, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
            Case DBFindEnum.AllActiveFacilityProvided
                sdo.AddSelectParameter("PropertyGroupID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                sdo.AddSelectParameter("GroupName", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                sdo.AddSelectParameter("IsActive", 1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                sdo.AddSelectParameter("IsFacilityProvided", 1, clDatabase.SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.AllActiveFacilityProvidedWithReplacement
                sdo.AddSelectParameter("PropertyGroupID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                sdo.AddSelectParameter("GroupName", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                sdo.AddSelectParameter("IsActive", 1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                sdo.AddSelectParameter("IsFacilityProvided", 1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                ' Example: an active, facility-provided group with ReplacementDays 0 fails the
                ' GreaterThan 0 test and is left out, while one with 30 is returned.
                sdo.AddSelectParameter("ReplacementDays", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan)

        End Select
        sdo.DBSelectQuery(True, _ds, da)
    End Function


#End Region

#Region " Methods "
    Public Overloads Function Find(PropertyGroupID As Integer) As PropertyGroup
        Dim results() As clDatabase.dsPropertyGroup.PropertyGroupRow
        ' Searches only rows already in the table, meaning what DBFind loaded plus anything added
        ' since; it never queries the database.
        results = _table.Select("PropertyGroupID = " & PropertyGroupID.ToString)

        ' GetUpperBound(0) is the row count minus one. Two or more matches give 1 or more and
        ' throw, no match gives -1 and returns Nothing, and exactly one match gives 0 and is
        ' wrapped.
        If results.GetUpperBound(0) > 0 Then Throw New Exception("Multiple EntitySets found with the same identifiers.")
        If results.GetUpperBound(0) < 0 Then Return Nothing
        Return New PropertyGroup(results(0))
    End Function


    Public Overloads Function Find(GroupName As String) As PropertyGroup
        Dim results() As clDatabase.dsPropertyGroup.PropertyGroupRow
        ' Quotes in the name are escaped before they go into the filter expression, and the match
        ' is exact against the stored column.
        results = _table.Select("GroupName = '" & EscapeQuotes(GroupName) & "'")

        If results.GetUpperBound(0) > 0 Then Throw New Exception("Multiple EntitySets found with the same identifiers.")
        If results.GetUpperBound(0) < 0 Then Return Nothing
        Return New PropertyGroup(results(0))
    End Function
#End Region

#Region " IEnumerable Related Members"

    ''' <summary>
    ''' Sends base-class indexing through Item, so both handle an active filter the same way.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property


    'Index method to access collection as if it were an array
    Default Public Property Item(ByVal index As Integer) As PropertyGroup
        Get
            ' Each call wraps a new PropertyGroup around the row, so two calls for the same index
            ' return different objects that share one row.
            If _bFilterActive = False Then
                Return New PropertyGroup(_table(index))
            Else
                ' While a filter is active, the index counts within the base class's FilteredRows,
                ' not the full table.
                Return New PropertyGroup(CType(FilteredRows(index), clDatabase.dsPropertyGroup.PropertyGroupRow))
            End If
        End Get
        'Appaerntly Set code is needed to get the object into the intellesense....
        Set(value As PropertyGroup)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' Only the exact PropertyGroup type is accepted. An instance of a subclass fails the GetType
    ''' test and raises "Bad data type".
    ''' </summary>
    Public Overrides Sub Add(ByVal value As PropertyGroup)


        'Force the compiler to do type checking
        If value.GetType() Is GetType(PropertyGroup) Then

            ' A detached row is attached as is. Any other row, such as one from the parameterless
            ' constructor that already sits in its own dataset, is copied in by ImportRow, so
            ' later edits through the passed wrapper do not reach the list's copy.
            If value.DataRow.RowState = DataRowState.Detached Then
                _table.AddPropertyGroupRow(value.DataRow)
            Else
                _table.ImportRow(value.DataRow)
            End If

        Else
            Throw New Exception("Bad data type")
        End If

    End Sub

    Public Overrides Sub Remove(value As Object)
        ' A value that is not a PropertyGroup fails the cast and throws.
        Remove(CType(value, PropertyGroup))
    End Sub

    Public Overrides Function Remove(value As PropertyGroup) As Boolean
        ' Throws while a filter is active; removal works only on the unfiltered table.
        If _bFilterActive = True Then Throw New Exception("Remove attempted with filter active")
        For Each p As clDatabase.dsPropertyGroup.PropertyGroupRow In _table.Rows
            ' The match is by ID and only the first matching row goes. Groups not yet saved carry
            ' the generated IDs of the table they were created in.
            If p.PropertyGroupID = value.PropertyGroupID Then
                ' Rows.Remove takes the row out of the table entirely instead of marking it
                ' Deleted, so the data adapter has no delete to send for it. The method returns at
                ' once, so the loop never continues over the changed collection.
                _table.Rows.Remove(p)
                Return True
            End If
        Next
        Return False
    End Function

    Public Overrides Function GetEnumerator() As IEnumerator(Of PropertyGroup)
        ' The unlocked enumerator reads the list live, so adding or removing rows during a For
        ' Each shifts which rows it sees.
        Return New PropertyGroupEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of PropertyGroup)
        ' The locked enumerator takes a snapshot of the rows that match the current filter and
        ' sort at the moment it is created.
        Return New PropertyGroupEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Public Class PropertyGroupEnumerator
        Implements IEnumerator(Of PropertyGroup)

        ''' <summary>
        ''' Starts before the first row, so MoveNext must be called before Current is read. This
        ''' counter belongs to the enumerator and is separate from the list's own cursor.
        ''' </summary>
        Dim _iCurrentRow As Integer = -1
        Dim _ParentList As PropertyGroupList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose
            'Nothing to do
        End Sub


        Public Sub New(table As clDatabase.dsPropertyGroup.PropertyGroupDataTable, ParentList As PropertyGroupList, filter As String, sort As String, IsLocked As Boolean)

            If IsLocked Then
                ' Only a locked enumerator uses the filter and sort strings, and CurrentRows
                ' leaves out deleted rows. An unlocked enumerator keeps _rows as Nothing and reads
                ' through the parent.
                _rows = New List(Of DataRow)(table.Select((filter), sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If

            _ParentList = ParentList
        End Sub

        Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current As PropertyGroup Implements IEnumerator(Of PropertyGroup).Current
            Get
                ' Locked reads come from the snapshot. Unlocked reads check the parent's filter
                ' state on every access, so turning a filter on during a loop changes which rows
                ' are read.
                If _IsLocked = True Then
                    Return New PropertyGroup(CType(_rows(_iCurrentRow), clDatabase.dsPropertyGroup.PropertyGroupRow))
                Else
                    If _ParentList.IsFilterActive = True Then
                        Return New PropertyGroup(CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsPropertyGroup.PropertyGroupRow))
                    Else
                        Return New PropertyGroup(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked = True Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' Example: with three rows the counter moves from -1 to 0, 1 and 2, returning True
                ' each time, then to 3, which is past Count - 1, so it returns False.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If

        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' Goes back to -1 so the next MoveNext lands on the first row. A locked snapshot is
            ' not taken again.
            _iCurrentRow = -1
        End Sub

    End Class
#End Region

End Class
