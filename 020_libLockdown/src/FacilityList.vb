' Holds a typed in-memory table of facility rows and hands out Facility wrappers around them.
' DBFind empties the table and refills it through the shared global database. Unless the caller
' bypasses it, DBFind first adds a restriction to the facilities the current user or one of their
' groups may see; each case then adds its own parameters and runs the select. Find searches only
' the rows already loaded. Enumeration is either live through the list or a locked snapshot taken
' when the enumerator is created, and Remove refuses to run while a filter is active.
Imports clDatabase
Imports clDatabase.SearchParameter

Public Class FacilityList
    Inherits TableCollectionBase(Of Facility)

#Region "Declarations"
    ''' <summary>
    ''' The typed dataset and its single table, also handed to the base class fields in the
    ''' constructor so that base members work on the same rows.
    ''' </summary>
    Protected _ds As dsFacilities
    Protected _table As dsFacilities.FacilitiesDataTable
    Public Enum FindEnum
        ByFacilityID = 4
    End Enum
    Public Enum DBFindEnum
        ByFacilityID = 1
        All
        AllActive
        ByName
        ByFacilityCode
        FilterOutAlvoZaKiosk
    End Enum

#End Region

#Region "New"
    Public Sub New()
        _ds = New dsFacilities
        _table = _ds.Facilities

        'set the auto increment seed
        For Each c As DataColumn In _ds.Tables(0).Columns
            ' Only the first auto-increment column is changed; a seed and step of -1 number
            ' locally added rows -1, -2, -3 and so on, apart from the positive keys loaded from
            ' the database.
            If c.AutoIncrement Then
                c.AutoIncrementSeed = -1
                c.AutoIncrementStep = -1
                Exit For
            End If
        Next

        _Baseds = _ds
        Basetable = _table
    End Sub
#End Region

    ''' <summary>
    ''' Return a new facility object
    ''' </summary>
    Public Function NewFacility() As Facility
        Return New Facility(_ds)
    End Function

#Region "Find methods"
    ''' <summary>
    ''' Value is optional because All, AllActive and the last case do not read it. This overload
    ''' always applies the user restriction.
    ''' </summary>
    Public Function DBFind(type As DBFindEnum, Optional Value As Object = Nothing) As Object
        Return DBFind(type, Value, False)
    End Function
    Public Function DBFind(type As DBFindEnum, Value As Object, BypassUserRestriction As Boolean) As Object
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da = Globals.GlobalSettings.Database.TableAdapters.Facilities.DataAdapter

        ' Emptying the table and resetting the cursor first makes each call replace the earlier
        ' results.
        Clear()
        _iCurrentRow = 0

        ' The restriction is added only when a current user is set and the caller did not bypass
        ' it; with no current user, no restriction is added. It is added ahead of the Select Case
        ' so that it is part of whichever query runs. The clause is passed through as raw SQL, so
        ' for UserID 7 it reads AllowedUserID=0 OR AllowedUserID = 7 OR AllowedUserID IN (SELECT
        ' GroupID FROM UserGroupAssignments WHERE UserID = 7). That matches facilities open to
        ' all, to the user, or to a group the user belongs to.
        If (Globals.GlobalSettings.CurrentUser IsNot Nothing) Then
            If (Not BypassUserRestriction) Then
                db.AddSelectParameter(" AllowedUserID=0 OR AllowedUserID = " & Globals.GlobalSettings.CurrentUser.UserID & " OR AllowedUserID IN " &
                                      "(SELECT GroupID FROM UserGroupAssignments WHERE UserID = " & Globals.GlobalSettings.CurrentUser.UserID.ToString & ") ",
                                      0, ParamTestEnum.Passthrough)
            End If
        End If

        Select Case (type)
            Case DBFindEnum.ByFacilityID
                db.DBSelectQuery(True, _ds, da, "FacilityID", Value, ParamTestEnum.Equal)
            Case DBFindEnum.All
                ' All is expressed as FacilityID greater than 0.
                db.DBSelectQuery(True, _ds, da, "FacilityID", "0", ParamTestEnum.GreaterThan)
            Case DBFindEnum.AllActive
                ' Name with NoTest adds only an ascending sort on Name, not a condition; the query
                ' itself keeps IsActive = 1.
                db.AddSelectParameter("Name", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                db.DBSelectQuery(True, _ds, da, "IsActive", "1", ParamTestEnum.Equal)
            Case DBFindEnum.ByName
                db.AddSelectParameter("Name", Value, ParamTestEnum.Equal, OrderCriteriaEnum.Ascending)
                ' Without column arguments, the query runs on the parameters added just above:
                ' Name equal to Value, ordered by Name.
                db.DBSelectQuery(True, _ds, da)
            Case DBFindEnum.ByFacilityCode
                db.AddSelectParameter("FacilityCode", Value, ParamTestEnum.Equal)
                ' Selects FacilityCode equal to Value, with no sort order.
                db.DBSelectQuery(True, _ds, da)
            Case DBFindEnum.FilterOutAlvoZaKiosk
                ' The active facilities; the update service skips those without a credit card
                ' site code of their own, which the kiosk service does not know.
                db.AddSelectParameter("Name", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                ' The query here is the same as AllActive's; this method makes no site-code test.
                db.DBSelectQuery(True, _ds, da, "IsActive", "1", ParamTestEnum.Equal)
        End Select
    End Function

    Public Function Find(type As FindEnum, Value As Object) As Facility

        Dim result() As dsFacilities.FacilitiesRow

        Select Case (type)
            Case FindEnum.ByFacilityID
                ' The filter is built by concatenation, so a Value of 12 gives FacilityID = 12.
                result = _table.Select("FacilityID = " & Value)
        End Select
        ' GetUpperBound(0) is the length minus one: two or more matches give at least 1 and throw,
        ' none gives -1 and returns Nothing, and exactly one gives 0 and is wrapped.
        If result.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple kit products found with the same identifier.")
        ElseIf result.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return (New Facility(result(0)))
        End If
    End Function
#End Region

    ''' <summary>
    ''' Iterator starting at position -1, so the first MoveNext lands on row 0.
    ''' </summary>
    Public Class FacilitiesEnumerator
        Implements IEnumerator(Of Facility)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As FacilityList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub New(table As dsFacilities.FacilitiesDataTable, ParentList As FacilityList, filter As String, sort As String, IsLocked As Boolean, View As DataViewRowState)
            If IsLocked Then
                ' The locked form copies the rows matching the filter, sort and row state now, so
                ' later changes to the table do not affect it; the unlocked form ignores these
                ' arguments.
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

