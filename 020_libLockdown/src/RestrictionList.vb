' Holds restriction rows in a typed dataset, fills it from the shared database by building select
' conditions, and hands the rows out as Restriction objects. The dbfind overloads optionally clear
' the list, stage parameters on GlobalSettings.Database and then run DBSelectQuery into _ds, so
' parameters must be added before the query call in each branch. Find reads only rows already
' loaded. OrdersToBePosted narrows a caller's list to the restrictions scheduled for today and
' decides whether posting should run. Item and the nested enumerator walk the live table, the base
' filter's rows or a snapshot taken when the enumerator is created.
Option Explicit On

Imports clDatabase
Imports clDatabase.Database
Imports System.Collections.Generic
Imports libLockdown.libGlobals.Globals

''' <summary>
''' Typed collection of restrictions over dsRestrictions; the base class receives the same dataset
''' and table in the constructor, so base members and this class act on one table.
''' </summary>
Public Class RestrictionList
    Inherits TableCollectionBase(Of Restriction)

    ''' <summary>
    ''' Dataset owned by this list; dbfind fills it, and NewRestriction hands it to new Restriction
    ''' objects.
    ''' </summary>
    Protected _ds As clDatabase.dsRestrictions
    ''' <summary>
    ''' Shortcut to the Restrictions table of _ds, read by Find, Item, Add, Remove and the
    ''' enumerators.
    ''' </summary>
    Protected _table As clDatabase.dsRestrictions.RestrictionsDataTable

    Sub New()
        _ds = New clDatabase.dsRestrictions
        _table = _ds.Restrictions
        ' Only the first auto-increment column of the first table is changed, because of the Exit
        ' For; with seed -1 and step -1, rows created locally get IDs -1, -2, -3 and so on, which
        ' stay apart from the IDs above zero that the All query loads.
        For Each col As DataColumn In _ds.Tables(0).Columns
            If (col.AutoIncrement) Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' Gives the base class the same dataset and table, so its Clear, Count and filter work on
        ' the rows this class loads.
        Me._Baseds = _ds
        Me.Basetable = _table
    End Sub

    ''' <summary>
    ''' The new Restriction is given this list's dataset rather than an existing row.
    ''' </summary>
    Function NewRestriction() As Restriction
        Return New Restriction(_ds)
    End Function
    ''' <summary>
    ''' The values are set explicitly and don't follow declaration order, so changing one changes
    ''' what any stored or passed number selects.
    ''' </summary>
    Enum DBFindEnum
        ByID = 1
        ByIDList = 11
        All = 2
        AllActive = 3
        AllActiveForFacility = 18
        ByName = 4
        WithCustomerIDAssigned = 5
        AllPostingRestrictions = 6
        AllPostingRestrictionsForFacility = 16
        AllWithPriorityLvl = 23
        AllWithPriorityLvlIncludeSpecifiedID = 24
        ActiveWithBankAccountIDSpecified = 7
        AllNoCommunicationRestrictions = 8
        ActiveNoWebPack = 20
        AllNoMoneyReceiptRestrictions = 9
        AllAndInactiveNoMoneyReceiptRestrictions = 10
        AllActiveManualAssign = 12
        AllPostOnlyItemsWithin = 13
        ActivePostingRestrictionsByDay = 14
        ActivePostingRestrictionsByDayForFacility = 17
        AllTransactionalRestriction = 15
        ActiveWithPriorityLvl = 21
        ActiveWithPriorityLvlIncludeSpecifiedID = 22
        ActiveByIDList = 19
        DBFindNonCrimAndWorkRelease = 25
    End Enum
    ''' <summary>
    ''' Always clears the list first, then forwards to the three-argument overload; Value defaults
    ''' to Nothing for types that need no value.
    ''' </summary>
    Function dbfind(ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing) As Object
        dbfind(True, Type, Value)
    End Function

    ''' <summary>
    ''' ClearRecords both empties this list (resetting the current row to 0) and is passed on to
    ''' DBSelectQuery. A type not listed here, such as ActivePostingRestrictionsByDayForFacility,
    ''' runs no query and at most clears.
    ''' </summary>
    Function dbfind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        ' Parameters added through AddSelectParameter and AddSelectGroup collect on this shared
        ' object until DBSelectQuery runs, which is why each branch adds all its conditions and
        ' then queries.
        Dim DB As Database = GlobalSettings.Database
        Dim DBAdapter As System.Data.IDbDataAdapter
        DBAdapter = GlobalSettings.Database.TableAdapters.Restrictions.DataAdapter
        If (ClearRecords) Then
            Me.Clear()
            Me._iCurrentRow = 0
        End If
        Select Case Type
            Case DBFindEnum.ByID
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter, "RestrictionID", Value)
            Case DBFindEnum.ByIDList
                ' Value is handed over as the list for the InList test on RestrictionID.
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter, "RestrictionID", Value, SearchParameter.ParamTestEnum.InList)
            Case DBFindEnum.ActiveByIDList
                ' Same ID-list test as ByIDList, but staged together with an IsActive = 1
                ' condition instead of using the one-column overload.
                DB.AddSelectParameter("IsActive", "1")
                DB.AddSelectParameter("RestrictionID", Value, SearchParameter.ParamTestEnum.InList)
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.All
                ' A RestrictionID above zero is used as the test for every row, so rows with ID 0
                ' or below are not returned.
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter, "RestrictionID", "0", SearchParameter.ParamTestEnum.GreaterThan)
            Case DBFindEnum.AllActive
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter, "IsActive", "1")
            Case DBFindEnum.DBFindNonCrimAndWorkRelease
                ' The work release debit card billing may use any active restriction (no column
                ' marks the non-criminal or work release ones), by name.
                DB.AddSelectParameter("IsActive", "1")
                ' NoTest adds no condition on Name; the parameter only sorts the result by name
                ' ascending, and Value is ignored.
                DB.AddSelectParameter("Name", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, Order:=SearchParameter.OrderCriteriaEnum.Ascending)
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.AllActiveForFacility
                DB.AddSelectParameter("IsActive", "1")
                ' Only rows for this exact FacilityID are returned; compare
                ' AllPostingRestrictionsForFacility, which also takes FacilityID 0.
                DB.AddSelectParameter("FacilityID", Value)
                DB.AddSelectParameter("Name", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, Order:=SearchParameter.OrderCriteriaEnum.Ascending)
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.ByName
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter, "Name", Value)
            Case DBFindEnum.WithCustomerIDAssigned
                ' Value is ignored; any row whose CustomerSiteID is above zero matches.
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter, "CustomerSiteID", "0", SearchParameter.ParamTestEnum.GreaterThan)
            Case DBFindEnum.AllPostingRestrictions
                DB.AddSelectParameter("IsActive", "1")
                DB.AddSelectParameter("AutoPostEnabled", "1")
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.AllPostingRestrictionsForFacility
                DB.AddSelectParameter("IsActive", "1")
                DB.AddSelectParameter("AutoPostEnabled", "1")
                ' start of OR conditional
                DB.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                DB.AddSelectParameter("FacilityID", Value, GroupID:=1)
                ' The two facility tests both carry GroupID 1, which the group opened above joins
                ' with OR, so rows for the given facility or for FacilityID 0 match.
                DB.AddSelectParameter("FacilityID", 0, GroupID:=1)
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.ActiveWithBankAccountIDSpecified
                DB.AddSelectParameter("IsActive", "1")
                ' start of OR conditional
                DB.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                ' Joined by OR through group 1: a row matches when either account column is above
                ' zero.
                DB.AddSelectParameter("PrimaryBankAccount", 0, SearchParameter.ParamTestEnum.GreaterThan, GroupID:=1)
                DB.AddSelectParameter("PrimarySavingsAccount", 0, SearchParameter.ParamTestEnum.GreaterThan, GroupID:=1)
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.AllNoCommunicationRestrictions
                ' start of OR conditional
                DB.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                DB.AddSelectParameter("NoCommunication", "1", GroupID:=1)
                DB.AddSelectParameter("NoVideoCommunication", "1", GroupID:=1)
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.ActiveNoWebPack
                DB.AddSelectParameter("IsActive", "1")
                DB.AddSelectParameter("NoWebOrders", "1")
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.AllNoMoneyReceiptRestrictions
                DB.AddSelectParameter("NoMoneyReceipts", "1")
                DB.AddSelectParameter("IsActive", "1")
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            ' Unlike AllNoMoneyReceiptRestrictions, no IsActive test is added, so inactive rows
            ' are included.
            Case DBFindEnum.AllAndInactiveNoMoneyReceiptRestrictions
                DB.AddSelectParameter("NoMoneyReceipts", "1")
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.AllActiveManualAssign
                DB.AddSelectParameter("IsActive", "1")
                DB.AddSelectParameter("IsManualAssign", "1")
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.AllPostOnlyItemsWithin
                DB.AddSelectParameter("IsActive", "1")
                DB.AddSelectParameter("PostOnlyItemsWithin", "1")
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.ActivePostingRestrictionsByDay
                DB.AddSelectParameter("AutoPostEnabled", "1")
                DB.AddSelectParameter("IsActive", "1")
                ' Value is read as a weekday; AddAutoPostDay adds the matching AutoPost column
                ' test.
                AddAutoPostDay(DB, Value)
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.AllTransactionalRestriction
                DB.AddSelectParameter("IsActive", "1")
                DB.AddSelectParameter("TransactionalRestriction", "1")
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.ActiveWithPriorityLvl
                DB.AddSelectParameter("IsActive", "1")
                ' The Descending order returns the highest PriorityLvl first; rows with
                ' PriorityLvl 0 or less are left out.
                DB.AddSelectParameter("PriorityLvl", "0", SearchParameter.ParamTestEnum.GreaterThan, Order:=SearchParameter.OrderCriteriaEnum.Descending)
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.ActiveWithPriorityLvlIncludeSpecifiedID
                Dim SpecifiedID As Long = 0
                ' TryParse leaves SpecifiedID at 0 when Value is Nothing or not a whole number,
                ' and only the parsed Long is placed in the text below.
                Long.TryParse(Convert.ToString(Value), SpecifiedID)
                ' Passthrough puts this text in as the condition. AND binds tighter than OR, so
                ' with Value "42" it reads (IsActive = 1 And PriorityLvl > 0) Or RestrictionID =
                ' 42, bringing in row 42 even when it is inactive or has no priority.
                DB.AddSelectParameter("IsActive = 1 And PriorityLvl > 0 Or RestrictionID = " & SpecifiedID, 0, SearchParameter.ParamTestEnum.Passthrough)
                ' NoTest adds no filter here; it only orders the rows by PriorityLvl descending.
                DB.AddSelectParameter("PriorityLvl", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, Order:=SearchParameter.OrderCriteriaEnum.Descending)
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.AllWithPriorityLvl
                DB.AddSelectParameter("PriorityLvl", "0", SearchParameter.ParamTestEnum.GreaterThan, Order:=SearchParameter.OrderCriteriaEnum.Descending)
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
            Case DBFindEnum.AllWithPriorityLvlIncludeSpecifiedID
                Dim SpecifiedID As Long = 0
                Long.TryParse(Convert.ToString(Value), SpecifiedID)
                ' Same as the active variant without the IsActive test: with Value "7" the
                ' condition is PriorityLvl > 0 Or RestrictionID = 7.
                DB.AddSelectParameter("PriorityLvl > 0 Or RestrictionID = " & SpecifiedID, 0, SearchParameter.ParamTestEnum.Passthrough)
                DB.AddSelectParameter("PriorityLvl", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, Order:=SearchParameter.OrderCriteriaEnum.Descending)
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
        End Select
    End Function
    ''' <summary>
    ''' Overload for types that need two values; only ActivePostingRestrictionsByDayForFacility is
    ''' handled, with Value1 as the weekday and Value2 as the facility ID.
    ''' </summary>
    Function dbfind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object) As Object
        Dim DB As Database = GlobalSettings.Database
        Dim DBAdapter As System.Data.IDbDataAdapter
        DBAdapter = GlobalSettings.Database.TableAdapters.Restrictions.DataAdapter
        If (ClearRecords) Then
            Me.Clear()
            Me._iCurrentRow = 0
        End If
        Select Case Type
            Case DBFindEnum.ActivePostingRestrictionsByDayForFacility
                DB.AddSelectParameter("AutoPostEnabled", "1")
                DB.AddSelectParameter("IsActive", "1")
                AddAutoPostDay(DB, Value1)
                ' start of OR conditional
                DB.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                ' The facility tests share group 1 and are ORed, so rows for the given facility or
                ' for FacilityID 0 match, on top of the day and active tests.
                DB.AddSelectParameter("FacilityID", Value2, GroupID:=1)
                DB.AddSelectParameter("FacilityID", 0, GroupID:=1)
                DB.DBSelectQuery(ClearRecords, _ds, DBAdapter)
        End Select
    End Function

    ''' <summary>
    ''' Day is converted to DayOfWeek, where Sunday is 0 and Saturday is 6; for example, 1 adds
    ''' AutoPostMonday = 1. A number outside 0 to 6 matches no case and adds no day condition, so
    ''' the query runs without a day test.
    ''' </summary>
    Private Sub AddAutoPostDay(ByRef DB As Database, Day As Object)
        Select Case CType(Day, System.DayOfWeek)
            Case System.DayOfWeek.Monday
                DB.AddSelectParameter("AutoPostMonday", "1")
            Case System.DayOfWeek.Tuesday
                DB.AddSelectParameter("AutoPostTuesday", "1")
            Case System.DayOfWeek.Wednesday
                DB.AddSelectParameter("AutoPostWednesday", "1")
            Case System.DayOfWeek.Thursday
                DB.AddSelectParameter("AutoPostThursday", "1")
            Case System.DayOfWeek.Friday
                DB.AddSelectParameter("AutoPostFriday", "1")
            Case System.DayOfWeek.Saturday
                DB.AddSelectParameter("AutoPostSaturday", "1")
            Case System.DayOfWeek.Sunday
                DB.AddSelectParameter("AutoPostSunday", "1")
        End Select
    End Sub

    ''' <summary>
    ''' Searches only rows already loaded into _table, not the database. An upper bound above 0
    ''' means two or more matches and throws; -1 means none and returns Nothing; 0 means exactly
    ''' one.
    ''' </summary>
    Overloads Function Find(ByVal RestrictionID As Integer) As Restriction
        Dim arr() As clDatabase.dsRestrictions.RestrictionsRow
        arr = DirectCast(_table.Select("RestrictionID = " & RestrictionID.ToString), clDatabase.dsRestrictions.RestrictionsRow())
        If (arr.GetUpperBound(0) > 0) Then Throw New System.Exception("Multiple restrictions found with the same identifiers.")
        If (arr.GetUpperBound(0) < 0) Then Return Nothing
        Return New Restriction(arr(0))
    End Function
    Overloads Function Find(ByVal RestrictionName As String) As Restriction
        Dim arr() As clDatabase.dsRestrictions.RestrictionsRow
        ' The name is trimmed and each single quote doubled for the DataTable.Select expression;
        ' for example, "A'B " becomes Name = 'A''B'.
        arr = DirectCast(_table.Select("Name = '" & RestrictionName.Trim.Replace("'", "''") & "'"), clDatabase.dsRestrictions.RestrictionsRow())
        If (arr.GetUpperBound(0) > 0) Then Throw New System.Exception("Multiple restrictions found with the same identifiers.")
        If (arr.GetUpperBound(0) < 0) Then Return Nothing
        Return New Restriction(arr(0))
    End Function

    ''' <summary>
    ''' Narrows the caller's Restrictions in place to those due today and decides whether posting
    ''' should go ahead. When the result is False, the caller's variable is set to Nothing.
    ''' </summary>
    Public Function OrdersToBePosted(ByRef Restrictions As RestrictionList, ByVal PostProcessStarted As Boolean, ByVal UnitTestCall As Boolean) As Boolean
        ' this function has an output on whether a restriction is meant to post in list where this function is being called
        ' once the function call has evaluated that a post is being called, it will filter out restrictions from the list who have an alternate postime
        ' NOT MEANT TO POST. all other restrictions in our list will not post and I want to filter that out before posting
        Dim PostScheduleActive As Boolean = False
        ' Gathers the rows that pass the day and time checks; they replace the caller's list after
        ' the loop.
        Dim AvailableProperties As New RestrictionList()
        For Each Restriction As Restriction In Restrictions
            ' VB's And binds tighter than Or, so this reads (ScheduledOrderPosting And
            ' AutoPostEnabled) Or UnitTestCall, and a unit test call skips both settings. And and
            ' Or don't short-circuit, so every operand is evaluated.
            If GlobalSettings.UserOptions.ScheduledOrderPosting = True And Restriction.AutoPostEnabled = True Or UnitTestCall = True Then
                ' Each weekday branch keeps the same rule: the day's flag must be set and, when
                ' UseAlternatePostTime is on, the current time of day must be at or after
                ' AlternatePostTime's. For example, with 14:00 set, a run at 13:30 skips the row
                ' and one at 14:05 keeps it. Any kept row sets PostScheduleActive.
                Select Case DateNow.DayOfWeek
                    Case System.DayOfWeek.Monday
                        If Restriction.AutoPostMonday = True Then
                            If Restriction.UseAlternatePostTime = True Then
                                If DateNow.TimeOfDay >= Restriction.AlternatePostTime.TimeOfDay Then
                                    PostScheduleActive = True
                                    AvailableProperties.AddRow(Restriction.DataRow)
                                End If
                            Else
                                PostScheduleActive = True
                                AvailableProperties.AddRow(Restriction.DataRow)
                            End If
                        End If

                    Case System.DayOfWeek.Tuesday
                        If Restriction.AutoPostTuesday = True Then
                            If Restriction.UseAlternatePostTime = True Then
                                If DateNow.TimeOfDay >= Restriction.AlternatePostTime.TimeOfDay Then
                                    PostScheduleActive = True
                                    AvailableProperties.AddRow(Restriction.DataRow)
                                End If
                            Else
                                PostScheduleActive = True
                                AvailableProperties.AddRow(Restriction.DataRow)
                            End If
                        End If

                    Case System.DayOfWeek.Wednesday
                        If Restriction.AutoPostWednesday = True Then
                            If Restriction.UseAlternatePostTime = True Then
                                If DateNow.TimeOfDay >= Restriction.AlternatePostTime.TimeOfDay Then
                                    PostScheduleActive = True
                                    AvailableProperties.AddRow(Restriction.DataRow)
                                End If
                            Else
                                PostScheduleActive = True
                                AvailableProperties.AddRow(Restriction.DataRow)
                            End If
                        End If

                    Case System.DayOfWeek.Thursday
                        If Restriction.AutoPostThursday = True Then
                            If Restriction.UseAlternatePostTime = True Then
                                If DateNow.TimeOfDay >= Restriction.AlternatePostTime.TimeOfDay Then
                                    PostScheduleActive = True
                                    AvailableProperties.AddRow(Restriction.DataRow)
                                End If
                            Else
                                PostScheduleActive = True
                                AvailableProperties.AddRow(Restriction.DataRow)
                            End If
                        End If

                    Case System.DayOfWeek.Friday
                        If Restriction.AutoPostFriday = True Then
                            If Restriction.UseAlternatePostTime = True Then
                                If DateNow.TimeOfDay >= Restriction.AlternatePostTime.TimeOfDay Then
                                    PostScheduleActive = True
                                    AvailableProperties.AddRow(Restriction.DataRow)
                                End If
                            Else
                                PostScheduleActive = True
                                AvailableProperties.AddRow(Restriction.DataRow)
                            End If
                        End If

                    Case System.DayOfWeek.Saturday
                        If Restriction.AutoPostSaturday = True Then
                            If Restriction.UseAlternatePostTime = True Then
                                If DateNow.TimeOfDay >= Restriction.AlternatePostTime.TimeOfDay Then
                                    PostScheduleActive = True
                                    AvailableProperties.AddRow(Restriction.DataRow)
                                End If
                            Else
                                PostScheduleActive = True
                                AvailableProperties.AddRow(Restriction.DataRow)
                            End If
                        End If

                    Case System.DayOfWeek.Sunday
                        If Restriction.AutoPostSunday = True Then
                            If Restriction.UseAlternatePostTime = True Then
                                If DateNow.TimeOfDay >= Restriction.AlternatePostTime.TimeOfDay Then
                                    PostScheduleActive = True
                                    AvailableProperties.AddRow(Restriction.DataRow)
                                End If
                            Else
                                PostScheduleActive = True
                                AvailableProperties.AddRow(Restriction.DataRow)
                            End If
                        End If

                End Select
            End If
        Next
        ' rebuild our list.
        Restrictions.Clear()
        ' Clearing first drops every row that failed the checks; only the kept rows are copied
        ' back into the caller's dataset, and the list is left empty when none qualified.
        AvailableProperties.CopyInto(Restrictions.BaseDataset)

        ' account for restrictions without autoposting, and for autoposting that is already past due
        If PostScheduleActive = True Then
            ' Second gate: the configured posting time of day must be strictly earlier than now,
            ' and now must be before LastScheduledPostingDate plus one day. For example, with a
            ' 09:00 posting time, a last posting at 08:00 today and a run at 10:00, both hold and
            ' the result becomes Not PostProcessStarted. If the last posting was at 08:00
            ' yesterday, the limit is 08:00 today and the result is False.
            If GlobalSettings.UserOptions.AutoOrderPostingDate.TimeOfDay.CompareTo(DateNow.TimeOfDay) < 0 Then
                If DateNow().CompareTo(GlobalSettings.UserOptions.LastScheduledPostingDate.AddDays(1)) < 0 Then
                    PostScheduleActive = Not PostProcessStarted
                Else
                    PostScheduleActive = False
                End If
            Else
                PostScheduleActive = False
            End If
        End If


        ' Because Restrictions is ByRef, the caller's variable becomes Nothing here, so callers
        ' must check the return value before using the list.
        If PostScheduleActive = False Then
            Restrictions = Nothing
        End If
        OrdersToBePosted = PostScheduleActive
    End Function

    ''' <summary>
    ''' Walks the list through its own enumerator, and starts with -1 so the text is never empty;
    ''' IDs 5 and 9 give "(-1,5,9)" and an empty list gives "(-1)".
    ''' </summary>
    Public Function BuildRestrictionIDList() As String
        Dim sID As String = "(-1"
        For Each Restriction As Restriction In Me
            sID = sID & "," & Restriction.RestrictionID
        Next
        sID = sID & ")"
        Return sID
    End Function

#Region "Enumerable"
    ''' <summary>
    ''' Lets the base class reach items by index through the typed Item property.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read wraps the row in a new Restriction. With the base filter active, index counts
    ''' positions in FilteredRows rather than in _table.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Int32) As Restriction
        Get
            If (Not _bFilterActive) Then
                Return New Restriction(_table(index))

            Else
                With FilteredRows
                    Return New Restriction(CType(.Item(index), clDatabase.dsRestrictions.RestrictionsRow))
                End With
            End If
        End Get
        Set(ByVal value As Restriction)
            Throw New System.Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overloads Overrides Sub Add(ByVal value As libLockdown.Restriction)
        ' GetType Is compares exact types, so an object of a class derived from Restriction is
        ' rejected as well.
        If value.GetType Is GetType(libLockdown.Restriction) Then
            _table.AddRestrictionsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub
    ''' <summary>
    ''' Casts and delegates to the typed Remove; an object that isn't a Restriction fails the cast.
    ''' </summary>
    Overloads Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, libLockdown.Restriction))
        Exit Sub
    End Sub
    ''' <summary>
    ''' Refuses to run while a filter is active. Otherwise it removes the first row with a matching
    ''' RestrictionID and returns True; Exit For stops the loop right away because the row
    ''' collection it is walking has just changed.
    ''' </summary>
    Overloads Overrides Function Remove(ByVal value As Restriction) As Boolean
        If (_bFilterActive) Then
            Throw New System.Exception("Remove attempted with filter active")
        End If

        For Each dr As clDatabase.dsRestrictions.RestrictionsRow In _table.Rows
            If dr.RestrictionID = value.RestrictionID Then
                _table.Rows.Remove(dr)
                Remove = True
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Not locked: each step reads the live table or the parent's filtered rows, so changes made
    ''' during enumeration are seen.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of libLockdown.Restriction)
        Return New RestrictionsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function
    ''' <summary>
    ''' Locked: the enumerator takes a snapshot of the rows matching the current filter and sort
    ''' when it is created, so later table or filter changes don't alter what it walks.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of libLockdown.Restriction)
        Return New RestrictionsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Index-based enumerator over a RestrictionList that yields a new Restriction wrapper for each
    ''' row.
    ''' </summary>
    Public Class RestrictionsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of libLockdown.Restriction)

        ''' <summary>
        ''' Starts before the first row, so MoveNext must be called before Current is read.
        ''' </summary>
        Dim _iCurrentRow As Integer = -1
        Dim _ParentList As RestrictionList
        Dim _rows As Generic.List(Of DataRow)
        Dim _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Sub New(ByVal table As clDatabase.dsRestrictions.RestrictionsDataTable, ByVal ParentList As RestrictionList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If (IsLocked) Then
                ' The snapshot is taken only for a locked enumerator; otherwise _rows stays
                ' Nothing and the parent list is read on each step.
                Me._rows = New Generic.List(Of DataRow)(table.Select(filter, sort))
                Me._IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As libLockdown.Restriction Implements System.Collections.Generic.IEnumerator(Of libLockdown.Restriction).Current
            Get
                ' Reads from the snapshot when locked; otherwise it uses the parent's filtered
                ' rows when its filter is active, and its table by position when not.
                If (Me._IsLocked) Then
                    With Me._rows
                        Return New Restriction(CType(.Item(Me._iCurrentRow), clDatabase.dsRestrictions.RestrictionsRow))
                    End With
                Else
                    If (Me._ParentList.IsFilterActive) Then
                        With _ParentList.FilteredRows
                            Return New Restriction(CType(.Item(Me._iCurrentRow), clDatabase.dsRestrictions.RestrictionsRow))
                        End With
                    Else
                        Return New Restriction(_ParentList._table(Me._iCurrentRow))
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' Advances first, then compares with the snapshot count or the parent's Count; with 3
        ''' rows, positions 0, 1 and 2 return True and 3 returns False.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            Me._iCurrentRow += 1

            If (Me._IsLocked) Then
                If (Me._iCurrentRow > (Me._rows.Count - 1)) Then Return False
                Return True
            Else
                If (Me._iCurrentRow > (_ParentList.Count - 1)) Then Return False
                Return True
            End If
        End Function

        ''' <summary>
        ''' Moves back before the first row; a locked enumerator keeps its original snapshot.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            Me._iCurrentRow = -1
        End Sub

    End Class

#End Region

End Class
