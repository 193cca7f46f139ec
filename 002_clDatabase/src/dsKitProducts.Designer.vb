Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the KitProducts table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsKitProducts
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsKitProducts"
        Me.Tables.Add(New KitProductsDataTable())
    End Sub

    Public ReadOnly Property KitProducts() As KitProductsDataTable
        Get
            Return CType(Me.Tables("KitProducts"), KitProductsDataTable)
        End Get
    End Property

    Partial Public Class KitProductsDataTable
        Inherits TypedDataTable(Of KitProductsRow)

        Public Sub New()
            MyBase.New("KitProducts")
            Me.AddColumn("KitProductLineID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("KitProductID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("PartProductID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("KitProductLineID")}
        End Sub

        Public Function NewKitProductsRow() As KitProductsRow
            Return CType(Me.NewRow, KitProductsRow)
        End Function

        Public Sub AddKitProductsRow(ByVal row As KitProductsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class KitProductsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property KitProductLineID() As Integer
            Get
                Return CType(Me.GetValue("KitProductLineID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("KitProductLineID") = value
            End Set
        End Property

        Public Property KitProductID() As Integer
            Get
                Return CType(Me.GetValue("KitProductID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("KitProductID") = value
            End Set
        End Property

        Public Property PartProductID() As Integer
            Get
                Return CType(Me.GetValue("PartProductID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PartProductID") = value
            End Set
        End Property

        Public Property Qty() As Integer
            Get
                Return CType(Me.GetValue("Qty"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty") = value
            End Set
        End Property
    End Class
End Class
