' Loads and holds EntityReleaseActions rows, each wrapped as a new EntityReleaseAction when read,
' together with the release-action conditions that belong to them, and turns them into parsed
' action lists. The usual order is DBFind to load actions, then LoadReleaseActionConditions to
' fetch conditions for every loaded action ID, then GenerateLANDAVELActionLists. For each action,
' that last step copies the matching conditions, asks the action for an XML node and passes the
' node to a ResidentTemplateImporter. The list and its nested enumerator share the typed dataset
' and the base class's filter state. CurrentReleaseActionConditions briefly switches off the
' condition list's filter while copying.
Option Explicit On

Imports System.Text
Imports libLockdown.GenericImport
Imports clDatabase

Public Class EntityReleaseActionList
    Inherits TableCollectionBase(Of EntityReleaseAction)

#Region "Member Variables"

    ''' <summary>
    ''' _ds owns the actions, and _table below is its EntityReleaseActions table. Lookups, adds,
    ''' removes and the enumerator all read _table.
    ''' </summary>
    Protected _ds As New dsEntityReleaseActions
    Protected _table As dsEntityReleaseActions.EntityReleaseActionsDataTable = _ds.EntityReleaseActions

#End Region

#Region "Constructors"

    Public Sub New()

        Dim col As DataColumn

        'Initialize autoincrement key values
        For Each col In _ds.Tables(0).Columns
            ' Only the first autoincrement column is changed. A seed and step of -1 make rows
            ' created in memory take keys -1, -2, -3 and so on.
            If col.AutoIncrement = True Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' Registers the dataset and table with TableCollectionBase so that inherited filtering,
        ' Count and Clear see the same rows.
        MyBase._Baseds = _ds
        MyBase.Basetable = _table

    End Sub

#End Region

#Region "Private Lists"

    ''' <summary>
    ''' Holds the conditions for the loaded actions. LoadReleaseActionConditions fills it and
    ''' CurrentReleaseActionConditions reads it.
    ''' </summary>
    Private _ReleaseActionConditions As New ReleaseActionConditionList

#End Region

