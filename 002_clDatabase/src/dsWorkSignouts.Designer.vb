Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the WorkSignouts table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsWorkSignouts
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsWorkSignouts"
        Me.Tables.Add(New WorkSignoutsDataTable())
    End Sub

    Public ReadOnly Property WorkSignouts() As WorkSignoutsDataTable
        Get
            Return CType(Me.Tables("WorkSignouts"), WorkSignoutsDataTable)
        End Get
    End Property

    Partial Public Class WorkSignoutsDataTable
        Inherits TypedDataTable(Of WorkSignoutsRow)

        Public Sub New()
            MyBase.New("WorkSignouts")
            Me.AddColumn("WorkSignoutID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("EmployerEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("BillTransactionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DateOut", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateIn", GetType(Date), AllowNull:=False)
            Me.AddColumn("Hours", GetType(Decimal), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("WorkSignoutID")}
        End Sub

        Public Function NewWorkSignoutsRow() As WorkSignoutsRow
            Return CType(Me.NewRow, WorkSignoutsRow)
        End Function

        Public Sub AddWorkSignoutsRow(ByVal row As WorkSignoutsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class WorkSignoutsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property WorkSignoutID() As Integer
            Get
                Return CType(Me.GetValue("WorkSignoutID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WorkSignoutID") = value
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

        Public Property EmployerEntityID() As Integer
            Get
                Return CType(Me.GetValue("EmployerEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EmployerEntityID") = value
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

        Public Property BillTransactionID() As Integer
            Get
                Return CType(Me.GetValue("BillTransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BillTransactionID") = value
            End Set
        End Property

        Public Property DateOut() As Date
            Get
                Return CType(Me.GetValue("DateOut"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateOut") = value
            End Set
        End Property

        Public Property DateIn() As Date
            Get
                Return CType(Me.GetValue("DateIn"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateIn") = value
            End Set
        End Property

        Public Property Hours() As Decimal
            Get
                Return CType(Me.GetValue("Hours"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Hours") = value
            End Set
        End Property
    End Class
End Class
