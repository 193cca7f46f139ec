Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Accounts table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsAccounts
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsAccounts"
        Me.Tables.Add(New AccountsDataTable())
    End Sub

    Public ReadOnly Property Accounts() As AccountsDataTable
        Get
            Return CType(Me.Tables("Accounts"), AccountsDataTable)
        End Get
    End Property

    Partial Public Class AccountsDataTable
        Inherits TypedDataTable(Of AccountsRow)

        Public Sub New()
            MyBase.New("Accounts")
            Me.AddColumn("AccountID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer))
            Me.AddColumn("AccountNumber", GetType(Integer))
            Me.AddColumn("SubAccountKey", GetType(Integer))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("Balance", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("IsDebitBalance", GetType(Boolean))
            Me.AddColumn("BankAccountID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("AccountVersion", GetType(Byte()))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("AccountID")}
        End Sub

        Public Function NewAccountsRow() As AccountsRow
            Return CType(Me.NewRow, AccountsRow)
        End Function

        Public Sub AddAccountsRow(ByVal row As AccountsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByAccountID(ByVal AccountID As Integer) As AccountsRow
            Return CType(Me.Rows.Find(New Object() {AccountID}), AccountsRow)
        End Function
    End Class

    Partial Public Class AccountsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property AccountID() As Integer
            Get
                Return CType(Me.GetValue("AccountID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AccountID") = value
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

        Public Property AccountNumber() As Integer
            Get
                Return CType(Me.GetValue("AccountNumber"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AccountNumber") = value
            End Set
        End Property

        Public Property SubAccountKey() As Integer
            Get
                Return CType(Me.GetValue("SubAccountKey"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SubAccountKey") = value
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

        Public Property Balance() As Decimal
            Get
                Return CType(Me.GetValue("Balance"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Balance") = value
            End Set
        End Property

        Public Property IsDebitBalance() As Boolean
            Get
                Return CType(Me.GetValue("IsDebitBalance"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsDebitBalance") = value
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

        Public Property AccountVersion() As Byte()
            Get
                Return CType(Me.GetValue("AccountVersion"), Byte())
            End Get
            Set(ByVal value As Byte())
                Me("AccountVersion") = value
            End Set
        End Property
    End Class
End Class
