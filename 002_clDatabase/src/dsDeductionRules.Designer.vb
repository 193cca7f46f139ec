Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the DeductionRules table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsDeductionRules
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsDeductionRules"
        Me.Tables.Add(New DeductionRulesDataTable())
    End Sub

    Public ReadOnly Property DeductionRules() As DeductionRulesDataTable
        Get
            Return CType(Me.Tables("DeductionRules"), DeductionRulesDataTable)
        End Get
    End Property

    Partial Public Class DeductionRulesDataTable
        Inherits TypedDataTable(Of DeductionRulesRow)

        Public Sub New()
            MyBase.New("DeductionRules")
            Me.AddColumn("DeductionRuleID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("GUIDReference", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("IsRequired", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("IsOverrideable", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("IsDeleted", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("FundID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DBCalculateType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DBOverageHandlingType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DBDeductionRuleType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DefaultComment", GetType(String), AllowNull:=False, MaxLength:=2000)
            Me.AddColumn("RuleAmount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("RuleMinimum", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IntervalLength", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DBIntervalType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("PriorityIndex", GetType(Integer))
            Me.AddColumn("FacilityID", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("DeductionRuleID")}
        End Sub

        Public Function NewDeductionRulesRow() As DeductionRulesRow
            Return CType(Me.NewRow, DeductionRulesRow)
        End Function

        Public Sub AddDeductionRulesRow(ByVal row As DeductionRulesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class DeductionRulesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property DeductionRuleID() As Integer
            Get
                Return CType(Me.GetValue("DeductionRuleID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DeductionRuleID") = value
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

        Public Property GUIDReference() As String
            Get
                Return CType(Me.GetValue("GUIDReference"), String)
            End Get
            Set(ByVal value As String)
                Me("GUIDReference") = value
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

        Public Property IsRequired() As Boolean
            Get
                Return CType(Me.GetValue("IsRequired"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsRequired") = value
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

        Public Property FundID() As Integer
            Get
                Return CType(Me.GetValue("FundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FundID") = value
            End Set
        End Property

        Public Property DefaultComment() As String
            Get
                Return CType(Me.GetValue("DefaultComment"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultComment") = value
            End Set
        End Property

        Public Property RuleAmount() As Integer
            Get
                Return CType(Me.GetValue("RuleAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RuleAmount") = value
            End Set
        End Property

        Public Property RuleMinimum() As Integer
            Get
                Return CType(Me.GetValue("RuleMinimum"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RuleMinimum") = value
            End Set
        End Property

        Public Property IntervalLength() As Integer
            Get
                Return CType(Me.GetValue("IntervalLength"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IntervalLength") = value
            End Set
        End Property

        Public Property PriorityIndex() As Integer
            Get
                Return CType(Me.GetValue("PriorityIndex"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PriorityIndex") = value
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
    End Class
End Class
