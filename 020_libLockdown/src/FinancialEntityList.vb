' Keeps an in-memory collection of entity rows in a dsEntities dataset, and hands out each row as
' a new FinancialEntity wrapper when it is read. Rows come from the database through the chain of
' DBFind overloads, which all end in a ten-argument DBFind. LoadFromDataSet can also copy one row
' in from another dataset. DBFindByRestriction loads rows with restriction rules and then, when
' asked, drops entities that no auto-assign rule matches. Find searches only the rows already
' loaded, while DBLoadDS queries the database directly for distinct column values. Remove and the
' filtered Item path both use the base class filter state, so a removal needs the filter off.
Option Explicit On

Imports clDatabase

Partial Public Class FinancialEntityList
    Inherits TableCollectionBase(Of FinancialEntity)

#Region "Static"
    ''' <summary>
    ''' This list owns this typed dataset. NewEntity builds entities against it and LoadFromDataSet
    ''' merges rows into it.
    ''' </summary>
    Protected _ds As dsEntities
    ''' <summary>
    ''' This is the Entities table of _ds. Add, Remove, Item, Find and both enumerators work on this
    ''' table directly.
    ''' </summary>
    Protected _table As dsEntities.EntitiesDataTable

    Public Sub New()
        _ds = New dsEntities
        _table = _ds.Entities
        ' Only the first auto-increment column found in the first table is changed, because the
        ' loop exits right after it.
        For Each Column As DataColumn In _ds.Tables(0).Columns
            If Column.AutoIncrement Then
                ' Rows added in memory get IDs -1, -2, -3 and so on.
                Column.AutoIncrementSeed = -1
                Column.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' The dataset and table go to the base class so that its members see the same rows this
        ' class edits.
        _Baseds = _ds
        Basetable = _table
    End Sub

    ''' <summary>
    ''' The entity is built from this list's own dataset rather than a new one.
    ''' </summary>
    Public Function NewEntity() As FinancialEntity
        Return New FinancialEntity(_ds)
    End Function


    ''' <summary>
    ''' Clear runs before the row is read, so an out-of-range iIndex leaves the list empty when the
    ''' indexer throws. Otherwise the list ends up holding just the one row taken from ds.Entities.
    ''' </summary>
    Public Function LoadFromDataSet(ByVal ds As dsEntities, ByVal iIndex As Integer) As Object
        Dim rows(0) As dsEntities.EntitiesRow

        Me.Clear()
        rows(0) = ds.Entities(iIndex)
        ' Merge takes an array of rows, which is why the single row is wrapped in a one-element
        ' array.
        _ds.Merge(rows)
    End Function
#End Region

#Region "DB Load"
    ''' <summary>
    ''' Value is turned into text, and Nothing becomes an empty string. Each single quote is then
    ''' doubled so the text can sit inside a quoted SQL literal; for example, O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Shared Function SqlValue(ByVal Value As Object) As String
        Dim s As String = "" & Value
        Return s.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns a new DataSet with the distinct, sorted values of one Entities column. The ByN cases
    ''' narrow a location level by its parents. Location3By2 uses Value1 as Location1 and Value2 as
    ''' Location2, and Location4By3 adds Value3 as Location3. The unfiltered cases ignore the Value
    ''' arguments, and a Type with no case returns the DataSet empty.
    ''' </summary>
    Public Shared Function DBLoadDS(ByVal Type As DBLoadEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object) As DataSet
        Dim ds As New DataSet
        Select Case Type
            Case DBLoadEnum.Location1
                GlobalSettings.Database.FillDataSet(ds, "SELECT DISTINCT Location1 FROM Entities ORDER BY Location1")
            Case DBLoadEnum.Location2
                GlobalSettings.Database.FillDataSet(ds, "SELECT DISTINCT Location2 FROM Entities ORDER BY Location2")
            Case DBLoadEnum.Location3
                GlobalSettings.Database.FillDataSet(ds, "SELECT DISTINCT Location3 FROM Entities ORDER BY Location3")
            Case DBLoadEnum.Location4
                GlobalSettings.Database.FillDataSet(ds, "SELECT DISTINCT Location4 FROM Entities ORDER BY Location4")
            Case DBLoadEnum.Location2By1
                GlobalSettings.Database.FillDataSet(ds, "SELECT DISTINCT Location2 FROM Entities WHERE Location1 = '" & SqlValue(Value1) & "' ORDER BY Location2")
            Case DBLoadEnum.Location3By2
                GlobalSettings.Database.FillDataSet(ds, "SELECT DISTINCT Location3 FROM Entities WHERE Location1 = '" & SqlValue(Value1) & "' AND Location2 = '" & SqlValue(Value2) & "' ORDER BY Location3")
            Case DBLoadEnum.Location4By3
                GlobalSettings.Database.FillDataSet(ds, "SELECT DISTINCT Location4 FROM Entities WHERE Location1 = '" & SqlValue(Value1) & "' AND Location2 = '" & SqlValue(Value2) & "' AND Location3 = '" & SqlValue(Value3) & "' ORDER BY Location4")
            Case DBLoadEnum.Jurisdiction
                GlobalSettings.Database.FillDataSet(ds, "SELECT DISTINCT Jurisdiction FROM Entities ORDER BY Jurisdiction")
            Case DBLoadEnum.District
                GlobalSettings.Database.FillDataSet(ds, "SELECT DISTINCT District FROM Entities ORDER BY District")
            Case DBLoadEnum.EMType
                GlobalSettings.Database.FillDataSet(ds, "SELECT DISTINCT EMType FROM Entities ORDER BY EMType")
        End Select

        Return ds
    End Function
