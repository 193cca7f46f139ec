Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the RestrictionFunds table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsRestrictionFunds
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsRestrictionFunds"
        Me.Tables.Add(New RestrictionFundsDataTable())
    End Sub

    Public ReadOnly Property RestrictionFunds() As RestrictionFundsDataTable
        Get
            Return CType(Me.Tables("RestrictionFunds"), RestrictionFundsDataTable)
        End Get
    End Property

    Partial Public Class RestrictionFundsDataTable
        Inherits TypedDataTable(Of RestrictionFundsRow)

        Public Sub New()
            MyBase.New("RestrictionFunds")
            Me.AddColumn("RestrictionFundID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("FundID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("RestrictionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("NoBilling", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("BillWarning", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("CollectPercentInitial", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("CollectPercentOverTime", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("PayrollChargePercent", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("RestrictionFundID")}
        End Sub

        Public Function NewRestrictionFundsRow() As RestrictionFundsRow
            Return CType(Me.NewRow, RestrictionFundsRow)
        End Function

        Public Sub AddRestrictionFundsRow(ByVal row As RestrictionFundsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class RestrictionFundsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property RestrictionFundID() As Integer
            Get
                Return CType(Me.GetValue("RestrictionFundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RestrictionFundID") = value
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

        Public Property RestrictionID() As Integer
            Get
                Return CType(Me.GetValue("RestrictionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RestrictionID") = value
            End Set
        End Property

        Public Property NoBilling() As Boolean
            Get
                Return CType(Me.GetValue("NoBilling"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("NoBilling") = value
            End Set
        End Property

        Public Property BillWarning() As Boolean
            Get
                Return CType(Me.GetValue("BillWarning"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BillWarning") = value
            End Set
        End Property

        Public Property CollectPercentInitial() As Integer
            Get
                Return CType(Me.GetValue("CollectPercentInitial"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CollectPercentInitial") = value
            End Set
        End Property

        Public Property CollectPercentOverTime() As Integer
            Get
                Return CType(Me.GetValue("CollectPercentOverTime"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CollectPercentOverTime") = value
            End Set
        End Property

        Public Property PayrollChargePercent() As Integer
            Get
                Return CType(Me.GetValue("PayrollChargePercent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayrollChargePercent") = value
            End Set
        End Property
    End Class
End Class
