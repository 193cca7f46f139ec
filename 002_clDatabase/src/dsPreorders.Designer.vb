Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Preorders table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPreorders
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPreorders"
        Me.Tables.Add(New PreordersDataTable())
    End Sub

    Public ReadOnly Property Preorders() As PreordersDataTable
        Get
            Return CType(Me.Tables("Preorders"), PreordersDataTable)
        End Get
    End Property

    Partial Public Class PreordersDataTable
        Inherits TypedDataTable(Of PreordersRow)

        Public Sub New()
            MyBase.New("Preorders")
            Me.AddColumn("LineID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("SaleEntityID", GetType(Integer))
            Me.AddColumn("OrderEntityID", GetType(Integer))
            Me.AddColumn("ProductID", GetType(Integer))
            Me.AddColumn("Quantity", GetType(Integer))
            Me.AddColumn("IsPosted", GetType(Boolean))
            Me.AddColumn("InvoiceID", GetType(Integer))
            Me.AddColumn("CreditInvoiceID", GetType(Integer))
            Me.AddColumn("QtyOrdered", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("LineMessage", GetType(String), AllowNull:=False, MaxLength:=500, DefaultValue:="")
            Me.AddColumn("HandheldLineID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CustomerSiteID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DateCreated", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateUpdated", GetType(Date), AllowNull:=False)
            Me.AddColumn("UserUpdated", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsWebOrder", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("RemoteEntityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("VendingMachineID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PostingID", GetType(Integer))
            Me.AddColumn("WebPricePaid", GetType(Integer))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("LineID")}
        End Sub

        Public Function NewPreordersRow() As PreordersRow
            Return CType(Me.NewRow, PreordersRow)
        End Function

        Public Sub AddPreordersRow(ByVal row As PreordersRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PreordersRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property LineID() As Integer
            Get
                Return CType(Me.GetValue("LineID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LineID") = value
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

        Public Property Quantity() As Integer
            Get
                Return CType(Me.GetValue("Quantity"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Quantity") = value
            End Set
        End Property

        Public Property IsPosted() As Boolean
            Get
                Return CType(Me.GetValue("IsPosted"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsPosted") = value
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

        Public Property CreditInvoiceID() As Integer
            Get
                Return CType(Me.GetValue("CreditInvoiceID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CreditInvoiceID") = value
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

        Public Property LineMessage() As String
            Get
                Return CType(Me.GetValue("LineMessage"), String)
            End Get
            Set(ByVal value As String)
                Me("LineMessage") = value
            End Set
        End Property

        Public Property HandheldLineID() As Integer
            Get
                Return CType(Me.GetValue("HandheldLineID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("HandheldLineID") = value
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

        Public Property DateCreated() As Date
            Get
                Return CType(Me.GetValue("DateCreated"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateCreated") = value
            End Set
        End Property

        Public Property DateUpdated() As Date
            Get
                Return CType(Me.GetValue("DateUpdated"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateUpdated") = value
            End Set
        End Property

        Public Property UserUpdated() As Integer
            Get
                Return CType(Me.GetValue("UserUpdated"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserUpdated") = value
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

        Public Property RemoteEntityID() As Integer
            Get
                Return CType(Me.GetValue("RemoteEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RemoteEntityID") = value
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

        Public Property PostingID() As Integer
            Get
                Return CType(Me.GetValue("PostingID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PostingID") = value
            End Set
        End Property

        Public Property WebPricePaid() As Integer
            Get
                Return CType(Me.GetValue("WebPricePaid"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WebPricePaid") = value
            End Set
        End Property
    End Class
End Class
