Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the JobAssignments table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsJobAssignments
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsJobAssignments"
        Me.Tables.Add(New JobAssignmentsDataTable())
    End Sub

    Public ReadOnly Property JobAssignments() As JobAssignmentsDataTable
        Get
            Return CType(Me.Tables("JobAssignments"), JobAssignmentsDataTable)
        End Get
    End Property

    Partial Public Class JobAssignmentsDataTable
        Inherits TypedDataTable(Of JobAssignmentsRow)

        Public Sub New()
            MyBase.New("JobAssignments")
            Me.AddColumn("JobAssignmentID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("JobID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DateAssigned", GetType(Date), AllowNull:=False)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("JobPayGradeID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("AssignUserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TerminateUserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DateTerminated", GetType(Date), AllowNull:=False)
            Me.AddColumn("Comment", GetType(String), AllowNull:=False, MaxLength:=2000, DefaultValue:="")
            Me.AddColumn("FacilityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsDeleted", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("DeleteUserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DateDeleted", GetType(Date), AllowNull:=False)
            Me.AddColumn("IsTimesheet", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("UnpaidDaysWorked", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("UnpaidHoursWorked", GetType(Decimal), AllowNull:=False, DefaultValue:=0D)
            Me.AddColumn("UnpaidOTHoursWorked", GetType(Decimal), AllowNull:=False, DefaultValue:=0D)
            Me.AddColumn("UnpaidBonusAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Wk1Hours", GetType(Decimal), AllowNull:=False, DefaultValue:=0D)
            Me.AddColumn("Wk2Hours", GetType(Decimal), AllowNull:=False, DefaultValue:=0D)
            Me.AddColumn("Wk3Hours", GetType(Decimal), AllowNull:=False, DefaultValue:=0D)
            Me.AddColumn("Wk4Hours", GetType(Decimal), AllowNull:=False, DefaultValue:=0D)
            Me.AddColumn("Wk5Hours", GetType(Decimal), AllowNull:=False, DefaultValue:=0D)
            Me.AddColumn("Wk6Hours", GetType(Decimal), AllowNull:=False, DefaultValue:=0D)
            Me.AddColumn("UnpaidBonusHoursWorked", GetType(Decimal), AllowNull:=False, DefaultValue:=0D)
            Me.AddColumn("PayrollComment", GetType(String), AllowNull:=False, MaxLength:=1000, DefaultValue:="")
            Me.AddColumn("CreatedStationID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("JobAssignmentID")}
        End Sub

        Public Function NewJobAssignmentsRow() As JobAssignmentsRow
            Return CType(Me.NewRow, JobAssignmentsRow)
        End Function

        Public Sub AddJobAssignmentsRow(ByVal row As JobAssignmentsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByJobAssignmentID(ByVal JobAssignmentID As Integer) As JobAssignmentsRow
            Return CType(Me.Rows.Find(New Object() {JobAssignmentID}), JobAssignmentsRow)
        End Function
    End Class

    Partial Public Class JobAssignmentsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property JobAssignmentID() As Integer
            Get
                Return CType(Me.GetValue("JobAssignmentID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("JobAssignmentID") = value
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

        Public Property JobID() As Integer
            Get
                Return CType(Me.GetValue("JobID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("JobID") = value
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

        Public Property IsActive() As Boolean
            Get
                Return CType(Me.GetValue("IsActive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActive") = value
            End Set
        End Property

        Public Property JobPayGradeID() As Integer
            Get
                Return CType(Me.GetValue("JobPayGradeID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("JobPayGradeID") = value
            End Set
        End Property

        Public Property AssignUserID() As Integer
            Get
                Return CType(Me.GetValue("AssignUserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AssignUserID") = value
            End Set
        End Property

        Public Property TerminateUserID() As Integer
            Get
                Return CType(Me.GetValue("TerminateUserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TerminateUserID") = value
            End Set
        End Property

        Public Property DateTerminated() As Date
            Get
                Return CType(Me.GetValue("DateTerminated"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateTerminated") = value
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

        Public Property FacilityID() As Integer
            Get
                Return CType(Me.GetValue("FacilityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FacilityID") = value
            End Set
        End Property

        Public Property IsDeleted() As Boolean
            Get
                Return CType(Me.GetValue("IsDeleted"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsDeleted") = value
            End Set
        End Property

        Public Property DeleteUserID() As Integer
            Get
                Return CType(Me.GetValue("DeleteUserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DeleteUserID") = value
            End Set
        End Property

        Public Property DateDeleted() As Date
            Get
                Return CType(Me.GetValue("DateDeleted"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateDeleted") = value
            End Set
        End Property

        Public Property IsTimesheet() As Boolean
            Get
                Return CType(Me.GetValue("IsTimesheet"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsTimesheet") = value
            End Set
        End Property

        Public Property UnpaidDaysWorked() As Integer
            Get
                Return CType(Me.GetValue("UnpaidDaysWorked"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UnpaidDaysWorked") = value
            End Set
        End Property

        Public Property UnpaidHoursWorked() As Decimal
            Get
                Return CType(Me.GetValue("UnpaidHoursWorked"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("UnpaidHoursWorked") = value
            End Set
        End Property

        Public Property UnpaidOTHoursWorked() As Decimal
            Get
                Return CType(Me.GetValue("UnpaidOTHoursWorked"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("UnpaidOTHoursWorked") = value
            End Set
        End Property

        Public Property UnpaidBonusAmount() As Integer
            Get
                Return CType(Me.GetValue("UnpaidBonusAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UnpaidBonusAmount") = value
            End Set
        End Property

        Public Property Wk1Hours() As Decimal
            Get
                Return CType(Me.GetValue("Wk1Hours"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Wk1Hours") = value
            End Set
        End Property

        Public Property Wk2Hours() As Decimal
            Get
                Return CType(Me.GetValue("Wk2Hours"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Wk2Hours") = value
            End Set
        End Property

        Public Property Wk3Hours() As Decimal
            Get
                Return CType(Me.GetValue("Wk3Hours"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Wk3Hours") = value
            End Set
        End Property

        Public Property Wk4Hours() As Decimal
            Get
                Return CType(Me.GetValue("Wk4Hours"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Wk4Hours") = value
            End Set
        End Property

        Public Property Wk5Hours() As Decimal
            Get
                Return CType(Me.GetValue("Wk5Hours"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Wk5Hours") = value
            End Set
        End Property

        Public Property Wk6Hours() As Decimal
            Get
                Return CType(Me.GetValue("Wk6Hours"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Wk6Hours") = value
            End Set
        End Property

        Public Property UnpaidBonusHoursWorked() As Decimal
            Get
                Return CType(Me.GetValue("UnpaidBonusHoursWorked"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("UnpaidBonusHoursWorked") = value
            End Set
        End Property

        Public Property PayrollComment() As String
            Get
                Return CType(Me.GetValue("PayrollComment"), String)
            End Get
            Set(ByVal value As String)
                Me("PayrollComment") = value
            End Set
        End Property

        Public Property CreatedStationID() As Integer
            Get
                Return CType(Me.GetValue("CreatedStationID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CreatedStationID") = value
            End Set
        End Property
    End Class
End Class
