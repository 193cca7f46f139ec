' Wraps a typed ADO.NET deduction-rule table as a collection of DeductionRule objects, each built
' fresh from a row whenever it is read. Rows reach the list's own dataset in two ways: through
' DBFind1 and DBFind2, which add select parameters to the shared Globals database and then run one
' select query, or through NewDeductionRule and Add. Reads by index and by enumeration follow the
' base class's filter state, while Remove refuses to run under a filter. ProcessDeductionRules
' uses the rules registered through OverrideRulePriority to replace rows with the same
' DeductionRuleID, then restores the saved filter with priority ordering.
Imports System.ComponentModel
Imports libLockdown.PayrollSettings

Public Class DeductionRuleList
    Inherits TableCollectionBase(Of DeductionRule)
#Region "Declarations"
    ''' <summary>
    ''' Each list instance owns a separate dataset, so rules added to one list's table never appear
    ''' in another's; ProcessDeductionRules relies on this for its temporary list.
    ''' </summary>
    Protected _ds As New clDatabase.dsDeductionRules
    Protected _table As clDatabase.dsDeductionRules.DeductionRulesDataTable = _ds.DeductionRules
    ''' <summary>
    ''' Maps a DeductionRuleID to the rule that replaces the list's rule of that ID when
    ''' ProcessDeductionRules runs.
    ''' </summary>
    Private _OverrideRuleHash As New Hashtable
