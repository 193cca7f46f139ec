' Wraps rows of a typed EntityHistory table as EntityHistory objects and gathers them in
' EntityHistoryList, which loads, adds, removes and enumerates them. Each EntityHistory property
' reads and writes straight through to its typed row, so two wrappers built on the same row see
' the same values. New rows get defaults in NewData and join their dataset's table at once.
' Validate requires a positive EntityID and UserID, and DBSave hands the rows to the EntityHistory
' table adapter. The list's DBFind clears loaded rows, queues select parameters on the shared
' GlobalSettings.Database and runs one query into the list's dataset, and its enumerator walks
' rows by index, either live or from a snapshot.
Imports clDatabase

'mirrors DB table EntityHistory
Public Class EntityHistory
    Inherits TableBase

    'field to row
    Protected _row As dsEntityHistory.EntityHistoryRow

    ''' <summary>
    ''' The row itself records the kind of change as separate Boolean flags such as IsLocationChange
    ''' and IsIDChange.
    ''' </summary>
    Public Enum EntityHistoryType
        LocationChange
        IDChange
    End Enum

    'constructor
    Public Sub New()
        'call base to allow validation on save
        NewPrep()
        'create a new dataset and allow new data to be populated
        Dim ds As New dsEntityHistory
        ' A parameterless instance gets a dataset of its own, so its row sits in a table no list
        ' shares; passing it to EntityHistoryList.Add imports a copy of the row.
        NewData(ds)
        NewPost()
    End Sub

    'New Constructor to create wrapped row
    Public Sub New(ByRef row As dsEntityHistory.EntityHistoryRow)
        'call base to allow validation on save
        NewPrep()
        'set row
        _row = row
        ' The existing row is wrapped as is, without NewData defaults; _Baserow is set alongside
        ' _row so the base class holds the same row the properties edit.
        _Baserow = _row

        'final bits
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates a defaulted row inside the caller's dataset; EntityHistoryList.NewEntityHistory uses
    ''' this so the row lands in the list's own table and takes its negative temporary HistoryID.
    ''' </summary>
    Public Sub New(ByRef ds As dsEntityHistory)
        'call base to allow validation on save
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    'initialize data
    Public Sub NewData(ByRef ds As dsEntityHistory)
        ' NewData both creates the row and, at its end, adds it to ds.EntityHistory, so every new
        ' wrapper is already a table member and counts toward a list built on that dataset.
        _row = ds.EntityHistory.NewEntityHistoryRow
        _Baserow = _row
        ' EntityID starts at zero, which the property setter accepts but Validate rejects, so
        ' callers must set a real entity before saving.
        _row.EntityID = 0
        _row.IsIDChange = False
        _row.IsLocationChange = False
        ' DatePosted defaults to the creation time from DateNow.
        _row.DatePosted = DateNow()
        _row.SSN = "0"
        _row.Location1 = ""
        _row.Location2 = ""
        _row.Location3 = ""
        _row.Location4 = ""
        ' UserID is taken from the current user in GlobalSettings; CInt throws OverflowException
        ' if that ID exceeds Integer range.
        _row.UserID = CInt(GlobalSettings.CurrentUser.UserID)
        _row.PerDiemCustomerID = 0
        _row.IsPerDiemChange = False
        _row.IsPinChange = False
        _row.Pin = 0
        ds.EntityHistory.AddEntityHistoryRow(_row)
    End Sub

    'primary key
    Public ReadOnly Property HistoryID() As Long
        Get
            ' HistoryID has no setter; for rows created in an EntityHistoryList's table the
            ' auto-increment column numbers them -1, -2 and so on until saved.
            Return _row.HistoryID
        End Get
    End Property

    'foreign keys
    Public Property EntityID() As Long
        Get
            Return _row.EntityID
        End Get
        Set(ByVal Value As Long)
            ' Negative values are rejected here; zero passes but fails Validate later. CInt
            ' narrows the Long, so values above Integer.MaxValue throw OverflowException.
            If Value >= 0 Then
                _row.EntityID = CInt(Value)
            Else
                Throw New System.ArgumentException("EntityID cannot be negative.")
            End If
        End Set
    End Property

    Public Property IsLocationChange() As Boolean
        Get
            Return _row.IsLocationChange
        End Get
        Set(ByVal Value As Boolean)
            _row.IsLocationChange = Value
        End Set
    End Property

    Public Property IsIDChange() As Boolean
        Get
            Return _row.IsIDChange
        End Get
        Set(ByVal Value As Boolean)
            _row.IsIDChange = Value
        End Set
    End Property

    Public Property IsPerDiemChange() As Boolean
        Get
            Return _row.IsPerDiemChange
        End Get
        Set(ByVal Value As Boolean)
            _row.IsPerDiemChange = Value
        End Set
    End Property

    Public Property UserID() As Long
        Get
            Return _row.UserID
        End Get
        Set(ByVal Value As Long)
            ' Same rule as EntityID: negatives throw, zero is stored but fails Validate, and
            ' values beyond Integer range overflow in CInt.
            If Value >= 0 Then
                _row.UserID = CInt(Value)
            Else
                Throw New System.ArgumentException("UserID cannot be negative.")
            End If
        End Set
    End Property

    Public Property DatePosted() As Date
        Get
            Return _row.DatePosted
        End Get
        Set(ByVal Value As Date)
            _row.DatePosted = Value
        End Set
    End Property

    Public Property SSN() As String
        Get
            ' SSN is trimmed only when read, so spaces stored in the row never reach callers.
            Return _row.SSN.Trim
        End Get
        Set(ByVal Value As String)
            ' Like the Location setters, the value passes through TruncateStringForDB with the row
            ' and column name before it is stored.
            _row.SSN = TruncateStringForDB(_row, "SSN", Value)
        End Set
    End Property

    Public Property Location1() As String
        Get
            Return _row.Location1
        End Get
        Set(ByVal Value As String)
            _row.Location1 = TruncateStringForDB(_row, "Location1", Value)
        End Set
    End Property

    Public Property Location2() As String
        Get
            Return _row.Location2
        End Get
        Set(ByVal Value As String)
            _row.Location2 = TruncateStringForDB(_row, "Location2", Value)
        End Set
    End Property

    Public Property Location3() As String
        Get
            Return _row.Location3
        End Get
        Set(ByVal Value As String)
            _row.Location3 = TruncateStringForDB(_row, "Location3", Value)
        End Set
    End Property

    Public Property Location4() As String
        Get
            Return _row.Location4
        End Get
        Set(ByVal Value As String)
            _row.Location4 = TruncateStringForDB(_row, "Location4", Value)
        End Set
    End Property

    Public Property PerDiemCustomerID() As Integer
        Get
            Return _row.PerDiemCustomerID
        End Get
        Set(ByVal Value As Integer)
            ' Negatives throw; zero, the NewData default, is accepted.
            If Value >= 0 Then
                _row.PerDiemCustomerID = Value
            Else
                Throw New System.ArgumentException("Per Diem Customer ID cannot be negative.")
            End If
        End Set
    End Property

    Public Property Pin() As Integer
        Get
            Return _row.Pin
        End Get
        Set(ByVal value As Integer)
            ' Pin is stored without any range check, unlike the ID properties.
            _row.Pin = value
        End Set
    End Property

    Public Property IsPinChange() As Boolean
        Get
            Return _row.IsPinChange
        End Get
        Set(ByVal value As Boolean)
            _row.IsPinChange = value
        End Set
    End Property

    ''' <summary>
    ''' A row fresh from NewData always fails the EntityID check until EntityID is set, and passes
    ''' the UserID check only when the current user's ID is 1 or more.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.EntityID < 1 Then
            Throw New System.ArgumentException("EntityID must be specified.")
        End If

        If _row.UserID < 1 Then
            Throw New System.ArgumentException("UserID must be specified.")
        End If
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' The typed adapter's Update writes each row according to its RowState.
        GlobalSettings.Database.TableAdapters.EntityHistory.Update(rows)
    End Sub

End Class

''' <summary>
''' Collection view over a private dsEntityHistory; Item, the enumerators and Remove all look rows
''' up in _table, while the filtered paths index FilteredRows instead.
''' </summary>
Public Class EntityHistoryList
    Inherits TableCollectionBase(Of EntityHistory)

    'our dataset
    Protected _ds As dsEntityHistory

    'our table of records
    Protected _table As dsEntityHistory.EntityHistoryDataTable

    Public Sub New()
        'set up the dataset
        _ds = New dsEntityHistory
        _table = _ds.EntityHistory

        'make the hist id auto increment from -1 down
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' Both base fields point at this list's dataset and table so base-class members act on the
        ' same data.
        _Baseds = _ds
        Basetable = _table
    End Sub

    'add functions
    Public Function NewEntityHistory() As EntityHistory
        ' The wrapper's row is created in _ds and added to _table in NewData, so it is already in
        ' the list without a call to Add.
        Return New EntityHistory(_ds)
    End Function

    ''' <summary>
    ''' Chooses which query DBFind runs; the ByEntityID types pass Value as the EntityID.
    ''' </summary>
    Public Enum DBFindEnum
        ByID = 1
        All = 2
        HousingByEntityID = 3
        IDChangesByEntityID = 4
        PinChangesByEntityID = 5
        PINChangesActiveResidents = 6
    End Enum


    'dbfind functions that match the current table only
    Public Function DBFind(ByVal type As DBFindEnum, ByVal Value As Object, ByVal UserID As Long, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim db As Database = GlobalSettings.Database
        If UserID > 0 Then db.AddSelectParameter("UserID", UserID)
        db.AddSelectParameter("DatePosted", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
        db.AddSelectParameter("DatePosted", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        DBFind(type, Value)
    End Function

    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object)
        Dim db As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.EntityHistory.DataAdapter
        ' Loaded rows are cleared and the cursor reset, so each search replaces the list's
        ' contents rather than adding to them.
        Me.Clear()
        _iCurrentRow = 0
        ' A type outside the enum matches no case, leaving the list empty after the clear.
        Select Case Type
            Case DBFindEnum.ByID
                ' ByID and All pass their field test straight to DBSelectQuery; All is written as
                ' HistoryID greater than 0, which also excludes negative unsaved keys.
                db.DBSelectQuery(True, _ds, da, "HistoryID", Value)
            Case DBFindEnum.All
                db.DBSelectQuery(True, _ds, da, "HistoryID", "0", SearchParameter.ParamTestEnum.GreaterThan)
            ' Housing history here means rows flagged IsLocationChange for the entity in Value.
            Case DBFindEnum.HousingByEntityID
                db.AddSelectParameter("IsLocationChange", True)
                db.AddSelectParameter("EntityID", Value)
                ' ParamTestEnum.NoTest puts no condition on DatePosted; the parameter only orders
                ' the results newest first.
                db.AddSelectParameter("DatePosted", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(True, _ds, da)
            Case DBFindEnum.IDChangesByEntityID
                db.AddSelectParameter("IsIDChange", True)
                db.AddSelectParameter("EntityID", Value)
                db.AddSelectParameter("DatePosted", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(True, _ds, da)
            Case DBFindEnum.PinChangesByEntityID
                db.AddSelectParameter("IsPinChange", True)
                db.AddSelectParameter("EntityID", Value)
                db.AddSelectParameter("DatePosted", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(True, _ds, da)
            ' Joins Entities on EntityID to keep only PIN changes of entities that are active and
            ' in the Resident group, newest first; Value is not used in this case.
            Case DBFindEnum.PINChangesActiveResidents
                db.AddJoinParameter("EntityHistory.EntityID", "Entities.EntityID")
                db.AddSelectParameter("Entities.IsActive", 1)
                db.AddSelectParameter("Entities.EntityGroup", FinancialEntity.EntityGroupEnum.Resident)
                db.AddSelectParameter("EntityHistory.IsPinChange", True)
                db.AddSelectParameter("EntityHistory.DatePosted", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(True, _ds, da)
        End Select
    End Function

    'override counter
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            ' Base-class index access is routed through Item, so it follows the same filter rule.
            Return Item(index)
        End Get
    End Property

    'return the item at the specified index
    Public Overloads Property Item(ByVal index As Integer) As EntityHistory
        Get
            ' With a filter active the index counts into FilteredRows, otherwise into the whole
            ' table. Each call builds a new wrapper on the same row, so edits through it change
            ' the table.
            If Not _bFilterActive Then
                Return New EntityHistory(_table(index))
            Else
                Return New EntityHistory(FilteredRows(index))
            End If
        End Get
        'cannot set an item by index
        Set(ByVal Value As EntityHistory)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As EntityHistory)
        ' The exact type test rejects subclasses of EntityHistory as well as other types.
        If value.GetType Is GetType(EntityHistory) Then
            Dim row As dsEntityHistory.EntityHistoryRow = CType(value.DataRow, dsEntityHistory.EntityHistoryRow)
            ' A row from another table is copied in, so later edits through the passed wrapper do
            ' not reach this list; a detached row of this table is attached; a row already
            ' attached here is left alone, so adding it twice does not duplicate it.
            If row.Table IsNot _table Then
                _table.ImportRow(row)
            ElseIf row.RowState = DataRowState.Detached Then
                _table.AddEntityHistoryRow(row)
            End If
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, EntityHistory))
    End Sub

    Public Overrides Function Remove(ByVal value As EntityHistory) As Boolean
        Dim row As dsEntityHistory.EntityHistoryRow
        'make sure the filter is off
        'remove is NOT allowed if a filter is active...what happens to the rows not in the filter?
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")

        'easiest, most reliable way is to search for the row...a remove could throw off our row numbering and we can't be sure which rows are loaded in memory
        'loop through rows
        For Each row In _table.Rows
            'see if this is the one we want to remove
            If row.HistoryID = value.HistoryID Then
                'remove the row
                _table.Rows.Remove(row)

                'only ONE row can exist, so if we found and deleted it, we can exit
                Return True
            End If
        Next
        ' False means no row in _table had that HistoryID.
        Return False
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of EntityHistory)
        ' The live enumerator reads the list's rows by index as it goes; filter and sort are used
        ' only by the locked one.
        Return New EntityHistoryEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of EntityHistory)
        ' The locked enumerator copies the matching rows once at creation, so later changes to the
        ' list do not shift its positions.
        Return New EntityHistoryEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Yields a new EntityHistory wrapper per position, either from a row snapshot taken at
    ''' construction (locked) or by index into the parent list at each access (live).
    ''' </summary>
    Public Class EntityHistoryEnumerator
        Implements System.Collections.Generic.IEnumerator(Of EntityHistory)

        ''' <summary>
        ''' Starts at -1 so the first MoveNext moves onto index 0.
        ''' </summary>
        Dim _iCurrentRow As Integer = -1
        Dim _ParentList As EntityHistoryList
        Dim _rows As List(Of DataRow)
        Dim _IsLocked As Boolean

        Sub Dispose() Implements System.IDisposable.Dispose

        End Sub

        Public Sub New(ByVal table As dsEntityHistory.EntityHistoryDataTable, ByVal ParentList As EntityHistoryList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                ' DataTable.Select with CurrentRows returns rows matching the filter expression,
                ' in sort order, excluding deleted rows; the snapshot exists only in locked mode.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property ComCurrent() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public ReadOnly Property Current() As EntityHistory Implements System.Collections.Generic.IEnumerator(Of EntityHistory).Current
            Get
                If _IsLocked Then
                    ' Current builds a fresh wrapper on every call; reading it before the first
                    ' MoveNext or after MoveNext returns False indexes out of range.
                    Return New EntityHistory(CType(_rows(_iCurrentRow), dsEntityHistory.EntityHistoryRow))
                Else
                    ' Live mode follows the parent's current filter state at each read, not the
                    ' state when enumeration began.
                    If _ParentList.IsFilterActive Then
                        Return New EntityHistory(CType(_ParentList.FilteredRows(_iCurrentRow), dsEntityHistory.EntityHistoryRow))
                    Else
                        Return New EntityHistory(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            '  unlike Items.item, the first call to MoveNext must return true if there are any items at all (initialized to -1)
            ' also increment immediately (so we don't have to increment everytime we get a new row (first time it = 0, then at the start of every GET))
            _iCurrentRow += 1
            ' Locked mode bounds against the snapshot, live mode against the parent's Count: with
            ' 3 rows, MoveNext returns True at indexes 0, 1 and 2, then False at 3.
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
            ' Returns to the position before the first row, so the next MoveNext yields index 0
            ' again.
            _iCurrentRow = -1
        End Sub

    End Class
End Class
