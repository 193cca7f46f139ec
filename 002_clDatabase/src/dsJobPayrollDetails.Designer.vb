Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the JobPayrollDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsJobPayrollDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsJobPayrollDetails"
        Me.Tables.Add(New JobPayrollDetailsDataTable())
    End Sub

    Public ReadOnly Property JobPayrollDetails() As JobPayrollDetailsDataTable
        Get
            Return CType(Me.Tables("JobPayrollDetails"), JobPayrollDetailsDataTable)
        End Get
    End Property

    Partial Public Class JobPayrollDetailsDataTable
        Inherits TypedDataTable(Of JobPayrollDetailsRow)

        Public Sub New()
            MyBase.New("JobPayrollDetails")
            Me.AddColumn("JobPayrollDetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DateStart", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateEnd", GetType(Date), AllowNull:=False)
            Me.AddColumn("PayTransID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DaysWorked", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("JobAssignmentID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("JobPayrollDetailID")}
        End Sub

        Public Function NewJobPayrollDetailsRow() As JobPayrollDetailsRow
            Return CType(Me.NewRow, JobPayrollDetailsRow)
        End Function

        Public Sub AddJobPayrollDetailsRow(ByVal row As JobPayrollDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class JobPayrollDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property UserID() As Integer
            Get
                Return CType(Me.GetValue("UserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserID") = value
            End Set
        End Property

        Public Property DateStart() As Date
            Get
                Return CType(Me.GetValue("DateStart"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateStart") = value
            End Set
        End Property

        Public Property DateEnd() As Date
            Get
                Return CType(Me.GetValue("DateEnd"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateEnd") = value
            End Set
        End Property

        Public Property DaysWorked() As Integer
            Get
                Return CType(Me.GetValue("DaysWorked"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DaysWorked") = value
            End Set
        End Property

        Public Property JobAssignmentID() As Integer
            Get
                Return CType(Me.GetValue("JobAssignmentID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("JobAssignmentID") = value
            End Set
        End Property
    End Class
End Class
