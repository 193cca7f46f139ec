Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the RestrictionRules table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsRestrictionRules
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsRestrictionRules"
        Me.Tables.Add(New RestrictionRulesDataTable())
    End Sub

    Public ReadOnly Property RestrictionRules() As RestrictionRulesDataTable
        Get
            Return CType(Me.Tables("RestrictionRules"), RestrictionRulesDataTable)
        End Get
    End Property

    Partial Public Class RestrictionRulesDataTable
        Inherits TypedDataTable(Of RestrictionRulesRow)

        Public Sub New()
            MyBase.New("RestrictionRules")
            Me.AddColumn("RestrictionRuleID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("RestrictionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsInclusive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("Location1", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Location2", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Location3", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Location4", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Gender", GetType(String), AllowNull:=False, MaxLength:=1)
            Me.AddColumn("AgeMin", GetType(Integer), AllowNull:=False)
            Me.AddColumn("AgeMax", GetType(Integer), AllowNull:=False)
            Me.AddColumn("BalanceMin", GetType(Integer), AllowNull:=False)
            Me.AddColumn("BalanceMax", GetType(Integer), AllowNull:=False)
            Me.AddColumn("BalancePeriodDays", GetType(Integer), AllowNull:=False)
            Me.AddColumn("PrivilegeLevelMin", GetType(Integer), AllowNull:=False)
            Me.AddColumn("PrivilegeLevelMax", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Weekday", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IndigentStatus", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PropertyGroupID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DebtMin", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("DebtMax", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("BillingFundID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BillingPeriod", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("MaxBillAmount", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("MinBillAmount", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("MaxBillCollectAmount", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("MinBillCollectAmount", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("ResidentIsActive", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BalancePeriodDaysMax", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("NotOrdered", GetType(String), AllowNull:=False, MaxLength:=200, DefaultValue:="*")
            Me.AddColumn("NODays", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("IndigentEmail", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IEDays", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("RestrictionRuleID")}
        End Sub

        Public Function NewRestrictionRulesRow() As RestrictionRulesRow
            Return CType(Me.NewRow, RestrictionRulesRow)
        End Function

        Public Sub AddRestrictionRulesRow(ByVal row As RestrictionRulesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class RestrictionRulesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property RestrictionRuleID() As Integer
            Get
                Return CType(Me.GetValue("RestrictionRuleID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RestrictionRuleID") = value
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

        Public Property IsInclusive() As Boolean
            Get
                Return CType(Me.GetValue("IsInclusive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsInclusive") = value
            End Set
        End Property

        Public Property Location1() As String
            Get
                Return CType(Me.GetValue("Location1"), String)
            End Get
            Set(ByVal value As String)
                Me("Location1") = value
            End Set
        End Property

        Public Property Location2() As String
            Get
                Return CType(Me.GetValue("Location2"), String)
            End Get
            Set(ByVal value As String)
                Me("Location2") = value
            End Set
        End Property

        Public Property Location3() As String
            Get
                Return CType(Me.GetValue("Location3"), String)
            End Get
            Set(ByVal value As String)
                Me("Location3") = value
            End Set
        End Property

        Public Property Location4() As String
            Get
                Return CType(Me.GetValue("Location4"), String)
            End Get
            Set(ByVal value As String)
                Me("Location4") = value
            End Set
        End Property

        Public Property Gender() As String
            Get
                Return CType(Me.GetValue("Gender"), String)
            End Get
            Set(ByVal value As String)
                Me("Gender") = value
            End Set
        End Property

        Public Property AgeMin() As Integer
            Get
                Return CType(Me.GetValue("AgeMin"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AgeMin") = value
            End Set
        End Property

        Public Property AgeMax() As Integer
            Get
                Return CType(Me.GetValue("AgeMax"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AgeMax") = value
            End Set
        End Property

        Public Property BalanceMin() As Integer
            Get
                Return CType(Me.GetValue("BalanceMin"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BalanceMin") = value
            End Set
        End Property

        Public Property BalanceMax() As Integer
            Get
                Return CType(Me.GetValue("BalanceMax"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BalanceMax") = value
            End Set
        End Property

        Public Property BalancePeriodDays() As Integer
            Get
                Return CType(Me.GetValue("BalancePeriodDays"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BalancePeriodDays") = value
            End Set
        End Property

        Public Property PrivilegeLevelMin() As Integer
            Get
                Return CType(Me.GetValue("PrivilegeLevelMin"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PrivilegeLevelMin") = value
            End Set
        End Property

        Public Property PrivilegeLevelMax() As Integer
            Get
                Return CType(Me.GetValue("PrivilegeLevelMax"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PrivilegeLevelMax") = value
            End Set
        End Property

        Public Property Weekday() As Integer
            Get
                Return CType(Me.GetValue("Weekday"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Weekday") = value
            End Set
        End Property

        Public Property IndigentStatus() As Integer
            Get
                Return CType(Me.GetValue("IndigentStatus"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IndigentStatus") = value
            End Set
        End Property

        Public Property PropertyGroupID() As Integer
            Get
                Return CType(Me.GetValue("PropertyGroupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PropertyGroupID") = value
            End Set
        End Property

        Public Property DebtMin() As Integer
            Get
                Return CType(Me.GetValue("DebtMin"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DebtMin") = value
            End Set
        End Property

        Public Property DebtMax() As Integer
            Get
                Return CType(Me.GetValue("DebtMax"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DebtMax") = value
            End Set
        End Property

        Public Property BillingFundID() As Integer
            Get
                Return CType(Me.GetValue("BillingFundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BillingFundID") = value
            End Set
        End Property

        Public Property BillingPeriod() As Integer
            Get
                Return CType(Me.GetValue("BillingPeriod"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BillingPeriod") = value
            End Set
        End Property

        Public Property MaxBillAmount() As Integer
            Get
                Return CType(Me.GetValue("MaxBillAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MaxBillAmount") = value
            End Set
        End Property

        Public Property MinBillAmount() As Integer
            Get
                Return CType(Me.GetValue("MinBillAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MinBillAmount") = value
            End Set
        End Property

        Public Property MaxBillCollectAmount() As Integer
            Get
                Return CType(Me.GetValue("MaxBillCollectAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MaxBillCollectAmount") = value
            End Set
        End Property

        Public Property MinBillCollectAmount() As Integer
            Get
                Return CType(Me.GetValue("MinBillCollectAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MinBillCollectAmount") = value
            End Set
        End Property

        Public Property ResidentIsActive() As Integer
            Get
                Return CType(Me.GetValue("ResidentIsActive"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ResidentIsActive") = value
            End Set
        End Property

        Public Property BalancePeriodDaysMax() As Integer
            Get
                Return CType(Me.GetValue("BalancePeriodDaysMax"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BalancePeriodDaysMax") = value
            End Set
        End Property

        Public Property NotOrdered() As String
            Get
                Return CType(Me.GetValue("NotOrdered"), String)
            End Get
            Set(ByVal value As String)
                Me("NotOrdered") = value
            End Set
        End Property

        Public Property NODays() As Integer
            Get
                Return CType(Me.GetValue("NODays"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("NODays") = value
            End Set
        End Property

        Public Property IndigentEmail() As Boolean
            Get
                Return CType(Me.GetValue("IndigentEmail"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IndigentEmail") = value
            End Set
        End Property

        Public Property IEDays() As Integer
            Get
                Return CType(Me.GetValue("IEDays"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IEDays") = value
            End Set
        End Property
    End Class
End Class
