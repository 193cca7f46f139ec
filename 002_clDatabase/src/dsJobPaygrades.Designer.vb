Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the JobPaygrades table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsJobPaygrades
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsJobPaygrades"
        Me.Tables.Add(New JobPaygradesDataTable())
    End Sub

    Public ReadOnly Property JobPaygrades() As JobPaygradesDataTable
        Get
            Return CType(Me.Tables("JobPaygrades"), JobPaygradesDataTable)
        End Get
    End Property

    Partial Public Class JobPaygradesDataTable
        Inherits TypedDataTable(Of JobPaygradesRow)

        Public Sub New()
            MyBase.New("JobPaygrades")
            Me.AddColumn("PayGradeID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("JobID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Name", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("GradeLevel", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DaysUntilPromotion", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsAutoPromote", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("PayRate", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("PayRateMonthly", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PayType", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PayRateHourly", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PayRateOvertimeHourly", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PayRateBonusHourly", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("MaxAssignments", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PayGradeID")}
        End Sub

        Public Function NewJobPaygradesRow() As JobPaygradesRow
            Return CType(Me.NewRow, JobPaygradesRow)
        End Function

        Public Sub AddJobPaygradesRow(ByVal row As JobPaygradesRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByPayGradeID(ByVal PayGradeID As Integer) As JobPaygradesRow
            Return CType(Me.Rows.Find(New Object() {PayGradeID}), JobPaygradesRow)
        End Function
    End Class

    Partial Public Class JobPaygradesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PayGradeID() As Integer
            Get
                Return CType(Me.GetValue("PayGradeID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayGradeID") = value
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

        Public Property Name() As String
            Get
                Return CType(Me.GetValue("Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property GradeLevel() As Integer
            Get
                Return CType(Me.GetValue("GradeLevel"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("GradeLevel") = value
            End Set
        End Property

        Public Property DaysUntilPromotion() As Integer
            Get
                Return CType(Me.GetValue("DaysUntilPromotion"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DaysUntilPromotion") = value
            End Set
        End Property

        Public Property IsAutoPromote() As Boolean
            Get
                Return CType(Me.GetValue("IsAutoPromote"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsAutoPromote") = value
            End Set
        End Property

        Public Property PayRate() As Integer
            Get
                Return CType(Me.GetValue("PayRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayRate") = value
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

        Public Property PayRateMonthly() As Integer
            Get
                Return CType(Me.GetValue("PayRateMonthly"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayRateMonthly") = value
            End Set
        End Property

        Public Property PayType() As Integer
            Get
                Return CType(Me.GetValue("PayType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayType") = value
            End Set
        End Property

        Public Property PayRateHourly() As Integer
            Get
                Return CType(Me.GetValue("PayRateHourly"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayRateHourly") = value
            End Set
        End Property

        Public Property PayRateOvertimeHourly() As Integer
            Get
                Return CType(Me.GetValue("PayRateOvertimeHourly"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayRateOvertimeHourly") = value
            End Set
        End Property

        Public Property PayRateBonusHourly() As Integer
            Get
                Return CType(Me.GetValue("PayRateBonusHourly"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayRateBonusHourly") = value
            End Set
        End Property

        Public Property MaxAssignments() As Integer
            Get
                Return CType(Me.GetValue("MaxAssignments"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MaxAssignments") = value
            End Set
        End Property
    End Class
End Class
