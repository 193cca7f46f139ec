' Loads resident property rows from the database into the typed dataset _ds and exposes them as
' ResidentProperty objects that can be searched, listed, added, removed and enumerated. The DBFind
' overloads queue filter and sort parameters on the shared Globals.GlobalSettings.Database object.
' The date-range overloads queue their own parameters first and then call the core DBFind, which
' adds the per-type parameters and runs DBSelectQuery to fill _ds. The Find methods and
' BuildIDList work only on rows already loaded into _table. Item access and the nested enumerator
' wrap a DataRow in a new ResidentProperty on every read, taking it from the whole table, from the
' base class's FilteredRows, or from a locked snapshot.
Imports libDatabaseExtensions
Imports clDatabase
Imports clDatabase.clDatabase

Public Class ResidentPropertyList
    Inherits TableCollectionBase(Of ResidentProperty)


    ''' <summary>
    ''' Shadows hides the base class fields of the same names. The constructor hands these same
    ''' objects to the base through _Baseds and Basetable, so both levels work on one dataset.
    ''' </summary>
    Shadows protected _ds As New dsResidentProperty
    ''' <summary>
    ''' The ResidentProperty table inside _ds. Rows that DBSelectQuery fills into _ds appear here,
    ''' and every lookup, Add, Remove and enumeration in this class reads or changes this table.
    ''' </summary>
    Shadows protected _table As dsResidentProperty.ResidentPropertyDataTable = _ds.ResidentProperty
    Public Sub New()
        'Make the autoincrements negative so that after they are saved, the values can be updated
        'from the DB.  Otherwise, there will be duplicate key constraints
        Dim col As DataColumn
        ' Only the first auto-increment column of the first table is changed, because the loop
        ' exits as soon as it finds one. With seed and step both -1, new rows get keys -1, -2, -3
        ' and so on.
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' Base class members read _Baseds and Basetable. Without these two assignments the base
        ' would not see the dataset this class loads and searches.
        MyBase._Baseds = _ds
        MyBase.Basetable = _table
    End Sub

    ''' <summary>
    ''' Builds an item over this list's dataset. Add is the shown path that puts an item's DataRow
    ''' into _table.
    ''' </summary>
    Public Function NewResidentProperty() As ResidentProperty
        Return New ResidentProperty(_ds)
    End Function

    ''' <summary>
    ''' The values are fixed explicitly, so stored or passed numbers keep their meaning. Each value
    ''' picks a Case in the core DBFind. The one exception is ByGroupIDNLV, whose parameters are
    ''' added only by the date-range DBFind overload; the core DBFind has no Case for it and adds
    ''' only the InventoryEntityID filter.
    ''' </summary>
    Public Enum DBFindEnum
        All = 1
        AllActive = 2
        ByEntityID = 3
        ByEntityIDActive = 4
        ByGroupAndEntityID = 5
        ByPropertyID = 6
        ByGroupID = 7
        ByEntityIDReleased = 8
        ByItemNumber = 9
        AllUnassignedByGroup = 10
        ByLocation = 11
        ByTransactionID = 12
        ByGroupIDNLV = 13
        ByGroupIDAndItemNumber = 14
        ByEntityIDRetired = 15
        AllActiveAssigned = 16
        AllUnassigned = 17
        ByGUIDReference = 18
        ByEntityIDReturned = 19
        AllAssigned = 20
        AllActiveUnassigned = 21
        ByGroupIDAssigned = 22
        ByGroupIDUnassigned = 23
        ByGUIDReleaseBatch = 24
        ByGUIDReceiveBatch = 25
        ByGUIDReturnBatch = 26
        ByGUIDRetireBatch = 27
        AllByDateFacilityReceived = 28
        AllUnassignedIncludeInactive = 29
        ByGroupIDUnassignedIncludeInactive = 30
        AllUnassignedByGroupListInvList = 31
        BySmartCardNumber = 32
        ByItemNumberAssigned = 33
    End Enum

    ''' <summary>
    ''' Queues an inclusive DatePosted range, then delegates to the core DBFind. Everything else
    ''' about the search comes from Type, Value and Value1 there.
    ''' </summary>
    Public Function DBFindByDatePosted(ByVal Clearrecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value1 As Object, ByVal DateStart As Date, ByVal DateEnd As Date, InventoryEntityID As Integer)
        With Globals.GlobalSettings.Database
            ' The two parameters on the same column make both ends inclusive, so a row whose
            ' DatePosted equals DateStart or DateEnd is kept.
            .AddSelectParameter("DatePosted", DateStart, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
            .AddSelectParameter("DatePosted", DateEnd, SearchParameter.ParamTestEnum.LessThanOrEqual)
        End With
        ' DateStart and DateEnd are not forwarded. The range reaches the query only through the
        ' parameters already queued on the shared Database object.
        DBFind(Clearrecords, Type, Value, Value1, InventoryEntityID)
    End Function

    ''' <summary>
    ''' Queues an inclusive DateReceived range for every Type. For ByGroupIDNLV it also adds a join,
    ''' grouped conditions and its own ordering, and then it delegates to the core DBFind.
    ''' </summary>
    Public Function DBFind(ByVal Clearrecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value1 As Object, ByVal DateStart As Date, ByVal DateEnd As Date, InventoryEntityID As Integer)
        With Globals.GlobalSettings.Database

            .AddSelectParameter("DateReceived", DateStart, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
            .AddSelectParameter("DateReceived", DateEnd, SearchParameter.ParamTestEnum.LessThanOrEqual)

            ' Only ByGroupIDNLV adds anything here. Every other Type continues with just the
            ' DateReceived range plus whatever the core DBFind adds for it.
            Select Case Type
                Case DBFindEnum.ByGroupIDNLV
                    'Select items that have not been released or they were released but received on a given day

                    .AddJoinParameter("ResidentProperty.EntityID", "Entities.EntityID")

                    ' The trailing integer on the later AddSelectParameter calls ties each
                    ' parameter to a group number created by AddSelectGroup. Group 2 is nested
                    ' under group 1, and both are joined with OR, as described by the comment
                    ' above.
                    .AddSelectParameter("PropertyGroupID", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)

                    ' DateReleased equal to this fixed sentinel date is how this query recognises
                    ' an item that was never released.
                    .AddSelectParameter("DateReleased", "1/1/1800", SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                    .AddSelectGroup(2, 1, SearchParameterGroup.LogicalOperationEnum.OrOperation)

                    ' Group 2 holds two conditions: released after DateStart, and received later
                    ' than released. The second one is a raw column-to-column comparison passed
                    ' through as text, so its 0 value is not compared.
                    .AddSelectParameter("DateReleased", DateStart, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, 2)
                    .AddSelectParameter(" DateReceived > DateReleased", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, 2)

                    ' SQL Server CONVERT style 112 gives yyyymmdd text. Ordering on it sorts by
                    ' received day with the time ignored, so the Entities columns below decide the
                    ' order within one day.
                    .AddSelectParameter("convert(varchar, DateReceived,112)", "", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                    .AddSelectParameter("Entities.Location1", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("Entities.LastName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("Entities.FirstName", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("Entities.Location2", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("Entities.Location3", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("Entities.Location4", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                    Exit Select
            End Select

        End With
        ' The core call adds the InventoryEntityID filter and runs the query. It has no Case for
        ' ByGroupIDNLV, so the conditions queued above are the only type-specific ones.
        DBFind(Clearrecords, Type, Value, Value1, InventoryEntityID)
    End Function


    ''' <summary>
    ''' Queues the parameters for the chosen Type on the shared Database object and then runs
    ''' DBSelectQuery, which also consumes any parameters queued earlier by the other overloads.
    ''' Value and Value1 mean different things per Type, and some Types ignore them.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, Optional ByVal Value1 As Object = Nothing, Optional ByVal InventoryEntityID As Integer = 0)
        With Globals.GlobalSettings.Database
            ' The ResidentProperty table adapter supplies the data adapter that DBSelectQuery uses
            ' to fill _ds.
            Dim da As IDbDataAdapter = (Globals.GlobalSettings.Database.TableAdapters.ResidentProperty.DataAdapter)
            ' Resets the base class row cursor so a position left from an earlier load does not
            ' point into the newly filled rows.
            _iCurrentRow = 0
            ' Zero, the default, or any negative value means no restriction by InventoryEntityID.
            If InventoryEntityID > 0 Then
                .AddSelectParameter("InventoryEntityID", InventoryEntityID, SearchParameter.ParamTestEnum.Equal)
            End If
            ' Every Case requires IsPropertyDeleted = 0. Parameters with NoTest and an order
            ' criterion add sorting only. EntityID = 0 selects unassigned items, and EntityID > 0,
            ' or <> 0 in ByItemNumberAssigned, selects assigned ones.
            Select Case Type

                Case DBFindEnum.All
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                ' Value and Value1 form an inclusive DateFacilityReceived range here, unlike the
                ' DateStart and DateEnd parameters of the other overloads.
                Case DBFindEnum.AllByDateFacilityReceived
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("DateFacilityReceived", Value, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                    .AddSelectParameter("DateFacilityReceived", Value1, SearchParameter.ParamTestEnum.LessThanOrEqual)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                Case DBFindEnum.AllActive
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                ' Both Value and Value1 are tested with InList, so each must be something the
                ' InList test accepts as a list. If InventoryEntityID is also above zero, its
                ' Equal test is applied as well as this InList test.
                Case DBFindEnum.AllUnassignedByGroupListInvList
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("EntityID", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("PropertyGroupID", Value, SearchParameter.ParamTestEnum.InList)
                    .AddSelectParameter("InventoryEntityID", Value1, SearchParameter.ParamTestEnum.InList)

                Case DBFindEnum.AllUnassignedByGroup
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("EntityID", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("PropertyGroupID", Value, SearchParameter.ParamTestEnum.Equal)

                ' AllUnassigned and AllActiveUnassigned queue identical parameters, so both return
                ' active, undeleted, unassigned items.
                Case DBFindEnum.AllUnassigned
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("EntityID", 0, SearchParameter.ParamTestEnum.Equal)

                ' AllActiveAssigned requires IsActive = 1. AllAssigned below drops that test and
                ' so also returns inactive assigned items.
                Case DBFindEnum.AllActiveAssigned
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("EntityID", 0, SearchParameter.ParamTestEnum.GreaterThan)

                Case DBFindEnum.AllActiveUnassigned
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("EntityID", 0, SearchParameter.ParamTestEnum.Equal)

                ' The same as AllUnassigned without the IsActive test, so inactive unassigned
                ' items are included.
                Case DBFindEnum.AllUnassignedIncludeInactive
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("EntityID", 0, SearchParameter.ParamTestEnum.Equal)

                Case DBFindEnum.AllAssigned
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("EntityID", 0, SearchParameter.ParamTestEnum.GreaterThan)

                ' ByEntityID returns every undeleted item for the entity, active or not.
                ' ByEntityIDActive below adds IsActive = 1.
                Case DBFindEnum.ByEntityID
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("EntityID", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("DateReceived", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                Case DBFindEnum.ByEntityIDActive
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("EntityID", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("DateReceived", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                ' A released item is taken here to be one that is inactive but neither retired nor
                ' returned. The results are ordered by DateReleased after item number and
                ' description.
                Case DBFindEnum.ByEntityIDReleased
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsRetired", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsReturned", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("EntityID", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("DateReleased", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                ' Value is the group and Value1 is the entity, the reverse of the order in the
                ' Type name.
                Case DBFindEnum.ByGroupAndEntityID
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("EntityID", Value1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("PropertyGroupID", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("DateReceived", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                Case DBFindEnum.ByPropertyID
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ResidentPropertyID", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                ' ByGroupID and its Assigned and Unassigned variants return only active items and
                ' order by DateFacilityReceived. The variants differ only in their EntityID test.
                Case DBFindEnum.ByGroupID
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("PropertyGroupID", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("DateFacilityReceived", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                Case DBFindEnum.ByGroupIDAssigned
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("PropertyGroupID", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("DateFacilityReceived", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("EntityID", 0, SearchParameter.ParamTestEnum.GreaterThan)

                Case DBFindEnum.ByGroupIDUnassigned
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("PropertyGroupID", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("DateFacilityReceived", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("EntityID", 0, SearchParameter.ParamTestEnum.Equal)

                Case DBFindEnum.ByGroupIDUnassignedIncludeInactive
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("PropertyGroupID", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("DateFacilityReceived", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("EntityID", 0, SearchParameter.ParamTestEnum.Equal)

                ' Uses a LIKE match on ItemNumber, which also serves as the first sort key, and
                ' keeps only active, unassigned items.
                Case DBFindEnum.ByItemNumber
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", Value, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("EntityID", 0, SearchParameter.ParamTestEnum.Equal)

                ' The same LIKE search, but kept to items that have an entity, using NotEqual 0
                ' rather than GreaterThan.
                Case DBFindEnum.ByItemNumberAssigned
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", Value, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("EntityID", 0, SearchParameter.ParamTestEnum.NotEqual)

                ' Both location parts use LIKE. Value1 defaults to Nothing when omitted, and the
                ' query still gets a Location2 parameter.
                Case DBFindEnum.ByLocation
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("Location1", Value, SearchParameter.ParamTestEnum.LikeString)
                    .AddSelectParameter("Location2", Value1, SearchParameter.ParamTestEnum.LikeString)

                Case DBFindEnum.ByTransactionID
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("TransID", Value, SearchParameter.ParamTestEnum.Equal)

                ' Unlike ByItemNumber, the item number here must match exactly, and only within
                ' the given group.
                Case DBFindEnum.ByGroupIDAndItemNumber
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("PropertyGroupID", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                ' Retired items are found by IsActive = 0 together with IsRetired = 1, ordered by
                ' DateRetired.
                Case DBFindEnum.ByEntityIDRetired
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsRetired", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("EntityID", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("DateRetired", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                ' Returned items are found by IsActive = 0 together with IsReturned = 1, ordered
                ' by DateReturned.
                Case DBFindEnum.ByEntityIDReturned
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsReturned", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("EntityID", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("DateReturned", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                Case DBFindEnum.ByGUIDReference
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("GUIDReference", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("ItemDescription", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                ' The batch GUID Cases filter on one GUID column each and add no ordering, so rows
                ' come back in the order the database returns them.
                Case DBFindEnum.ByGUIDReceiveBatch
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("GUIDReceiveBatch", Value, SearchParameter.ParamTestEnum.Equal)

                Case DBFindEnum.ByGUIDReleaseBatch
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("GUIDReleaseBatch", Value, SearchParameter.ParamTestEnum.Equal)

                Case DBFindEnum.ByGUIDReturnBatch
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("GUIDReturnBatch", Value, SearchParameter.ParamTestEnum.Equal)

                Case DBFindEnum.ByGUIDRetireBatch
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("GUIDRetireBatch", Value, SearchParameter.ParamTestEnum.Equal)

                ' Takes an exact ItemNumber match among active items that are not retired, void or
                ' returned. The newest DateReceived comes first, so the first loaded row is the
                ' most recently received one.
                Case DBFindEnum.BySmartCardNumber
                    .AddSelectParameter("IsPropertyDeleted", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsRetired", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsVoid", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsReturned", 0, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("ItemNumber", Value, SearchParameter.ParamTestEnum.Equal)
                    .AddSelectParameter("DateReceived", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending)

            End Select

            ' Runs every parameter queued so far on the shared Database object and fills _ds
            ' through da. ClearRecords is passed through unchanged.
            .DBSelectQuery(ClearRecords, _ds, da)
        End With


    End Function

    ''' <summary>
    ''' Searches only rows already loaded into _table and does not query the database.
    ''' </summary>
    Public Function Find(ByVal ResidentPropertyID As Integer) As ResidentProperty
        Dim foundrows As dsResidentProperty.ResidentPropertyRow()
        ' DataTable.Select returns an empty array when nothing matches, never Nothing.
        foundrows = _table.Select("ResidentPropertyID = " & ResidentPropertyID.ToString)
        ' GetUpperBound(0) is the row count minus one. A value of 1 or more means two or more
        ' matches, which is treated as an error rather than choosing one.
        If foundrows.GetUpperBound(0) > 0 Then
            Throw New System.Exception("Multiple EntitySets found with the same identifiers.")
        End If

        ' An upper bound of -1 means no loaded row has this ID.
        If foundrows.GetUpperBound(0) < 0 Then
            Return Nothing
        End If
        ' Exactly one match: upper bound 0, so the single row is wrapped.
        Return New ResidentProperty(foundrows(0))
    End Function
    Public Function Find(ByVal ItemNumber As String) As ResidentProperty
        Dim foundrows As dsResidentProperty.ResidentPropertyRow()
        ' Single quotes are doubled so that an item number containing ' stays inside the quoted
        ' literal of the filter expression.
        foundrows = _table.Select("ItemNumber = '" & ItemNumber.Replace("'", "''") & "'")
        If foundrows.GetUpperBound(0) > 0 Then
            Throw New System.Exception("Multiple Items found with the same identifiers.")
        End If

        If foundrows.GetUpperBound(0) < 0 Then
            Return Nothing
        End If
        Return New ResidentProperty(foundrows(0))
    End Function

    ''' <summary>
    ''' Both values are compared as quoted strings with quotes doubled. The pair must identify at
    ''' most one loaded row, or an exception is thrown.
    ''' </summary>
    Public Function Find(ByVal PropertyGroupID As String, ByVal ItemDescription As String) As ResidentProperty
        Dim foundrows As dsResidentProperty.ResidentPropertyRow()
        foundrows = _table.Select("PropertyGroupID = '" & PropertyGroupID.Replace("'", "''") & "' AND ItemDescription = '" & ItemDescription.Replace("'", "''") & "'")
        If foundrows.GetUpperBound(0) > 0 Then
            Throw New System.Exception("Multiple Items found with the same identifiers.")
        End If

        If foundrows.GetUpperBound(0) < 0 Then
            Return Nothing
        End If
        Return New ResidentProperty(foundrows(0))
    End Function

    ''' <summary>
    ''' No explicit values, so PropertyGroupID is 0 and EntityID is 1.
    ''' </summary>
    Public Enum IDListTypeEnum
        PropertyGroupID
        EntityID
    End Enum

    ''' <summary>
    ''' Builds a parenthesised, comma-separated ID list from the items in this list. For example,
    ''' items with group IDs 5, 5 and 7 give "(-1,5,5,7)", because duplicates are not removed. An
    ''' empty list gives "(-1)", so the result is never an empty pair of parentheses.
    ''' </summary>
    Public Function BuildIDList(ByVal Type As IDListTypeEnum) As String
        Dim sb As New System.Text.StringBuilder
        ' After this seed the length is already 2, so the check below is always true and a comma
        ' goes before every appended ID.
        sb.Append("(-1")
        ' For Each uses GetEnumerator, so the items read follow the list's current filter state.
        For Each itm As ResidentProperty In Me
            If sb.Length > 1 Then
                sb.Append(",")
            End If
            Select Case Type
                Case IDListTypeEnum.PropertyGroupID
                    sb.Append(itm.PropertyGroupID)
                Case IDListTypeEnum.EntityID
                    sb.Append(itm.EntityID)
            End Select
        Next
        sb.Append(")")
        Return sb.ToString
    End Function

#Region "TypedListbase"
    ' access items by their ordinal index

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            ' Gives the base class typed access by ordinal through the Item property below.
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each Get wraps the row in a new ResidentProperty, so two reads of one index return different
    ''' objects over the same DataRow.
    ''' </summary>
    Overloads Property Item(ByVal index As Integer) As ResidentProperty
        Get
            ' Without a filter, index is a position in _table. With a filter, it is a position in
            ' the base class's FilteredRows, so the same index can mean a different row.
            If Not _bFilterActive Then
                Dim Row As dsResidentProperty.ResidentPropertyRow = _table.Item(index)
                Return New ResidentProperty(Row)
            Else
                Dim Row As dsResidentProperty.ResidentPropertyRow = FilteredRows(index)
                Dim el As New ResidentProperty(Row)
                FilteredRows(index) = Row
                Return el
            End If
        End Get
        ' implement Item Set
        Set(ByVal Value As ResidentProperty)
            ' The list is read-only by index. Items enter through Add and leave through Remove.
            Throw New System.Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ' implement Add
    Overrides Sub Add(ByVal value As ResidentProperty)
        ' The test is on the exact type, so an instance of a class derived from ResidentProperty
        ' is refused.
        If value.GetType Is GetType(ResidentProperty) Then
            ' ADO.NET refuses a DataRow that already belongs to a table, so an item whose row is
            ' already in _table cannot be added again.
            _table.AddResidentPropertyRow(value.DataRow)
        Else
            Throw New System.Exception("Bad data type")
        End If
    End Sub

    ''' <summary>
    ''' A value that is not a ResidentProperty fails in the CType conversion before any row is
    ''' examined.
    ''' </summary>
    Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, ResidentProperty))
    End Sub

    ''' <summary>
    ''' Finds the first loaded row with the same ResidentPropertyID and removes it from _table. It
    ''' returns False when no row matches.
    ''' </summary>
    Overrides Function Remove(ByVal value As ResidentProperty) As Boolean
        ' Refused while a filter is active, so that FilteredRows is not left pointing at a removed
        ' row.
        If _bFilterActive Then
            Throw New System.Exception("Remove attempted with filter active")
        End If
        Dim deleted As Boolean
        Dim datarow As dsResidentProperty.ResidentPropertyRow
        For Each datarow In _table.Rows
            If datarow.ResidentPropertyID = value.ResidentPropertyID Then
                ' Rows.Remove takes the row out of the table instead of marking it Deleted, so the
                ' table keeps no pending deletion for it.
                _table.Rows.Remove(datarow)
                deleted = True
                ' The loop must stop here, because the table's row collection was just changed and
                ' going on with the same enumeration would fail.
                Exit For
            End If
        Next
        Return deleted
    End Function

    ' implement IEnumerable
    Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of ResidentProperty)
        ' The live enumerator reads through the parent at each step, so it sees additions,
        ' removals and filter changes made while looping. The filter and sort passed here are
        ' ignored unless the enumerator is locked.
        Return New ResidentPropertyEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort)
    End Function

    Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of ResidentProperty)
        ' The locked enumerator copies the matching rows once, in sort order, so changes to the
        ' list during the loop do not shift or skip items.
        Return New ResidentPropertyEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, True)
    End Function

    ' implement Enumerator
    ' wraps an IEnumerator instance for this item.
    Class ResidentPropertyEnumerator
        Implements System.Collections.Generic.IEnumerator(Of ResidentProperty)

        ' declare instance variable to store ordinal on the enumerator
        Private _iCurrentRow As Integer = -1
        ''' <summary>
        ''' The parent list, read on each step by an unlocked enumerator for its row count, filter
        ''' state and rows.
        ''' </summary>
        Private _ParentList As ResidentPropertyList
        ''' <summary>
        ''' The snapshot taken at construction. It is set only for a locked enumerator and stays
        ''' Nothing otherwise.
        ''' </summary>
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        ''' <summary>
        ''' The enumerator holds no unmanaged resources, so there is nothing to release.
        ''' </summary>
        Sub Dispose() Implements System.IDisposable.Dispose
        End Sub

        ''' <summary>
        ''' Only a locked enumerator copies rows. DataViewRowState.CurrentRows leaves out rows
        ''' marked Deleted, and the snapshot does not change when the table does afterwards.
        ''' </summary>
        Sub New(table As dsResidentProperty.ResidentPropertyDataTable, ParentList As ResidentPropertyList, filter As String, sort As String, Optional IsLocked As Boolean = False)
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                Me._IsLocked = IsLocked
            End If
            Me._ParentList = ParentList
        End Sub

        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object _
            Implements System.Collections.IEnumerator.Current
            Get
                ' defer to the type-specific implementation
                Return Current
            End Get
        End Property

        ' implement Current property for the instance's item type
        ReadOnly Property Current() As ResidentProperty _
             Implements System.Collections.Generic.IEnumerator(Of ResidentProperty).Current
            Get
                ' A locked enumerator reads from its own snapshot. An unlocked one reads from the
                ' parent, choosing the filtered or unfiltered rows by the filter state at the
                ' moment of the call.
                If _IsLocked Then

                    Dim Row As dsResidentProperty.ResidentPropertyRow = _rows.Item(_iCurrentRow)
                    Dim item As New ResidentProperty(Row)
                    _rows.Item(_iCurrentRow) = Row
                    Return item

                Else
                    If _ParentList.IsFilterActive Then
                        Dim Row As dsResidentProperty.ResidentPropertyRow = _ParentList.FilteredRows.Item(_iCurrentRow)
                        Dim item As New ResidentProperty(Row)
                        _ParentList.FilteredRows.Item(_iCurrentRow) = Row
                        Return item
                    Else
                        ' Without a filter, the position indexes _table directly in its loaded
                        ' order.
                        Dim Row As dsResidentProperty.ResidentPropertyRow = _ParentList._table.Item(_iCurrentRow)
                        Return New ResidentProperty(Row)
                    End If
                End If
            End Get
        End Property

        ' implement MoveNext for the instance's item type
        Function MoveNext() As Boolean _
            Implements System.Collections.IEnumerator.MoveNext
            ' The position starts at -1, so the first call moves to 0. With three rows, calls for
            ' 0, 1 and 2 return True and the fourth, at 3, returns False.
            _iCurrentRow += 1
            If _IsLocked = True Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else

                ' The parent's Count is read on every call, so rows added or removed during the
                ' loop change where it ends.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        ' implement Reset for the instance's item type
        Sub Reset() _
            Implements System.Collections.IEnumerator.Reset
            ' Back to -1, so the next MoveNext starts again at the first row. A locked enumerator
            ' replays the same snapshot it took at construction.
            _iCurrentRow = -1
        End Sub


    End Class


#End Region

End Class
