Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the EntitySets table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsEntitySets
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsEntitySets"
        Me.Tables.Add(New EntitySetsDataTable())
    End Sub

    Public ReadOnly Property EntitySets() As EntitySetsDataTable
        Get
            Return CType(Me.Tables("EntitySets"), EntitySetsDataTable)
        End Get
    End Property

    Partial Public Class EntitySetsDataTable
        Inherits TypedDataTable(Of EntitySetsRow)

        Public Sub New()
            MyBase.New("EntitySets")
            Me.AddColumn("EntitySetID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), MaxLength:=50)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("EntitySetID")}
        End Sub

        Public Function NewEntitySetsRow() As EntitySetsRow
            Return CType(Me.NewRow, EntitySetsRow)
        End Function

        Public Sub AddEntitySetsRow(ByVal row As EntitySetsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class EntitySetsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property EntitySetID() As Integer
            Get
                Return CType(Me.GetValue("EntitySetID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntitySetID") = value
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
    End Class
End Class
