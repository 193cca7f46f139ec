Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the InventoryProducts table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsInventoryProducts
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsInventoryProducts"
        Me.Tables.Add(New InventoryProductsDataTable())
    End Sub

    Public ReadOnly Property InventoryProducts() As InventoryProductsDataTable
        Get
            Return CType(Me.Tables("InventoryProducts"), InventoryProductsDataTable)
        End Get
    End Property

    Partial Public Class InventoryProductsDataTable
        Inherits TypedDataTable(Of InventoryProductsRow)

        Public Sub New()
            MyBase.New("InventoryProducts")
            Me.AddColumn("InventoryProductID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("ProductID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("InventoryID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsStocked", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("StockLocation", GetType(Integer), AllowNull:=False)
            Me.AddColumn("QtyReorder", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ReorderMethod", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ReorderWeeks", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("IsOnsiteItem", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("QtyOutOfStock", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsQtyTracked", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("Vendor1ID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Vendor2ID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Vendor3ID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Vendor4ID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Vendor5ID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("LastCost", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PropertyGroupID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BinLocation1", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("BinLocation2", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("BinLocation3", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("BinLocation4", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("InventoryProductID")}
        End Sub

        Public Function NewInventoryProductsRow() As InventoryProductsRow
            Return CType(Me.NewRow, InventoryProductsRow)
        End Function

        Public Sub AddInventoryProductsRow(ByVal row As InventoryProductsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class InventoryProductsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property InventoryProductID() As Integer
            Get
                Return CType(Me.GetValue("InventoryProductID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InventoryProductID") = value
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

        Public Property InventoryID() As Integer
            Get
                Return CType(Me.GetValue("InventoryID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InventoryID") = value
            End Set
        End Property

        Public Property IsStocked() As Boolean
            Get
                Return CType(Me.GetValue("IsStocked"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsStocked") = value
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

        Public Property QtyReorder() As Integer
            Get
                Return CType(Me.GetValue("QtyReorder"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyReorder") = value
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

        Public Property IsOnsiteItem() As Boolean
            Get
                Return CType(Me.GetValue("IsOnsiteItem"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsOnsiteItem") = value
            End Set
        End Property

        Public Property QtyOutOfStock() As Integer
            Get
                Return CType(Me.GetValue("QtyOutOfStock"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyOutOfStock") = value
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

        Public Property LastCost() As Integer
            Get
                Return CType(Me.GetValue("LastCost"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LastCost") = value
            End Set
        End Property

        Public Property PropertyGroupID() As Integer
            Get
                Return CType(Me.GetValue("PropertyGroupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PropertyGroupID") = value
            End Set
        End Property

        Public Property BinLocation1() As String
            Get
                Return CType(Me.GetValue("BinLocation1"), String)
            End Get
            Set(ByVal value As String)
                Me("BinLocation1") = value
            End Set
        End Property

        Public Property BinLocation2() As String
            Get
                Return CType(Me.GetValue("BinLocation2"), String)
            End Get
            Set(ByVal value As String)
                Me("BinLocation2") = value
            End Set
        End Property

        Public Property BinLocation3() As String
            Get
                Return CType(Me.GetValue("BinLocation3"), String)
            End Get
            Set(ByVal value As String)
                Me("BinLocation3") = value
            End Set
        End Property

        Public Property BinLocation4() As String
            Get
                Return CType(Me.GetValue("BinLocation4"), String)
            End Get
            Set(ByVal value As String)
                Me("BinLocation4") = value
            End Set
        End Property
    End Class
End Class