#Region "Public Lists"

    Public ReadOnly Property ReleaseActionConditions As ReleaseActionConditionList
        Get
            Return _ReleaseActionConditions
        End Get
    End Property

    ''' <summary>
    ''' Builds a fresh ReleaseActionConditionList on every read, holding copies of the conditions
    ''' whose EntityReleaseActionID belongs to one of this list's actions. Example: with actions 4
    ''' and 7 enumerated, the copy filter is EntityReleaseActionID IN (-1,4,7).
    ''' </summary>
    Public ReadOnly Property CurrentReleaseActionConditions As ReleaseActionConditionList
        Get
            Dim List As New ReleaseActionConditionList
            Dim currentFilter As String = String.Empty
            Dim currentSort As String = String.Empty

            ' The condition list's filter and sort are saved and switched off so CopyInto sees
            ' every current row. They are restored afterwards, so callers find the shared list as
            ' they left it.
            _ReleaseActionConditions.GetFilterSettings(currentFilter, currentSort)
            _ReleaseActionConditions.DeactivateFilter()
            ' BuildListString enumerates this action list, so an active filter on the actions
            ' narrows which conditions are copied.
            _ReleaseActionConditions.CopyInto(List.BaseDataset, "EntityReleaseActionID IN " & BuildListString(ListEnum.EntityReleaseActionID), DataViewRowState.CurrentRows)
            _ReleaseActionConditions.ActivateFilter(currentFilter, currentSort, DataViewRowState.CurrentRows)

            Return List
        End Get
    End Property

#End Region

#Region "Database Specific Methods"

    ''' <summary>
    ''' The new action is created against _ds, so it lands in this list's dataset.
    ''' </summary>
    Public Function NewEntityReleaseAction() As EntityReleaseAction
        Return New EntityReleaseAction(_ds)
    End Function

    Public Enum DBFindEnum
        ByEntityReleaseActionID
        ActiveByEntityReleaseID
        ActiveByEntityReleaseIDList
        AllUnprocessedOrderByReleaseID
        ActiveByEntityReleaseIDListAndProcessType
    End Enum
    ''' <summary>
    ''' Each case registers search parameters on the global Database object, then DBSelectQuery runs
    ''' them against _ds through the EntityReleaseActions adapter. Each Active case and
    ''' AllUnprocessedOrderByReleaseID adds the test IsProcessed = False. ClearRecords True empties
    ''' the list first, while False merges results into what is already loaded. No return value is
    ''' assigned, so callers get Nothing.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal DBFindType As DBFindEnum, ByVal Value As Object) As Object

        Dim Database As clDatabase.Database = Globals.GlobalSettings.Database
        Dim adapter As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.EntityReleaseActions.DataAdapter
        If ClearRecords = True Then
            Me.Clear()
        End If

        _iCurrentRow = 0
        Select Case DBFindType
            Case DBFindEnum.ByEntityReleaseActionID
                Database.AddSelectParameter("EntityReleaseActionID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)

            Case DBFindEnum.ActiveByEntityReleaseID
                Database.AddSelectParameter("EntityReleaseID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Database.AddSelectParameter("IsProcessed", False, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)

            Case DBFindEnum.ActiveByEntityReleaseIDList
                ' Value must be an ID list string, such as the (-1,...) form that BuildListString
                ' returns.
                Database.AddSelectParameter("EntityReleaseID", Value, clDatabase.SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Database.AddSelectParameter("IsProcessed", False, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)

            Case DBFindEnum.AllUnprocessedOrderByReleaseID
                Database.AddSelectParameter("IsProcessed", False, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                ' NoTest with Ascending adds no condition; this parameter only sorts the results
                ' by EntityReleaseID.
                Database.AddSelectParameter("EntityReleaseID", Nothing, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

            ' ActiveByEntityReleaseIDListAndProcessType needs two values, so it lands here if
            ' called with one.
            Case Else
                Throw New Exception("Unhandled Single Parameter DBFind Query")

        End Select

        Database.DBSelectQuery(ClearRecords, _ds, adapter)

    End Function

    ''' <summary>
    ''' Two-value variant. Only ActiveByEntityReleaseIDListAndProcessType is accepted: Value1 is an
    ''' ID list, Value2 is the ProcessType to match, and only unprocessed rows are returned.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal DBFindType As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object) As Object

        Dim Database As clDatabase.Database = Globals.GlobalSettings.Database
        Dim adapter As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.EntityReleaseActions.DataAdapter
        If ClearRecords = True Then
            Me.Clear()
        End If

        _iCurrentRow = 0
        Select Case DBFindType

            Case DBFindEnum.ActiveByEntityReleaseIDListAndProcessType
                Database.AddSelectParameter("EntityReleaseID", Value1, clDatabase.SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Database.AddSelectParameter("ProcessType", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                Database.AddSelectParameter("IsProcessed", False, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)

            Case Else
                Throw New Exception("Unhandled 2 Parameter DBFind Query")

        End Select

        Database.DBSelectQuery(ClearRecords, _ds, adapter)

    End Function


#End Region

#Region "Subclasses"

    ''' <summary>
    ''' Yields EntityReleaseAction wrappers by index. Locked mode takes an array snapshot of the
    ''' matching rows at construction. Unlocked mode reads the parent's live table or FilteredRows
    ''' on each read of Current.
    ''' </summary>
    Public Class EntityReleaseActionEnumerator
        Implements IEnumerator(Of EntityReleaseAction)
        ''' <summary>
        ''' Stays at -1 until the first MoveNext, which moves to index 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As EntityReleaseActionList
        Private _Rows As DataRow()
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose

        End Sub

        Public Sub New(ByVal table As clDatabase.dsEntityReleaseActions.EntityReleaseActionsDataTable, ParentList As EntityReleaseActionList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, View As DataViewRowState)
            If IsLocked = True Then
                ' Filter, sort and row state apply only to the locked snapshot.
                _Rows = table.Select(filter, sort, View)
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public ReadOnly Property Current() As EntityReleaseAction Implements IEnumerator(Of EntityReleaseAction).Current
            Get
                If _IsLocked = True Then
                    ' A new wrapper is built on every read of Current.
                    Return New EntityReleaseAction(CType(_Rows(_iCurrentRow), clDatabase.dsEntityReleaseActions.EntityReleaseActionsRow))
                Else
                    If _ParentList.IsFilterActive = True Then
                        Return New EntityReleaseAction(CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsEntityReleaseActions.EntityReleaseActionsRow))
                    Else
                        Return New EntityReleaseAction(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked = True Then
                If _iCurrentRow > _Rows.Length - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' The unlocked bound is the parent's Count, re-read at each step, so the walk
                ' follows rows added or removed in the meantime.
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

#Region "TableCollectionBase Implementation"

    Public Enum FindEnum
        EntityReleaseActionID
        OptionTypeAndEntityReleaseID
    End Enum
    ''' <summary>
    ''' Searches loaded rows only. Returns Nothing when no row matches and throws when
    ''' GetUpperBound(0) exceeds 0, meaning two or more rows matched.
    ''' </summary>
    Public Function Find(ByVal FindType As FindEnum, ByVal Value As Object) As EntityReleaseAction
        Dim rows() As clDatabase.dsEntityReleaseActions.EntityReleaseActionsRow

        Select Case FindType

            Case FindEnum.EntityReleaseActionID
                rows = CType(Me._table.Select("EntityReleaseActionID = " & Value.ToString()), clDatabase.dsEntityReleaseActions.EntityReleaseActionsRow())

        End Select
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple objects found with the same identifier.")
        End If
        If rows.GetUpperBound(0) < 0 Then
            Return Nothing
        End If

        Return New EntityReleaseAction(rows(0))

    End Function

    ''' <summary>
    ''' Matches ActionType, quoted so Value is compared as text, together with a numeric
    ''' EntityReleaseID taken from Value2. No match, one match and several matches are handled as in
    ''' the one-value Find.
    ''' </summary>
    Public Function Find(ByVal FindType As FindEnum, ByVal Value As Object, ByVal Value2 As Object) As EntityReleaseAction
        Dim rows() As clDatabase.dsEntityReleaseActions.EntityReleaseActionsRow

        Select Case FindType

            Case FindEnum.OptionTypeAndEntityReleaseID
                rows = CType(Me._table.Select("ActionType = '" & Value.ToString() & "' And EntityReleaseID = " & Value2.ToString()), clDatabase.dsEntityReleaseActions.EntityReleaseActionsRow())

        End Select
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple objects found with the same identifier.")
        End If
        If rows.GetUpperBound(0) < 0 Then
            Return Nothing
        End If

        Return New EntityReleaseAction(rows(0))

    End Function

    Public Enum ListEnum
        EntityReleaseID
        EntityReleaseActionID
    End Enum
    ''' <summary>
    ''' Returns a parenthesised ID list led by -1 so it is never empty: no actions give (-1), and
    ''' actions 3 and 8 give (-1,3,8). The result suits IN filters and InList parameters.
    ''' </summary>
    Public Function BuildListString(ByVal ListType As ListEnum) As String

        Dim StringBuilder As New StringBuilder

        StringBuilder.Append("(-1")
        For Each EntityReleaseAction As EntityReleaseAction In Me
            StringBuilder.Append(",")
            Select Case ListType
                Case ListEnum.EntityReleaseID
                    StringBuilder.Append(EntityReleaseAction.EntityReleaseID)
                Case ListEnum.EntityReleaseActionID
                    StringBuilder.Append(EntityReleaseAction.EntityReleaseActionID)
            End Select
        Next
        StringBuilder.Append(")")

        Return StringBuilder.ToString()

    End Function

    Protected Overloads Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' With a filter active, the index counts within FilteredRows; otherwise it counts within the
    ''' whole table.
    ''' </summary>
    Public Overloads ReadOnly Property Item(ByVal index As Integer) As EntityReleaseAction
        Get
            If _bFilterActive = False Then
                Return New EntityReleaseAction(_table.Item(index))
            Else
                Return New EntityReleaseAction(FilteredRows(index))
            End If
        End Get
    End Property

    Public Overloads Overrides Sub Add(ByVal value As libLockdown.EntityReleaseAction)
        ' The type test is exact, so subclasses of EntityReleaseAction are refused.
        If value.GetType() Is GetType(EntityReleaseAction) Then
            _table.AddEntityReleaseActionsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overloads Overrides Sub Remove(ByVal value As Object)
        Me.Remove(CType(value, EntityReleaseAction))
    End Sub

    ''' <summary>
    ''' Matches by EntityReleaseActionID because wrappers are created fresh and cannot be compared
    ''' by identity. Removal is refused while a filter is active. Exit For leaves the loop
    ''' immediately after the removal, before the altered collection is enumerated again.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As libLockdown.EntityReleaseAction) As Boolean
        If _bFilterActive = True Then
            Throw New Exception("Remove attempted with filter active")
        End If
        Dim row As clDatabase.dsEntityReleaseActions.EntityReleaseActionsRow
        Dim bFound As Boolean
        For Each row In Me._table.Rows
            If row.EntityReleaseActionID = value.EntityReleaseActionID Then
                Me._table.Rows.Remove(row)
                bFound = True
                Exit For
            End If
        Next
        Return bFound
    End Function
    ''' <summary>
    ''' Live enumerator, used by For Each in this class, including by BuildListString.
    ''' </summary>
    Public Overloads Overrides Function GetEnumerator() As IEnumerator(Of EntityReleaseAction)
        Return New EntityReleaseActionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function
    ''' <summary>
    ''' Snapshot enumerator over current rows.
    ''' </summary>
    Public Overloads Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of EntityReleaseAction)
        Return New EntityReleaseActionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function
    Public Overloads Function GetLockedEnumeratorView(ByVal View As DataRowState) As System.Collections.IEnumerator
        Return New EntityReleaseActionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function
#End Region

    ''' <summary>
    ''' Replaces all loaded conditions (ClearRecords is True) with those for every action ID now in
    ''' the list. Run it after the actions are loaded; otherwise the list string is just (-1).
    ''' </summary>
    Sub LoadReleaseActionConditions()
        _ReleaseActionConditions.DBFind(True, ReleaseActionConditionList.DBFindEnum.ByEntityReleaseActionIDList, BuildListString(ListEnum.EntityReleaseActionID))
    End Sub

    ''' <summary>
    ''' For each action, gets an XML node from the action and passes it, with ImportField.Empty()
    ''' and both caller-supplied lists, to ParseActions on a new ResidentTemplateImporter.
    ''' CurrentReleaseActionConditions is rebuilt for every action and holds the conditions of all
    ''' listed actions, not only those of the current one.
    ''' </summary>
    Public Sub GenerateLANDAVELActionLists(ByRef PropertyActionsList As PropertyActionList, ByRef PostDBUpdateActionsList As ActionList)
        For Each ReleaseAction In Me
            Dim ActionXmlNode As Xml.XmlNode = ReleaseAction.GenerateLANDAVELAction(Me.CurrentReleaseActionConditions)
            Dim actionParser = New GenericImport.ResidentTemplateImporter
            actionParser.ParseActions(ActionXmlNode, ImportField.Empty(), PropertyActionsList, PostDBUpdateActionsList)
        Next

    End Sub
End Class
