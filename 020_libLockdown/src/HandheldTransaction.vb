' Wraps one row of the handheld transactions table as an object whose properties read and write
' the row's columns directly, so every change lands in the dataset that owns the row. A record
' either starts from a fresh row, which NewData fills with defaults and attaches to a dataset, or
' wraps a row the caller supplies. The same row is handed to the base class through _Baserow. The
' Validate and DBSave overrides check the key fields and pass rows to the handheld transactions
' data adapter.
Imports clDatabase.SearchParameter


Public Class HandheldTransaction
    Inherits TableBase

#Region "Strictly Base Property Declarations."

    ''' <summary>
    ''' Typed row behind every property; it is also published to the base class as _Baserow, so the
    ''' two must always refer to the same row.
    ''' </summary>
    Protected _row As clDatabase.dsHandheldTransactions.HandheldTransactionsRow

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Creates a private dataset, so the row belongs to a table no list owns;
    ''' HandheldTransactionList.Add therefore copies it in with ImportRow.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsHandheldTransactions
        NewData(ds)
        NewPost()
    End Sub
    ''' <summary>
    ''' Wraps the caller's row without copying or resetting it, so property edits change that row in
    ''' place.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsHandheldTransactions.HandheldTransactionsRow)
        NewPrep()
        Me._row = row
        _Baserow = _row
        NewPost()
    End Sub
    ''' <summary>
    ''' Adds a new defaulted row to the caller's dataset; the list's NewHandheldTransaction relies
    ''' on this so the row is already in its table.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsHandheldTransactions)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub
    ''' <summary>
    ''' Defaults every column before AddHandheldTransactionsRow attaches the row. The zero
    ''' identifiers are below the minimum of 1 that Validate demands, so UserID, ProductID,
    ''' EntityID, HandheldTransactionID and HandheldCode must all be set before the record can pass
    ''' validation.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsHandheldTransactions)
        _row = ds.HandheldTransactions.NewHandheldTransactionsRow
        _Baserow = _row
        _row.HandheldCode = 0
        _row.ProductID = 0
        _row.EntityID = 0
        _row.UserID = 0
        _row.QtySold = 0
        _row.QtyPaidFor = 0
        _row.ResidentPrice = 0
        _row.TaxRate = 0
        ' DateSold defaults to the moment the object is created, not when it is saved.
        _row.DateSold = Now()
        _row.ReceiptNumber = 0
        _row.HHTransactionID = 0
        _row.IsPosted = False

        ds.HandheldTransactions.AddHandheldTransactionsRow(_row)
    End Sub

#End Region

#Region "Properties"

    Public Overloads ReadOnly Property HandheldLineID() As Integer
        Get
            Return _row.HandheldLineID
        End Get
    End Property
    Public Overloads Property UserID() As Long
        Get
            Return _row.UserID
        End Get
        Set(ByVal value As Long)
            _row.UserID = value
        End Set
    End Property
    Public Overloads Property HandheldCode() As Integer
        Get
            Return _row.HandheldCode
        End Get
        Set(ByVal value As Integer)
            _row.HandheldCode = value
        End Set
    End Property
    Public Overloads Property ProductID() As Integer
        Get
            Return _row.ProductID
        End Get
        Set(ByVal value As Integer)
            _row.ProductID = value
        End Set
    End Property

    ''' <summary>
    ''' Looked up in the global product list on every read, so it always follows the current
    ''' ProductID.
    ''' </summary>
    Public ReadOnly Property Product() As Product
        Get
            Dim p As New Product
            p = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, _row.ProductID)

            Return p

        End Get
    End Property

    ''' <summary>
    ''' No order code is stored in the row: the getter derives it from ProductID and returns 0 when
    ''' no product matches. The setter works in reverse, storing the matching product's ProductID;
    ''' if no product has that order code it throws and leaves ProductID unchanged.
    ''' </summary>
    Public Overloads Property ProductOrderCode() As Integer
        Get
            Dim p As Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, _row.ProductID)
            If p Is Nothing Then Return 0
            Return p.OrderCode
        End Get
        Set(ByVal value As Integer)
            Dim p As Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, value)
            If p Is Nothing Then Throw New Exception("Product not found.")
            _row.ProductID = p.ProductID
        End Set
    End Property

    Public Overloads Property EntityID() As Integer
        Get
            Return _row.EntityID
        End Get
        Set(ByVal value As Integer)
            _row.EntityID = value
        End Set
    End Property
    Public Overloads Property QtySold() As Integer
        Get
            Return _row.QtySold
        End Get
        Set(ByVal value As Integer)
            _row.QtySold = value
        End Set
    End Property
    Public Overloads Property QtyPaidFor() As Integer
        Get
            Return _row.QtyPaidFor
        End Get
        Set(ByVal value As Integer)
            _row.QtyPaidFor = value
        End Set
    End Property
    Public Overloads Property ResidentPrice() As Integer
        Get
            Return _row.ResidentPrice
        End Get
        Set(ByVal value As Integer)
            _row.ResidentPrice = value
        End Set
    End Property
    Public Overloads Property TaxRate() As Integer
        Get
            Return _row.TaxRate
        End Get
        Set(ByVal value As Integer)
            _row.TaxRate = value
        End Set
    End Property

    ''' <summary>
    ''' Date when the item was sold
    ''' </summary>
    Public Overloads Property DateSold() As Date
        Get
            Return _row.DateSold
        End Get
        Set(ByVal value As Date)
            _row.DateSold = value
        End Set
    End Property

    Public Overloads Property ReceiptNumber() As Integer
        Get
            Return _row.ReceiptNumber
        End Get
        Set(ByVal Value As Integer)
            _row.ReceiptNumber = Value
        End Set
    End Property

    Public Overloads Property HandheldTransactionID() As Integer
        Get
            Return _row.HHTransactionID
        End Get
        Set(ByVal value As Integer)
            _row.HHTransactionID = value
        End Set
    End Property

    Public Overloads Property IsPosted() As Boolean
        Get
            Return _row.IsPosted
        End Get
        Set(ByVal value As Boolean)
            _row.IsPosted = value
        End Set
    End Property

#End Region

#Region "Validation"

    ''' <summary>
    ''' Tests the five identifiers in this order and throws on the first one below 1; quantities,
    ''' prices, tax rate and dates are not checked, so zero or negative amounts pass.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.UserID < 1 Then Throw New ArgumentException("UserID must be specified.")
        If _row.ProductID < 1 Then Throw New ArgumentException("ProductID must be specified.")
        If _row.EntityID < 1 Then Throw New ArgumentException("EntityID must be specified.")
        If _row.HHTransactionID < 1 Then Throw New ArgumentException("HandheldTransactionID must be specified.")
        If _row.HandheldCode < 1 Then Throw New ArgumentException("HandheldCode must be specified.")
    End Sub

#End Region

#Region "Database Save Handeler"

    ''' <summary>
    ''' Saves the given rows through the adapter fetched from the global database at the moment of
    ''' the call.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.HandheldTransactions.DataAdapter, rows)
    End Sub

#End Region
End Class
