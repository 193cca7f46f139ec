' Holds a collection of property kits loaded from a typed dataset, together with a child
' PropertyKitItemList for their items. DBFind stacks select parameters on the global Database
' object, limited to the current facility when one is set, then fills _ds through the PropertyKits
' adapter. LoadPropertyKitItems has to run after that, because it builds its query from the kits
' already loaded. Find, Item and the enumerators wrap loaded rows in new PropertyKit objects. The
' enumerator either reads live rows or a snapshot taken at its creation.
Imports clDatabase

Public Class PropertyKitList
    Inherits TableCollectionBase(Of PropertyKit)

#Region "   Declarations"

    ''' <summary>
    ''' Given to the base class as _Baseds and passed to each kit made by NewPropertyKit.
    ''' </summary>
    Protected _ds As dsPropertyKits
    Protected _table As dsPropertyKits.PropertyKitsDataTable

    Public Enum FindEnum
        ByPropertyKitID = 1
    End Enum

    ''' <summary>
    ''' Query shapes for the five-argument DBFind; a value not listed there throws
    ''' NotImplementedException.
    ''' </summary>
    Public Enum DBFindEnum
        ByID = 1
        All = 2
        AllActive = 3
        ByKitNameAndIsGlobal = 4
        AvailableToUser = 5
        ' Selects associated with an item ID
        ByIDList = 6
        AvailableToUserAll = 7
    End Enum

#End Region

#Region "   Public Functions"

    Public Sub New()
        Dim col As DataColumn

        _ds = New dsPropertyKits
        _table = _ds.PropertyKits
        ' The item list starts empty and holds nothing until LoadPropertyKitItems runs.
        _PropertyKitItems = New PropertyKitItemList

        ' The first auto-increment column counts down from -1 so locally added kits get -1, -2,
        ' and so on, apart from the positive IDs the All query selects.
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

    ''' <summary>
    ''' The property hands out this same instance, and LoadPropertyKitItems refills it in place.
    ''' </summary>
    Private _PropertyKitItems As PropertyKitItemList
    Public ReadOnly Property PropertyKitItems() As PropertyKitItemList
        Get
            Return _PropertyKitItems
        End Get
    End Property
    ''' <summary>
    ''' Replaces the item list's rows with the active items of every kit now in this list, sent in
    ''' batches of up to 2000 kit IDs; with no kits loaded the item list is just cleared.
    ''' </summary>
    Public Sub LoadPropertyKitItems()
        If _PropertyKitItems Is Nothing Then
            _PropertyKitItems = New PropertyKitItemList
        End If
        _PropertyKitItems.DBFind(Me, PropertyKitItemList.DBFindListEnum.ByPropertyKitID)
    End Sub


    Public Function NewPropertyKit() As PropertyKit
        Return New PropertyKit(_ds)
    End Function

    ''' <summary>
    ''' The shorter overloads fill the missing values with 0; only ByKitNameAndIsGlobal reads Value2
    ''' and no case reads Value3.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, _
                            ByVal Type As DBFindEnum, _
                            ByVal Value As Object) As Object

        Return DBFind(ClearRecords, Type, Value, 0)

    End Function

    Public Function DBFind(ByVal ClearRecords As Boolean, _
                            ByVal Type As DBFindEnum, _
                            ByVal Value1 As Object, _
                            ByVal Value2 As Object) As Object

        Return DBFind(ClearRecords, Type, Value1, Value2, 0)

    End Function


    Public Function DBFind(ByVal ClearRecords As Boolean, _
                            ByVal Type As DBFindEnum, _
                            ByVal Value1 As Object, _
                            ByVal Value2 As Object, _
                            ByVal Value3 As Object) As Object

        Dim db As clDatabase.Database = globals.GlobalSettings.Database
        Dim da As System.Data.IDbDataAdapter = globals.GlobalSettings.Database.TableAdapters.PropertyKits.DataAdapter

        If ClearRecords = True Then Clear()
        ' A FacilityID of 0 or less adds no facility condition, so kits of any facility can match;
        ' otherwise the facility parameter is added ahead of the parameters for every query type.
        If globals.GlobalSettings.CurrentFacility.FacilityID > 0 Then db.AddSelectParameter("FacilityID", globals.GlobalSettings.CurrentFacility.FacilityID, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

        Select Case Type
            Case DBFindEnum.ByID
                db.AddSelectParameter("PropertyKitID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

            Case DBFindEnum.All
                db.AddSelectParameter("PropertyKitID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("KitName", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending, False, 0)

            Case DBFindEnum.AllActive
                db.AddSelectParameter("PropertyKitID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                ' IsActive is compared with 1 here but with True in ByIDList and in the item list.
                db.AddSelectParameter("IsActive", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("KitName", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending, False, 0)

            Case DBFindEnum.ByKitNameAndIsGlobal
                ' Value1 is the kit name and Value2 the IsGlobal flag; only active kits match.
                db.AddSelectParameter("KitName", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("IsGlobal", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("IsActive", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

            Case DBFindEnum.AvailableToUser
                db.AddSelectParameter("IsActive", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

                ' The two parameters whose last argument is 1 belong to the group added here with
                ' OrOperation, so a kit of user Value1 or a global kit qualifies, still subject to
                ' IsActive = 1.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("UserID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 1)
                db.AddSelectParameter("IsGlobal", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 1)

                db.AddSelectParameter("KitName", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending, False, 0)

            Case DBFindEnum.ByIDList
                ' Value1 holds the ID list for the InList test; only active kits are kept.
                db.AddSelectParameter("PropertyKitID", Value1, clDatabase.SearchParameter.ParamTestEnum.InList, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

            Case DBFindEnum.AvailableToUserAll
                ' Same OR group as AvailableToUser but without the IsActive test, so inactive kits
                ' of the user and inactive global kits come back too.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("UserID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 1)
                db.AddSelectParameter("IsGlobal", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 1)
                db.AddSelectParameter("KitName", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending, False, 0)

            Case Else
                Throw New NotImplementedException("Unrecognized DBFindEnum Type")
        End Select

        db.DBSelectQuery(ClearRecords, _ds, da)

    End Function

    ''' <summary>
    ''' Searches only loaded rows; Value is concatenated into the filter text, so 17 gives
    ''' "PropertyKitID = 17".
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As PropertyKit

        Dim rowFound() As dsPropertyKits.PropertyKitsRow

        Select Case Type

            Case FindEnum.ByPropertyKitID
                rowFound = _table.Select("PropertyKitID = " & Value.ToString)

            Case Else

        End Select

        ' An upper bound of 0 means one match; above 0 throws, and -1 (no match) returns Nothing.
        If rowFound.GetUpperBound(0) > 0 Then Throw New System.Exception("Multiple PropertyKits found with the same identifier")

        If rowFound.GetUpperBound(0) < 0 Then Return Nothing

        Return New PropertyKit(rowFound(0))

    End Function

