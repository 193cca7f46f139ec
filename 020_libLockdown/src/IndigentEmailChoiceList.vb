' Keeps a typed dataset of IndigentEmailChoices rows and hands out IndigentEmailChoice wrappers
' over them. The constructor sets the table's auto-increment column to count down from -1 and
' registers the dataset and table with TableCollectionBase. DBFind adds search parameters to the
' shared Database object and then runs one select that fills this dataset. Item and the live
' enumerator read either the whole table or the base class's FilteredRows, depending on whether a
' filter is active. The locked enumerator instead copies the filtered, sorted rows once when it is
' created.
Option Explicit On

Public Class IndigentEmailChoiceList
    Inherits TableCollectionBase(Of IndigentEmailChoice)

    ''' <summary>
    ''' The dataset owned by this list; DBFind fills it and NewIndigentEmailChoice adds rows to it.
    ''' </summary>
    Protected _ds As clDatabase.dsIndigentEmailChoices
    Protected _table As clDatabase.dsIndigentEmailChoices.IndigentEmailChoicesDataTable
    ''' <summary>
    ''' Only the first table of the dataset is scanned, and only its first auto-increment column is
    ''' changed; a locally generated value then runs -1, -2, -3 and so on.
    ''' </summary>
    Public Sub New()
        _ds = New clDatabase.dsIndigentEmailChoices
        _table = _ds.IndigentEmailChoices
        Dim col As DataColumn
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement = True Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' The base class works through these fields, so they must point at the same dataset and
        ' table as _ds and _table.
        _Baseds = _ds
        Basetable = _table
    End Sub
    ''' <summary>
    ''' The row is created inside this list's dataset, so it shows up in the list at once and is
    ''' saved with it.
    ''' </summary>
    Public Function NewIndigentEmailChoice() As IndigentEmailChoice
        Return New IndigentEmailChoice(_ds)
    End Function

    Public Enum DBFindEnum As Integer
        ByResidentGUID = 1
        ByDate = 2
        ByDateOrderBySSN = 3
        ByDateOrderByName = 4
        ByDateOrderByLocation = 5
    End Enum
    ''' <summary>
    ''' ClearRecords empties the list first and is also passed to DBSelectQuery. Value1 and Value2
    ''' mean different things in each mode: a resident GUID and a lowest effective date, or a start
    ''' date and an end date.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object) As Object
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.IndigentEmailChoices.DataAdapter
        If ClearRecords = True Then Me.Clear()
        ' Resets the base class's current-row position, because the table contents are about to
        ' change.
        _iCurrentRow = 0
        Select Case Type
            ' Selects one resident's choices whose EffectiveDate is at or after Value2, with the
            ' latest effective date first.
            Case DBFindEnum.ByResidentGUID
                db.AddSelectParameter("ResidentGUID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("EffectiveDate", Value2, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.Descending, False, 0)

                db.DBSelectQuery(ClearRecords, _ds, da)
            ' The range is half-open: ChoiceDate >= Value1 and < Value2. With Value1 at midnight
            ' and Value2 at the next midnight, it returns one whole day's choices, earliest first.
            Case DBFindEnum.ByDate
                db.AddSelectParameter("ChoiceDate", Value1, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("ChoiceDate", Value2, clDatabase.SearchParameter.ParamTestEnum.LessThan, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByDateOrderBySSN
                ' Column names carry their table because the join brings Entities into the query;
                ' the date tests here set no order, so ordering comes only from the Entities
                ' columns.
                db.AddSelectParameter("IndigentEmailChoices.ChoiceDate", Value1, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IndigentEmailChoices.ChoiceDate", Value2, clDatabase.SearchParameter.ParamTestEnum.LessThan, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddJoinParameter("IndigentEmailChoices.ResidentGUID", "Entities.GuidRef") 'this is the join parameter.  this will inner join entities to indigent email choices on this.  This can't be the first parameter added in this function
                ' NoTest with an empty value adds SSNString only as a sort key and does not filter
                ' on it.
                db.AddSelectParameter("Entities.SSNString", "", clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByDateOrderByName
                db.AddSelectParameter("IndigentEmailChoices.ChoiceDate", Value1, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IndigentEmailChoices.ChoiceDate", Value2, clDatabase.SearchParameter.ParamTestEnum.LessThan, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddJoinParameter("IndigentEmailChoices.ResidentGUID", "Entities.GuidRef") 'this is the join parameter.  this will inner join entities to indigent email choices on this.  This can't be the first parameter added in this function
                ' Last, first and middle name are added in that order, each ascending and each
                ' without a filter.
                db.AddSelectParameter("Entities.LastName", "", clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("Entities.FirstName", "", clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("Entities.MiddleName", "", clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByDateOrderByLocation
                db.AddSelectParameter("IndigentEmailChoices.ChoiceDate", Value1, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IndigentEmailChoices.ChoiceDate", Value2, clDatabase.SearchParameter.ParamTestEnum.LessThan, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddJoinParameter("IndigentEmailChoices.ResidentGUID", "Entities.GuidRef") 'this is the join parameter.  this will inner join entities to indigent email choices on this.  This can't be the first parameter added in this function
                ' Four location columns are added as ascending sort keys, in order, without
                ' filtering.
                db.AddSelectParameter("Entities.Location1", "", clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("Entities.Location2", "", clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("Entities.Location3", "", clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("Entities.Location4", "", clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

                db.DBSelectQuery(ClearRecords, _ds, da)

        End Select

    End Function
#Region " Collection Stuff "
    ''' <summary>
    ''' Lets the base class fetch a typed item by index without knowing the element type.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' Each call makes a new wrapper over the same row, so edits made through it reach the table.
    ''' With a filter active, the index counts into FilteredRows rather than the whole table.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As IndigentEmailChoice
        Get
            If _bFilterActive = False Then
                Return New IndigentEmailChoice(_table.Item(index))
            Else
                Return New IndigentEmailChoice(FilteredRows.Item(index))
            End If
        End Get
        Set(ByVal Value As IndigentEmailChoice)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property
    ''' <summary>
    ''' The check is on the exact type, so a subclass of IndigentEmailChoice is rejected. ADO.NET
    ''' throws if the row is already in this table or in another one.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As IndigentEmailChoice)
        If value.GetType Is GetType(IndigentEmailChoice) Then
            _table.AddIndigentEmailChoicesRow(CType(value.DataRow, clDatabase.dsIndigentEmailChoices.IndigentEmailChoicesRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub
    Public Overrides Sub Remove(ByVal value As Object)
        ' A value that isn't an IndigentEmailChoice fails this cast with InvalidCastException.
        Remove(CType(value, IndigentEmailChoice))
    End Sub
    ''' <summary>
    ''' Matches on IndigentEmailChoiceID and removes only the first row with that ID. Rows.Remove
    ''' takes the row out of the table rather than marking it deleted. With no match, the function
    ''' returns False.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As IndigentEmailChoice) As Boolean
        If _bFilterActive = True Then Throw New Exception("Remove attempted with filter active")
        With _table
            Dim foundRow As clDatabase.dsIndigentEmailChoices.IndigentEmailChoicesRow
            For Each foundRow In .Rows
                If foundRow.IndigentEmailChoiceID = value.IndigentEmailChoiceID Then
                    .Rows.Remove(foundRow)
                    Remove = True
                    ' Leaving the loop right after the removal is needed, because the loop would
                    ' otherwise go on over a collection that has just changed, which throws.
                    Exit For
                End If
            Next
        End With
    End Function

    ''' <summary>
    ''' Unlocked: it reads the parent list live at each step, so it sees rows added, removed or
    ''' filtered while it runs. The filter and sort passed here are ignored.
    ''' </summary>
    Public Overloads Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of IndigentEmailChoice)
        Return New IndigentEmailChoiceEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    ''' <summary>
    ''' Locked: it iterates a copy taken now, so later changes to the list don't move or shorten it.
    ''' </summary>
    Public Overloads Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of IndigentEmailChoice)
        Return New IndigentEmailChoiceEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Public Class IndigentEmailChoiceEnumerator
        Implements System.Collections.Generic.IEnumerator(Of IndigentEmailChoice)

        ''' <summary>
        ''' Starts before the first row, so the first MoveNext lands on index 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As IndigentEmailChoiceList
        Private _rows As Generic.List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub
        Public Sub New(ByVal table As clDatabase.dsIndigentEmailChoices.IndigentEmailChoicesDataTable, ByVal ParentList As IndigentEmailChoiceList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked = True Then
                ' DataTable.Select with CurrentRows copies the filtered, sorted rows and leaves
                ' out deleted ones.
                _rows = New System.Collections.Generic.List(Of System.Data.DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As IndigentEmailChoice Implements System.Collections.Generic.IEnumerator(Of IndigentEmailChoice).Current
            Get
                ' The same index points into a different source in each case: the copy,
                ' FilteredRows, or the whole table. This matches the bound that MoveNext checks.
                If _IsLocked = True Then
                    Return New IndigentEmailChoice(_rows(_iCurrentRow))
                Else
                    If _ParentList.IsFilterActive = True Then
                        Return New IndigentEmailChoice(_ParentList.FilteredRows.Item(_iCurrentRow))
                    Else
                        Return New IndigentEmailChoice(_ParentList._table.Item(_iCurrentRow))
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
                ' Checks against the parent's current Count at every step, so the end of iteration
                ' moves with the live list.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class
#End Region
End Class
