Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PropertyKitItems table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPropertyKitItems
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPropertyKitItems"
        Me.Tables.Add(New PropertyKitItemsDataTable())
    End Sub

    Public ReadOnly Property PropertyKitItems() As PropertyKitItemsDataTable
        Get
            Return CType(Me.Tables("PropertyKitItems"), PropertyKitItemsDataTable)
        End Get
    End Property

    Partial Public Class PropertyKitItemsDataTable
        Inherits TypedDataTable(Of PropertyKitItemsRow)

        Public Sub New()
            MyBase.New("PropertyKitItems")
            Me.AddColumn("PropertyKitItemID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("PropertyKitID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("ItemDescription", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("GroupID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Amount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ItemNumber", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("InventoryEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty", GetType(Integer), AllowNull:=False)
            Me.AddColumn("VendorEntityID", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PropertyKitItemID")}
        End Sub

        Public Function NewPropertyKitItemsRow() As PropertyKitItemsRow
            Return CType(Me.NewRow, PropertyKitItemsRow)
        End Function

        Public Sub AddPropertyKitItemsRow(ByVal row As PropertyKitItemsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PropertyKitItemsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PropertyKitItemID() As Integer
            Get
                Return CType(Me.GetValue("PropertyKitItemID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PropertyKitItemID") = value
            End Set
        End Property

        Public Property PropertyKitID() As Integer
            Get
                Return CType(Me.GetValue("PropertyKitID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PropertyKitID") = value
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

        Public Property ItemDescription() As String
            Get
                Return CType(Me.GetValue("ItemDescription"), String)
            End Get
            Set(ByVal value As String)
                Me("ItemDescription") = value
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

        Public Property Amount() As Integer
            Get
                Return CType(Me.GetValue("Amount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Amount") = value
            End Set
        End Property

        Public Property ItemNumber() As String
            Get
                Return CType(Me.GetValue("ItemNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("ItemNumber") = value
            End Set
        End Property

        Public Property InventoryEntityID() As Integer
            Get
                Return CType(Me.GetValue("InventoryEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InventoryEntityID") = value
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

        Public Property VendorEntityID() As Integer
            Get
                Return CType(Me.GetValue("VendorEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VendorEntityID") = value
            End Set
        End Property
    End Class
End Class
