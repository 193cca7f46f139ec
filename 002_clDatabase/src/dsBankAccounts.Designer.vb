Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the BankAccounts table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsBankAccounts
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsBankAccounts"
        Me.Tables.Add(New BankAccountsDataTable())
    End Sub

    Public ReadOnly Property BankAccounts() As BankAccountsDataTable
        Get
            Return CType(Me.Tables("BankAccounts"), BankAccountsDataTable)
        End Get
    End Property

    Partial Public Class BankAccountsDataTable
        Inherits TypedDataTable(Of BankAccountsRow)

        Public Sub New()
            MyBase.New("BankAccounts")
            Me.AddColumn("BankAccountID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("BankAccountNumber", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("BankAccountName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("LedgerReference", GetType(Integer))
            Me.AddColumn("AllowedUserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("InterestFundID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("InterestDistributionType", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("InterestDonationFundID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("ACHOnly", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("Routing", GetType(String), AllowNull:=False, MaxLength:=9, DefaultValue:="")
            Me.AddColumn("FacilityCheckPrintInfo", GetType(String), AllowNull:=False, MaxLength:=200, DefaultValue:="")
            Me.AddColumn("BankCheckPrintInfo", GetType(String), AllowNull:=False, MaxLength:=200, DefaultValue:="")
            Me.AddColumn("MicrAccount", GetType(String), AllowNull:=False, MaxLength:=30, DefaultValue:="")
            Me.AddColumn("DateLocked", GetType(Date), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("BankAccountID")}
        End Sub

        Public Function NewBankAccountsRow() As BankAccountsRow
            Return CType(Me.NewRow, BankAccountsRow)
        End Function

        Public Sub AddBankAccountsRow(ByVal row As BankAccountsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByBankAccountID(ByVal BankAccountID As Integer) As BankAccountsRow
            Return CType(Me.Rows.Find(New Object() {BankAccountID}), BankAccountsRow)
        End Function
    End Class

    Partial Public Class BankAccountsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property BankAccountID() As Integer
            Get
                Return CType(Me.GetValue("BankAccountID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BankAccountID") = value
            End Set
        End Property

        Public Property BankAccountNumber() As String
            Get
                Return CType(Me.GetValue("BankAccountNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("BankAccountNumber") = value
            End Set
        End Property

        Public Property BankAccountName() As String
            Get
                Return CType(Me.GetValue("BankAccountName"), String)
            End Get
            Set(ByVal value As String)
                Me("BankAccountName") = value
            End Set
        End Property

        Public Property LedgerReference() As Integer
            Get
                Return CType(Me.GetValue("LedgerReference"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LedgerReference") = value
            End Set
        End Property

        Public Property AllowedUserID() As Integer
            Get
                Return CType(Me.GetValue("AllowedUserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AllowedUserID") = value
            End Set
        End Property

        Public Property InterestFundID() As Integer
            Get
                Return CType(Me.GetValue("InterestFundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InterestFundID") = value
            End Set
        End Property

        Public Property InterestDistributionType() As Integer
            Get
                Return CType(Me.GetValue("InterestDistributionType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InterestDistributionType") = value
            End Set
        End Property

        Public Property InterestDonationFundID() As Integer
            Get
                Return CType(Me.GetValue("InterestDonationFundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InterestDonationFundID") = value
            End Set
        End Property

        Public Property ACHOnly() As Boolean
            Get
                Return CType(Me.GetValue("ACHOnly"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ACHOnly") = value
            End Set
        End Property

        Public Property Routing() As String
            Get
                Return CType(Me.GetValue("Routing"), String)
            End Get
            Set(ByVal value As String)
                Me("Routing") = value
            End Set
        End Property

        Public Property FacilityCheckPrintInfo() As String
            Get
                Return CType(Me.GetValue("FacilityCheckPrintInfo"), String)
            End Get
            Set(ByVal value As String)
                Me("FacilityCheckPrintInfo") = value
            End Set
        End Property

        Public Property BankCheckPrintInfo() As String
            Get
                Return CType(Me.GetValue("BankCheckPrintInfo"), String)
            End Get
            Set(ByVal value As String)
                Me("BankCheckPrintInfo") = value
            End Set
        End Property

        Public Property MicrAccount() As String
            Get
                Return CType(Me.GetValue("MicrAccount"), String)
            End Get
            Set(ByVal value As String)
                Me("MicrAccount") = value
            End Set
        End Property

        Public Property DateLocked() As Date
            Get
                Return CType(Me.GetValue("DateLocked"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateLocked") = value
            End Set
        End Property
    End Class
End Class
