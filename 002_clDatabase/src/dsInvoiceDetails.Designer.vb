Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the InvoiceDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsInvoiceDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsInvoiceDetails"
        Me.Tables.Add(New InvoiceDetailsDataTable())
    End Sub

    Public ReadOnly Property InvoiceDetails() As InvoiceDetailsDataTable
        Get
            Return CType(Me.Tables("InvoiceDetails"), InvoiceDetailsDataTable)
        End Get
    End Property

    Partial Public Class InvoiceDetailsDataTable
        Inherits TypedDataTable(Of InvoiceDetailsRow)

        Public Sub New()
            MyBase.New("InvoiceDetails")
            Me.AddColumn("InvoiceDetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("SaleEntityID", GetType(Integer))
            Me.AddColumn("OrderEntityID", GetType(Integer))
            Me.AddColumn("ProductID", GetType(Integer))
            Me.AddColumn("QtyShipped", GetType(Integer))
            Me.AddColumn("QtyOrdered", GetType(Integer))
            Me.AddColumn("QtyCredited", GetType(Integer))
            Me.AddColumn("InvoiceID", GetType(Integer))
            Me.AddColumn("ResidentPrice", GetType(Integer))
            Me.AddColumn("VendorPrice", GetType(Integer))
            Me.AddColumn("TaxRate", GetType(Integer))
            Me.AddColumn("SubTotalAmount", GetType(Integer))
            Me.AddColumn("TaxAmount", GetType(Integer))
            Me.AddColumn("TotalAmount", GetType(Integer))
            Me.AddColumn("LineMessage", GetType(String), AllowNull:=False, MaxLength:=500)
            Me.AddColumn("ProductOrderCode", GetType(String), AllowNull:=False, MaxLength:=10)
            Me.AddColumn("BalanceAfter", GetType(Integer))
            Me.AddColumn("QtyPendingCredit", GetType(Integer))
            Me.AddColumn("CreditInvoiceID", GetType(Integer))
            Me.AddColumn("ProductGroupID", GetType(Integer))
            Me.AddColumn("DateFinalized", GetType(Date), AllowNull:=False)
            Me.AddColumn("CreditLineMessage", GetType(String), AllowNull:=False, MaxLength:=500, DefaultValue:="")
            Me.AddColumn("SaleLocation1", GetType(String), AllowNull:=False, MaxLength:=10, DefaultValue:="")
            Me.AddColumn("HHReceiptNumber", GetType(Long), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CustomerSIteID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CommissionExemptAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxRate2", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxRate3", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxRate4", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxAmount2", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxAmount3", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxAmount4", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("RemoteEntityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CreditReason", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsWebOrder", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsVendOrder", GetType(Boolean))
            Me.AddColumn("VendingMachineID", GetType(Integer))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("InvoiceDetailID")}
        End Sub

        Public Function NewInvoiceDetailsRow() As InvoiceDetailsRow
            Return CType(Me.NewRow, InvoiceDetailsRow)
        End Function

        Public Sub AddInvoiceDetailsRow(ByVal row As InvoiceDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class InvoiceDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property InvoiceDetailID() As Integer
            Get
                Return CType(Me.GetValue("InvoiceDetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InvoiceDetailID") = value
            End Set
        End Property

        Public Property SaleEntityID() As Integer
            Get
                Return CType(Me.GetValue("SaleEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SaleEntityID") = value
            End Set
        End Property

        Public Property OrderEntityID() As Integer
            Get
                Return CType(Me.GetValue("OrderEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("OrderEntityID") = value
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

        Public Property QtyShipped() As Integer
            Get
                Return CType(Me.GetValue("QtyShipped"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyShipped") = value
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

        Public Property QtyCredited() As Integer
            Get
                Return CType(Me.GetValue("QtyCredited"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyCredited") = value
            End Set
        End Property

        Public Property InvoiceID() As Integer
            Get
                Return CType(Me.GetValue("InvoiceID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InvoiceID") = value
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

        Public Property TaxRate() As Integer
            Get
                Return CType(Me.GetValue("TaxRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxRate") = value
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

        Public Property ProductOrderCode() As String
            Get
                Return CType(Me.GetValue("ProductOrderCode"), String)
            End Get
            Set(ByVal value As String)
                Me("ProductOrderCode") = value
            End Set
        End Property

        Public Property BalanceAfter() As Integer
            Get
                Return CType(Me.GetValue("BalanceAfter"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BalanceAfter") = value
            End Set
        End Property

        Public Property QtyPendingCredit() As Integer
            Get
                Return CType(Me.GetValue("QtyPendingCredit"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyPendingCredit") = value
            End Set
        End Property

        Public Property CreditInvoiceID() As Integer
            Get
                Return CType(Me.GetValue("CreditInvoiceID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CreditInvoiceID") = value
            End Set
        End Property

        Public Property ProductGroupID() As Integer
            Get
                Return CType(Me.GetValue("ProductGroupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ProductGroupID") = value
            End Set
        End Property

        Public Property DateFinalized() As Date
            Get
                Return CType(Me.GetValue("DateFinalized"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateFinalized") = value
            End Set
        End Property

        Public Property CreditLineMessage() As String
            Get
                Return CType(Me.GetValue("CreditLineMessage"), String)
            End Get
            Set(ByVal value As String)
                Me("CreditLineMessage") = value
            End Set
        End Property

        Public Property SaleLocation1() As String
            Get
                Return CType(Me.GetValue("SaleLocation1"), String)
            End Get
            Set(ByVal value As String)
                Me("SaleLocation1") = value
            End Set
        End Property

        Public Property HHReceiptNumber() As Long
            Get
                Return CType(Me.GetValue("HHReceiptNumber"), Long)
            End Get
            Set(ByVal value As Long)
                Me("HHReceiptNumber") = value
            End Set
        End Property

        Public Property UserID() As Integer
            Get
                Return CType(Me.GetValue("UserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserID") = value
            End Set
        End Property

        Public Property CustomerSIteID() As Integer
            Get
                Return CType(Me.GetValue("CustomerSIteID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CustomerSIteID") = value
            End Set
        End Property

        Public Property CommissionExemptAmount() As Integer
            Get
                Return CType(Me.GetValue("CommissionExemptAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CommissionExemptAmount") = value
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

        Public Property RemoteEntityID() As Integer
            Get
                Return CType(Me.GetValue("RemoteEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RemoteEntityID") = value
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

        Public Property IsWebOrder() As Boolean
            Get
                Return CType(Me.GetValue("IsWebOrder"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsWebOrder") = value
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
