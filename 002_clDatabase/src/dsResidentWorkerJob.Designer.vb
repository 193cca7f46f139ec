Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the ResidentWorkerJob table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsResidentWorkerJob
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsResidentWorkerJob"
        Me.Tables.Add(New ResidentWorkerJobDataTable())
    End Sub

    Public ReadOnly Property ResidentWorkerJob() As ResidentWorkerJobDataTable
        Get
            Return CType(Me.Tables("ResidentWorkerJob"), ResidentWorkerJobDataTable)
        End Get
    End Property

    Partial Public Class ResidentWorkerJobDataTable
        Inherits TypedDataTable(Of ResidentWorkerJobRow)

        Public Sub New()
            MyBase.New("ResidentWorkerJob")
            Me.AddColumn("JobID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("DefaultDays", GetType(Integer))
            Me.AddColumn("RentPercent", GetType(Double), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("FacilityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PreloadDays", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("JobID")}
        End Sub

        Public Function NewResidentWorkerJobRow() As ResidentWorkerJobRow
            Return CType(Me.NewRow, ResidentWorkerJobRow)
        End Function

        Public Sub AddResidentWorkerJobRow(ByVal row As ResidentWorkerJobRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByJobID(ByVal JobID As Integer) As ResidentWorkerJobRow
            Return CType(Me.Rows.Find(New Object() {JobID}), ResidentWorkerJobRow)
        End Function
    End Class

    Partial Public Class ResidentWorkerJobRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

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

        Public Property IsActive() As Boolean
            Get
                Return CType(Me.GetValue("IsActive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActive") = value
            End Set
        End Property

        Public Property DefaultDays() As Integer
            Get
                Return CType(Me.GetValue("DefaultDays"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DefaultDays") = value
            End Set
        End Property

        Public Property RentPercent() As Double
            Get
                Return CType(Me.GetValue("RentPercent"), Double)
            End Get
            Set(ByVal value As Double)
                Me("RentPercent") = value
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

        Public Property PreloadDays() As Boolean
            Get
                Return CType(Me.GetValue("PreloadDays"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PreloadDays") = value
            End Set
        End Property
    End Class
End Class
