Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PhoneTimeRefundRetries table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPhoneTimeRefundRetries
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPhoneTimeRefundRetries"
        Me.Tables.Add(New PhoneTimeRefundRetriesDataTable())
    End Sub

    Public ReadOnly Property PhoneTimeRefundRetries() As PhoneTimeRefundRetriesDataTable
        Get
            Return CType(Me.Tables("PhoneTimeRefundRetries"), PhoneTimeRefundRetriesDataTable)
        End Get
    End Property

    Partial Public Class PhoneTimeRefundRetriesDataTable
        Inherits TypedDataTable(Of PhoneTimeRefundRetriesRow)

        Public Sub New()
            MyBase.New("PhoneTimeRefundRetries")
            Me.AddColumn("PhoneTimeRefundRetriesID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("PrimaryEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("SecondaryEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Amount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsComplete", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("Type", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PhoneTimeRefundRetriesID")}
        End Sub

        Public Function NewPhoneTimeRefundRetriesRow() As PhoneTimeRefundRetriesRow
            Return CType(Me.NewRow, PhoneTimeRefundRetriesRow)
        End Function

        Public Sub AddPhoneTimeRefundRetriesRow(ByVal row As PhoneTimeRefundRetriesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PhoneTimeRefundRetriesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PhoneTimeRefundRetriesID() As Integer
            Get
                Return CType(Me.GetValue("PhoneTimeRefundRetriesID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PhoneTimeRefundRetriesID") = value
            End Set
        End Property

        Public Property PrimaryEntityID() As Integer
            Get
                Return CType(Me.GetValue("PrimaryEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PrimaryEntityID") = value
            End Set
        End Property

        Public Property SecondaryEntityID() As Integer
            Get
                Return CType(Me.GetValue("SecondaryEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SecondaryEntityID") = value
            End Set
        End Property

        Public Property Amount() As Integer
            Get
                Return CType(Me.GetValue("Amount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Amount") = value
            End Set
        End Property

        Public Property IsComplete() As Boolean
            Get
                Return CType(Me.GetValue("IsComplete"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsComplete") = value
            End Set
        End Property

        Public Property Type() As Integer
            Get
                Return CType(Me.GetValue("Type"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Type") = value
            End Set
        End Property
    End Class
End Class
