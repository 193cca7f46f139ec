''' <summary>
''' Wraps one typed ResidentBalanceTypes row and pairs it with a list class that loads, indexes and
''' enumerates such rows in its own dataset. A new type starts with placeholder values, and Validate
''' accepts it only once it has a name and a Type other than Unspecified. Its LedgerReference cannot
''' be set from outside: DBNewPrep draws it from a counter kept in a stored setting and bumps that
''' counter each time. Saving goes through DBSave to the ResidentBalanceTypes data adapter. The
''' list's indexer and enumerators hand out a fresh wrapper around each row.
''' </summary>
Public Class ResidentBalanceType
    Inherits TableBase

    Protected _row As clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesRow

    ''' <summary>
    ''' Builds the type in its own private dataset. A list's Add then copies it in with ImportRow
    ''' because its row belongs to another table.
    ''' </summary>
    Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsResidentBalanceTypes
        NewData(ds)
        NewPost()
    End Sub

    Sub New(ByRef row As clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Sub New(ByRef ds As clDatabase.dsResidentBalanceTypes)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Unspecified is 0 and the rest count up from 1 in order, Main 1 through SavingsMedical 6.
    ''' Validate rejects 0. The values are positional, so inserting a member would renumber every
    ''' member after it.
    ''' </summary>
    Public Enum ResidentBalanceTypeEnum
        Unspecified = &H0
        Main
        Savings
        Held
        Bail
        SavingsSecondary
        SavingsMedical
    End Enum

    ''' <summary>
    ''' The row is added to the dataset at once. The name "Default" passes Validate but type
    ''' Unspecified does not, so callers must set Type before saving.
    ''' </summary>
    Sub NewData(ByRef ds As clDatabase.dsResidentBalanceTypes)
        _row = ds.ResidentBalanceTypes.NewResidentBalanceTypesRow
        _Baserow = _row
        _row.Name = "Default"
        _row.LedgerReference = 0
        _row.IsActive = True
        _row.Type = ResidentBalanceTypeEnum.Unspecified
        ds.ResidentBalanceTypes.AddResidentBalanceTypesRow(_row)
    End Sub

    ''' <summary>
    ''' Read-only; the key comes from the table's auto-increment column.
    ''' </summary>
    Public ReadOnly Property BalanceTypeID As Long
        Get
            Return _row.BalanceTypeID
        End Get
    End Property

    Public Property Name As String
        Get
            Return _row.Name
        End Get
        Set(value As String)
            _row.Name = TruncateStringForDB(_row, "Name", value, False)
        End Set
    End Property

    Public Property Type As ResidentBalanceTypeEnum
        Get
            Return _row.Type
        End Get
        Set(value As ResidentBalanceTypeEnum)
            _row.Type = value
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

    ''' <summary>
    ''' Only DBNewPrep sets this; until then it holds the 0 written by NewData.
    ''' </summary>
    Public ReadOnly Property LedgerReference As Integer
        Get
            Return _row.LedgerReference
        End Get
    End Property

    ''' <summary>
    ''' Checks the name's length, not its trimmed content, so a name made only of spaces passes.
    ''' Type must be 1 or more, which rules out Unspecified.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.Name.Length < 1 Then Throw New ArgumentException("Name must be specified.")
        If _row.Type < 1 Then Throw New ArgumentException("Type must be specified.")
    End Sub

    ''' <summary>
    ''' Reserves the next ledger reference from the stored setting ResBalanceTypeLedgerRefSite, read
    ''' with a default of "0". Example: a stored 4 becomes 5, 5 is written back with 4 passed as the
    ''' previous value, and the row takes LedgerReference 5. With no stored setting, the first type
    ''' gets 1.
    ''' </summary>
    Protected Overrides Sub DBNewPrep()
        Dim DB As clDatabase.Database = GlobalSettings.Database
        Dim LastRef As Integer = CInt(GlobalSettings.Registry.GetSettingDBSafe("ResBalanceTypeLedgerRefSite", "0", DB))
        LastRef += 1
        GlobalSettings.Registry.SaveSettingDBSafe("ResBalanceTypeLedgerRefSite", LastRef.ToString, (LastRef - 1).ToString, DB, False)
        _row.LedgerReference = LastRef
    End Sub

    ''' <summary>
    ''' Nothing to do after a new row is saved.
    ''' </summary>
    Protected Overrides Sub DBNewPost()
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.ResidentBalanceTypes.DataAdapter, rows)
    End Sub


End Class

''' <summary>
''' Collection over a private dsResidentBalanceTypes dataset. The indexer and enumerators wrap each
''' row in a new ResidentBalanceType on access.
''' </summary>
Public Class ResidentBalanceTypeList
    Inherits TableCollectionBase(Of ResidentBalanceType)

    Protected _ds As clDatabase.dsResidentBalanceTypes
    Protected _table As clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesDataTable

    Sub New()
        _ds = New clDatabase.dsResidentBalanceTypes
        _table = _ds.ResidentBalanceTypes
        'Get the auto-increment column and make the seed and step negative
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement = True Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                ' As in ReleaseActionConditionList, only the first auto-increment column gets a
                ' seed and step of -1, so rows created here take keys -1, -2 and so on.
                Exit For
            End If
        Next
        _Baseds = _ds
        Basetable = _table
    End Sub

    Public Function NewResidentBalanceType() As ResidentBalanceType
        Return New ResidentBalanceType(_ds)
    End Function

    Public Enum DBFindEnum
        AllActiveTypes = 1
    End Enum

    ''' <summary>
    ''' Always clears the list first. The one handled type loads rows whose IsActive equals 1 and
    ''' ignores Value. Any other value of Type runs no query and leaves the list empty.
    ''' </summary>
    Public Function DBFind(Type As DBFindEnum, Value As Object) As Object
        Dim DB As clDatabase.Database = GlobalSettings.Database
        Dim da As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.ResidentBalanceTypes.DataAdapter
        Clear()
        _iCurrentRow = 0


        Select Case Type
            Case DBFindEnum.AllActiveTypes
                DB.DBSelectQuery(True, _ds, da, "IsActive", "1", clDatabase.SearchParameter.ParamTestEnum.Equal)

        End Select

    End Function

    Protected Overrides ReadOnly Property ChildItem(index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' A filter switches the index from the whole table to the filtered rows. The setter always
    ''' throws, so items cannot be replaced by index.
    ''' </summary>
    Default Public Overloads Property Item(index As Integer) As ResidentBalanceType
        Get
            If Not _bFilterActive Then
                Dim row1 As clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesRow = CType(_table(index), clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesRow)
                Return New ResidentBalanceType(row1)
            Else
                Dim row1 As clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesRow = DirectCast(FilteredRows(index), clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesRow)
                Dim retVal As New ResidentBalanceType(row1)
                FilteredRows(index) = row1
                Return retVal
            End If
        End Get
        Set(Value As ResidentBalanceType)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' Accepts only exact ResidentBalanceType instances. A row from another table is copied in with
    ''' ImportRow. A row already in this table, such as one from NewResidentBalanceType, is skipped.
    ''' </summary>
    Public Overrides Sub Add(value As ResidentBalanceType)
        If value.GetType Is GetType(ResidentBalanceType) Then
            If value.DataRow.Table IsNot _table Then _table.ImportRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(value As Object)
        Remove(CType(value, ResidentBalanceType))
    End Sub

    ''' <summary>
    ''' Refused while a filter is active. The loop does not stop at the first hit: it removes every
    ''' row with the same BalanceTypeID. The result is True if any row was removed, otherwise the
    ''' default False.
    ''' </summary>
    Public Overrides Function Remove(value As ResidentBalanceType) As Boolean
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        Dim row1 As clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesRow
        ' Select() gives a snapshot array, so rows can be removed while looping.
        For Each row1 In _table.Select()
            If row1.BalanceTypeID = value.BalanceTypeID Then _table.Rows.Remove(row1) : Remove = True
        Next

    End Function

    Public Overrides Function GetEnumerator() As Generic.IEnumerator(Of ResidentBalanceType)
        Return New ResidentBalanceTypesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As Generic.IEnumerator(Of ResidentBalanceType)
        Return New ResidentBalanceTypesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function


    ''' <summary>
    ''' Walks rows the same way as ReleaseActionConditionEnumerator. Here the locked snapshot is a
    ''' List of rows and always uses DataViewRowState.CurrentRows. When unlocked it reads from the
    ''' parent on every call.
    ''' </summary>
    Public Class ResidentBalanceTypesEnumerator
        Implements System.Collections.Generic.IEnumerator(Of ResidentBalanceType)
        Private _iCurrentRow As Integer = -1
        Private _ParentList As ResidentBalanceTypeList
        Private _rows As List(Of System.Data.DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose

        End Sub

        Public Sub New(table As clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesDataTable, ParentList As ResidentBalanceTypeList, filter As String, sort As String, IsLocked As Boolean)
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As ResidentBalanceType Implements System.Collections.Generic.IEnumerator(Of ResidentBalanceType).Current
            Get
                If _IsLocked Then
                    Dim row As clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesRow = CType(_rows(_iCurrentRow), clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesRow)
                    Dim retVal = New ResidentBalanceType(row)
                    _rows(_iCurrentRow) = row
                    Return retVal
                Else
                    If _ParentList.IsFilterActive Then
                        Dim row As clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesRow = CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesRow)
                        Dim retVal = New ResidentBalanceType(row)
                        _ParentList.FilteredRows(_iCurrentRow) = row
                        Return retVal
                    Else
                        Dim row As clDatabase.dsResidentBalanceTypes.ResidentBalanceTypesRow = _ParentList._table(_iCurrentRow)
                        Return New ResidentBalanceType(row)
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' The index moves first and is then checked against the snapshot or the parent's current
        ''' Count.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False Else Return True
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then Return False Else Return True
            End If
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class

End Class