#End Region
#Region "Accessors"
    Public Property OverrideRuleHash As Hashtable
        Get
            Return _OverrideRuleHash
        End Get
        Set(value As Hashtable)
            _OverrideRuleHash = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a new ArrayList on every read, so a caller that changes the returned list affects no
    ''' other caller; it holds only the fixed-amount-on-interval type.
    ''' </summary>
    Public Shared ReadOnly Property IntervalRuleTypes() As ArrayList
        Get
            Dim arReturn As New ArrayList
            With arReturn
                .Add(DeductionRule.WRDeductionRuleEnum.Fixed_Amount_On_Interval)
            End With
            Return arReturn
        End Get
    End Property
    ''' <summary>
    ''' Same pattern as IntervalRuleTypes, here listing only the percentage-with-minimum type.
    ''' </summary>
    Public Shared ReadOnly Property MinimumRuleTypes() As ArrayList
        Get
            Dim arReturn As New ArrayList
            With arReturn
                .Add(DeductionRule.WRDeductionRuleEnum.Percentage_With_Minimum)
            End With
            Return arReturn
        End Get
    End Property
#End Region
#Region "Constructor"
    ''' <summary>
    ''' Gives the first auto-increment column of the dataset's first table a seed and step of -1, so
    ''' rows created locally get keys -1, -2, -3 and so on; the loop stops after that one column.
    ''' </summary>
    Public Sub New()
        Dim cl As DataColumn
        For Each cl In _ds.Tables(0).Columns
            If cl.AutoIncrement Then
                cl.AutoIncrementSeed = -1
                cl.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' The base class is pointed at this list's dataset and table, so its filtering and
        ' counting work on the same rows.
        _Baseds = _ds
        Basetable = _table
    End Sub
#End Region
#Region "Public Interface"
    Public Function NewDeductionRule() As DeductionRule
        Return New DeductionRule(_ds)
    End Function
    ''' <summary>
    ''' Creates a rule in this list's dataset from an existing rule; ProcessDeductionRules uses it
    ''' both to copy override rules into a temporary list and to copy them back.
    ''' </summary>
    Public Function NewDeductionRule(ByVal SourceRule As DeductionRule) As DeductionRule
        Return New DeductionRule(_ds, SourceRule)
    End Function
    ''' <summary>
    ''' Adds search conditions for the chosen FindType to the shared database object, then loads
    ''' matching rows into this list's dataset through the deduction-rule adapter. ClearRecords is
    ''' passed straight to DBSelectQuery. For AllActive and AllInactive, value is the facility ID
    ''' and the deleted flag is fixed to False.
    ''' </summary>
    Public Overloads Function DBFind1(ByVal ClearRecords As Boolean, ByVal FindType As DBFind1Enum, ByVal value As Object) As Object
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.DeductionRules.DataAdapter
        Select Case FindType
            Case DBFind1Enum.ByDeductionRuleID
                db.AddSelectParameter("DeductionRuleID", value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFind1Enum.ByDeductionRuleIDList
                db.AddSelectParameter("DeductionRuleID", value, clDatabase.SearchParameter.ParamTestEnum.InList, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFind1Enum.ByGUIDReference
                db.AddSelectParameter("GUIDReference", value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFind1Enum.AllInactive
                db.AddSelectParameter("IsActive", False, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsDeleted", False, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("FacilityID", value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFind1Enum.AllActive
                db.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsDeleted", False, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("FacilityID", value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
        End Select
        ' The select query must come after every AddSelectParameter call for this search, because
        ' the conditions are gathered on the shared database object before it runs.
        db.DBSelectQuery(ClearRecords, _ds, da)
    End Function
    ''' <summary>
    ''' In two-value searches, value1 is always the IsDeleted flag and value2 the facility ID; the
    ''' inactive variant also requires IsActive to be False.
    ''' </summary>
    Public Overloads Function DBFind2(ByVal ClearRecords As Boolean, ByVal FindType As DBFind2Enum, ByVal value1 As Object, value2 As Object) As Object
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.DeductionRules.DataAdapter
        Select Case FindType
            Case DBFind2Enum.ByDeletedStatus
                db.AddSelectParameter("IsDeleted", value1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("FacilityID", value2, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFind2Enum.ByDeletedStatusInactive
                db.AddSelectParameter("IsDeleted", value1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("FacilityID", value2, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsActive", False, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFind2Enum.IsOverridablePlusDeletedForFacility
                ' Overridable rules of the facility in value2 whose deleted flag equals value1.
                db.AddSelectParameter("IsOverrideable", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsDeleted", value1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("FacilityID", value2, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
        End Select
        db.DBSelectQuery(ClearRecords, _ds, da)
    End Function
    ''' <summary>
    ''' Looks only in rows already loaded into the local table, not in the database, and ignores any
    ''' active filter. GetUpperBound(0) is the row count minus one: below 0 returns Nothing, 0 is
    ''' exactly one row, and above 0 throws.
    ''' </summary>
    Public Overloads Function Find(ByVal FindType As FindEnum, ByVal Value As Object) As DeductionRule
        Dim Rows() As clDatabase.dsDeductionRules.DeductionRulesRow
        Select Case FindType
            Case FindEnum.ByDeductionRuleID
                ' The ID is placed into the expression unquoted, so Value must render as a number.
                Rows = _table.Select("DeductionRuleID = " & Value.ToString)
            Case FindEnum.ByGUIDReference
                ' Single quotes inside the GUID text are doubled so the DataTable filter
                ' expression stays a valid string literal.
                Rows = _table.Select("GUIDReference = '" & Value.ToString.Replace("'", "''") & "'")
        End Select
        If Rows.GetUpperBound(0) > 0 Then Throw New Exception("Multiple deduction rules found with the same identifier.")
        If Rows.GetUpperBound(0) < 0 Then Return Nothing
        Return New DeductionRule(Rows(0))
    End Function

    Public Function BuildList(ListType As BuildListEnum) As String
        Return BuildList(ListType, Nothing)
    End Function
    Public Function BuildList(ListType As BuildListEnum, IgnoreValue As Object) As String
        Return BuildList(ListType, IgnoreValue, Nothing)
    End Function
    ''' <summary>
    ''' Produces a parenthesised, comma-separated ID list in the form of a SQL IN list. The leading
    ''' -1 keeps the list non-empty when nothing is enumerated. Example: rules 5, 7 and 9 with
    ''' IgnoreValue 7 and AddValue 12 give (-1,5,9,12). Enumeration follows the current filter, so
    ''' only visible rules are listed.
    ''' </summary>
    Public Function BuildList(ListType As BuildListEnum, IgnoreValue As Object, AddValue As Object) As String
        Dim sb As New Text.StringBuilder
        sb.Append("(-1")
        Dim d As DeductionRule
        Using en As IEnumerator(Of DeductionRule) = GetEnumerator()
            Do While en.MoveNext
                d = en.Current
                Dim sbAdd As New Text.StringBuilder
                Dim IgnoreRecord As Boolean = False
                sbAdd.Append(",")
                Select Case ListType
                    Case BuildListEnum.ByDeductionRuleID
                        sbAdd.Append(d.DeductionRuleID)
                        If IgnoreValue IsNot Nothing AndAlso CInt(IgnoreValue) = d.DeductionRuleID Then
                            IgnoreRecord = True
                        End If
                End Select
                ' The separator and the ID are built per record and dropped together when the
                ' record is ignored, so no doubled comma appears.
                If Not IgnoreRecord Then sb.Append(sbAdd.ToString)
            Loop
        End Using
        If AddValue IsNot Nothing Then
            Select Case ListType
                Case BuildListEnum.ByDeductionRuleID
                    sb.Append(",")
                    sb.Append(CInt(AddValue))
            End Select
        End If
        sb.Append(")")
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Keys the hash by the overriding rule's own DeductionRuleID, so the override only takes
    ''' effect on a list rule carrying that same ID; registering again for an ID replaces the
    ''' earlier rule.
    ''' </summary>
    Public Sub OverrideRulePriority(OverridenRule As DeductionRule)
        If _OverrideRuleHash.Contains(OverridenRule.DeductionRuleID) Then
            _OverrideRuleHash.Item(OverridenRule.DeductionRuleID) = OverridenRule
        Else
            _OverrideRuleHash.Add(OverridenRule.DeductionRuleID, OverridenRule)
        End If

    End Sub
    Public Sub ClearOverridePriorities()
        _OverrideRuleHash.Clear()
    End Sub
    ''' <summary>
    ''' Replaces every list rule that has a registered override with a copy of the override rule,
    ''' whose comment records the old and new amounts. The filter is switched off first so the loop
    ''' sees all rows and so Remove, which throws under an active filter, can run. Replacements are
    ''' gathered in a separate list and applied only after the walk over Me ends, so no rows are
    ''' removed while they are being enumerated.
    ''' </summary>
    Public Sub ProcessDeductionRules()
        Dim sCurrentFilter As String
        Dim sCurrentSort As String = ""
        GetFilterSettings(sCurrentFilter, sCurrentSort)
        DeactivateFilter()
        Dim NewDeductionRules As New DeductionRuleList
        For Each dr As DeductionRule In Me
            If _OverrideRuleHash.Contains(dr.DeductionRuleID) Then
                Dim OrigDeductionRule As DeductionRule = _OverrideRuleHash(dr.DeductionRuleID)
                ' The original rule's values are captured before dr is reassigned to the copy,
                ' because they feed the "from" part of the comment.
                Dim OrigType As DeductionRule.WRDeductionRuleEnum = dr.DeductionRuleType
                Dim OrigRuleAmount As Integer = dr.RuleAmount
                Dim OrigRuleMinimum As Integer = dr.RuleMinimum
                Dim OrigIntervalLength As Integer = dr.IntervalLength
                Dim OrigIntervalType As IDeductionRule.IntervalTypeEnum = dr.IntervalType
                Dim OrigComment As String = dr.DefaultComment

                dr = NewDeductionRules.NewDeductionRule(OrigDeductionRule)
                Dim CommentString As String = String.Empty
                If OrigComment.Trim.Length > 0 Then
                    ' Example: comment Weekly becomes Weekly, a line break, then "Overridden to"
                    ' with the new DisplayAmount, "from" and the old amount; when the comment is
                    ' blank, the rule name leads instead.
                    CommentString = OrigComment & vbCrLf & "Overridden to " & dr.DisplayAmount & " from " & DeductionRule.OrigDisplayAmount(OrigType, OrigRuleAmount, OrigRuleMinimum, OrigIntervalLength, OrigIntervalType)
                Else
                    CommentString = dr.Name & vbCrLf & "Overridden to " & dr.DisplayAmount & " from " & DeductionRule.OrigDisplayAmount(OrigType, OrigRuleAmount, OrigRuleMinimum, OrigIntervalLength, OrigIntervalType)
                End If
                ' Text is cut to its first 2000 characters before it is stored in DefaultComment.
                If CommentString.Length > 2000 Then CommentString = CommentString.Substring(0, 2000)
                dr.DefaultComment = CommentString
            End If
        Next
        For Each j As DeductionRule In NewDeductionRules
            ' Finding by j's ID assumes the copy kept the overridden rule's DeductionRuleID; the
            ' old row is removed and a further copy of j is created in this list's dataset.
            Me.Remove(Me.Find(FindEnum.ByDeductionRuleID, j.DeductionRuleID))
            Me.NewDeductionRule(j)
        Next
        ' The saved filter is restored, but the sort is set to PriorityIndex ascending; the sort
        ' captured at the start is not reapplied.
        ActivateFilter(sCurrentFilter, "PriorityIndex ASC", DataViewRowState.CurrentRows)
    End Sub
