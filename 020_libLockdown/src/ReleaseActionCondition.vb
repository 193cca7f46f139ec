''' <summary>
''' Wraps one typed ReleaseActionConditions data row in an object with properties, and pairs it with
''' a list class that holds many such rows in a shared dataset. The list loads rows from the
''' database through DBFind, and can also find them in the local table or enumerate them. Each row
''' it returns gets a fresh ReleaseActionCondition, so every wrapper reads and writes straight
''' through to the same row. New conditions are created inside the list's dataset by
''' NewReleaseActionCondition, where the auto-increment key counts down from -1. Saving goes through
''' DBSave to the ReleaseActionConditions data adapter.
''' </summary>
Public Class ReleaseActionCondition
    Inherits TableBase
    ''' <summary>
    ''' Typed row holding all of this condition's data. Every property reads or writes it directly,
    ''' and it is also handed to the base class as _Baserow.
    ''' </summary>
    Protected _row As clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow

    ''' <summary>
    ''' Builds the condition in a dataset of its own. Its row therefore belongs to another table, so
    ''' a list's Add copies it in with ImportRow.
    ''' </summary>
    Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsReleaseActionConditions
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row without resetting any of its values. List lookups and enumerators use
    ''' this to hand out wrappers, so changes made through them land in the list's table.
    ''' </summary>
    Sub New(ByRef row As clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new defaulted row to the given dataset's table. NewReleaseActionCondition uses this,
    ''' so the row is already inside the list when it is returned.
    ''' </summary>
    Sub New(ByRef ds As clDatabase.dsReleaseActionConditions)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates the row, fills every data column except the key with a neutral default, and adds it
    ''' to the table.
    ''' </summary>
    Private Sub NewData(ByRef ds As clDatabase.dsReleaseActionConditions)
        _row = ds.ReleaseActionConditions.NewReleaseActionConditionsRow
        _Baserow = _row
        ' Nothing assigned to this Integer column becomes 0, so a new condition is tied to no
        ' action until EntityReleaseActionID is set.
        _row.EntityReleaseActionID = Nothing
        _row.ConditionType = String.Empty
        _row.MatchValues = String.Empty
        ' -1 with HasMultiValueFieldIndex False means no index was chosen. Only the setters of
        ' MultiValueFieldIndex, ContinuationType and DateMatchType raise their Has flag, so the
        ' flag, not the value, tells whether a value was set. Assigning the default value through
        ' a setter still marks it as chosen.
        _row.MultiValueFieldIndex = -1
        _row.HasMultiValueFieldIndex = False
        ' 0 with HasContinuation False makes the getter report the zero-valued ContinuationTypes
        ' member, so check HasContinuation to tell it apart from a real choice.
        _row.ContinuationType = 0
        _row.HasContinuation = False
        _row.InvertResult = False
        _row.PropertyName = String.Empty
        _row.DataType = String.Empty
        _row.IgnoreCase = False
        _row.DateTimeSpan = String.Empty
        _row.BaseDate = String.Empty
        _row.DateMatchType = Nothing
        _row.HasDateMatchType = False

        ' The row is added at once, so it gets its auto-increment key now and is visible to the
        ' list's Find and enumerators.
        ds.ReleaseActionConditions.AddReleaseActionConditionsRow(_row)
    End Sub

    ''' <summary>
    ''' Key column; in a list's dataset, newly created rows carry -1, -2 and so on.
    ''' </summary>
    Public Property ReleaseActionConditionID() As Integer
        Get
            Return _row.ReleaseActionConditionID
        End Get
        Set(ByVal value As Integer)
            _row.ReleaseActionConditionID = value
        End Set
    End Property

    Public Property EntityReleaseActionID() As Integer
        Get
            Return _row.EntityReleaseActionID
        End Get
        Set(ByVal value As Integer)
            _row.EntityReleaseActionID = value
        End Set
    End Property

    Public Property ConditionType() As String
        Get
            Return _row.ConditionType
        End Get
        Set(ByVal value As String)
            _row.ConditionType = TruncateStringForDB(_row, "ConditionType", value)
        End Set
    End Property

    Public Property MatchValues() As String
        Get
            Return _row.MatchValues
        End Get
        Set(ByVal value As String)
            _row.MatchValues = TruncateStringForDB(_row, "MatchValues", value)
        End Set
    End Property

    Public Property MultiValueFieldIndex() As Integer
        Get
            Return _row.MultiValueFieldIndex
        End Get
        Set(ByVal value As Integer)
            _row.MultiValueFieldIndex = value
            _row.HasMultiValueFieldIndex = True
        End Set
    End Property

    Public ReadOnly Property HasMultiValueFieldIndex() As Boolean
        Get
            Return _row.HasMultiValueFieldIndex
        End Get
    End Property

    Public Property ContinuationType() As GenericImport.ActionCondition.ContinuationTypes
        Get
            Dim retVal As GenericImport.ActionCondition.ContinuationTypes
            ' A stored value below 0 is not cast, and retVal keeps its default, the enum's zero
            ' value. Example: a row holding -1 reads back as 0, the same as a stored 0.
            If _row.ContinuationType > -1 Then
                retVal = CType(_row.ContinuationType, GenericImport.ActionCondition.ContinuationTypes)
            End If
            Return retVal
        End Get
        Set(ByVal value As GenericImport.ActionCondition.ContinuationTypes)
            ' The enum is stored as its integer value, and HasContinuation is raised even when
            ' that value is 0.
            _row.ContinuationType = value
            _row.HasContinuation = True
        End Set
    End Property

    Public ReadOnly Property HasContinuation() As Boolean
        Get
            Return _row.HasContinuation
        End Get
    End Property

    Public Property InvertResult() As Boolean
        Get
            Return _row.InvertResult
        End Get
        Set(ByVal value As Boolean)
            _row.InvertResult = value
        End Set
    End Property

    Public Property PropertyName() As String
        Get
            Return _row.PropertyName
        End Get
        Set(ByVal value As String)
            _row.PropertyName = TruncateStringForDB(_row, "PropertyName", value)
        End Set
    End Property

    Public Property DataType() As String
        Get
            Return _row.DataType
        End Get
        Set(ByVal value As String)
            _row.DataType = TruncateStringForDB(_row, "DataType", value)
        End Set
    End Property


    Public Property IgnoreCase() As Boolean
        Get
            Return _row.IgnoreCase
        End Get
        Set(ByVal value As Boolean)
            _row.IgnoreCase = value
        End Set
    End Property

    Public Property DateTimespan() As String
        Get
            Return _row.DateTimeSpan
        End Get
        Set(ByVal value As String)
            _row.DateTimeSpan = TruncateStringForDB(_row, "DateTimeSpan", value)
        End Set
    End Property

    Public Property BaseDate() As String
        Get
            Return _row.BaseDate
        End Get
        Set(ByVal value As String)
            _row.BaseDate = TruncateStringForDB(_row, "BaseDate", value)
        End Set
    End Property

    Public Property DateMatchType() As GenericImport.DateMatchCondition.DateMatchType
        Get
            Return _row.DateMatchType
        End Get
        Set(ByVal value As GenericImport.DateMatchCondition.DateMatchType)
            _row.DateMatchType = value
            _row.HasDateMatchType = True
        End Set
    End Property

    Public ReadOnly Property HasDateMatchType() As Boolean
        Get
            Return _row.HasDateMatchType
        End Get
    End Property

    ''' <summary>
    ''' No checks are made here, so any combination of values, including the NewData defaults,
    ''' passes validation before a save.
    ''' </summary>
    Protected Overrides Sub Validate()

    End Sub

    ''' <summary>
    ''' Passes the rows to be saved to the base DBSaveHandler together with this table's data
    ''' adapter from the global database.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.ReleaseActionConditions.DataAdapter, rows)

    End Sub

End Class

''' <summary>
''' Collection over a private dsReleaseActionConditions dataset. It loads rows with DBFind and looks
''' them up with Find. It keeps no wrapper objects and wraps each row in a new
''' ReleaseActionCondition on access.
''' </summary>
Public Class ReleaseActionConditionList
    Inherits TableCollectionBase(Of ReleaseActionCondition)

    Protected _ds As clDatabase.dsReleaseActionConditions
    Protected _table As clDatabase.dsReleaseActionConditions.ReleaseActionConditionsDataTable

    Sub New()
        _ds = New clDatabase.dsReleaseActionConditions
        _table = _ds.ReleaseActionConditions
        'Get the auto-increment column and make the seed and step negative
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement = True Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                ' Only the first auto-increment column is changed. A seed and step of -1 give rows
                ' created here the keys -1, -2, -3 and so on, which keeps them apart from
                ' non-negative keys.
                Exit For
            End If
        Next
        ' The base collection is given the same dataset and table this list works on.
        _Baseds = _ds
        Basetable = _table
    End Sub

    ''' <summary>
    ''' The new row is already in this list's table, so there is no need to call Add; it receives
    ''' the next negative key.
    ''' </summary>
    Public Function NewReleaseActionCondition() As ReleaseActionCondition
        Return New ReleaseActionCondition(_ds)
    End Function

    Public Enum FindEnum
        ReleaseActionConditionID
    End Enum

    Public Enum ListEnum
        EntityReleaseActionID
    End Enum

    Public Enum DBFindEnum
        ByReleaseActionConditionID
        ByEntityReleaseActionID
        ByEntityReleaseActionIDList
    End Enum

    ''' <summary>
    ''' Runs a single-parameter query into _ds. One select parameter is registered on the shared
    ''' global Database object, and then DBSelectQuery fills the dataset through the
    ''' ReleaseActionConditions adapter. The parameter must therefore be added before the query
    ''' call.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal DBFindType As DBFindEnum, ByVal Value As Object) As Object
        Dim DB As clDatabase.Database = GlobalSettings.Database
        Dim da As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.ReleaseActionConditions.DataAdapter
        ' Clear and the cursor reset happen before the type is checked, so with ClearRecords True
        ' an unhandled type still leaves the list empty.
        If ClearRecords Then Clear()
        _iCurrentRow = 0

        Select Case DBFindType
            Case DBFindEnum.ByEntityReleaseActionID
                DB.AddSelectParameter("EntityReleaseActionID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0L)
            Case DBFindEnum.ByReleaseActionConditionID
                DB.AddSelectParameter("ReleaseActionConditionID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0L)
            ' Same column as ByEntityReleaseActionID, but Value goes to AddSelectParameter
            ' unchanged with an InList test instead of Equal.
            Case DBFindEnum.ByEntityReleaseActionIDList
                DB.AddSelectParameter("EntityReleaseActionID", Value, clDatabase.SearchParameter.ParamTestEnum.InList, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0L)
            Case Else
                Throw New Exception("Unhandled Single Parameter DBFind Query")
        End Select

        DB.DBSelectQuery(ClearRecords, _ds, da)
    End Function

    ''' <summary>
    ''' No two-value query type is handled: every call clears the list if asked, resets the cursor,
    ''' and then throws.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal DBFindType As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object) As Object
        Dim DB As clDatabase.Database = GlobalSettings.Database
        Dim da As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.ReleaseActionConditions.DataAdapter
        If ClearRecords Then Clear()
        _iCurrentRow = 0
        Select Case DBFindType
            Case Else
                Throw New Exception("Unhandled 2 Parameter DBFind Query")
        End Select
    End Function

    ''' <summary>
    ''' Searches only rows already in the local table, not the database. Value is concatenated into
    ''' a DataTable.Select filter, so it must render as a valid number; for example, 42 gives the
    ''' filter ReleaseActionConditionID = 42.
    ''' </summary>
    Public Function Find(ByVal FindType As FindEnum, ByVal Value As Object) As ReleaseActionCondition
        Dim rows() As clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow
        Select Case FindType
            Case FindEnum.ReleaseActionConditionID
                rows = CType(_table.Select("ReleaseActionConditionID = " & Value.ToString), clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow())
            Case Else
        End Select
        ' An upper bound of 0 means exactly one row, which is returned wrapped. An upper bound of
        ' -1 means no rows, and Nothing is returned. An upper bound of 1 or more means duplicate
        ' keys and raises an exception.
        If rows.GetUpperBound(0) > 0 Then Throw New Exception("Multiple rows found with the same identifier.")
        If rows.GetUpperBound(0) < 0 Then Return Nothing Else Return New ReleaseActionCondition(rows(0))
    End Function

    ''' <summary>
    ''' Builds a parenthesised, comma-separated list of the chosen column over the items from
    ''' GetEnumerator, so an active filter limits the values. It starts with -1 so the list is never
    ''' empty. Example: items with EntityReleaseActionID 5 and 9 give "(-1,5,9)", and an empty list
    ''' gives "(-1)".
    ''' </summary>
    Public Function BuildListString(ByVal ListType As ListEnum) As String
        Dim sb As New Text.StringBuilder
        sb.Append("(-1")
        Dim item As ReleaseActionCondition
        For Each item In Me
            sb.Append(",")
            Select Case ListType
                Case ListEnum.EntityReleaseActionID
                    sb.Append(item.EntityReleaseActionID)
            End Select
        Next
        sb.Append(")")
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Lets the base class reach items by index through the typed Item property.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' When a filter is active, the index points into the filtered rows; otherwise it points into
    ''' the whole table. Either way a new wrapper is returned, so two reads of the same index give
    ''' different objects sharing one row.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As ReleaseActionCondition
        Get
            If Not _bFilterActive Then
                Dim row1 As clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow = _table(index)
                Return New ReleaseActionCondition(row1)
            Else
                Dim row1 As clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow = DirectCast(FilteredRows(index), clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow)
                Dim retVal As New ReleaseActionCondition(row1)
                FilteredRows(index) = row1
                Return retVal
            End If
        End Get
    End Property

    ''' <summary>
    ''' Accepts only exact ReleaseActionCondition instances, not subclasses. A detached row is
    ''' attached to this table as it is. A row owned by another table is copied in with ImportRow,
    ''' so later edits through the original wrapper do not reach this list. A row already in this
    ''' table is left alone.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As ReleaseActionCondition)
        If value.GetType Is GetType(ReleaseActionCondition) Then
            Dim row1 As clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow = DirectCast(value.DataRow, clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow)
            If row1.RowState = DataRowState.Detached Then
                _table.AddReleaseActionConditionsRow(row1)
            ElseIf row1.Table IsNot _table Then
                _table.ImportRow(row1)
            End If
        Else
            Throw New ArgumentException("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, ReleaseActionCondition))
    End Sub


    ''' <summary>
    ''' Refused while a filter is active. It matches on ReleaseActionConditionID and removes only
    ''' the first match, returning True, or False if nothing matches.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As ReleaseActionCondition) As Boolean
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active.")
        Dim row1 As clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow
        ' Select() takes a snapshot array, so taking a row out of the table during the loop does
        ' not disturb the iteration.
        For Each row1 In _table.Select()
            If row1.ReleaseActionConditionID = value.ReleaseActionConditionID Then
                ' Rows.Remove takes the row out of the table rather than marking it Deleted.
                _table.Rows.Remove(row1)
                Return True
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' Unlocked enumerator: reads the list live, by position, on every step.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of ReleaseActionCondition)
        Return New ReleaseActionConditionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Locked enumerator: takes one snapshot using the current filter and sort, so later changes to
    ''' the list do not shift the rows it walks.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of ReleaseActionCondition)
        Return New ReleaseActionConditionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Same as the locked enumerator, but the caller picks which row versions to include, for
    ''' example DataViewRowState.Deleted for rows marked Deleted.
    ''' </summary>
    Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As System.Collections.IEnumerator
        Return New ReleaseActionConditionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

    ''' <summary>
    ''' Walks rows by index, starting at -1 so the first MoveNext lands on 0. When locked it reads
    ''' from its own row snapshot. Otherwise it asks the parent list on every call, using the
    ''' parent's filtered rows if a filter is active.
    ''' </summary>
    Public Class ReleaseActionConditionEnumerator
        Implements System.Collections.Generic.IEnumerator(Of ReleaseActionCondition)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As ReleaseActionConditionList
        Private _Rows As DataRow()
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose

        End Sub

        ''' <summary>
        ''' filter, sort and View are used only for the locked snapshot. An unlocked enumerator
        ''' ignores them and follows whatever filter the parent has at the moment it reads.
        ''' </summary>
        Public Sub New(ByVal table As clDatabase.dsReleaseActionConditions.ReleaseActionConditionsDataTable, ByVal ParentList As ReleaseActionConditionList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)
            If IsLocked Then
                _Rows = table.Select(filter, sort, View)
                _IsLocked = True
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As ReleaseActionCondition Implements System.Collections.Generic.IEnumerator(Of ReleaseActionCondition).Current
            Get
                If _IsLocked Then
                    Dim row As clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow = CType(_Rows(_iCurrentRow), clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow)
                    Dim retVal = New ReleaseActionCondition(row)
                    _Rows(_iCurrentRow) = row
                    Return retVal
                Else
                    If _ParentList.IsFilterActive Then
                        Dim row As clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow = CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow)
                        Dim retVal = New ReleaseActionCondition(row)
                        _ParentList.FilteredRows(_iCurrentRow) = row
                        Return retVal
                    Else
                        Dim row As clDatabase.dsReleaseActionConditions.ReleaseActionConditionsRow = _ParentList._table(_iCurrentRow)
                        Return New ReleaseActionCondition(row)
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' Advances first, then checks the index against the snapshot length or the parent's
        ''' current Count. Example: with 2 rows, successive calls return True, True, False.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _Rows.Length - 1 Then Return False Else Return True
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then Return False Else Return True
            End If
        End Function

        ''' <summary>
        ''' Rewinds to before the first row. A locked snapshot is not retaken, so Reset walks the
        ''' same rows again.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class
End Class
