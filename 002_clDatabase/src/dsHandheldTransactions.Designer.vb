Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the HandheldTransactions table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsHandheldTransactions
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsHandheldTransactions"
        Me.Tables.Add(New HandheldTransactionsDataTable())
    End Sub

    Public ReadOnly Property HandheldTransactions() As HandheldTransactionsDataTable
        Get
            Return CType(Me.Tables("HandheldTransactions"), HandheldTransactionsDataTable)
        End Get
    End Property

    Partial Public Class HandheldTransactionsDataTable
        Inherits TypedDataTable(Of HandheldTransactionsRow)

        Public Sub New()
            MyBase.New("HandheldTransactions")
            Me.AddColumn("HandheldLineID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("HandheldCode", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ProductID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("QtySold", GetType(Integer), AllowNull:=False)
            Me.AddColumn("QtyPaidFor", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ResidentPrice", GetType(Integer), AllowNull:=False)
            Me.AddColumn("TaxRate", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DateSold", GetType(Date), AllowNull:=False)
            Me.AddColumn("ReceiptNumber", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsPosted", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("HHTransactionID", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("HandheldLineID")}
        End Sub

        Public Function NewHandheldTransactionsRow() As HandheldTransactionsRow
            Return CType(Me.NewRow, HandheldTransactionsRow)
        End Function

        Public Sub AddHandheldTransactionsRow(ByVal row As HandheldTransactionsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class HandheldTransactionsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property HandheldLineID() As Integer
            Get
                Return CType(Me.GetValue("HandheldLineID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("HandheldLineID") = value
            End Set
        End Property

        Public Property HandheldCode() As Integer
            Get
                Return CType(Me.GetValue("HandheldCode"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("HandheldCode") = value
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

        Public Property UserID() As Integer
            Get
                Return CType(Me.GetValue("UserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserID") = value
            End Set
        End Property

        Public Property QtySold() As Integer
            Get
                Return CType(Me.GetValue("QtySold"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtySold") = value
            End Set
        End Property

        Public Property QtyPaidFor() As Integer
            Get
                Return CType(Me.GetValue("QtyPaidFor"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyPaidFor") = value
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

        Public Property TaxRate() As Integer
            Get
                Return CType(Me.GetValue("TaxRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxRate") = value
            End Set
        End Property

        Public Property DateSold() As Date
            Get
                Return CType(Me.GetValue("DateSold"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateSold") = value
            End Set
        End Property

        Public Property ReceiptNumber() As Integer
            Get
                Return CType(Me.GetValue("ReceiptNumber"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReceiptNumber") = value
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

        Public Property HHTransactionID() As Integer
            Get
                Return CType(Me.GetValue("HHTransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("HHTransactionID") = value
            End Set
        End Property
    End Class
End Class
