Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the InventoryProductFundAssignments table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsInventoryProductFundAssignments
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsInventoryProductFundAssignments"
        Me.Tables.Add(New InventoryProductFundAssignmentsDataTable())
    End Sub

    Public ReadOnly Property InventoryProductFundAssignments() As InventoryProductFundAssignmentsDataTable
        Get
            Return CType(Me.Tables("InventoryProductFundAssignments"), InventoryProductFundAssignmentsDataTable)
        End Get
    End Property

    Partial Public Class InventoryProductFundAssignmentsDataTable
        Inherits TypedDataTable(Of InventoryProductFundAssignmentsRow)

        Public Sub New()
            MyBase.New("InventoryProductFundAssignments")
            Me.AddColumn("InventoryProductFundAssignmentID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("FundID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("InventoryProductID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("FacilityID", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("InventoryProductFundAssignmentID")}
        End Sub

        Public Function NewInventoryProductFundAssignmentsRow() As InventoryProductFundAssignmentsRow
            Return CType(Me.NewRow, InventoryProductFundAssignmentsRow)
        End Function

        Public Sub AddInventoryProductFundAssignmentsRow(ByVal row As InventoryProductFundAssignmentsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class InventoryProductFundAssignmentsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property InventoryProductFundAssignmentID() As Integer
            Get
                Return CType(Me.GetValue("InventoryProductFundAssignmentID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InventoryProductFundAssignmentID") = value
            End Set
        End Property

        Public Property FundID() As Integer
            Get
                Return CType(Me.GetValue("FundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FundID") = value
            End Set
        End Property

        Public Property InventoryProductID() As Integer
            Get
                Return CType(Me.GetValue("InventoryProductID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InventoryProductID") = value
            End Set
        End Property

        Public Property FacilityID() As Integer
            Get
                Return CType(Me.GetValue("FacilityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FacilityID") = value
            End Set
        End Property
    End Class
End Class