#End Region

#Region "TableCollectionBase Implementation"
    ''' <summary>
    ''' Base class code reads an entry by index through Item, so this access respects the active
    ''' filter in the same way.
    ''' </summary>
    Protected Overloads Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' The exact-type test rejects subclasses of FinancialEntity as well as unrelated types. The
    ''' entity's own DataRow is added, and DataRowCollection.Add throws if that row already belongs
    ''' to a table.
    ''' </summary>
    Public Overloads Overrides Sub Add(ByVal value As FinancialEntity)
        If value.GetType Is GetType(FinancialEntity) Then
            _table.AddEntitiesRow(CType(value.DataRow, dsEntities.EntitiesRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    ''' <summary>
    ''' This is the untyped entry point. It drops the Boolean returned by the typed overload, so its
    ''' caller cannot tell whether a row was removed.
    ''' </summary>
    Public Overloads Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, FinancialEntity))
    End Sub

    '----Public Method to Remove a data row
    Public Overloads Overrides Function Remove(ByVal value As FinancialEntity) As Boolean
        Dim row As dsEntities.EntitiesRow

        ' Removal is refused while the base class filter is on, so callers must clear the filter
        ' first.
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        ' Rows are matched by EntityID, not by object identity, because Item makes a new wrapper
        ' on every read. The method returns right after removing because the For Each is walking
        ' the same Rows collection it changes, so only the first matching row goes.
        ' DataRowCollection.Remove detaches the row outright instead of marking it deleted.
        For Each row In _table.Rows()
            If row.EntityID = value.EntityID Then
                _table.Rows.Remove(row)
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Both enumerators take the current filter and sort. They differ only in the last flag, which
    ''' is True for GetLockedEnumerator.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of FinancialEntity)
        Return New EntityEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of FinancialEntity)
        Return New EntityEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

#End Region

#Region "Collection Specific Property and Methods"
    '------Public Method returns a reference to reguested collection item
    Public Overloads Property Item(ByVal index As Integer) As FinancialEntity
        Get
            ' Each get builds a new FinancialEntity around the row. With a filter on, index counts
            ' positions in FilteredRows rather than in the whole table.
            If _bFilterActive Then
                Return New FinancialEntity(FilteredRows(index))
            Else
                Return New FinancialEntity(_table(index))
            End If
        End Get
        Set(ByVal Value As FinancialEntity)
            ' Assigning an item always throws, so entries change through Add and Remove instead.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

#End Region

