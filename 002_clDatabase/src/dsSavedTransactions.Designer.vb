Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the SavedTransactions table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsSavedTransactions
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsSavedTransactions"
        Me.Tables.Add(New SavedTransactionsDataTable())
    End Sub

    Public ReadOnly Property SavedTransactions() As SavedTransactionsDataTable
        Get
            Return CType(Me.Tables("SavedTransactions"), SavedTransactionsDataTable)
        End Get
    End Property

    Partial Public Class SavedTransactionsDataTable
        Inherits TypedDataTable(Of SavedTransactionsRow)

        Public Sub New()
            MyBase.New("SavedTransactions")
            Me.AddColumn("SavedTransactionID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Amount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Comment", GetType(String), AllowNull:=False, MaxLength:=2000)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("SavedTransactionID")}
        End Sub

        Public Function NewSavedTransactionsRow() As SavedTransactionsRow
            Return CType(Me.NewRow, SavedTransactionsRow)
        End Function

        Public Sub AddSavedTransactionsRow(ByVal row As SavedTransactionsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class SavedTransactionsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property SavedTransactionID() As Integer
            Get
                Return CType(Me.GetValue("SavedTransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SavedTransactionID") = value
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

        Public Property EntityID() As Integer
            Get
                Return CType(Me.GetValue("EntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntityID") = value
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

        Public Property UserID() As Integer
            Get
                Return CType(Me.GetValue("UserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserID") = value
            End Set
        End Property

        Public Property Comment() As String
            Get
                Return CType(Me.GetValue("Comment"), String)
            End Get
            Set(ByVal value As String)
                Me("Comment") = value
            End Set
        End Property
    End Class
End Class
