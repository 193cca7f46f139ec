Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Transactions table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsTransactions
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsTransactions"
        Me.Tables.Add(New TransactionsDataTable())
    End Sub

    Public ReadOnly Property Transactions() As TransactionsDataTable
        Get
            Return CType(Me.Tables("Transactions"), TransactionsDataTable)
        End Get
    End Property

    Partial Public Class TransactionsDataTable
        Inherits TypedDataTable(Of TransactionsRow)

        Public Sub New()
            MyBase.New("Transactions")
            Me.AddColumn("TransactionID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("UserID", GetType(Integer))
            Me.AddColumn("StationID", GetType(Integer))
            Me.AddColumn("GUIDReference", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("ParentTransactionID", GetType(Integer))
            Me.AddColumn("OrigTransactionID", GetType(Integer))
            Me.AddColumn("ReissueNumber", GetType(Integer))
            Me.AddColumn("CashDrawerID", GetType(Integer))
            Me.AddColumn("TransactionType", GetType(Integer))
            Me.AddColumn("WriteAmount", GetType(Integer))
            Me.AddColumn("ClrAmount", GetType(Integer))
            Me.AddColumn("DateWritten", GetType(Date))
            Me.AddColumn("DateCleared", GetType(Date))
            Me.AddColumn("IsCleared", GetType(Boolean))
            Me.AddColumn("IsVoided", GetType(Boolean))
            Me.AddColumn("DateVoided", GetType(Date))
            Me.AddColumn("CommentOrig", GetType(String), AllowNull:=False, MaxLength:=2000)
            Me.AddColumn("AddNumber", GetType(Integer))
            Me.AddColumn("AddType", GetType(Integer))
            Me.AddColumn("DatePosted", GetType(Date))
            Me.AddColumn("CheckPayableTo", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("CheckNumber", GetType(Integer))
            Me.AddColumn("BankAccountID", GetType(Integer))
            Me.AddColumn("MoneyCountID", GetType(Integer))
            Me.AddColumn("IsReclaimed", GetType(Boolean))
            Me.AddColumn("DateReclaimed", GetType(Date))
            Me.AddColumn("IsActive", GetType(Boolean))
            Me.AddColumn("DaysActive", GetType(Integer))
            Me.AddColumn("PrimaryEntityID", GetType(Integer))
            Me.AddColumn("SecEntityID", GetType(Integer))
            Me.AddColumn("CollectPriority", GetType(Integer))
            Me.AddColumn("CollectPercent", GetType(Integer))
            Me.AddColumn("InvoiceID", GetType(Integer))
            Me.AddColumn("DepositID", GetType(Integer))
            Me.AddColumn("ReconcileID", GetType(Integer))
            Me.AddColumn("IsPosted", GetType(Boolean))
            Me.AddColumn("DBAccountID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CRAccountID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("AutoTransactionID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CreditOrigTransID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("ProductID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Qty", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("ThirdEntityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PaymentID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TagUser", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TagDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("Tag", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("InventoryDetailID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("InventoryID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("JobAssignmentID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsBankCleared", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("CollectionAmountThreshold", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("SweepAmountChanged", GetType(Boolean))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("TransactionID")}
        End Sub

        Public Function NewTransactionsRow() As TransactionsRow
            Return CType(Me.NewRow, TransactionsRow)
        End Function

        Public Sub AddTransactionsRow(ByVal row As TransactionsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByTransactionID(ByVal TransactionID As Integer) As TransactionsRow
            Return CType(Me.Rows.Find(New Object() {TransactionID}), TransactionsRow)
        End Function
    End Class

    Partial Public Class TransactionsRow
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

        Public Property UserID() As Integer
            Get
                Return CType(Me.GetValue("UserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserID") = value
            End Set
        End Property

        Public Property StationID() As Integer
            Get
                Return CType(Me.GetValue("StationID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("StationID") = value
            End Set
        End Property

        Public Property GUIDReference() As String
            Get
                Return CType(Me.GetValue("GUIDReference"), String)
            End Get
            Set(ByVal value As String)
                Me("GUIDReference") = value
            End Set
        End Property

        Public Property ParentTransactionID() As Integer
            Get
                Return CType(Me.GetValue("ParentTransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ParentTransactionID") = value
            End Set
        End Property

        Public Property OrigTransactionID() As Integer
            Get
                Return CType(Me.GetValue("OrigTransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("OrigTransactionID") = value
            End Set
        End Property

        Public Property ReissueNumber() As Integer
            Get
                Return CType(Me.GetValue("ReissueNumber"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReissueNumber") = value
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

        Public Property ClrAmount() As Integer
            Get
                Return CType(Me.GetValue("ClrAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ClrAmount") = value
            End Set
        End Property

        Public Property DateWritten() As Date
            Get
                Return CType(Me.GetValue("DateWritten"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateWritten") = value
            End Set
        End Property

        Public Property DateCleared() As Date
            Get
                Return CType(Me.GetValue("DateCleared"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateCleared") = value
            End Set
        End Property

        Public Property IsCleared() As Boolean
            Get
                Return CType(Me.GetValue("IsCleared"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsCleared") = value
            End Set
        End Property

        Public Property IsVoided() As Boolean
            Get
                Return CType(Me.GetValue("IsVoided"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsVoided") = value
            End Set
        End Property

        Public Property DateVoided() As Date
            Get
                Return CType(Me.GetValue("DateVoided"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateVoided") = value
            End Set
        End Property

        Public Property CommentOrig() As String
            Get
                Return CType(Me.GetValue("CommentOrig"), String)
            End Get
            Set(ByVal value As String)
                Me("CommentOrig") = value
            End Set
        End Property

        Public Property AddNumber() As Integer
            Get
                Return CType(Me.GetValue("AddNumber"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AddNumber") = value
            End Set
        End Property

        Public Property AddType() As Integer
            Get
                Return CType(Me.GetValue("AddType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AddType") = value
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

        Public Property CheckPayableTo() As String
            Get
                Return CType(Me.GetValue("CheckPayableTo"), String)
            End Get
            Set(ByVal value As String)
                Me("CheckPayableTo") = value
            End Set
        End Property

        Public Property CheckNumber() As Integer
            Get
                Return CType(Me.GetValue("CheckNumber"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CheckNumber") = value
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

        Public Property MoneyCountID() As Integer
            Get
                Return CType(Me.GetValue("MoneyCountID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MoneyCountID") = value
            End Set
        End Property

        Public Property IsReclaimed() As Boolean
            Get
                Return CType(Me.GetValue("IsReclaimed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsReclaimed") = value
            End Set
        End Property

        Public Property DateReclaimed() As Date
            Get
                Return CType(Me.GetValue("DateReclaimed"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateReclaimed") = value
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

        Public Property DaysActive() As Integer
            Get
                Return CType(Me.GetValue("DaysActive"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DaysActive") = value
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

        Public Property CollectPriority() As Integer
            Get
                Return CType(Me.GetValue("CollectPriority"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CollectPriority") = value
            End Set
        End Property

        Public Property CollectPercent() As Integer
            Get
                Return CType(Me.GetValue("CollectPercent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CollectPercent") = value
            End Set
        End Property

        Public Property InvoiceID() As Integer
            Get
                Return CType(Me.GetValue("InvoiceID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InvoiceID") = value
            End Set
        End Property

        Public Property DepositID() As Integer
            Get
                Return CType(Me.GetValue("DepositID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DepositID") = value
            End Set
        End Property

        Public Property ReconcileID() As Integer
            Get
                Return CType(Me.GetValue("ReconcileID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReconcileID") = value
            End Set
        End Property

        Public Property IsPosted() As Boolean
            Get
                Return CType(Me.GetValue("IsPosted"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsPosted") = value
            End Set
        End Property

        Public Property DBAccountID() As Integer
            Get
                Return CType(Me.GetValue("DBAccountID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DBAccountID") = value
            End Set
        End Property

        Public Property CRAccountID() As Integer
            Get
                Return CType(Me.GetValue("CRAccountID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CRAccountID") = value
            End Set
        End Property

        Public Property AutoTransactionID() As Integer
            Get
                Return CType(Me.GetValue("AutoTransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AutoTransactionID") = value
            End Set
        End Property

        Public Property CreditOrigTransID() As Integer
            Get
                Return CType(Me.GetValue("CreditOrigTransID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CreditOrigTransID") = value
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

        Public Property Qty() As Integer
            Get
                Return CType(Me.GetValue("Qty"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty") = value
            End Set
        End Property

        Public Property ThirdEntityID() As Integer
            Get
                Return CType(Me.GetValue("ThirdEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ThirdEntityID") = value
            End Set
        End Property

        Public Property PaymentID() As Integer
            Get
                Return CType(Me.GetValue("PaymentID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PaymentID") = value
            End Set
        End Property

        Public Property TagUser() As Integer
            Get
                Return CType(Me.GetValue("TagUser"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TagUser") = value
            End Set
        End Property

        Public Property TagDate() As Date
            Get
                Return CType(Me.GetValue("TagDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("TagDate") = value
            End Set
        End Property

        Public Property Tag() As Integer
            Get
                Return CType(Me.GetValue("Tag"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Tag") = value
            End Set
        End Property

        Public Property InventoryDetailID() As Integer
            Get
                Return CType(Me.GetValue("InventoryDetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InventoryDetailID") = value
            End Set
        End Property

        Public Property InventoryID() As Integer
            Get
                Return CType(Me.GetValue("InventoryID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InventoryID") = value
            End Set
        End Property

        Public Property JobAssignmentID() As Integer
            Get
                Return CType(Me.GetValue("JobAssignmentID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("JobAssignmentID") = value
            End Set
        End Property

        Public Property IsBankCleared() As Boolean
            Get
                Return CType(Me.GetValue("IsBankCleared"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsBankCleared") = value
            End Set
        End Property

        Public Property CollectionAmountThreshold() As Integer
            Get
                Return CType(Me.GetValue("CollectionAmountThreshold"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CollectionAmountThreshold") = value
            End Set
        End Property

        Public Property SweepAmountChanged() As Boolean
            Get
                Return CType(Me.GetValue("SweepAmountChanged"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SweepAmountChanged") = value
            End Set
        End Property
    End Class
End Class
