' Holds a set of payment plans backed by one typed dataset, loading rows from the database by
' search criteria and handing them out as PaymentPlan objects. The DBFind overloads add select
' parameters on the shared global database object and then run DBSelectQuery into this list's
' dataset; Find searches only the rows already loaded. Item and the enumerator build a new
' PaymentPlan around a table row on every access, so all objects made for one row share its data.
' Enumeration either follows the live table and its current filter, or walks a snapshot of rows
' taken when the enumerator is created.
Imports clDatabase
Imports clDatabase.dsPaymentPlans.PaymentPlansRow

Public Class PaymentPlanList
    Inherits TableCollectionBase(Of PaymentPlan)

    Protected _ds As clDatabase.dsPaymentPlans
    Protected _table As clDatabase.dsPaymentPlans.PaymentPlansDataTable

    ''' <summary>
    ''' Resident events for the loaded plans; created in the constructor and recreated by
    ''' LoadEventList only when it is Nothing.
    ''' </summary>
    Private _Events As ResidentEventList

#Region "Constructor"

    ''' <summary>
    ''' Gives the first auto-increment column found a seed and step of -1, so rows added before
    ''' saving get IDs -1, -2, -3 and so on, keeping unsaved rows' IDs negative. Exit For stops
    ''' after that first column.
    ''' </summary>
    Public Sub New()
        Dim col As DataColumn

        _ds = New clDatabase.dsPaymentPlans
        _table = _ds.PaymentPlans

        _Events = New ResidentEventList

        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement = True Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        _Baseds = _ds
        Basetable = _table
    End Sub

#End Region

#Region "Methods"
    Public ReadOnly Property Events() As ResidentEventList
        Get
            Return _Events
        End Get
    End Property

    ''' <summary>
    ''' NewData has already added the new plan's row to this list's table, so the plan must not also
    ''' be passed to Add.
    ''' </summary>
    Public Function NewPaymentPlan() As PaymentPlan

        Return New PaymentPlan(_ds)

    End Function

    Public Enum DBFindEnum
        ByID = 1
        All = 2
        ByEntityID = 3
        AllActive = 4
        AllActiveByEntityID = 5
        AllActiveAndConfirmed = 6
        ActiveAndConfirmedByPayDate = 7
        ConfirmedByEntityIDList = 8
        ByGUIDRef = 9
        ActiveAndConfirmedByEntityAndPayDate = 10
        InactiveByEntityIDList = 11
    End Enum

    ''' <summary>
    ''' With ClearRecords the list is emptied first and the same flag is passed to DBSelectQuery.
    ''' Each overload handles only its own find types; any other type reaches the query with no
    ''' parameters added here.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, _
            ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing)
        Dim db As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.PaymentPlan.DataAdapter

        If ClearRecords = True Then Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByID
                db.AddSelectParameter("PaymentPlanID", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.All
                ' PaymentPlanID >= 0 is a condition any plan with a non-negative ID meets, used as
                ' the sole criterion to return all rows.
                db.AddSelectParameter("PaymentPlanID", 0, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
            Case DBFindEnum.AllActive
                db.AddSelectParameter("PaymentPlanID", 0, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                db.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
            Case DBFindEnum.ByEntityID
                db.AddSelectParameter("EntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
            Case DBFindEnum.AllActiveByEntityID
                db.AddSelectParameter("EntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                db.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
            Case DBFindEnum.AllActiveAndConfirmed
                db.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                db.AddSelectParameter("IsConfirmed", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
            Case DBFindEnum.ActiveAndConfirmedByPayDate
                db.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                db.AddSelectParameter("IsConfirmed", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                ' Active, confirmed plans whose NextDueDate is on or before the given date, that
                ' is, due or overdue by then.
                db.AddSelectParameter("NextDueDate", Value, SearchParameter.ParamTestEnum.LessThanOrEqual, SearchParameter.OrderCriteriaEnum.None)
            Case DBFindEnum.ConfirmedByEntityIDList
                db.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                db.AddSelectParameter("IsConfirmed", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                ' Value is used with the InList test, so it is a list such as the '(-1,5,9)' text
                ' BuildEntityIDList produces. Only active plans match, as well as confirmed ones.
                db.AddSelectParameter("EntityID", Value, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None)
            Case DBFindEnum.ByGUIDRef
                db.AddSelectParameter("GUIDRef", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
        End Select

        db.DBSelectQuery(ClearRecords, _ds, da)
        If _Events IsNot Nothing Then LoadEventList()

    End Function

    ''' <summary>
    ''' Handles only ActiveAndConfirmedByEntityAndPayDate, with Value1 as the entity and Value2 as
    ''' the latest NextDueDate to include.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, _
            ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object)
        Dim db As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.PaymentPlan.DataAdapter

        If ClearRecords = True Then Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ActiveAndConfirmedByEntityAndPayDate
                db.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                db.AddSelectParameter("IsConfirmed", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                db.AddSelectParameter("EntityID", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                db.AddSelectParameter("NextDueDate", Value2, SearchParameter.ParamTestEnum.LessThanOrEqual, SearchParameter.OrderCriteriaEnum.None)
        End Select

        db.DBSelectQuery(ClearRecords, _ds, da)
        If _Events IsNot Nothing Then LoadEventList()

    End Function

    ''' <summary>
    ''' Handles only InactiveByEntityIDList: inactive, confirmed plans of the listed entities posted
    ''' within a date window. The join to Entities makes each entity's DateClosed available to the
    ''' passthrough condition.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, _
            ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object)
        Dim db As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.PaymentPlan.DataAdapter

        If ClearRecords = True Then Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.InactiveByEntityIDList
                db.AddJoinParameter("PaymentPlans.EntityID", "Entities.EntityID")
                db.AddSelectParameter("PaymentPlans.EntityID", Value1, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None)
                ' A non-date Value2 equal to 0 selects the passthrough text, which starts the
                ' window at each entity's own DateClosed; otherwise Value2 is the start date.
                ' Value3 bounds the end in both cases.
                If Not TypeOf Value2 Is Date AndAlso Value2 = 0 Then
                    db.AddSelectParameter("DatePosted >= Entities.DateClosed", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None)
                Else
                    db.AddSelectParameter("DatePosted", Value2, SearchParameter.ParamTestEnum.GreaterThanOrEqual, SearchParameter.OrderCriteriaEnum.None)
                End If

                db.AddSelectParameter("DatePosted", Value3, SearchParameter.ParamTestEnum.LessThanOrEqual, SearchParameter.OrderCriteriaEnum.None)
                db.AddSelectParameter("PaymentPlans.IsActive", False, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                db.AddSelectParameter("IsConfirmed", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
        End Select

        db.DBSelectQuery(ClearRecords, _ds, da)
        If _Events IsNot Nothing Then LoadEventList()

    End Function

    Public Sub LoadEventList()
        If _Events Is Nothing Then _Events = New ResidentEventList
    End Sub

    ''' <summary>
    ''' Starting with -1 means the text is never an empty list: no plans gives '(-1)', while plans
    ''' 12 and 15 give '(-1,12,15)'.
    ''' </summary>
    Public Function BuildPaymentPlanIDList() As String

        Dim sList As String = "(-1"
        For Each plan As PaymentPlan In Me
            sList += "," & plan.PaymentPlanID
        Next
        sList += ")"
        Return sList

    End Function

    ''' <summary>
    ''' Same format as BuildPaymentPlanIDList; an entity with several loaded plans appears once per
    ''' plan, e.g. '(-1,7,7)'.
    ''' </summary>
    Public Function BuildEntityIDList() As String

        Dim sList As String = "(-1"
        For Each plan As PaymentPlan In Me
            sList += "," & plan.EntityID
        Next
        sList += ")"
        Return sList

    End Function

    Public Enum FindEnum
        ByID = 1
        ByEntityID = 2
    End Enum

    ''' <summary>
    ''' Searches only rows already in the table, not the database. Two or more matches throw, none
    ''' returns Nothing, and one is wrapped in a new PaymentPlan. ByEntityID therefore throws
    ''' whenever an entity has more than one loaded plan.
    ''' </summary>
    Public Overloads Function Find(ByVal Type As FindEnum, ByVal Value As Object) As PaymentPlan
        Dim FoundRows() As clDatabase.dsPaymentPlans.PaymentPlansRow

        Select Case Type
            Case FindEnum.ByID
                FoundRows = _table.Select("PaymentPlanID = " & Value.ToString)
            Case FindEnum.ByEntityID
                FoundRows = _table.Select("EntityID = " & Value.ToString)
        End Select

        If FoundRows.GetUpperBound(0) > 0 Then Throw New Exception("Multiple payment plans found with the same identifier.")
        If FoundRows.GetUpperBound(0) < 0 Then Return Nothing Else Return New PaymentPlan(FoundRows(0))
    End Function

#End Region

#Region "Indexers"

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Without a filter the index counts table rows directly; with one it counts within
    ''' FilteredRows. A new PaymentPlan is built on every call.
    ''' </summary>
    Public Overloads ReadOnly Property Item(ByVal index As Integer) As PaymentPlan
        Get
            Dim row As clDatabase.dsPaymentPlans.PaymentPlansRow
            If _bFilterActive = False Then
                row = _table(index)
                Return New PaymentPlan(row)
            Else
                Dim rows = FilteredRows
                row = rows(index)
                Item = New PaymentPlan(row)
                rows(index) = row
            End If

        End Get
    End Property

#End Region

#Region "List Functions"

    ''' <summary>
    ''' Only exact PaymentPlan instances pass the GetType test, so a subclass is rejected. ADO.NET
    ''' refuses a row that already belongs to a table, so this fits a plan whose row is in none yet.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As PaymentPlan)
        If value.GetType Is GetType(PaymentPlan) Then
            _table.AddPaymentPlansRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, PaymentPlan))
    End Sub

    ''' <summary>
    ''' Refuses to run while a filter is active. Matches by PaymentPlanID and takes the row out of
    ''' the table rather than marking it deleted; returns False when no row matches.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As PaymentPlan) As Boolean

        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        For Each row As clDatabase.dsPaymentPlans.PaymentPlansRow In _table.Rows
            If row.PaymentPlanID = value.PaymentPlanID Then
                ' Leaving the loop right after removing is needed, since continuing a For Each
                ' over the changed Rows collection would throw.
                _table.Rows.Remove(row)
                Remove = True
                Exit For
            End If
        Next
    End Function

#End Region

#Region "IEnumerable support"

    ''' <summary>
    ''' The live enumerator reads the list as it stands at each step; the filter and sort arguments
    ''' are used only by the locked form.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of PaymentPlan)
        Return New PaymentPlanEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    ''' <summary>
    ''' Walks a snapshot of the rows matching the current filter and sort, taken once, so rows added
    ''' or removed later do not shift the walk.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of PaymentPlan)
        Return New PaymentPlanEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Public Class PaymentPlanEnumerator
        Implements System.Collections.Generic.IEnumerator(Of PaymentPlan)

        ''' <summary>
        ''' Starts at -1 so the first MoveNext moves to index 0 before Current is read; Reset
        ''' returns here.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As PaymentPlanList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Sub New(ByVal table As clDatabase.dsPaymentPlans.PaymentPlansDataTable, _
                       ByVal ParentList As PaymentPlanList, _
                       ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If

            _ParentList = ParentList
        End Sub
        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As PaymentPlan Implements System.Collections.Generic.IEnumerator(Of PaymentPlan).Current
            Get
                ' In locked mode Current reads the snapshot; otherwise it re-reads the parent on
                ' each access, using FilteredRows when a filter is active.
                If _IsLocked Then
                    Dim row = _rows(_iCurrentRow)
                    Current = New PaymentPlan(row)
                    _rows(_iCurrentRow) = row
                    Return Current
                Else
                    If _ParentList.IsFilterActive Then
                        Dim rows = _ParentList.FilteredRows
                        Dim row = rows(_iCurrentRow)
                        Current = New PaymentPlan(row)
                        rows(_iCurrentRow) = row
                        Return Current
                    Else
                        Dim row = _ParentList._table(_iCurrentRow)
                        Current = New PaymentPlan(row)
                        Return Current
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' Advances first, then checks the bound: the snapshot's count when locked, the parent's
        ''' Count otherwise. With 3 rows, calls return True three times, then False at index 3.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked = True Then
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
            _iCurrentRow = -1
        End Sub

    End Class

#End Region

End Class
