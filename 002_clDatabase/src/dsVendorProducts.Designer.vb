Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the VendorProducts table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsVendorProducts
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsVendorProducts"
        Me.Tables.Add(New VendorProductsDataTable())
    End Sub

    Public ReadOnly Property VendorProducts() As VendorProductsDataTable
        Get
            Return CType(Me.Tables("VendorProducts"), VendorProductsDataTable)
        End Get
    End Property

    Partial Public Class VendorProductsDataTable
        Inherits TypedDataTable(Of VendorProductsRow)

        Public Sub New()
            MyBase.New("VendorProducts")
            Me.AddColumn("VendorProductID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("ProductID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("PurchaseName", GetType(String), AllowNull:=False, MaxLength:=500)
            Me.AddColumn("SKU", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("PurchaseUnit", GetType(Integer), AllowNull:=False)
            Me.AddColumn("SalePiecesPerUnit", GetType(Integer), AllowNull:=False)
            Me.AddColumn("VendorPrice", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsOutOfStock", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("OverrideImportQty", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("VendorProductID")}
        End Sub

        Public Function NewVendorProductsRow() As VendorProductsRow
            Return CType(Me.NewRow, VendorProductsRow)
        End Function

        Public Sub AddVendorProductsRow(ByVal row As VendorProductsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class VendorProductsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property VendorProductID() As Integer
            Get
                Return CType(Me.GetValue("VendorProductID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VendorProductID") = value
            End Set
        End Property

        Public Property ProductID() As Integer
            Get
                Return CType(Me.GetValue("ProductID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ProductID") = value
            End Set
        End Property

        Public Property EntityID() As Integer
            Get
                Return CType(Me.GetValue("EntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntityID") = value
            End Set
        End Property

        Public Property PurchaseName() As String
            Get
                Return CType(Me.GetValue("PurchaseName"), String)
            End Get
            Set(ByVal value As String)
                Me("PurchaseName") = value
            End Set
        End Property

        Public Property SKU() As String
            Get
                Return CType(Me.GetValue("SKU"), String)
            End Get
            Set(ByVal value As String)
                Me("SKU") = value
            End Set
        End Property

        Public Property PurchaseUnit() As Integer
            Get
                Return CType(Me.GetValue("PurchaseUnit"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PurchaseUnit") = value
            End Set
        End Property

        Public Property SalePiecesPerUnit() As Integer
            Get
                Return CType(Me.GetValue("SalePiecesPerUnit"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SalePiecesPerUnit") = value
            End Set
        End Property

        Public Property VendorPrice() As Integer
            Get
                Return CType(Me.GetValue("VendorPrice"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VendorPrice") = value
            End Set
        End Property

        Public Property IsOutOfStock() As Boolean
            Get
                Return CType(Me.GetValue("IsOutOfStock"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsOutOfStock") = value
            End Set
        End Property

        Public Property IsActive() As Boolean
            Get
                Return CType(Me.GetValue("IsActive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActive") = value
            End Set
        End Property

        Public Property OverrideImportQty() As Boolean
            Get
                Return CType(Me.GetValue("OverrideImportQty"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("OverrideImportQty") = value
            End Set
        End Property
    End Class
End Class
