Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the ProductGroups table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsProductGroups
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsProductGroups"
        Me.Tables.Add(New ProductGroupsDataTable())
    End Sub

    Public ReadOnly Property ProductGroups() As ProductGroupsDataTable
        Get
            Return CType(Me.Tables("ProductGroups"), ProductGroupsDataTable)
        End Get
    End Property

    Partial Public Class ProductGroupsDataTable
        Inherits TypedDataTable(Of ProductGroupsRow)

        Public Sub New()
            MyBase.New("ProductGroups")
            Me.AddColumn("GroupID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("GroupCode", GetType(Integer))
            Me.AddColumn("Name", GetType(String), AllowNull:=False, MaxLength:=20)
            Me.AddColumn("PrintPriority", GetType(Integer))
            Me.AddColumn("OrderPriority", GetType(Integer))
            Me.AddColumn("MinItemCode", GetType(Integer))
            Me.AddColumn("MaxItemCode", GetType(Integer))
            Me.AddColumn("SitePurchaseLimit", GetType(Integer))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("GroupID")}
        End Sub

        Public Function NewProductGroupsRow() As ProductGroupsRow
            Return CType(Me.NewRow, ProductGroupsRow)
        End Function

        Public Sub AddProductGroupsRow(ByVal row As ProductGroupsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class ProductGroupsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property GroupID() As Integer
            Get
                Return CType(Me.GetValue("GroupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("GroupID") = value
            End Set
        End Property

        Public Property GroupCode() As Integer
            Get
                Return CType(Me.GetValue("GroupCode"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("GroupCode") = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return CType(Me.GetValue("Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property PrintPriority() As Integer
            Get
                Return CType(Me.GetValue("PrintPriority"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PrintPriority") = value
            End Set
        End Property

        Public Property OrderPriority() As Integer
            Get
                Return CType(Me.GetValue("OrderPriority"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("OrderPriority") = value
            End Set
        End Property

        Public Property MinItemCode() As Integer
            Get
                Return CType(Me.GetValue("MinItemCode"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MinItemCode") = value
            End Set
        End Property

        Public Property MaxItemCode() As Integer
            Get
                Return CType(Me.GetValue("MaxItemCode"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MaxItemCode") = value
            End Set
        End Property

        Public Property SitePurchaseLimit() As Integer
            Get
                Return CType(Me.GetValue("SitePurchaseLimit"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SitePurchaseLimit") = value
            End Set
        End Property
    End Class
End Class
