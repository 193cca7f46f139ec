Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the ProductUPCs table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsProductUPCs
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsProductUPCs"
        Me.Tables.Add(New ProductUPCsDataTable())
    End Sub

    Public ReadOnly Property ProductUPCs() As ProductUPCsDataTable
        Get
            Return CType(Me.Tables("ProductUPCs"), ProductUPCsDataTable)
        End Get
    End Property

    Partial Public Class ProductUPCsDataTable
        Inherits TypedDataTable(Of ProductUPCsRow)

        Public Sub New()
            MyBase.New("ProductUPCs")
            Me.AddColumn("UPC", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("ProductID", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("UPC")}
        End Sub

        Public Function NewProductUPCsRow() As ProductUPCsRow
            Return CType(Me.NewRow, ProductUPCsRow)
        End Function

        Public Sub AddProductUPCsRow(ByVal row As ProductUPCsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class ProductUPCsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property UPC() As String
            Get
                Return CType(Me.GetValue("UPC"), String)
            End Get
            Set(ByVal value As String)
                Me("UPC") = value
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
    End Class
End Class
