''' <summary>
''' Represents one item of a property kit, wrapping a PropertyKitItems row and finding the kit,
''' property group and inventory financial entity that its ID columns point to. Each of these three
''' is fetched with a fresh list query and cached until the matching ID column changes. New rows
''' start with zero IDs and a quantity of 1. Validate refuses the save until a description, a group
''' and an inventory entity are set.
''' </summary>
Public Class PropertyKitItem
    Inherits libLockdown.TableBase

#Region " Base Class Component Code "

    Protected _row As clDatabase.dsPropertyKitItems.PropertyKitItemsRow
    Private _PropertyKit As libLockdown.PropertyKit
    Private _Group As libLockdown.PropertyGroup
    ''' <summary>
    ''' Cached lookups; each is checked against its ID column on every read.
    ''' </summary>
    Private _InventoryEntity As libLockdown.FinancialEntity

    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsPropertyKitItems
        NewData(ds)
        NewPost()
    End Sub

    Public Sub New(ByRef row As clDatabase.dsPropertyKitItems.PropertyKitItemsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsPropertyKitItems)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' GroupID and InventoryEntityID default to 0, which Validate rejects, so a caller must set
    ''' both of them and a description before saving. PropertyKitID also starts at 0 but is not
    ''' checked.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsPropertyKitItems)
        _row = ds.PropertyKitItems.NewPropertyKitItemsRow
        _Baserow = _row
        _row.PropertyKitID = 0
        _row.IsActive = True
        _row.ItemDescription = ""
        _row.GroupID = 0
        _row.Amount = 0
        _row.ItemNumber = ""
        _row.InventoryEntityID = 0
        _row.Qty = 1
        _row.VendorEntityID = 0

        ds.PropertyKitItems.AddPropertyKitItemsRow(_row)
    End Sub


#End Region

#Region " Column Wrappers "
    Public ReadOnly Property PropertyKitItemID() As Integer
        Get
            Return _row.PropertyKitItemID
        End Get
    End Property

    Public ReadOnly Property PropertyKit As PropertyKit
        Get
            ' When the query finds nothing, Nothing is cached. Every later read then sees an empty
            ' cache and runs the query again.
            If _PropertyKit Is Nothing OrElse _PropertyKit.PropertyKitID <> _row.PropertyKitID Then
                Dim kitList As New PropertyKitList()
                ' Each refresh of the cache queries the database through a new PropertyKitList.
                kitList.DBFind(True, PropertyKitList.DBFindEnum.ByID, _row.PropertyKitID)
                If kitList.Count > 0 Then
                    _PropertyKit = kitList(0)
                Else
                    _PropertyKit = Nothing
                End If
            End If

            Return _PropertyKit
        End Get
    End Property

    Public ReadOnly Property Group As PropertyGroup
        Get
            If _Group Is Nothing OrElse _Group.PropertyGroupID <> _row.GroupID Then
                Dim groupList As New PropertyGroupList
                ' PropertyGroupList.DBFind clears its list first, so the count reflects only rows
                ' for this ID, and the first of them is taken.
                groupList.DBFind(PropertyGroupList.DBFindEnum.ByID, _row.GroupID)
                If groupList.Count > 0 Then
                    _Group = groupList(0)
                Else
                    _Group = Nothing
                End If

            End If

            Return _Group
        End Get
    End Property

    Public ReadOnly Property InventoryEntity As FinancialEntity
        Get
            If _InventoryEntity Is Nothing OrElse _InventoryEntity.EntityID <> _row.InventoryEntityID Then
                Dim entityList As New FinancialEntityList()
                ' Looks up the entity by InventoryEntityID through a new FinancialEntityList and
                ' caches the first result.
                entityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _row.InventoryEntityID, 0, 0)
                If entityList.Count > 0 Then
                    _InventoryEntity = entityList(0)
                Else
                    _InventoryEntity = Nothing
                End If
            End If

            Return _InventoryEntity
        End Get
    End Property

    Public Property IsActive As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(value As Boolean)
            _row.IsActive = value
        End Set
    End Property

    Public Property ItemDescription As String
        Get
            Return _row.ItemDescription
        End Get
        Set(value As String)
            _row.ItemDescription = TruncateStringForDB(_row, "ItemDescription", value)
        End Set
    End Property

    Public Property Amount As Integer
        Get
            Return _row.Amount
        End Get
        Set(value As Integer)
            _row.Amount = value
        End Set
    End Property

    Public Property ItemNumber As String
        Get
            Return _row.ItemNumber
        End Get
        Set(value As String)
            _row.ItemNumber = TruncateStringForDB(_row, "ItemNumber", value)
        End Set
    End Property

    Public Property GroupID As Integer
        Get
            Return _row.GroupID
        End Get
        Set(value As Integer)
            _row.GroupID = value
        End Set
    End Property

    Public Property InventoryEntityID As Integer
        Get
            Return _row.InventoryEntityID
        End Get
        Set(value As Integer)
            _row.InventoryEntityID = value
        End Set
    End Property

    Public Property PropertyKitID As Integer
        Get
            Return _row.PropertyKitID
        End Get
        Set(value As Integer)
            _row.PropertyKitID = value
        End Set
    End Property

    Public Property Qty As Integer
        Get
            Return _row.Qty
        End Get
        Set(value As Integer)
            _row.Qty = value
        End Set
    End Property

    Public Property VendorEntityID As Integer
        Get
            Return _row.VendorEntityID
        End Get
        Set(value As Integer)
            _row.VendorEntityID = value
        End Set
    End Property
#End Region

#Region " Save Related Methods "
    ''' <summary>
    ''' The checks run in order and the first failure throws: a blank description, then GroupID 0,
    ''' then InventoryEntityID 0. PropertyKitID, Qty and VendorEntityID are not checked.
    ''' </summary>
    Protected Overrides Sub Validate()

        If _row.ItemDescription.Trim.Length < 1 Then Throw New ArgumentException("Missing ItemDescription")

        If _row.GroupID = 0 Then Throw New ArgumentException("Missing GroupID")

        If _row.InventoryEntityID = 0 Then Throw New ArgumentException("Missing InventoryEntityID")

    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Passes the rows to the base save handler together with the PropertyKitItems data adapter
        ' from the global database settings.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.PropertyKitItems.DataAdapter, rows)
    End Sub

    Protected Overrides Sub DBNewPrep()

    End Sub

    Protected Overrides Sub DBNewPost()

    End Sub

    ''' <summary>
    ''' The body is empty, so the function returns Nothing.
    ''' </summary>
    Protected Overrides Function DBDeletePrep() As Object


    End Function

#End Region

#Region " Methods "


#End Region

End Class
