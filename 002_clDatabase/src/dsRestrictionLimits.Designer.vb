Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the RestrictionLimits table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsRestrictionLimits
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsRestrictionLimits"
        Me.Tables.Add(New RestrictionLimitsDataTable())
    End Sub

    Public ReadOnly Property RestrictionLimits() As RestrictionLimitsDataTable
        Get
            Return CType(Me.Tables("RestrictionLimits"), RestrictionLimitsDataTable)
        End Get
    End Property

    Partial Public Class RestrictionLimitsDataTable
        Inherits TypedDataTable(Of RestrictionLimitsRow)

        Public Sub New()
            MyBase.New("RestrictionLimits")
            Me.AddColumn("RestrictionLimitID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("RestrictionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("LimitType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ProductID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ProductGroupID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("QtySingle", GetType(Integer), AllowNull:=False)
            Me.AddColumn("AmountSingle", GetType(Integer), AllowNull:=False)
            Me.AddColumn("QtyPeriod", GetType(Integer), AllowNull:=False)
            Me.AddColumn("AmountPeriod", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Period", GetType(Integer), AllowNull:=False)
            Me.AddColumn("QtyOrders", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("PropertyGroupID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("QtyMaxActive", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("RestrictionLimitID")}
        End Sub

        Public Function NewRestrictionLimitsRow() As RestrictionLimitsRow
            Return CType(Me.NewRow, RestrictionLimitsRow)
        End Function

        Public Sub AddRestrictionLimitsRow(ByVal row As RestrictionLimitsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class RestrictionLimitsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property RestrictionLimitID() As Integer
            Get
                Return CType(Me.GetValue("RestrictionLimitID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RestrictionLimitID") = value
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

        Public Property LimitType() As Integer
            Get
                Return CType(Me.GetValue("LimitType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LimitType") = value
            End Set
        End Property

        Public Property ProductID() As Integer
            Get
                Return CType(Me.GetValue("ProductID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ProductID") = value
            End Set
        End Property

        Public Property ProductGroupID() As Integer
            Get
                Return CType(Me.GetValue("ProductGroupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ProductGroupID") = value
            End Set
        End Property

        Public Property QtySingle() As Integer
            Get
                Return CType(Me.GetValue("QtySingle"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtySingle") = value
            End Set
        End Property

        Public Property AmountSingle() As Integer
            Get
                Return CType(Me.GetValue("AmountSingle"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AmountSingle") = value
            End Set
        End Property

        Public Property QtyPeriod() As Integer
            Get
                Return CType(Me.GetValue("QtyPeriod"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyPeriod") = value
            End Set
        End Property

        Public Property AmountPeriod() As Integer
            Get
                Return CType(Me.GetValue("AmountPeriod"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AmountPeriod") = value
            End Set
        End Property

        Public Property Period() As Integer
            Get
                Return CType(Me.GetValue("Period"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Period") = value
            End Set
        End Property

        Public Property QtyOrders() As Integer
            Get
                Return CType(Me.GetValue("QtyOrders"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyOrders") = value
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

        Public Property QtyMaxActive() As Integer
            Get
                Return CType(Me.GetValue("QtyMaxActive"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyMaxActive") = value
            End Set
        End Property
    End Class
End Class
