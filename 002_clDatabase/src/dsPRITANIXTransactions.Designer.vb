Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PRITANIXTransactions table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPRITANIXTransactions
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPRITANIXTransactions"
        Me.Tables.Add(New PRITANIXTransactionsDataTable())
    End Sub

    Public ReadOnly Property PRITANIXTransactions() As PRITANIXTransactionsDataTable
        Get
            Return CType(Me.Tables("PRITANIXTransactions"), PRITANIXTransactionsDataTable)
        End Get
    End Property

    Partial Public Class PRITANIXTransactionsDataTable
        Inherits TypedDataTable(Of PRITANIXTransactionsRow)

        Public Sub New()
            MyBase.New("PRITANIXTransactions")
            Me.AddColumn("TransactionID", GetType(Integer))
            Me.AddColumn("DebitAccount", GetType(String), MaxLength:=50)
            Me.AddColumn("CreditAccount", GetType(String), MaxLength:=50)
            Me.AddColumn("TransactionType", GetType(Integer))
            Me.AddColumn("WriteAmount", GetType(Integer))
            Me.AddColumn("CashDrawerID", GetType(Integer))
            Me.AddColumn("PrimaryEntityID", GetType(Integer))
            Me.AddColumn("SecEntityID", GetType(Integer))
            Me.AddColumn("DatePosted", GetType(Date))
        End Sub

        Public Function NewPRITANIXTransactionsRow() As PRITANIXTransactionsRow
            Return CType(Me.NewRow, PRITANIXTransactionsRow)
        End Function

        Public Sub AddPRITANIXTransactionsRow(ByVal row As PRITANIXTransactionsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PRITANIXTransactionsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property TransactionID() As Integer
            Get
                Return CType(Me.GetValue("TransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransactionID") = value
            End Set
        End Property

        Public Property DebitAccount() As String
            Get
                Return CType(Me.GetValue("DebitAccount"), String)
            End Get
            Set(ByVal value As String)
                Me("DebitAccount") = value
            End Set
        End Property

        Public Property CreditAccount() As String
            Get
                Return CType(Me.GetValue("CreditAccount"), String)
            End Get
            Set(ByVal value As String)
                Me("CreditAccount") = value
            End Set
        End Property

        Public Property TransactionType() As Integer
            Get
                Return CType(Me.GetValue("TransactionType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransactionType") = value
            End Set
        End Property

        Public Property WriteAmount() As Integer
            Get
                Return CType(Me.GetValue("WriteAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WriteAmount") = value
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

        Public Property PrimaryEntityID() As Integer
            Get
                Return CType(Me.GetValue("PrimaryEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PrimaryEntityID") = value
            End Set
        End Property

        Public Property SecEntityID() As Integer
            Get
                Return CType(Me.GetValue("SecEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SecEntityID") = value
            End Set
        End Property

        Public Property DatePosted() As Date
            Get
                Return CType(Me.GetValue("DatePosted"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DatePosted") = value
            End Set
        End Property
    End Class
End Class
