' Wraps one typed vendor-products row and exposes its columns as properties that read and write
' the row directly. Each constructor creates a defaulted row in a dataset, either a private one or
' the caller's, or wraps an existing row. Each constructor brackets its row setup between NewPrep
' and NewPost, and _Baserow lets TableBase work on the same row. Validate requires both ProductID
' and EntityID before DBSave hands rows to the shared adapter.
Imports clDatabase

''' -----------------------------------------------------------------------------
''' Class	: VendorProduct
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' Managed vendor product data object
''' </summary>
''' -----------------------------------------------------------------------------
Public Class VendorProduct
    Inherits TableBase

#Region "Private Data"
  ''' <summary>
  ''' The row all properties use; constructors also store it in _Baserow for the base class.
  ''' </summary>
  Protected _row As dsVendorProducts.VendorProductsRow
#End Region

#Region "Constructors"
  ''' <summary>
  ''' Creates a private dataset, so the new row belongs to no list's table.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    NewPrep()
    Dim ds As New dsVendorProducts
    NewData(ds)

    NewPost()

  End Sub

  ''' <summary>
  ''' Wraps an existing row as is, with no defaults applied.
  ''' </summary>
  Public Sub New(ByRef row As dsVendorProducts.VendorProductsRow)
    NewPrep()
    _row = row
    _Baserow = _row
    NewPost()

  End Sub

  ''' <summary>
  ''' Appends a defaulted row to the caller's dataset, where it stays part of that table.
  ''' </summary>
  Public Sub New(ByRef ds As dsVendorProducts)
    NewPrep()
    NewData(ds)
    NewPost()
  End Sub

#End Region

  ''' -----------------------------------------------------------------------------
  ''' <summary>
  ''' Generates a new row for new data
  ''' </summary>
  ''' -----------------------------------------------------------------------------
  Public Sub NewData(ByRef ds As dsVendorProducts)
    ' Defaults are filled in while the row is detached, before AddVendorProductsRow adds it to the
    ' table.
    _row = ds.VendorProducts.NewVendorProductsRow
    _Baserow = _row

    'Data-ize the row
    'SET DEFAULT VALUES FOR EACH COLUMN
    _row.ProductID = 0
    ' ProductID and EntityID both start at 0, which Validate rejects, so callers must set both
    ' before saving.
    _row.EntityID = 0
    _row.PurchaseName = ""
    _row.SKU = ""
    ' PurchaseUnit is stored as a number and read back as ProductUnitTypes; here it defaults to 1.
    _row.PurchaseUnit = 1
    _row.SalePiecesPerUnit = 1
    _row.VendorPrice = 0
    _row.IsOutOfStock = False
    _row.IsActive = True
    _row.OverrideImportQty = False

    ds.VendorProducts.AddVendorProductsRow(_row)

  End Sub

  Public ReadOnly Property VendorProductID() As Long
    Get
      ' Comes from the row, so it only changes when the row itself is given a new value.
      Return _row.VendorProductID
    End Get
  End Property

  Public Property ProductID() As Integer
    Get
      Return _row.ProductID
    End Get
    Set(ByVal Value As Integer)
      ' No range check here, unlike VendorDetail.EntityID; invalid IDs are only caught by Validate
      ' at save time.
      _row.ProductID = Value
    End Set
  End Property

  Public Property EntityID() As Integer
    Get
      Return _row.EntityID
    End Get
    Set(ByVal Value As Integer)
      _row.EntityID = Value
    End Set
  End Property

  Public Property PurchaseName() As String
    Get
      Return _row.PurchaseName
    End Get
    Set(ByVal Value As String)
      ' TruncateStringForDB is called with three arguments here, leaving its remaining parameter
      ' at its default.
      _row.PurchaseName = modMisc.TruncateStringForDB(_row, "PurchaseName", Value)
    End Set
  End Property

  Public Property SKU() As String
    Get
      Return _row.SKU
    End Get
    Set(ByVal Value As String)
      _row.SKU = modMisc.TruncateStringForDB(_row, "SKU", Value)
    End Set
  End Property

  Public Property PurchaseUnit() As ProductUnits.ProductUnitTypes
    Get
      Return CType(_row.PurchaseUnit, ProductUnits.ProductUnitTypes)
    End Get
    Set(ByVal Value As ProductUnits.ProductUnitTypes)
      ' The enum is stored as its underlying integer value.
      _row.PurchaseUnit = Value
    End Set
  End Property

  Public ReadOnly Property DisplayPurchaseUnit() As String
    Get
      ' Converts the stored number back to the enum and uses ProductUnits.DisplayUnitType for its
      ' text.
      Return ProductUnits.DisplayUnitType(CType(_row.PurchaseUnit, ProductUnits.ProductUnitTypes))
    End Get
  End Property


  Public Property SalePiecesPerUnit() As Integer
    Get
      Return _row.SalePiecesPerUnit
    End Get
    Set(ByVal Value As Integer)
      _row.SalePiecesPerUnit = Value
    End Set
  End Property

  Public Property VendorPrice() As Integer
    Get
      ' Stored and returned as an Integer with no scaling; a new row starts at 0.
      Return _row.VendorPrice
    End Get
    Set(ByVal Value As Integer)
      _row.VendorPrice = Value
    End Set
  End Property

  Public Property IsOutofStock() As Boolean
    Get
      Return _row.IsOutOfStock
    End Get
    Set(ByVal Value As Boolean)
      _row.IsOutOfStock = Value
    End Set
  End Property

  Public Property IsActive() As Boolean
    Get
      Return _row.IsActive
    End Get
    Set(ByVal Value As Boolean)
      _row.IsActive = Value
    End Set
  End Property

  Public Property OverrideImportQty() As Boolean
    Get
      Return _row.OverrideImportQty
    End Get
    Set(ByVal Value As Boolean)
      _row.OverrideImportQty = Value
    End Set
  End Property

#Region " Base Methods "
  Protected Overrides Sub Validate()

    ' Both checks use the same rule: any value below 1, including the 0 default, is rejected.
    If _row.ProductID < 1 Then
      Throw New ArgumentException("ProductID must be specified.")
    End If
    If _row.EntityID < 1 Then
      Throw New ArgumentException("EntityID must be specified.")
    End If
  End Sub

  Protected Overrides Sub DBSave(ByRef rows() As DataRow)
    ' The rows go to the shared VendorProducts adapter held in global settings.
    DBSaveHandler(libLockdown.Globals.GlobalSettings.Database.TableAdapters.VendorProducts.DataAdapter, rows)
  End Sub

#End Region

End Class
