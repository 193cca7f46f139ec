Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the VendingLocationDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsVendingLocationDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsVendingLocationDetails"
        Me.Tables.Add(New VendingLocationDetailsDataTable())
    End Sub

    Public ReadOnly Property VendingLocationDetails() As VendingLocationDetailsDataTable
        Get
            Return CType(Me.Tables("VendingLocationDetails"), VendingLocationDetailsDataTable)
        End Get
    End Property

    Partial Public Class VendingLocationDetailsDataTable
        Inherits TypedDataTable(Of VendingLocationDetailsRow)

        Public Sub New()
            MyBase.New("VendingLocationDetails")
            Me.AddColumn("VendingLocationDetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("VendingLocationID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ProductID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("VendingRow", GetType(String), AllowNull:=False, MaxLength:=10)
            Me.AddColumn("VendingColumn", GetType(String), AllowNull:=False, MaxLength:=10)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("VendingLocationDetailID")}
        End Sub

        Public Function NewVendingLocationDetailsRow() As VendingLocationDetailsRow
            Return CType(Me.NewRow, VendingLocationDetailsRow)
        End Function

        Public Sub AddVendingLocationDetailsRow(ByVal row As VendingLocationDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class VendingLocationDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property VendingLocationDetailID() As Integer
            Get
                Return CType(Me.GetValue("VendingLocationDetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VendingLocationDetailID") = value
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

        Public Property ProductID() As Integer
            Get
                Return CType(Me.GetValue("ProductID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ProductID") = value
            End Set
        End Property

        Public Property VendingRow() As String
            Get
                Return CType(Me.GetValue("VendingRow"), String)
            End Get
            Set(ByVal value As String)
                Me("VendingRow") = value
            End Set
        End Property

        Public Property VendingColumn() As String
            Get
                Return CType(Me.GetValue("VendingColumn"), String)
            End Get
            Set(ByVal value As String)
                Me("VendingColumn") = value
            End Set
        End Property
    End Class
End Class
