Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the EntitySetAssignments table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsEntitySetAssignments
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsEntitySetAssignments"
        Me.Tables.Add(New EntitySetAssignmentsDataTable())
    End Sub

    Public ReadOnly Property EntitySetAssignments() As EntitySetAssignmentsDataTable
        Get
            Return CType(Me.Tables("EntitySetAssignments"), EntitySetAssignmentsDataTable)
        End Get
    End Property

    Partial Public Class EntitySetAssignmentsDataTable
        Inherits TypedDataTable(Of EntitySetAssignmentsRow)

        Public Sub New()
            MyBase.New("EntitySetAssignments")
            Me.AddColumn("EntitySetAssignmentID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer))
            Me.AddColumn("EntitySetID", GetType(Integer))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("EntitySetAssignmentID")}
        End Sub

        Public Function NewEntitySetAssignmentsRow() As EntitySetAssignmentsRow
            Return CType(Me.NewRow, EntitySetAssignmentsRow)
        End Function

        Public Sub AddEntitySetAssignmentsRow(ByVal row As EntitySetAssignmentsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class EntitySetAssignmentsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property EntitySetAssignmentID() As Integer
            Get
                Return CType(Me.GetValue("EntitySetAssignmentID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntitySetAssignmentID") = value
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

        Public Property EntitySetID() As Integer
            Get
                Return CType(Me.GetValue("EntitySetID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntitySetID") = value
            End Set
        End Property
    End Class
End Class
