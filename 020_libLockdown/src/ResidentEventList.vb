''' <summary>
''' Keeps a collection of resident events in a typed in-memory table and lets callers load, search,
''' enumerate and remove them. The DBFind overloads add search conditions to the shared
''' GlobalSettings.Database object and then call DBSelectQuery, which fills the same _ds that the
''' base class was given in the constructor. Find and Item work only on rows already loaded. When
''' the base's filter is active, Item and unlocked enumeration read the parent's FilteredRows;
''' otherwise they index the table directly. The locked enumerator walks a snapshot taken when it is
''' created.
''' </summary>
Public Class ResidentEventList
    Inherits TableCollectionBase(Of ResidentEvent)

    Public Enum DBFindEnum
        ByID = 1
        All = 2
        ByEntityID = 3
        ByActionAndEntityList = 4
        ByAction = 5
        ByGUIDRef = 6
        DebtLettersByEntityList = 7
        FirstDebtLettersNeedingPrinted = 8
        ByEntityIDActionAndDatePosted = 9
        DebtLetterReprinting = 10
    End Enum

    Public Enum FindEnum
        ByID = 1
    End Enum

    ''' <summary>
    ''' Holds every loaded row; _table points at its ResidentEvents table, and the same object is
    ''' handed to the base class so both sides see the same rows.
    ''' </summary>
    Protected _ds As New clDatabase.dsResidentEvents
    Protected _table As clDatabase.dsResidentEvents.ResidentEventsDataTable

    ''' <summary>
    ''' Unlocked mode reads the parent by index on every Current, so rows added during a loop are
    ''' seen and removed rows shift positions. Locked mode walks a fixed row list taken at
    ''' construction.
    ''' </summary>
    Public Class ResidentEventEnumerator
        Implements IEnumerator(Of ResidentEvent)
        ''' <summary>
        ''' Starts at -1 because the first MoveNext must move to index 0 before Current is read.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As ResidentEventList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub New(ByVal table As clDatabase.dsResidentEvents.ResidentEventsDataTable, ByVal ParentList As ResidentEventList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                ' Select with CurrentRows applies the given filter and sort and leaves out rows
                ' marked Deleted. Later changes to the table do not alter this list.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Public ReadOnly Property Current() As ResidentEvent Implements IEnumerator(Of ResidentEvent).Current
            Get
                If _IsLocked Then
                    ' Each call builds a new ResidentEvent wrapper around the row, so two reads of
                    ' Current give different objects over the same row.
                    Return New ResidentEvent(CType(_rows(_iCurrentRow), clDatabase.dsResidentEvents.ResidentEventsRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New ResidentEvent(CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsResidentEvents.ResidentEventsRow))
                    Else
                        Return New ResidentEvent(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property Current1() As Object Implements IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > (_rows.Count - 1) Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' The bound is the parent's Count, read again on each call, so a row added
                ' mid-loop lengthens the walk.
                If _iCurrentRow > (_ParentList.Count - 1) Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

#Region "IDisposable Support"
        ''' <summary>
        ''' There is nothing to release: the enumerator holds only references and an index.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose

        End Sub
#End Region
    End Class


    ''' <summary>
    ''' Rows from the database come from the data adapter, while rows added locally get values from
    ''' the first auto-increment column. With seed and step both set to -1, those local values run
    ''' -1, -2, -3 and so on, and the loop stops after the first such column it finds.
    ''' </summary>
    Public Sub New()
        _table = _ds.ResidentEvents
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement = True Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' The base class must get the same dataset and table, because Clear, Count and the
        ' filtering run against those fields.
        _Baseds = _ds
        MyBase.Basetable = _table
    End Sub

    Public Function NewResidentEvent() As ResidentEvent
        Return New ResidentEvent(_ds)
    End Function

    ''' <summary>
    ''' Calls the dated overload with a range from 1/1/1900 up to MaxDayDate(DateNow).
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing)
        Return DBFind(ClearRecords, Type, Value, #1/1/1900#, MaxDayDate(DateNow))
    End Function

    ''' <summary>
    ''' Conditions build up on the shared Database object and are used by DBSelectQuery, so every
    ''' Add call must come before it. The two DatePosted tests form an inclusive range. A Type with
    ''' no Case here, such as ByActionAndEntityList, searches on the date range alone.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim adp As IDbDataAdapter = GlobalSettings.Database.TableAdapters.ResidentEvents.DataAdapter

        If ClearRecords Then Clear()
        ' Resets the base class's cursor field to the first row.
        _iCurrentRow = 0

        db.AddSelectParameter("DatePosted", StartDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        db.AddSelectParameter("DatePosted", EndDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual)

        Select Case Type

            Case DBFindEnum.ByID
                db.AddSelectParameter("EventID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)

            Case DBFindEnum.All
                ' EventID > 0 with ascending order matches every stored event inside the date
                ' range, and Value is not used.
                db.AddSelectParameter("EventID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)

            Case DBFindEnum.ByEntityID
                db.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)


            Case DBFindEnum.ByAction
                db.AddSelectParameter("Action", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.ByGUIDRef
                db.AddSelectParameter("GUIDRef", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.DebtLettersByEntityList
                ' Creates OR group 1. The three Action tests that pass 1 as their last argument
                ' join it, so any of the three letter actions matches. The EntityID InList test
                ' has no group number.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("Action", ResidentEvent.Actions.SecondLetterSent, clDatabase.SearchParameter.ParamTestEnum.Equal, _
                                      clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("Action", ResidentEvent.Actions.ThirdLetterSent, clDatabase.SearchParameter.ParamTestEnum.Equal, _
                      clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("Action", ResidentEvent.Actions.MissedPaymentLetterSent, clDatabase.SearchParameter.ParamTestEnum.Equal, _
                      clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)

            ' Value is ignored here. Only events whose Action is FirstLetterSent and whose
            ' PrintingStatus is NotPrinted match.
            Case DBFindEnum.FirstDebtLettersNeedingPrinted
                db.AddSelectParameter("PrintingStatus", ResidentEvent.PrintingStatusEnum.NotPrinted, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("Action", ResidentEvent.Actions.FirstLetterSent, clDatabase.SearchParameter.ParamTestEnum.Equal)


        End Select

        db.DBSelectQuery(ClearRecords, _ds, adp)
    End Function

    ''' <summary>
    ''' Calls the two-value dated overload with a range from 1/1/1900 up to MaxDayDate(DateNow).
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object)
        Return DBFind(ClearRecords, Type, Value, Value2, #1/1/1900#, MaxDayDate(DateNow))
    End Function

    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim adp As IDbDataAdapter = GlobalSettings.Database.TableAdapters.ResidentEvents.DataAdapter

        If ClearRecords Then Clear()
        _iCurrentRow = 0

        db.AddSelectParameter("DatePosted", StartDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        db.AddSelectParameter("DatePosted", EndDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual)

        Select Case Type

            Case DBFindEnum.ByActionAndEntityList   'only gets events since the resident origianlly signed up
                ' Joins Entities on EntityID. Columns are qualified with the table name, because
                ' after the join DatePosted and EntityID alone could be ambiguous.
                db.AddJoinParameter("ResidentEvents.EntityID", "Entities.EntityID")
                ' Passthrough sends the expression text as the condition itself, comparing two
                ' joined columns rather than a column with a value.
                db.AddSelectParameter("ResidentEvents.DatePosted > Entities.DateClosed", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                db.AddSelectParameter("ResidentEvents.Action", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("ResidentEvents.EntityID", Value2, clDatabase.SearchParameter.ParamTestEnum.InList)

            Case DBFindEnum.DebtLetterReprinting    'only gets events since the resident origianlly signed up
                db.AddJoinParameter("ResidentEvents.EntityID", "Entities.EntityID")
                db.AddSelectParameter("ResidentEvents.DatePosted > Entities.DateClosed", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                ' Both Cases build the same query: Value is the Action to match and Value2 is a
                ' list of EntityIDs for InList.
                db.AddSelectParameter("ResidentEvents.Action", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("ResidentEvents.EntityID", Value2, clDatabase.SearchParameter.ParamTestEnum.InList)

        End Select

        db.DBSelectQuery(ClearRecords, _ds, adp)
    End Function

    ''' <summary>
    ''' This overload adds no date range. DatePosted must equal Value3 exactly, along with the given
    ''' EntityID and Action.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object, ByVal Value3 As Object)
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim adp As IDbDataAdapter = GlobalSettings.Database.TableAdapters.ResidentEvents.DataAdapter

        If ClearRecords Then Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByEntityIDActionAndDatePosted
                db.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("Action", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("DatePosted", Value3, clDatabase.SearchParameter.ParamTestEnum.Equal)

        End Select

        db.DBSelectQuery(ClearRecords, _ds, adp)
    End Function

    Public Function BuildResidentEventIDList() As String
        Dim ResidentEvent As ResidentEvent
        Dim strList As String

        ' Starting with -1 means an empty collection still gives "(-1)" and never "()". Events 5
        ' and 9 give "(-1,5,9)".
        strList = "(-1"
        ' For Each uses the unlocked enumerator, so only rows passing an active filter are
        ' included.
        For Each ResidentEvent In Me
            strList = strList & "," & ResidentEvent.EventID
        Next
        strList = strList & ")"

        Return strList
    End Function

    Public Function BuildEntityIDList() As String
        Dim ResidentEvent As ResidentEvent
        Dim strList As String

        ' Built the same way as the event ID list: EntityIDs 3 and 3 give "(-1,3,3)", because
        ' duplicates are kept.
        strList = "(-1"
        For Each ResidentEvent In Me
            strList = strList & "," & ResidentEvent.EntityID
        Next
        strList = strList & ")"

        Return strList
    End Function

    ''' <summary>
    ''' Searches only rows already loaded into _table. Value is joined into the Select expression as
    ''' text, so it must format as a number for EventID.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As ResidentEvent
        Dim ResidentEventRows() As clDatabase.dsResidentEvents.ResidentEventsRow
        Select Case Type
            Case FindEnum.ByID
                ResidentEventRows = CType(_table.Select("EventID = " & Value.ToString), clDatabase.dsResidentEvents.ResidentEventsRow())
        End Select
        ' GetUpperBound(0) is the count minus 1. Two matches give 1 and throw, no match gives -1
        ' and returns Nothing, and exactly one match gives 0 and wraps that row.
        If ResidentEventRows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple payment plans found with the same identifier.")
        ElseIf ResidentEventRows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New ResidentEvent(ResidentEventRows(0))
        End If
    End Function

#Region "List Implementation"

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Shadows the base Item. The index counts within the filtered rows when a filter is active and
    ''' within the whole table otherwise.
    ''' </summary>
    Public Shadows ReadOnly Property Item(ByVal index As Integer) As ResidentEvent
        Get
            If _bFilterActive = False Then
                Return New ResidentEvent(_table(index))
            Else
                Return New ResidentEvent(CType(FilteredRows(index), clDatabase.dsResidentEvents.ResidentEventsRow))
            End If
        End Get
    End Property

    Public Overrides Sub Add(ByVal value As ResidentEvent)
        ' The exact type test rejects subclasses of ResidentEvent as well as other types.
        ' AddResidentEventsRow throws if the row already belongs to a table.
        If value.GetType Is GetType(ResidentEvent) Then
            _table.AddResidentEventsRow(CType(value.DataRow, clDatabase.dsResidentEvents.ResidentEventsRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, ResidentEvent))
    End Sub

    Public Overrides Function Remove(ByVal value As ResidentEvent) As Boolean
        ' Refuses to remove while a filter is active, whatever row is passed.
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        Else
            Dim row As clDatabase.dsResidentEvents.ResidentEventsRow
            For Each row In _table.Rows
                If row.EventID = value.EventID Then
                    ' Rows.Remove detaches the row rather than marking it Deleted. Returning at
                    ' once is required, because continuing a For Each over a changed Rows
                    ' collection throws.
                    _table.Rows.Remove(row)
                    Return True
                End If
            Next
        End If
        ' Reached when no row has a matching EventID; the table is left unchanged.
        Return False
    End Function

    Public Overrides Function GetEnumerator() As IEnumerator(Of ResidentEvent)
        ' The filter and sort are passed, but unlocked mode does not use them; it follows the
        ' parent's FilteredRows instead.
        Return New ResidentEventEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of ResidentEvent)
        ' Use this version when the loop may change the table, because the rows are fixed when it
        ' is created.
        Return New ResidentEventEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

#End Region

End Class
