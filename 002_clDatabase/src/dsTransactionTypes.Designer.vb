Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the TransactionTypes table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsTransactionTypes
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsTransactionTypes"
        Me.Tables.Add(New TransactionTypesDataTable())
    End Sub

    Public ReadOnly Property TransactionTypes() As TransactionTypesDataTable
        Get
            Return CType(Me.Tables("TransactionTypes"), TransactionTypesDataTable)
        End Get
    End Property

    Partial Public Class TransactionTypesDataTable
        Inherits TypedDataTable(Of TransactionTypesRow)

        Public Sub New()
            MyBase.New("TransactionTypes")
            Me.AddColumn("TransactionTypeID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("TransactionType", GetType(Integer))
            Me.AddColumn("Name", GetType(String), MaxLength:=50)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("TransactionTypeID")}
        End Sub

        Public Function NewTransactionTypesRow() As TransactionTypesRow
            Return CType(Me.NewRow, TransactionTypesRow)
        End Function

        Public Sub AddTransactionTypesRow(ByVal row As TransactionTypesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class TransactionTypesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property TransactionTypeID() As Integer
            Get
                Return CType(Me.GetValue("TransactionTypeID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransactionTypeID") = value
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

        Public Property Name() As String
            Get
                Return CType(Me.GetValue("Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property
    End Class
End Class
