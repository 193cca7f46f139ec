Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Products table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsProducts
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsProducts"
        Me.Tables.Add(New ProductsDataTable())
    End Sub

    Public ReadOnly Property Products() As ProductsDataTable
        Get
            Return CType(Me.Tables("Products"), ProductsDataTable)
        End Get
    End Property

    Partial Public Class ProductsDataTable
        Inherits TypedDataTable(Of ProductsRow)

        Public Sub New()
            MyBase.New("Products")
            Me.AddColumn("ProductID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("SiteID", GetType(Integer))
            Me.AddColumn("OrderCode", GetType(Integer))
            Me.AddColumn("ShortDescription", GetType(String), MaxLength:=255)
            Me.AddColumn("SalePrice", GetType(Integer))
            Me.AddColumn("VendorPrice", GetType(Integer))
            Me.AddColumn("TaxRate", GetType(Integer))
            Me.AddColumn("GroupID", GetType(Integer))
            Me.AddColumn("IsActive", GetType(Boolean))
            Me.AddColumn("QtyOnHand", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("QtyOnOrder", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("QtyOutofStock", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("QtyReorder", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("AverageCost", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("LastCost", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("LastPurchaseDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("LastCountDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("LastPurchaseVendor", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsQtyTracked", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsOnsiteItem", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("Vendor1ID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Vendor2ID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Vendor3ID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Vendor4ID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Vendor5ID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("StockLocation", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Comment", GetType(String), AllowNull:=False, MaxLength:=2000, DefaultValue:="0")
            Me.AddColumn("LongDescription", GetType(String), AllowNull:=False, MaxLength:=2000, DefaultValue:="0")
            Me.AddColumn("ReorderMethod", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("ReorderWeeks", GetType(Decimal), AllowNull:=False, DefaultValue:=2D)
            Me.AddColumn("ShortDescSpanish", GetType(String), AllowNull:=False, MaxLength:=255, DefaultValue:="")
            Me.AddColumn("TinyDescription", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("IsKit", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("SalesUnit", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("ExemptAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsIndigent", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("PiecesSold", GetType(Integer), AllowNull:=False, DefaultValue:=1)
            Me.AddColumn("WarehouseOutOfStock", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("PhoneticDescription", GetType(String), AllowNull:=False, MaxLength:=255, DefaultValue:="")
            Me.AddColumn("OnsiteAltExportCodeEnabled", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("OnSiteAltExportCode", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("ProductID")}
        End Sub

        Public Function NewProductsRow() As ProductsRow
            Return CType(Me.NewRow, ProductsRow)
        End Function

        Public Sub AddProductsRow(ByVal row As ProductsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByProductID(ByVal ProductID As Integer) As ProductsRow
            Return CType(Me.Rows.Find(New Object() {ProductID}), ProductsRow)
        End Function
    End Class

    Partial Public Class ProductsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ProductID() As Integer
            Get
                Return CType(Me.GetValue("ProductID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ProductID") = value
            End Set
        End Property

        Public Property SiteID() As Integer
            Get
                Return CType(Me.GetValue("SiteID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SiteID") = value
            End Set
        End Property

        Public Property OrderCode() As Integer
            Get
                Return CType(Me.GetValue("OrderCode"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("OrderCode") = value
            End Set
        End Property

        Public Property ShortDescription() As String
            Get
                Return CType(Me.GetValue("ShortDescription"), String)
            End Get
            Set(ByVal value As String)
                Me("ShortDescription") = value
            End Set
        End Property

        Public Property SalePrice() As Integer
            Get
                Return CType(Me.GetValue("SalePrice"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SalePrice") = value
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

        Public Property TaxRate() As Integer
            Get
                Return CType(Me.GetValue("TaxRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxRate") = value
            End Set
        End Property

        Public Property GroupID() As Integer
            Get
                Return CType(Me.GetValue("GroupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("GroupID") = value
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

        Public Property QtyOnHand() As Integer
            Get
                Return CType(Me.GetValue("QtyOnHand"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyOnHand") = value
            End Set
        End Property

        Public Property QtyOutofStock() As Integer
            Get
                Return CType(Me.GetValue("QtyOutofStock"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyOutofStock") = value
            End Set
        End Property

        Public Property QtyReorder() As Integer
            Get
                Return CType(Me.GetValue("QtyReorder"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyReorder") = value
            End Set
        End Property

        Public Property AverageCost() As Integer
            Get
                Return CType(Me.GetValue("AverageCost"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AverageCost") = value
            End Set
        End Property

        Public Property LastCost() As Integer
            Get
                Return CType(Me.GetValue("LastCost"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LastCost") = value
            End Set
        End Property

        Public Property LastPurchaseDate() As Date
            Get
                Return CType(Me.GetValue("LastPurchaseDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("LastPurchaseDate") = value
            End Set
        End Property

        Public Property LastPurchaseVendor() As Integer
            Get
                Return CType(Me.GetValue("LastPurchaseVendor"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LastPurchaseVendor") = value
            End Set
        End Property

        Public Property IsQtyTracked() As Boolean
            Get
                Return CType(Me.GetValue("IsQtyTracked"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsQtyTracked") = value
            End Set
        End Property

        Public Property IsOnsiteItem() As Boolean
            Get
                Return CType(Me.GetValue("IsOnsiteItem"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsOnsiteItem") = value
            End Set
        End Property

        Public Property Vendor1ID() As Integer
            Get
                Return CType(Me.GetValue("Vendor1ID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Vendor1ID") = value
            End Set
        End Property

        Public Property Vendor2ID() As Integer
            Get
                Return CType(Me.GetValue("Vendor2ID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Vendor2ID") = value
            End Set
        End Property

        Public Property Vendor3ID() As Integer
            Get
                Return CType(Me.GetValue("Vendor3ID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Vendor3ID") = value
            End Set
        End Property

        Public Property Vendor4ID() As Integer
            Get
                Return CType(Me.GetValue("Vendor4ID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Vendor4ID") = value
            End Set
        End Property

        Public Property Vendor5ID() As Integer
            Get
                Return CType(Me.GetValue("Vendor5ID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Vendor5ID") = value
            End Set
        End Property

        Public Property StockLocation() As Integer
            Get
                Return CType(Me.GetValue("StockLocation"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("StockLocation") = value
            End Set
        End Property

        Public Property Comment() As String
            Get
                Return CType(Me.GetValue("Comment"), String)
            End Get
            Set(ByVal value As String)
                Me("Comment") = value
            End Set
        End Property

        Public Property LongDescription() As String
            Get
                Return CType(Me.GetValue("LongDescription"), String)
            End Get
            Set(ByVal value As String)
                Me("LongDescription") = value
            End Set
        End Property

        Public Property ReorderMethod() As Integer
            Get
                Return CType(Me.GetValue("ReorderMethod"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReorderMethod") = value
            End Set
        End Property

        Public Property ReorderWeeks() As Decimal
            Get
                Return CType(Me.GetValue("ReorderWeeks"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("ReorderWeeks") = value
            End Set
        End Property

        Public Property TinyDescription() As String
            Get
                Return CType(Me.GetValue("TinyDescription"), String)
            End Get
            Set(ByVal value As String)
                Me("TinyDescription") = value
            End Set
        End Property

        Public Property IsKit() As Boolean
            Get
                Return CType(Me.GetValue("IsKit"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsKit") = value
            End Set
        End Property

        Public Property SalesUnit() As Integer
            Get
                Return CType(Me.GetValue("SalesUnit"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SalesUnit") = value
            End Set
        End Property

        Public Property ExemptAmount() As Integer
            Get
                Return CType(Me.GetValue("ExemptAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ExemptAmount") = value
            End Set
        End Property

        Public Property IsIndigent() As Boolean
            Get
                Return CType(Me.GetValue("IsIndigent"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsIndigent") = value
            End Set
        End Property

        Public Property PiecesSold() As Integer
            Get
                Return CType(Me.GetValue("PiecesSold"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PiecesSold") = value
            End Set
        End Property

        Public Property WarehouseOutOfStock() As Boolean
            Get
                Return CType(Me.GetValue("WarehouseOutOfStock"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WarehouseOutOfStock") = value
            End Set
        End Property

        Public Property PhoneticDescription() As String
            Get
                Return CType(Me.GetValue("PhoneticDescription"), String)
            End Get
            Set(ByVal value As String)
                Me("PhoneticDescription") = value
            End Set
        End Property

        Public Property OnsiteAltExportCodeEnabled() As Boolean
            Get
                Return CType(Me.GetValue("OnsiteAltExportCodeEnabled"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("OnsiteAltExportCodeEnabled") = value
            End Set
        End Property

        Public Property OnSiteAltExportCode() As Integer
            Get
                Return CType(Me.GetValue("OnSiteAltExportCode"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("OnSiteAltExportCode") = value
            End Set
        End Property
    End Class
End Class
