Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the UserGroupAssignments table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsUserGroupAssignments
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsUserGroupAssignments"
        Me.Tables.Add(New UserGroupAssignmentsDataTable())
    End Sub

    Public ReadOnly Property UserGroupAssignments() As UserGroupAssignmentsDataTable
        Get
            Return CType(Me.Tables("UserGroupAssignments"), UserGroupAssignmentsDataTable)
        End Get
    End Property

    Partial Public Class UserGroupAssignmentsDataTable
        Inherits TypedDataTable(Of UserGroupAssignmentsRow)

        Public Sub New()
            MyBase.New("UserGroupAssignments")
            Me.AddColumn("GroupAssignmentID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("GroupID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("GroupAssignmentID")}
        End Sub

        Public Function NewUserGroupAssignmentsRow() As UserGroupAssignmentsRow
            Return CType(Me.NewRow, UserGroupAssignmentsRow)
        End Function

        Public Sub AddUserGroupAssignmentsRow(ByVal row As UserGroupAssignmentsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class UserGroupAssignmentsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property GroupAssignmentID() As Integer
            Get
                Return CType(Me.GetValue("GroupAssignmentID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("GroupAssignmentID") = value
            End Set
        End Property

        Public Property UserID() As Integer
            Get
                Return CType(Me.GetValue("UserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserID") = value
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
    End Class
End Class