#Region "Enumerator Implementation"
        Public ReadOnly Property Current As Facility Implements IEnumerator(Of Facility).Current
            Get
                If _IsLocked Then
                    Return New Facility(_rows(_iCurrentRow))
                Else
                    ' The live form reads through the parent on every access, using the filtered
                    ' rows when a filter is active and the raw table otherwise.
                    If _ParentList.IsFilterActive Then
                        Return New Facility(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New Facility(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property IEnumerator_Current As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _iCurrentRow += 1

            If _IsLocked Then
                If _iCurrentRow <= _rows.Count - 1 Then Return True
            Else
                ' The live form checks the parent's Count at each step, so changes to the parent
                ' during enumeration change how far it runs.
                If _iCurrentRow <= _ParentList.Count - 1 Then Return True
            End If
            Return False
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
#End Region

    End Class

#Region "Rest of collection implementation"
    Public Overrides Sub Add(ByVal value As Facility)
        ' The exact type test rejects subclasses of Facility as well as other types.
        If value.GetType Is GetType(Facility) Then
            _table.AddFacilitiesRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Protected Overrides ReadOnly Property ChildItem(index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    Public Property Item(index As Integer) As Facility
        Get
            ' With a filter active, index counts within the filtered rows; every get returns a new
            ' wrapper.
            If Not _bFilterActive Then
                Return New Facility(_table(index))
            Else
                Return New Facility(FilteredRows(index))
            End If
        End Get
        Set(Value As Facility)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Remove(value As Object)
        Remove(CType(value, Facility))
    End Sub

    Public Overrides Function Remove(ByVal value As Facility) As Boolean
        ' The match runs over the whole table, so it is blocked while a filter is active.
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        Dim oFound As dsFacilities.FacilitiesRow

        For Each oFound In _table.Rows
            If oFound.FacilityID = value.FacilityID Then
                ' Rows.Remove takes the row out of the table outright, and Exit For leaves the
                ' loop before the changed collection is read again. With no match, the function's
                ' implicit return value stays False.
                _table.Rows.Remove(oFound)
                Remove = True
                Exit For
            End If
        Next

    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Facility)
        ' Live enumerator reading through the list.
        Return New FacilitiesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of Facility)
        ' Locked snapshot of the current rows under the present filter and sort.
        Return New FacilitiesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    Public Function GetLockedEnumeratorView(View As DataViewRowState) As System.Collections.IEnumerator
        ' The same snapshot, but with the row state chosen by the caller.
        Return New FacilitiesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function
#End Region


End Class
