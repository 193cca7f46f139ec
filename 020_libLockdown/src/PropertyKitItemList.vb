''' <summary>
''' Wraps a typed dataset of property kit item rows as a collection of PropertyKitItem objects. It
''' offers queries that fill the table from the database and lookups over rows already loaded.
''' DBFind stacks select parameters on the global Database object, then runs DBSelectQuery with the
''' PropertyKitItems adapter, so rows land in _ds. Find, Item and the enumerators then wrap those
''' rows in new PropertyKitItem objects on each access. PropertyKitList calls the list-based DBFind
''' to load items for a whole set of kits.
''' </summary>
Public Class PropertyKitItemList
    Inherits TableCollectionBase(Of PropertyKitItem)

#Region "   Declarations"

    ''' <summary>
    ''' Given to the base class as _Baseds and passed to each PropertyKitItem made by
    ''' NewPropertyKitItem.
    ''' </summary>
    Protected _ds As clDatabase.dsPropertyKitItems
    ''' <summary>
    ''' The PropertyKitItems table inside _ds; Find, Item, Add, Remove and the enumerators work on
    ''' it directly.
    ''' </summary>
    Protected _table As clDatabase.dsPropertyKitItems.PropertyKitItemsDataTable

    Public Enum FindEnum
        PropertyKitItemID = 1
    End Enum

    ''' <summary>
    ''' Picks which ID field BuildIDList writes for each item.
    ''' </summary>
    Public Enum IDListTypeEnum
        PropertyKitItemID = 1
        PropertyKitID = 2
        GroupID = 3
        InventoryEntityID = 4
        VendorID = 5
    End Enum

    ''' <summary>
    ''' Its only value picks the column name that the PropertyKitList overload of DBFind places
    ''' before IN.
    ''' </summary>
    Public Enum DBFindListEnum
        ByPropertyKitID = 1
    End Enum

    ''' <summary>
    ''' Query shapes for the five-argument DBFind; a value not listed there throws
    ''' NotImplementedException.
    ''' </summary>
    Public Enum DBFindEnum
        All = 1
        ByPropertyKitID = 2
        AllActive = 3
        ByPropertyGroupIDActive = 4
        ByPropertyKitItemID = 5
    End Enum

#End Region

#Region "   Public Functions"

    Public Sub New()
        Dim col As DataColumn

        _ds = New clDatabase.dsPropertyKitItems

        _table = _ds.PropertyKitItems

        ' Makes the first auto-increment column count down from -1, so rows added locally get IDs
        ' -1, -2, -3 and so on, apart from the positive IDs the All query selects; Exit For leaves
        ' any later auto-increment column as it was.
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement = True Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' Registers the dataset and table with TableCollectionBase so the base class works on the
        ' same rows as this class.
        MyBase._Baseds = _ds
        MyBase.Basetable = _table

    End Sub

    ''' <summary>
    ''' Builds an item against _ds; Add is the member here that puts an item's DataRow into _table.
    ''' </summary>
    Public Function NewPropertyKitItem() As PropertyKitItem

        Return New PropertyKitItem(_ds)

    End Function

    ''' <summary>
    ''' Looks only at rows already loaded in _table, not at the database; Value is concatenated into
    ''' a DataTable filter expression, so 42 gives "PropertyKitItemID = 42".
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As PropertyKitItem

        Dim rowFound() As clDatabase.dsPropertyKitItems.PropertyKitItemsRow

        Select Case Type

            Case FindEnum.PropertyKitItemID
                rowFound = _table.Select("PropertyKitItemID = " & Value.ToString)

            Case Else


        End Select

        ' GetUpperBound(0) is the last index: 0 for one match, 1 or more for several (which
        ' throws), and -1 for an empty array, which returns Nothing below.
        If rowFound.GetUpperBound(0) > 0 Then Throw New System.Exception("Multiple PropertyKitItems found with the same identifier")

        If rowFound.GetUpperBound(0) < 0 Then Return Nothing

        ' Each call wraps the matching row in a new PropertyKitItem, so two Finds for the same ID
        ' give two distinct objects over one row.
        Return New PropertyKitItem(rowFound(0))

    End Function

    ''' <summary>
    ''' The shorter overloads pad the missing values with 0 and end in the five-argument version,
    ''' where no case reads Value2 or Value3.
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
        Dim da As System.Data.IDbDataAdapter = globals.GlobalSettings.Database.TableAdapters.PropertyKitItems.DataAdapter

        ' ClearRecords is also the first argument to DBSelectQuery below; _iCurrentRow returns the
        ' base cursor to the start.
        If ClearRecords = True Then Clear()
        _iCurrentRow = 0

        Select Case Type

            ' PropertyKitItemID > 0 matches every stored item; the ItemDescription entry uses
            ' NoTest with a Descending order.
            Case DBFindEnum.All

                db.AddSelectParameter("PropertyKitItemID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, clDatabase.SearchParameter.OrderCriteriaEnum.Descending, False, 0)
                db.AddSelectParameter("ItemDescription", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending, False, 0)

            ' Value1 is the kit ID; only items with IsActive = True are selected.
            Case DBFindEnum.ByPropertyKitID

                db.AddSelectParameter("PropertyKitID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("ItemDescription", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending, False, 0)

            Case DBFindEnum.AllActive

                db.AddSelectParameter("PropertyKitItemID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("ItemDescription", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending, False, 0)

            Case DBFindEnum.ByPropertyGroupIDActive

                db.AddSelectParameter("GroupID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

            ' Value1 is matched exactly with no IsActive test, so an inactive item is returned
            ' too.
            Case DBFindEnum.ByPropertyKitItemID

                db.AddSelectParameter("PropertyKitItemID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)

            Case Else

                Throw New NotImplementedException("Unrecognized DBFindEnum Type")

        End Select

        ' Runs the stacked criteria through the PropertyKitItems adapter, filling _ds.
        db.DBSelectQuery(ClearRecords, _ds, da)

    End Function

    ''' <summary>
    ''' Loads the active items of every kit in PropertyKits by building literal "PropertyKitID IN
    ''' (...)" lists of at most 2000 IDs and running one query per list. Local rows are cleared
    ''' first, and an empty PropertyKits leaves the table empty without any query.
    ''' </summary>
    Public Function DBFind(ByVal PropertyKits As PropertyKitList, ByVal Type As DBFindListEnum) As Object

        Dim db As clDatabase.Database = globals.GlobalSettings.Database
        Dim da As System.Data.IDbDataAdapter = globals.GlobalSettings.Database.TableAdapters.PropertyKitItems.DataAdapter
        Dim oPropertyKit As PropertyKit
        Dim iCount As Integer = 0
        Dim sID As String
        Dim sList As System.Text.StringBuilder

        Clear()
        _iCurrentRow = 0
        ' Drops criteria left on the shared Database object so only this method's parameters go
        ' into the first batch.
        db.ResetSelectCriteria()

        If PropertyKits.Count > 0 Then

            Select Case Type
                Case DBFindListEnum.ByPropertyKitID
                    sID = "PropertyKitID"
                Case Else
                    ' nothing to do
            End Select

            sList = New System.Text.StringBuilder()
            sList.Append(sID)
            sList.Append(" IN (")

            For Each oPropertyKit In PropertyKits
                sList.Append(oPropertyKit.PropertyKitID)
                sList.Append(", ")
                iCount += 1
                If iCount Mod 2000 = 0 Then ' SQL has a 2100 parameter limit
                    ' Before a batch is sent the trailing ", " is cut and the list closed, giving
                    ' text such as "PropertyKitID IN (3, 8, 12)".
                    sList.Remove(sList.Length - 2, 2)
                    sList.Append(")")
                    db.AddSelectParameter(sList.ToString, 0, clDatabase.SearchParameter.ParamTestEnum.InList, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                    db.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                    ' Only the first full batch (iCount = 2000) asks DBSelectQuery to clear; later
                    ' batches pass False so their rows join the ones already loaded. For 4500
                    ' kits, queries run at 2000 (True), 4000 (False) and for the last 500 after
                    ' the loop (False).
                    db.DBSelectQuery(iCount = 2000, _ds, da)
                    ' Criteria are reset and a new list begun so the next batch does not carry
                    ' this batch's IN list.
                    db.ResetSelectCriteria()
                    sList = New System.Text.StringBuilder()
                    sList.Append(sID)
                    sList.Append(" IN (")
                End If
            Next

            ' Sends the leftover IDs; when the count is an exact multiple of 2000 the loop has
            ' already sent all of them and this is skipped.
            If iCount Mod 2000 <> 0 Then
                sList.Remove(sList.Length - 2, 2)
                sList.Append(")")
                db.AddSelectParameter(sList.ToString, 0, clDatabase.SearchParameter.ParamTestEnum.InList, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.AddSelectParameter("IsActive", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                ' iCount < 2000 is True only when the loop sent no batch, e.g. 150 kits give a
                ' single query that clears.
                db.DBSelectQuery(iCount < 2000, _ds, da)
            End If


        End If

    End Function

    ''' <summary>
    ''' Builds a parenthesised, comma-separated list of the chosen ID from each item the enumerator
    ''' yields, led by -1: items 5 and 9 give "(-1,5,9)", and an empty collection gives "(-1)"
    ''' rather than "()".
    ''' </summary>
    Public Function BuildIDList(ByVal Type As IDListTypeEnum) As String
        Dim oPropertyKitItem As PropertyKitItem
        Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder

        sb.Append("(-1")
        For Each oPropertyKitItem In Me
            ' The text already holds "(-1", so the length test always passes and each ID gets a
            ' comma before it.
            If sb.Length > 1 Then sb.Append(",")
            Select Case Type
                Case IDListTypeEnum.PropertyKitItemID
                    sb.Append(oPropertyKitItem.PropertyKitItemID)
                Case IDListTypeEnum.PropertyKitID
                    sb.Append(oPropertyKitItem.PropertyKitID)
                Case IDListTypeEnum.GroupID
                    sb.Append(oPropertyKitItem.GroupID)
                Case IDListTypeEnum.InventoryEntityID
                    sb.Append(oPropertyKitItem.InventoryEntityID)
                Case IDListTypeEnum.VendorID
                    sb.Append(oPropertyKitItem.VendorEntityID)
            End Select
        Next
        sb.Append(")")
        Return sb.ToString

    End Function


#End Region

#Region "   Members to implement for enumerable interface"


    ''' <summary>
    ''' Index access for TableCollectionBase, routed through Item so an active filter is respected.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Unfiltered, index counts rows of _table in table order; with a filter active it counts
    ''' FilteredRows instead, and each read returns a new PropertyKitItem over the row.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As PropertyKitItem
        Get
            If _bFilterActive = False Then
                Return New PropertyKitItem(_table(index))
            Else
                With FilteredRows
                    Dim rowProp As clDatabase.dsPropertyKitItems.PropertyKitItemsRow = .Item(index)
                    Dim oprop As PropertyKitItem = New PropertyKitItem(rowProp)
                    ' Writes the same row back into FilteredRows at the same index after wrapping
                    ' it.
                    .Item(index) = rowProp
                    Return oprop
                End With
            End If
        End Get
        Set(ByVal value As PropertyKitItem)
            Throw New NotImplementedException("Item Set is not implemented")
        End Set
    End Property

    ''' <summary>
    ''' GetType Is compares exact types, so an object of a class derived from PropertyKitItem is
    ''' rejected with ArgumentException.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As PropertyKitItem)

        If value.GetType Is GetType(PropertyKitItem) Then
            _table.AddPropertyKitItemsRow(value.DataRow)
        Else
            Throw New System.ArgumentException("Bad data type")
        End If

    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        ' CType throws InvalidCastException for an object that is not a PropertyKitItem.
        Remove(CType(value, PropertyKitItem))
    End Sub

    ''' <summary>
    ''' Matches by PropertyKitItemID and removes only the first matching row; the result stays False
    ''' when none matches.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As PropertyKitItem) As Boolean

        If _bFilterActive = True Then
            Throw New System.ArgumentException("Remove attempted with filter active")
        End If

        For Each rowSite As clDatabase.dsPropertyKitItems.PropertyKitItemsRow In _table.Rows

            If rowSite.PropertyKitItemID = value.PropertyKitItemID Then
                ' Exit For follows because Rows has just changed under the For Each.
                _table.Rows.Remove(rowSite)
                Remove = True
                Exit For
            End If

        Next

    End Function

    ''' <summary>
    ''' Live enumerator: it reads the list's rows by index at each step, so rows added or removed
    ''' mid-loop change what it returns.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of PropertyKitItem)
        Return New PropertyKitItemsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    ''' <summary>
    ''' Locked enumerator: it copies the rows matching the current filter and sort once, at
    ''' creation, and walks that copy.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of PropertyKitItem)
        Return New PropertyKitItemsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' The position starts at -1 and MoveNext advances it before each read, so the first Current is
    ''' row 0.
    ''' </summary>
    Public Class PropertyKitItemsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of PropertyKitItem)
        Private _iCurrentRow As Integer = -1
        Private _rows As List(Of DataRow)
        Private _ParentList As PropertyKitItemList


        Public Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of PropertyKitItem).Dispose
        End Sub

        Private _IsLocked As Boolean

        Public Sub New(ByVal table As clDatabase.dsPropertyKitItems.PropertyKitItemsDataTable, ByVal ParentList As PropertyKitItemList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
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

        Public ReadOnly Property Current() As PropertyKitItem Implements System.Collections.Generic.IEnumerator(Of PropertyKitItem).Current
            Get
                If _IsLocked = True Then

                    ' Lock on the row in the locked rows collection
                    With _rows
                        Dim rowProp As clDatabase.dsPropertyKitItems.PropertyKitItemsRow = .Item(_iCurrentRow)
                        Dim oprop As PropertyKitItem = New PropertyKitItem(rowProp)
                        .Item(_iCurrentRow) = rowProp
                        Return oprop
                    End With

                Else
                    ' Lock on the row in the base table or filtered rows collection
                    If _ParentList.IsFilterActive() = True Then

                        With _ParentList.FilteredRows
                            Dim rowProp As clDatabase.dsPropertyKitItems.PropertyKitItemsRow = .Item(_iCurrentRow)
                            Dim oprop As PropertyKitItem = New PropertyKitItem(rowProp)
                            .Item(_iCurrentRow) = rowProp
                            Return oprop
                        End With

                    Else
                        ' Unlocked and unfiltered reads follow _table order, whatever the sort
                        ' string.
                        Dim rowProp As clDatabase.dsPropertyKitItems.PropertyKitItemsRow = _ParentList._table(_iCurrentRow)
                        Dim oprop As PropertyKitItem = New PropertyKitItem(rowProp)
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

                ' The bound is re-read from the parent's Count on every call, so it tracks the
                ' live rows.
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
                Return True
            End If

        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' Returns to before the first row; a locked enumerator keeps its original snapshot.
            _iCurrentRow = -1
        End Sub


    End Class


#End Region

End Class