#End Region

#Region "   Members to implement for enumerable interface"


    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' The index is typed Object and converted with CInt, so 2 and "2" both reach row 2, while text
    ''' that is not a number throws InvalidCastException; with a filter active it indexes
    ''' FilteredRows.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Object) As PropertyKit
        Get
            If _bFilterActive = False Then
                Return New PropertyKit(_table(CInt(index)))
            Else
                With FilteredRows
                    Dim rowProp As dsPropertyKits.PropertyKitsRow = .Item(CInt(index))
                    Dim oprop As PropertyKit = New PropertyKit(rowProp)
                    ' Writes the same row back into FilteredRows at the same index after wrapping
                    ' it.
                    .Item(CInt(index)) = rowProp
                    Return oprop
                End With
            End If
        End Get
        Set(ByVal value As PropertyKit)
            Throw New NotImplementedException("Item set not implemented")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As PropertyKit)

        ' Exact type check: an object of a class derived from PropertyKit is rejected.
        If value.GetType Is GetType(PropertyKit) Then
            _table.AddPropertyKitsRow(value.DataRow)
        Else
            Throw New System.ArgumentException("Bad data type")
        End If

    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        ' CType fails with InvalidCastException for anything that is not a PropertyKit.
        Remove(CType(value, PropertyKit))
    End Sub


    Public Overrides Function Remove(ByVal value As PropertyKit) As Boolean

        ' Refused with a plain System.Exception while a filter is active; when no row matches, the
        ' result stays False.
        If _bFilterActive = True Then Throw New System.Exception("Remove attempted with filter active")
        For Each rowSite As dsPropertyKits.PropertyKitsRow In _table.Rows

            If rowSite.PropertyKitID = value.PropertyKitID Then
                ' Rows.Remove drops the row rather than marking it Deleted, so no delete reaches
                ' the database through an adapter. Return True leaves the loop over the changed
                ' collection.
                _table.Rows.Remove(rowSite)
                Return True
            End If

        Next

    End Function

    ''' <summary>
    ''' Live enumerator over the current table or filtered rows, read by index at each step.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of PropertyKit)
        Return New PropertyKitsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    ''' <summary>
    ''' Snapshot enumerator: rows matching the current filter and sort are copied once, at creation.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of PropertyKit)
        Return New PropertyKitsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' The position starts at -1, so the first MoveNext lands on row 0 before Current is read.
    ''' </summary>
    Public Class PropertyKitsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of PropertyKit)
        Private _iCurrentRow As Integer = -1
        Private _ParentList As PropertyKitList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of PropertyKit).Dispose
        End Sub


        Public Sub New(ByVal table As dsPropertyKits.PropertyKitsDataTable, ByVal ParentList As PropertyKitList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked = True Then
                ' only create the locked rows list if it is locked
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property CurrentObject() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As PropertyKit Implements System.Collections.Generic.IEnumerator(Of PropertyKit).Current
            Get
                If _IsLocked = True Then

                    ' Lock on the row in the locked rows collection
                    With _rows
                        Dim rowProp As dsPropertyKits.PropertyKitsRow = .Item(_iCurrentRow)
                        Dim oprop As PropertyKit = New PropertyKit(rowProp)
                        .Item(_iCurrentRow) = rowProp
                        Return oprop
                    End With

                Else
                    ' Lock on the row in the base table or filtered rows collection
                    If _ParentList.IsFilterActive() = True Then

                        With _ParentList.FilteredRows
                            Dim rowProp As dsPropertyKits.PropertyKitsRow = .Item(_iCurrentRow)
                            Dim oprop As PropertyKit = New PropertyKit(rowProp)
                            .Item(_iCurrentRow) = rowProp
                            Return oprop
                        End With

                    Else
                        ' Unlocked and unfiltered reads follow _table order, whatever the sort
                        ' string.
                        Dim rowProp As dsPropertyKits.PropertyKitsRow = _ParentList._table(_iCurrentRow)
                        Dim oprop As PropertyKit = New PropertyKit(rowProp)
                        Return oprop
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext

            _iCurrentRow += 1
            If _IsLocked = True Then
                If _iCurrentRow > _rows.Count - 1 Then Return False
                Return True
            Else

                ' The bound comes from the parent's Count on each call, so it follows rows added
                ' or removed mid-loop.
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
                Return True
            End If

        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' Reset keeps a locked enumerator's original snapshot.
            _iCurrentRow = -1
        End Sub


    End Class

#End Region


End Class
