Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the RestrictionAssignments table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsRestrictionAssignments
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsRestrictionAssignments"
        Me.Tables.Add(New RestrictionAssignmentsDataTable())
    End Sub

    Public ReadOnly Property RestrictionAssignments() As RestrictionAssignmentsDataTable
        Get
            Return CType(Me.Tables("RestrictionAssignments"), RestrictionAssignmentsDataTable)
        End Get
    End Property

    Partial Public Class RestrictionAssignmentsDataTable
        Inherits TypedDataTable(Of RestrictionAssignmentsRow)

        Public Sub New()
            MyBase.New("RestrictionAssignments")
            Me.AddColumn("RestrictionAssignmentID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("RestrictionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DateAssigned", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateRemove", GetType(Date), AllowNull:=False)
            Me.AddColumn("IsAutoRemove", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("Comment", GetType(String), AllowNull:=False, MaxLength:=2000)
            Me.AddColumn("RemovedOn", GetType(Date), AllowNull:=False)
            Me.AddColumn("RemovedByUserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("RestrictionAssignmentID")}
        End Sub

        Public Function NewRestrictionAssignmentsRow() As RestrictionAssignmentsRow
            Return CType(Me.NewRow, RestrictionAssignmentsRow)
        End Function

        Public Sub AddRestrictionAssignmentsRow(ByVal row As RestrictionAssignmentsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class RestrictionAssignmentsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property RestrictionAssignmentID() As Integer
            Get
                Return CType(Me.GetValue("RestrictionAssignmentID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RestrictionAssignmentID") = value
            End Set
        End Property

        Public Property RestrictionID() As Integer
            Get
                Return CType(Me.GetValue("RestrictionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RestrictionID") = value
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

        Public Property UserID() As Integer
            Get
                Return CType(Me.GetValue("UserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserID") = value
            End Set
        End Property

        Public Property DateAssigned() As Date
            Get
                Return CType(Me.GetValue("DateAssigned"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateAssigned") = value
            End Set
        End Property

        Public Property DateRemove() As Date
            Get
                Return CType(Me.GetValue("DateRemove"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateRemove") = value
            End Set
        End Property

        Public Property IsAutoRemove() As Boolean
            Get
                Return CType(Me.GetValue("IsAutoRemove"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsAutoRemove") = value
            End Set
        End Property

        Public Property Comment() As String
            Get
                Return CType(Me.GetValue("Comment"), String)
            End Get
            Set(ByVal value As String)
                Me("Comment") = value
            End Set
        End Property

        Public Property RemovedOn() As Date
            Get
                Return CType(Me.GetValue("RemovedOn"), Date)
            End Get
            Set(ByVal value As Date)
                Me("RemovedOn") = value
            End Set
        End Property

        Public Property RemovedByUserID() As Integer
            Get
                Return CType(Me.GetValue("RemovedByUserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RemovedByUserID") = value
            End Set
        End Property
    End Class
End Class
