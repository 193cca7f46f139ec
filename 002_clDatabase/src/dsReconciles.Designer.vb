Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Reconciles table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsReconciles
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsReconciles"
        Me.Tables.Add(New ReconcilesDataTable())
    End Sub

    Public ReadOnly Property Reconciles() As ReconcilesDataTable
        Get
            Return CType(Me.Tables("Reconciles"), ReconcilesDataTable)
        End Get
    End Property

    Partial Public Class ReconcilesDataTable
        Inherits TypedDataTable(Of ReconcilesRow)

        Public Sub New()
            MyBase.New("Reconciles")
            Me.AddColumn("ReconcileID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("UserID", GetType(Integer))
            Me.AddColumn("BankAccountID", GetType(Integer))
            Me.AddColumn("StatementDate", GetType(Date))
            Me.AddColumn("StartBalanceStmt", GetType(Integer))
            Me.AddColumn("EndBalanceStmt", GetType(Integer))
            Me.AddColumn("StartBalanceReg", GetType(Integer))
            Me.AddColumn("EndBalanceReg", GetType(Integer))
            Me.AddColumn("AmountDeductions", GetType(Integer))
            Me.AddColumn("AmountAdditions", GetType(Integer))
            Me.AddColumn("DeductionComment", GetType(String), AllowNull:=False, MaxLength:=1000)
            Me.AddColumn("AdditionComment", GetType(String), AllowNull:=False, MaxLength:=1000)
            Me.AddColumn("ReconcileComment", GetType(String), AllowNull:=False, MaxLength:=1000)
            Me.AddColumn("ReconcileDate", GetType(Date))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("ReconcileID")}
        End Sub

        Public Function NewReconcilesRow() As ReconcilesRow
            Return CType(Me.NewRow, ReconcilesRow)
        End Function

        Public Sub AddReconcilesRow(ByVal row As ReconcilesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class ReconcilesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ReconcileID() As Integer
            Get
                Return CType(Me.GetValue("ReconcileID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReconcileID") = value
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

        Public Property BankAccountID() As Integer
            Get
                Return CType(Me.GetValue("BankAccountID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BankAccountID") = value
            End Set
        End Property

        Public Property StatementDate() As Date
            Get
                Return CType(Me.GetValue("StatementDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("StatementDate") = value
            End Set
        End Property

        Public Property AmountDeductions() As Integer
            Get
                Return CType(Me.GetValue("AmountDeductions"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AmountDeductions") = value
            End Set
        End Property

        Public Property AmountAdditions() As Integer
            Get
                Return CType(Me.GetValue("AmountAdditions"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AmountAdditions") = value
            End Set
        End Property

        Public Property DeductionComment() As String
            Get
                Return CType(Me.GetValue("DeductionComment"), String)
            End Get
            Set(ByVal value As String)
                Me("DeductionComment") = value
            End Set
        End Property

        Public Property AdditionComment() As String
            Get
                Return CType(Me.GetValue("AdditionComment"), String)
            End Get
            Set(ByVal value As String)
                Me("AdditionComment") = value
            End Set
        End Property

        Public Property ReconcileComment() As String
            Get
                Return CType(Me.GetValue("ReconcileComment"), String)
            End Get
            Set(ByVal value As String)
                Me("ReconcileComment") = value
            End Set
        End Property

        Public Property ReconcileDate() As Date
            Get
                Return CType(Me.GetValue("ReconcileDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ReconcileDate") = value
            End Set
        End Property
    End Class
End Class
