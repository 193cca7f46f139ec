Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the VendingMachines table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsVendingMachines
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsVendingMachines"
        Me.Tables.Add(New VendingMachinesDataTable())
    End Sub

    Public ReadOnly Property VendingMachines() As VendingMachinesDataTable
        Get
            Return CType(Me.Tables("VendingMachines"), VendingMachinesDataTable)
        End Get
    End Property

    Partial Public Class VendingMachinesDataTable
        Inherits TypedDataTable(Of VendingMachinesRow)

        Public Sub New()
            MyBase.New("VendingMachines")
            Me.AddColumn("VendingMachineID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("MachineName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("GUIDReference", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("InventoryID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("PricelistID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("CustomerID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("VendingLocationID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsOnsite", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("VendingMachineID")}
        End Sub

        Public Function NewVendingMachinesRow() As VendingMachinesRow
            Return CType(Me.NewRow, VendingMachinesRow)
        End Function

        Public Sub AddVendingMachinesRow(ByVal row As VendingMachinesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class VendingMachinesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property VendingMachineID() As Integer
            Get
                Return CType(Me.GetValue("VendingMachineID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VendingMachineID") = value
            End Set
        End Property

        Public Property MachineName() As String
            Get
                Return CType(Me.GetValue("MachineName"), String)
            End Get
            Set(ByVal value As String)
                Me("MachineName") = value
            End Set
        End Property

        Public Property GUIDReference() As String
            Get
                Return CType(Me.GetValue("GUIDReference"), String)
            End Get
            Set(ByVal value As String)
                Me("GUIDReference") = value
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

        Public Property InventoryID() As Integer
            Get
                Return CType(Me.GetValue("InventoryID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InventoryID") = value
            End Set
        End Property

        Public Property PricelistID() As Integer
            Get
                Return CType(Me.GetValue("PricelistID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PricelistID") = value
            End Set
        End Property

        Public Property CustomerID() As Integer
            Get
                Return CType(Me.GetValue("CustomerID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CustomerID") = value
            End Set
        End Property

        Public Property VendingLocationID() As Integer
            Get
                Return CType(Me.GetValue("VendingLocationID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VendingLocationID") = value
            End Set
        End Property

        Public Property IsOnsite() As Boolean
            Get
                Return CType(Me.GetValue("IsOnsite"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsOnsite") = value
            End Set
        End Property
    End Class
End Class