#End Region
#Region "Collection OVERRIDES"
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' Wraps the row at index in a new DeductionRule, taking it from the table when no filter is
    ''' active and from FilteredRows otherwise, so the same index can mean different rows depending
    ''' on filter state.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As DeductionRule
        Get
            If _bFilterActive = False Then
                Dim row As clDatabase.dsDeductionRules.DeductionRulesRow = _table(index)
                Return New DeductionRule(row)

            Else
                Dim obj As New DeductionRule(FilteredRows(index))
                Return obj
            End If
        End Get
        Set(ByVal Value As DeductionRule)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property
    Overrides Sub Add(ByVal value As DeductionRule)
        Dim obj As New DeductionRule
        ' Requires the exact DeductionRule type, so a derived type is rejected as well; the
        ' value's existing DataRow is added to this table.
        If value.GetType Is obj.GetType Then
            Dim row As clDatabase.dsDeductionRules.DeductionRulesRow = value.DataRow
            _table.AddDeductionRulesRow(row)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub
    Overrides Sub Remove(ByVal value As Object)
        Remove(DirectCast(value, DeductionRule))
    End Sub
    ''' <summary>
    ''' Removes the first row with a matching DeductionRuleID and returns False when none matches.
    ''' Returning right after the removal keeps the For Each from continuing over the changed
    ''' collection. Rows.Remove detaches the row outright rather than marking it Deleted.
    ''' </summary>
    Overrides Function Remove(ByVal value As DeductionRule) As Boolean
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        Dim row As clDatabase.dsDeductionRules.DeductionRulesRow
        For Each row In _table.Rows
            If row.DeductionRuleID = value.DeductionRuleID Then
                _table.Rows.Remove(row)
                Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' Live enumerator: the filter and sort are passed in but used only in locked mode, so this one
    ''' reads through the list's current state on each step.
    ''' </summary>
    Overrides Function GetEnumerator() As IEnumerator(Of DeductionRule)
        Return New DeductionRuleEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function
    ''' <summary>
    ''' Locked enumerator: takes a snapshot of the filtered and sorted current rows when it is
    ''' created, so later table changes do not alter what it returns.
    ''' </summary>
    Overrides Function GetLockedEnumerator() As IEnumerator(Of DeductionRule)
        Return New DeductionRuleEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function
    ''' <summary>
    ''' Walks rows by a zero-based index that starts at -1, so MoveNext must be called before the
    ''' first read of Current.
    ''' </summary>
    Class DeductionRuleEnumerator
        Implements IEnumerator(Of DeductionRule)
        Private _iCurrentRow As Integer = -1
        Private _ParentList As DeductionRuleList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean
        Public Sub Dispose() Implements IDisposable.Dispose

        End Sub
        Sub New(ByVal table As clDatabase.dsDeductionRules.DeductionRulesDataTable, _
         ByVal ParentList As DeductionRuleList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Private ReadOnly Property _Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property
        Overloads Overridable ReadOnly Property Current() As DeductionRule Implements IEnumerator(Of DeductionRule).Current
            Get
                If _IsLocked Then
                    Dim crFiltered As clDatabase.dsDeductionRules.DeductionRulesRow
                    crFiltered = _rows(_iCurrentRow)
                    Dim dr As DeductionRule = New DeductionRule(crFiltered)
                    _rows(_iCurrentRow) = crFiltered
                    Return dr
                Else
                    If _ParentList.IsFilterActive Then
                        ' Filter is active, so the current row index is into the filtered 
                        ' row list, not the table row list.
                        Dim crFiltered As clDatabase.dsDeductionRules.DeductionRulesRow
                        crFiltered = _ParentList.FilteredRows(_iCurrentRow)
                        Dim dr As DeductionRule = New DeductionRule(crFiltered)
                        _ParentList.FilteredRows(_iCurrentRow) = crFiltered
                        Return dr
                    Else
                        Dim cr As clDatabase.dsDeductionRules.DeductionRulesRow
                        cr = _ParentList._table.Rows(_iCurrentRow)
                        Dim dr As DeductionRule = New DeductionRule(cr)
                        Return dr
                    End If
                End If
            End Get
        End Property
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False
                Return True
            Else
                ' In live mode the bound is re-read from the list on each step, so rows added or
                ' removed during enumeration change where it stops.
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
                Return True
            End If

        End Function
        ''' <summary>
        ''' Returns to the position before the first row; a locked enumerator keeps its original
        ''' snapshot.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class
#End Region
#Region "Enumerations"
    ''' <summary>
    ''' Local lookups used by Find; DBFind1Enum and DBFind2Enum select database searches instead.
    ''' </summary>
    Enum FindEnum
        ByDeductionRuleID
        ByGUIDReference
    End Enum
    Enum DBFind1Enum
        ByDeductionRuleID
        ByDeductionRuleIDList
        ByGUIDReference
        AllActive
        AllInactive
    End Enum
    Enum DBFind2Enum
        ByDeletedStatus
        ByDeletedStatusInactive
        IsOverridablePlusDeletedForFacility
    End Enum
    Enum BuildListEnum
        ByDeductionRuleID
    End Enum
#End Region
End Class
