Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the TransactionGroups table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsTransactionGroups
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsTransactionGroups"
        Me.Tables.Add(New TransactionGroupsDataTable())
    End Sub

    Public ReadOnly Property TransactionGroups() As TransactionGroupsDataTable
        Get
            Return CType(Me.Tables("TransactionGroups"), TransactionGroupsDataTable)
        End Get
    End Property

    Partial Public Class TransactionGroupsDataTable
        Inherits TypedDataTable(Of TransactionGroupsRow)

        Public Sub New()
            MyBase.New("TransactionGroups")
            Me.AddColumn("TransactionGroupID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("DateCreated", GetType(Date), AllowNull:=False)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Type", GetType(Integer), AllowNull:=False)
            Me.AddColumn("CashDrawerID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("TransactionGroupID")}
        End Sub

        Public Function NewTransactionGroupsRow() As TransactionGroupsRow
            Return CType(Me.NewRow, TransactionGroupsRow)
        End Function

        Public Sub AddTransactionGroupsRow(ByVal row As TransactionGroupsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class TransactionGroupsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property TransactionGroupID() As Integer
            Get
                Return CType(Me.GetValue("TransactionGroupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransactionGroupID") = value
            End Set
        End Property

        Public Property DateCreated() As Date
            Get
                Return CType(Me.GetValue("DateCreated"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateCreated") = value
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

        Public Property Type() As Integer
            Get
                Return CType(Me.GetValue("Type"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Type") = value
            End Set
        End Property

        Public Property CashDrawerID() As Integer
            Get
                Return CType(Me.GetValue("CashDrawerID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CashDrawerID") = value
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
    End Class
End Class