#Region "Find Functions"
    ''' <summary>
    ''' Searches only the rows already in memory, and the array's upper bound decides the result. A
    ''' bound of -1 (no rows) returns Nothing, 0 (one row) returns a wrapper, and 1 or more (two or
    ''' more rows) throws.
    ''' </summary>
    Public Overloads Function Find(ByVal EntityID As Long) As FinancialEntity
        Dim rows() As dsEntities.EntitiesRow

        rows = CType(_table.Select("EntityID = " & EntityID.ToString), dsEntities.EntitiesRow())

        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple entities found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New FinancialEntity(rows(0))
        End If

    End Function

    ''' <summary>
    ''' Uses the same none-or-one rule as the EntityID Find, with the column chosen by Type. Text
    ''' values are quoted, with single quotes doubled. EntityID and LedgerReference go in unquoted,
    ''' so for those Value must format as a number.
    ''' </summary>
    Public Overloads Function Find(ByVal Type As FindEnum, ByVal Value As Object) As FinancialEntity
        Dim rows() As dsEntities.EntitiesRow
        Dim s As String

        Select Case Type
            Case FindEnum.ByEntityID
                rows = CType(_table.Select("EntityID = " & Value.ToString), dsEntities.EntitiesRow())

            Case FindEnum.ByBookingNumber
                rows = CType(_table.Select("BookingID = '" & Value.ToString.Replace("'", "''") & "'"), dsEntities.EntitiesRow())

            Case FindEnum.ByResidentIDString
                rows = CType(_table.Select("SSNString = '" & Value.ToString.Replace("'", "''") & "'"), dsEntities.EntitiesRow())

            Case FindEnum.ByName
                rows = CType(_table.Select("Name = '" & Value.ToString.Replace("'", "''") & "'"), dsEntities.EntitiesRow())

            Case FindEnum.ByLedgerReference
                rows = CType(_table.Select("LedgerReference = " & Value.ToString), dsEntities.EntitiesRow())

            Case FindEnum.ByPhoneOrderID
                rows = CType(_table.Select("PhoneOrderID = '" & Value.ToString.Replace("'", "''") & "'"), dsEntities.EntitiesRow())

            Case FindEnum.ByGUID
                rows = CType(_table.Select("GUIDRef = '" & Value.ToString.Replace("'", "''") & "'"), dsEntities.EntitiesRow())

            Case FindEnum.ByPhoneInterfaceResidentID
                ' The column searched depends on the phone interface ID type set in user options.
                ' ResidentIDString maps to the SSNString column and SocialSecurityID maps to SSN.
                Select Case GlobalSettings.UserOptions.PhoneLatticeIDType("")
                    Case FinancialEntity.ResidentIDTypes.BookingID
                        s = "BookingID"
                    Case FinancialEntity.ResidentIDTypes.DOCNumber
                        s = "DOCNumber"
                    Case FinancialEntity.ResidentIDTypes.FederalID
                        s = "FederalID"
                    Case FinancialEntity.ResidentIDTypes.PhoneOrderID
                        s = "PhoneOrderID"
                    Case FinancialEntity.ResidentIDTypes.ResidentIDString
                        s = "SSNString"
                    Case FinancialEntity.ResidentIDTypes.SocialSecurityID
                        s = "SSN"
                End Select

                rows = CType(_table.Select(s & " = '" & Value.ToString.Replace("'", "''") & "'"), dsEntities.EntitiesRow())

            Case FindEnum.ByResidentWristbandID
                ' Uses the same column mapping as the phone interface case, but driven by the
                ' wristband ID type option.
                Select Case GlobalSettings.UserOptions.ResidentWristbandIDType("")
                    Case FinancialEntity.ResidentIDTypes.BookingID
                        s = "BookingID"
                    Case FinancialEntity.ResidentIDTypes.DOCNumber
                        s = "DOCNumber"
                    Case FinancialEntity.ResidentIDTypes.FederalID
                        s = "FederalID"
                    Case FinancialEntity.ResidentIDTypes.PhoneOrderID
                        s = "PhoneOrderID"
                    Case FinancialEntity.ResidentIDTypes.ResidentIDString
                        s = "SSNString"
                    Case FinancialEntity.ResidentIDTypes.SocialSecurityID
                        s = "SSN"
                End Select

                rows = CType(_table.Select(s & " = '" & Value.ToString.Replace("'", "''") & "'"), dsEntities.EntitiesRow())

            Case FindEnum.ByPhotoFile
                rows = CType(_table.Select("PhotoFile = '" & Value.ToString.Replace("'", "''") & "'"), dsEntities.EntitiesRow())
        End Select

        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple entities found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New FinancialEntity(rows(0))
        End If
    End Function
#End Region

