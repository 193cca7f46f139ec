Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the InterfaceTransactionDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsInterfaceTransactionDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsInterfaceTransactionDetails"
        Me.Tables.Add(New InterfaceTransactionDetailsDataTable())
    End Sub

    Public ReadOnly Property InterfaceTransactionDetails() As InterfaceTransactionDetailsDataTable
        Get
            Return CType(Me.Tables("InterfaceTransactionDetails"), InterfaceTransactionDetailsDataTable)
        End Get
    End Property

    Partial Public Class InterfaceTransactionDetailsDataTable
        Inherits TypedDataTable(Of InterfaceTransactionDetailsRow)

        Public Sub New()
            MyBase.New("InterfaceTransactionDetails")
            Me.AddColumn("TransactionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("InterfaceTransactionID", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("InterfaceCode", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("TransactionID")}
        End Sub

        Public Function NewInterfaceTransactionDetailsRow() As InterfaceTransactionDetailsRow
            Return CType(Me.NewRow, InterfaceTransactionDetailsRow)
        End Function

        Public Sub AddInterfaceTransactionDetailsRow(ByVal row As InterfaceTransactionDetailsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByTransactionID(ByVal TransactionID As Integer) As InterfaceTransactionDetailsRow
            Return CType(Me.Rows.Find(New Object() {TransactionID}), InterfaceTransactionDetailsRow)
        End Function
    End Class

    Partial Public Class InterfaceTransactionDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property TransactionID() As Integer
            Get
                Return CType(Me.GetValue("TransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransactionID") = value
            End Set
        End Property

        Public Property InterfaceTransactionID() As String
            Get
                Return CType(Me.GetValue("InterfaceTransactionID"), String)
            End Get
            Set(ByVal value As String)
                Me("InterfaceTransactionID") = value
            End Set
        End Property

        Public Property InterfaceCode() As Integer
            Get
                Return CType(Me.GetValue("InterfaceCode"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InterfaceCode") = value
            End Set
        End Property
    End Class
End Class
