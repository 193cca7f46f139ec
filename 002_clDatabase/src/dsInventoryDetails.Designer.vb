Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the InventoryDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsInventoryDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsInventoryDetails"
        Me.Tables.Add(New InventoryDetailsDataTable())
    End Sub

    Public ReadOnly Property InventoryDetails() As InventoryDetailsDataTable
        Get
            Return CType(Me.Tables("InventoryDetails"), InventoryDetailsDataTable)
        End Get
    End Property

    Partial Public Class InventoryDetailsDataTable
        Inherits TypedDataTable(Of InventoryDetailsRow)

        Public Sub New()
            MyBase.New("InventoryDetails")
            Me.AddColumn("InventoryDetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("CustomerSiteID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("TransactionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("CustomerEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("VendorProductID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ProductID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Type", GetType(Integer), AllowNull:=False)
            Me.AddColumn("UnitsReceived", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("UnitsOrdered", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("UnitRcvTotalAmount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("UnitOrderTotalAmount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("QtyReceived", GetType(Integer), AllowNull:=False)
            Me.AddColumn("QtyOrdered", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ResidentPrice", GetType(Integer), AllowNull:=False)
            Me.AddColumn("VendorPrice", GetType(Integer), AllowNull:=False)
            Me.AddColumn("UnitPrice", GetType(Integer), AllowNull:=False)
            Me.AddColumn("SubTotalAmount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("TaxAmount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("TotalAmount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("LineMessage", GetType(String), AllowNull:=False, MaxLength:=500)
            Me.AddColumn("ProductOrderCode", GetType(Integer), AllowNull:=False)
            Me.AddColumn("PurchaseName", GetType(String), AllowNull:=False, MaxLength:=500)
            Me.AddColumn("SKU", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("PurchaseUnit", GetType(Integer), AllowNull:=False)
            Me.AddColumn("SalePiecesPerUnit", GetType(Integer), AllowNull:=False)
            Me.AddColumn("TaxRate", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DateOrdered", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateReceived", GetType(Date), AllowNull:=False)
            Me.AddColumn("PurchaseGroupName", GetType(String), AllowNull:=False, MaxLength:=20, DefaultValue:="")
            Me.AddColumn("PurchaseGroupCode", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PurchaseNameSpanish", GetType(String), AllowNull:=False, MaxLength:=500, DefaultValue:="")
            Me.AddColumn("ResidentQtyRequested", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("RequestQty", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("QtyShipped", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("QtyScanShipped", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CreditReference", GetType(String), AllowNull:=False, MaxLength:=30, DefaultValue:="")
            Me.AddColumn("AccountNumber", GetType(String), AllowNull:=False, MaxLength:=30, DefaultValue:="")
            Me.AddColumn("SubAccount", GetType(String), AllowNull:=False, MaxLength:=30, DefaultValue:="")
            Me.AddColumn("BlanketAward", GetType(String), AllowNull:=False, MaxLength:=30, DefaultValue:="")
            Me.AddColumn("ExpiryDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("TaxRate2", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxRate3", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxRate4", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxAmount2", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxAmount3", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxAmount4", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxAmountShipped", GetType(Integer))
            Me.AddColumn("TaxAmountPriority", GetType(Boolean))
            Me.AddColumn("CreditReason", GetType(Integer))
            Me.AddColumn("VendingMachineID", GetType(Integer))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("InventoryDetailID")}
        End Sub

        Public Function NewInventoryDetailsRow() As InventoryDetailsRow
            Return CType(Me.NewRow, InventoryDetailsRow)
        End Function

        Public Sub AddInventoryDetailsRow(ByVal row As InventoryDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class InventoryDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property InventoryDetailID() As Integer
            Get
                Return CType(Me.GetValue("InventoryDetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InventoryDetailID") = value
            End Set
        End Property

        Public Property CustomerSiteID() As Integer
            Get
                Return CType(Me.GetValue("CustomerSiteID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CustomerSiteID") = value
            End Set
        End Property

        Public Property TransactionID() As Integer
            Get
                Return CType(Me.GetValue("TransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransactionID") = value
            End Set
        End Property

        Public Property CustomerEntityID() As Integer
            Get
                Return CType(Me.GetValue("CustomerEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CustomerEntityID") = value
            End Set
        End Property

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

        Public Property Type() As Integer
            Get
                Return CType(Me.GetValue("Type"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Type") = value
            End Set
        End Property

        Public Property UnitsReceived() As Decimal
            Get
                Return CType(Me.GetValue("UnitsReceived"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("UnitsReceived") = value
            End Set
        End Property

        Public Property UnitsOrdered() As Decimal
            Get
                Return CType(Me.GetValue("UnitsOrdered"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("UnitsOrdered") = value
            End Set
        End Property

        Public Property UnitRcvTotalAmount() As Integer
            Get
                Return CType(Me.GetValue("UnitRcvTotalAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UnitRcvTotalAmount") = value
            End Set
        End Property

        Public Property UnitOrderTotalAmount() As Integer
            Get
                Return CType(Me.GetValue("UnitOrderTotalAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UnitOrderTotalAmount") = value
            End Set
        End Property

        Public Property QtyReceived() As Integer
            Get
                Return CType(Me.GetValue("QtyReceived"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyReceived") = value
            End Set
        End Property

        Public Property QtyOrdered() As Integer
            Get
                Return CType(Me.GetValue("QtyOrdered"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyOrdered") = value
            End Set
        End Property

        Public Property ResidentPrice() As Integer
            Get
                Return CType(Me.GetValue("ResidentPrice"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ResidentPrice") = value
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

        Public Property UnitPrice() As Integer
            Get
                Return CType(Me.GetValue("UnitPrice"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UnitPrice") = value
            End Set
        End Property

        Public Property SubTotalAmount() As Integer
            Get
                Return CType(Me.GetValue("SubTotalAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SubTotalAmount") = value
            End Set
        End Property

        Public Property TaxAmount() As Integer
            Get
                Return CType(Me.GetValue("TaxAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxAmount") = value
            End Set
        End Property

        Public Property TotalAmount() As Integer
            Get
                Return CType(Me.GetValue("TotalAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TotalAmount") = value
            End Set
        End Property

        Public Property LineMessage() As String
            Get
                Return CType(Me.GetValue("LineMessage"), String)
            End Get
            Set(ByVal value As String)
                Me("LineMessage") = value
            End Set
        End Property

        Public Property ProductOrderCode() As Integer
            Get
                Return CType(Me.GetValue("ProductOrderCode"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ProductOrderCode") = value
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

        Public Property TaxRate() As Integer
            Get
                Return CType(Me.GetValue("TaxRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxRate") = value
            End Set
        End Property

        Public Property DateOrdered() As Date
            Get
                Return CType(Me.GetValue("DateOrdered"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateOrdered") = value
            End Set
        End Property

        Public Property DateReceived() As Date
            Get
                Return CType(Me.GetValue("DateReceived"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateReceived") = value
            End Set
        End Property

        Public Property PurchaseGroupName() As String
            Get
                Return CType(Me.GetValue("PurchaseGroupName"), String)
            End Get
            Set(ByVal value As String)
                Me("PurchaseGroupName") = value
            End Set
        End Property

        Public Property PurchaseGroupCode() As Integer
            Get
                Return CType(Me.GetValue("PurchaseGroupCode"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PurchaseGroupCode") = value
            End Set
        End Property

        Public Property PurchaseNameSpanish() As String
            Get
                Return CType(Me.GetValue("PurchaseNameSpanish"), String)
            End Get
            Set(ByVal value As String)
                Me("PurchaseNameSpanish") = value
            End Set
        End Property

        Public Property ResidentQtyRequested() As Integer
            Get
                Return CType(Me.GetValue("ResidentQtyRequested"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ResidentQtyRequested") = value
            End Set
        End Property

        Public Property RequestQty() As Integer
            Get
                Return CType(Me.GetValue("RequestQty"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RequestQty") = value
            End Set
        End Property

        Public Property QtyShipped() As Integer
            Get
                Return CType(Me.GetValue("QtyShipped"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyShipped") = value
            End Set
        End Property

        Public Property QtyScanShipped() As Integer
            Get
                Return CType(Me.GetValue("QtyScanShipped"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyScanShipped") = value
            End Set
        End Property

        Public Property CreditReference() As String
            Get
                Return CType(Me.GetValue("CreditReference"), String)
            End Get
            Set(ByVal value As String)
                Me("CreditReference") = value
            End Set
        End Property

        Public Property AccountNumber() As String
            Get
                Return CType(Me.GetValue("AccountNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("AccountNumber") = value
            End Set
        End Property

        Public Property SubAccount() As String
            Get
                Return CType(Me.GetValue("SubAccount"), String)
            End Get
            Set(ByVal value As String)
                Me("SubAccount") = value
            End Set
        End Property

        Public Property BlanketAward() As String
            Get
                Return CType(Me.GetValue("BlanketAward"), String)
            End Get
            Set(ByVal value As String)
                Me("BlanketAward") = value
            End Set
        End Property

        Public Property ExpiryDate() As Date
            Get
                Return CType(Me.GetValue("ExpiryDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ExpiryDate") = value
            End Set
        End Property

        Public Property TaxRate2() As Integer
            Get
                Return CType(Me.GetValue("TaxRate2"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxRate2") = value
            End Set
        End Property

        Public Property TaxRate3() As Integer
            Get
                Return CType(Me.GetValue("TaxRate3"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxRate3") = value
            End Set
        End Property

        Public Property TaxRate4() As Integer
            Get
                Return CType(Me.GetValue("TaxRate4"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxRate4") = value
            End Set
        End Property

        Public Property TaxAmount2() As Integer
            Get
                Return CType(Me.GetValue("TaxAmount2"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxAmount2") = value
            End Set
        End Property

        Public Property TaxAmount3() As Integer
            Get
                Return CType(Me.GetValue("TaxAmount3"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxAmount3") = value
            End Set
        End Property

        Public Property TaxAmount4() As Integer
            Get
                Return CType(Me.GetValue("TaxAmount4"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxAmount4") = value
            End Set
        End Property

        Public Property TaxAmountShipped() As Integer
            Get
                Return CType(Me.GetValue("TaxAmountShipped"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxAmountShipped") = value
            End Set
        End Property

        Public Property TaxAmountPriority() As Boolean
            Get
                Return CType(Me.GetValue("TaxAmountPriority"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TaxAmountPriority") = value
            End Set
        End Property

        Public Property CreditReason() As Integer
            Get
                Return CType(Me.GetValue("CreditReason"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CreditReason") = value
            End Set
        End Property

        Public Property VendingMachineID() As Integer
            Get
                Return CType(Me.GetValue("VendingMachineID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VendingMachineID") = value
            End Set
        End Property
    End Class
End Class