#Region "DB Find Main Routine"
    '---For adding single record to collection by EntityID
    Public Function DBAddToList(ByVal Entity As FinancialEntity) As Object
        ' Find throws if the list already holds this EntityID twice. Otherwise the database is
        ' queried only when the entity is absent.
        Dim oEntity As FinancialEntity = Find(Entity.EntityID)

        If oEntity Is Nothing Then
            ' ClearRecords False keeps the rows already loaded. This four-argument call resolves
            ' to the overload that takes bAddUserRestriction, here set to False.
            DBFind(False, DBFindEnum.EntityID, Entity.EntityID, False)
        End If
    End Function

    ''' <summary>
    ''' Forwards with CheckIndigent False, and the next overload adds DoBalanceCheck False, so no
    ''' entities are removed after the load.
    ''' </summary>
    Public Function DBFindByRestriction(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal Restrictions As RestrictionList, ByVal RestrictionLogicalOperator As clDatabase.SearchParameterGroup.LogicalOperationEnum) As Object
        DBFindByRestriction(ClearRecords, Type, Value1, Value2, Value3, Restrictions, False, RestrictionLogicalOperator, False)
    End Function

    ''' <summary>
    ''' DoBalanceCheck stays off here, so entities are dropped afterwards only when CheckIndigent is
    ''' True.
    ''' </summary>
    Public Function DBFindByRestriction(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal Restrictions As RestrictionList, Optional ByVal bAddUserRestriction As Boolean = False, Optional ByVal RestrictionLogicalOperator As clDatabase.SearchParameterGroup.LogicalOperationEnum = clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation, Optional ByVal CheckIndigent As Boolean = False) As Object
        DBFindByRestriction(ClearRecords, Type, Value1, Value2, Value3, Restrictions, bAddUserRestriction, RestrictionLogicalOperator, CheckIndigent, False)
    End Function

    ''' <summary>
    ''' Loads entities with restriction rules applied. Then, when CheckIndigent or DoBalanceCheck is
    ''' set, it walks each auto-assign restriction and removes every loaded entity that none of that
    ''' restriction's rules matches.
    ''' </summary>
    Public Function DBFindByRestriction(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal Restrictions As RestrictionList, ByVal bAddUserRestriction As Boolean, ByVal RestrictionLogicalOperator As clDatabase.SearchParameterGroup.LogicalOperationEnum, ByVal CheckIndigent As Boolean, ByVal DoBalanceCheck As Boolean)
        Dim rules As RestrictionRuleList = Nothing
        Dim rule As RestrictionRule
        Dim r As Restriction
        Dim b As Boolean
        Dim bIndigentTested As Boolean
        Dim bg As Boolean
        Dim e2 As FinancialEntity
        Dim a As AccountList = Nothing
        Dim changes As New Hashtable

        ' The rules of every restriction collect in one list, because each DBFind call passes
        ' ClearRecords False.
        If Not Restrictions Is Nothing Then
            rules = New RestrictionRuleList
            For Each r In Restrictions
                rules.DBFind(False, RestrictionRuleList.DBFindEnum.ByRestrictionID, r.RestrictionID)
            Next
        End If

        DBFind(ClearRecords, Type, Value1, Value2, Value3, bAddUserRestriction, Restrictions, rules, RestrictionLogicalOperator)

        If CheckIndigent Or DoBalanceCheck Then 'Auto assign all records we did not find.
            For Each r In Restrictions
                If r.IsAutoAssign Then
                    ' The shared rule list is narrowed to the current restriction, so the inner
                    ' loop tests only that restriction's rules.
                    rules.ActivateFilter("RestrictionID = " & r.RestrictionID, "", DataViewRowState.CurrentRows)
                    ' The loop runs backward because Remove may drop the entity at i, and the
                    ' indices below i stay valid. This list must have no filter on at this point,
                    ' or Remove throws.
                    For i As Integer = Me.Count - 1 To 0 Step -1
                        ' bg holds the indigent result. It is reset for each entity so that one
                        ' entity's result never carries over to the next.
                        bg = False
                        bIndigentTested = False
                        e2 = Item(i)
                        'continue to for next enity record until finding one missing that matches.

                        For Each rule In rules
                            'This logic checks to see if a rule needs to do an indigent test and then do it only once for the
                            '   rule list.
                            If rule.IndigentStatus <> RestrictionRule.IndigentStatusOptions.Any And Not bIndigentTested Then
                                bIndigentTested = True
                                bg = e2.IsIndigent(DateTime.Now, a)
                            End If

                            ' AndAlso binds tighter than Or, so a balance range loads accounts
                            ' only when DoBalanceCheck is set, but a debt range loads them either
                            ' way. For example, a BalanceMin of "10" with both debt limits "*" and
                            ' DoBalanceCheck False loads nothing.
                            If (rule.BalanceMin <> "*" Or rule.BalanceMax <> "*") AndAlso DoBalanceCheck _
                                Or (rule.DebtMin <> "*" Or rule.DebtMax <> "*") Then 'Check balance and debt range

                                ' The account list is loaded once, on first need, and then shared
                                ' by every later entity and restriction. The resident balance
                                ' accounts are loaded first with a clearing find, then the
                                ' resident debt accounts are added to them.
                                If a Is Nothing Then
                                    a = New AccountList
                                    a.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_RESIDENT_BALANCES)
                                    a.DBFind(False, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.ASSET_RESIDENT_DEBT)
                                End If
                            End If

                            If rule.MaxBillAmount <> "*" OrElse rule.MinBillAmount <> "*" OrElse rule.MinBillCollectAmount <> "*" OrElse rule.MaxBillCollectAmount <> "*" Then
                                ' The required account changes are cached by rule ID across all
                                ' entities, so each rule loads them at most once.
                                If Not changes.ContainsKey(rule.RestrictionRuleID) Then
                                    changes.Add(rule.RestrictionRuleID, rule.LoadRequiredAccountChanges(False))
                                End If
                            End If

                            ' For a rule with no bill amounts, the Hashtable lookup misses and
                            ' returns Nothing, so IsMatch receives Nothing for the changes. The
                            ' account list can also still be Nothing if no rule has needed
                            ' accounts yet.
                            If rule.IsMatch(e2, bg, CType(changes(rule.RestrictionRuleID), AccountChanges), a) Then
                                b = True
                                Exit For
                            End If
                        Next
                        ' An entity is removed only if no rule of this restriction matched it. b
                        ' is then reset for the next entity.
                        If Not b Then
                            Remove(e2)
                        End If
                        b = False
                    Next
                End If
            Next
        End If
        'add resident into filtered list if at least one rrule matches.
    End Function

    '----Public Method populates list with data from database
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object) As Object
        ' Forwards with bAddUserRestriction set to False.
        DBFind(ClearRecords, Type, Value1, Value2, Value3, False)
    End Function

    '----Public Method populates list with data from database
    Public Sub DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object)
        ' The Boolean literal selects the overload that takes bAddUserRestriction, not the one
        ' that takes Value3 as Object.
        DBFind(ClearRecords, Type, Value1, Value2, False)
    End Sub

    '----Public Method populates list with data from database
    Public Sub DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal bAddUserRestriction As Boolean)
        ' Value3 is passed as Nothing.
        DBFind(ClearRecords, Type, Value1, Value2, Nothing, bAddUserRestriction)
    End Sub

    ''' <summary>
    ''' Value becomes Value1, and the False literal resolves to the overload that takes
    ''' bAddUserRestriction.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing) As Object
        DBFind(ClearRecords, Type, Value, False)
    End Function

    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal bAddUserRestriction As Boolean) As Object
        ' This is the only forwarding overload here that passes on the result it gets back.
        Return DBFind(ClearRecords, Type, Value, Nothing, Nothing, bAddUserRestriction)
    End Function

    '----Public Method populates list with data from database
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal bAddUserRestriction As Boolean) As Object
        ' Forwards to the ten-argument form with no Value4, restrictions, rules or logical
        ' operator.
        DBFind(ClearRecords, Type, Value1, Value2, Value3, Nothing, bAddUserRestriction, Nothing, Nothing, Nothing)
    End Function

    '----Public Method populates list with data from database
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal Value4 As Object, ByVal bAddUserRestriction As Boolean) As Object
        ' Forwards like the six-argument overload, but carries Value4 through.
        DBFind(ClearRecords, Type, Value1, Value2, Value3, Value4, bAddUserRestriction, Nothing, Nothing, Nothing)
    End Function

    '----Public Method populates list with data from database
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal bAddUserRestriction As Boolean, ByVal Restrictions As RestrictionList, ByVal Rules As RestrictionRuleList, Optional ByVal RestrictionLogicalOperator As clDatabase.SearchParameterGroup.LogicalOperationEnum = clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation) As Object
        ' DBFindByRestriction uses this restriction-aware entry, and Value4 is passed as Nothing.
        DBFind(ClearRecords, Type, Value1, Value2, Value3, Nothing, bAddUserRestriction, Restrictions, Rules, RestrictionLogicalOperator)
    End Function

#End Region

End Class
