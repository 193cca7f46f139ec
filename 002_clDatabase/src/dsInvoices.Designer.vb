Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Invoices table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsInvoices
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsInvoices"
        Me.Tables.Add(New InvoicesDataTable())
    End Sub

    Public ReadOnly Property Invoices() As InvoicesDataTable
        Get
            Return CType(Me.Tables("Invoices"), InvoicesDataTable)
        End Get
    End Property

    Partial Public Class InvoicesDataTable
        Inherits TypedDataTable(Of InvoicesRow)

        Public Sub New()
            MyBase.New("Invoices")
            Me.AddColumn("InvoiceID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("SaleEntityID", GetType(Integer))
            Me.AddColumn("DateFinalized", GetType(Date))
            Me.AddColumn("IsFinalized", GetType(Boolean))
            Me.AddColumn("SubTotalAmount", GetType(Integer))
            Me.AddColumn("TaxAmount", GetType(Integer))
            Me.AddColumn("TotalAmount", GetType(Integer))
            Me.AddColumn("Reference", GetType(String), AllowNull:=False, MaxLength:=30)
            Me.AddColumn("CheckID", GetType(Integer))
            Me.AddColumn("IsPaid", GetType(Boolean))
            Me.AddColumn("DatePaid", GetType(Date))
            Me.AddColumn("Comment", GetType(String), AllowNull:=False, MaxLength:=2000)
            Me.AddColumn("IsCredit", GetType(Boolean))
            Me.AddColumn("IsOnsite", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsIndigent", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsHandheld", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("BankAccountID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CustomerSiteID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CommissionPercent", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxAmount2", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxAmount3", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxAmount4", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("RestrictionID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsCollect", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("GUID", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.AddColumn("PostingID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsVending", GetType(Boolean))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("InvoiceID")}
        End Sub

        Public Function NewInvoicesRow() As InvoicesRow
            Return CType(Me.NewRow, InvoicesRow)
        End Function

        Public Sub AddInvoicesRow(ByVal row As InvoicesRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByInvoiceID(ByVal InvoiceID As Integer) As InvoicesRow
            Return CType(Me.Rows.Find(New Object() {InvoiceID}), InvoicesRow)
        End Function
    End Class

    Partial Public Class InvoicesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property InvoiceID() As Integer
            Get
                Return CType(Me.GetValue("InvoiceID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InvoiceID") = value
            End Set
        End Property

        Public Property SaleEntityID() As Integer
            Get
                Return CType(Me.GetValue("SaleEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SaleEntityID") = value
            End Set
        End Property

        Public Property DateFinalized() As Date
            Get
                Return CType(Me.GetValue("DateFinalized"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateFinalized") = value
            End Set
        End Property

        Public Property IsFinalized() As Boolean
            Get
                Return CType(Me.GetValue("IsFinalized"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsFinalized") = value
            End Set
        End Property

        Public Property SubTotalAmount() As Integer
            Get
                Return CType(Me.GetValue("SubTotalAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SubTotalAmount") = value
            End Set
        End Property

        Public Property TaxAmount() As Integer
            Get
                Return CType(Me.GetValue("TaxAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxAmount") = value
            End Set
        End Property

        Public Property TotalAmount() As Integer
            Get
                Return CType(Me.GetValue("TotalAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TotalAmount") = value
            End Set
        End Property

        Public Property Reference() As String
            Get
                Return CType(Me.GetValue("Reference"), String)
            End Get
            Set(ByVal value As String)
                Me("Reference") = value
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

        Public Property IsCredit() As Boolean
            Get
                Return CType(Me.GetValue("IsCredit"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsCredit") = value
            End Set
        End Property

        Public Property IsOnsite() As Boolean
            Get
                Return CType(Me.GetValue("IsOnsite"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsOnsite") = value
            End Set
        End Property

        Public Property IsIndigent() As Boolean
            Get
                Return CType(Me.GetValue("IsIndigent"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsIndigent") = value
            End Set
        End Property

        Public Property IsHandheld() As Boolean
            Get
                Return CType(Me.GetValue("IsHandheld"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsHandheld") = value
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

        Public Property CustomerSiteID() As Integer
            Get
                Return CType(Me.GetValue("CustomerSiteID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CustomerSiteID") = value
            End Set
        End Property

        Public Property CommissionPercent() As Integer
            Get
                Return CType(Me.GetValue("CommissionPercent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CommissionPercent") = value
            End Set
        End Property

        Public Property TaxAmount2() As Integer
            Get
                Return CType(Me.GetValue("TaxAmount2"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxAmount2") = value
            End Set
        End Property

        Public Property TaxAmount3() As Integer
            Get
                Return CType(Me.GetValue("TaxAmount3"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxAmount3") = value
            End Set
        End Property

        Public Property TaxAmount4() As Integer
            Get
                Return CType(Me.GetValue("TaxAmount4"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxAmount4") = value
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

        Public Property IsCollect() As Boolean
            Get
                Return CType(Me.GetValue("IsCollect"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsCollect") = value
            End Set
        End Property

        Public Property GUID() As String
            Get
                Return CType(Me.GetValue("GUID"), String)
            End Get
            Set(ByVal value As String)
                Me("GUID") = value
            End Set
        End Property

        Public Property PostingID() As Integer
            Get
                Return CType(Me.GetValue("PostingID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PostingID") = value
            End Set
        End Property

        Public Property IsVending() As Boolean
            Get
                Return CType(Me.GetValue("IsVending"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsVending") = value
            End Set
        End Property
    End Class
End Class
