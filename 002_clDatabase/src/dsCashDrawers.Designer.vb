Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the CashDrawers table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsCashDrawers
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsCashDrawers"
        Me.Tables.Add(New CashDrawersDataTable())
    End Sub

    Public ReadOnly Property CashDrawers() As CashDrawersDataTable
        Get
            Return CType(Me.Tables("CashDrawers"), CashDrawersDataTable)
        End Get
    End Property

    Partial Public Class CashDrawersDataTable
        Inherits TypedDataTable(Of CashDrawersRow)

        Public Sub New()
            MyBase.New("CashDrawers")
            Me.AddColumn("CashDrawerID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("LedgerReference", GetType(Integer))
            Me.AddColumn("KioskFolder", GetType(String), AllowNull:=False, MaxLength:=1000, DefaultValue:="")
            Me.AddColumn("KioskLastTransaction", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsKiosk", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("BankingFee", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BankingFeeFundID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PettyCashDrawer", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("BankAccountID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("KioskCode", GetType(String), AllowNull:=False, MaxLength:=25, DefaultValue:="")
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("LastUncountedReceiptPrint", GetType(Date), AllowNull:=False)
            Me.AddColumn("AllowedUserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BookingKioskStatus", GetType(Integer), AllowNull:=False, DefaultValue:=1)
            Me.AddColumn("MinAmtForBankingFee", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("SecondBankingFee", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("SecondBankingFeeFundID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BondFee", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BondFeeFundID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("BondFeeEnabled", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("AltFeesFeeEnabled", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("AltFeesFee", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("FeesFeeFundID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("HideChargeFee", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("MaxFillCount", GetType(Integer))
            Me.AddColumn("AlertPercent", GetType(Integer))
            Me.AddColumn("FillPercent", GetType(Integer))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("CashDrawerID")}
        End Sub

        Public Function NewCashDrawersRow() As CashDrawersRow
            Return CType(Me.NewRow, CashDrawersRow)
        End Function

        Public Sub AddCashDrawersRow(ByVal row As CashDrawersRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByCashDrawerID(ByVal CashDrawerID As Integer) As CashDrawersRow
            Return CType(Me.Rows.Find(New Object() {CashDrawerID}), CashDrawersRow)
        End Function
    End Class

    Partial Public Class CashDrawersRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property CashDrawerID() As Integer
            Get
                Return CType(Me.GetValue("CashDrawerID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CashDrawerID") = value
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

        Public Property LedgerReference() As Integer
            Get
                Return CType(Me.GetValue("LedgerReference"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LedgerReference") = value
            End Set
        End Property

        Public Property KioskFolder() As String
            Get
                Return CType(Me.GetValue("KioskFolder"), String)
            End Get
            Set(ByVal value As String)
                Me("KioskFolder") = value
            End Set
        End Property

        Public Property KioskLastTransaction() As Integer
            Get
                Return CType(Me.GetValue("KioskLastTransaction"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("KioskLastTransaction") = value
            End Set
        End Property

        Public Property IsKiosk() As Boolean
            Get
                Return CType(Me.GetValue("IsKiosk"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsKiosk") = value
            End Set
        End Property

        Public Property BankingFee() As Integer
            Get
                Return CType(Me.GetValue("BankingFee"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BankingFee") = value
            End Set
        End Property

        Public Property BankingFeeFundID() As Integer
            Get
                Return CType(Me.GetValue("BankingFeeFundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BankingFeeFundID") = value
            End Set
        End Property

        Public Property PettyCashDrawer() As Boolean
            Get
                Return CType(Me.GetValue("PettyCashDrawer"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PettyCashDrawer") = value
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

        Public Property KioskCode() As String
            Get
                Return CType(Me.GetValue("KioskCode"), String)
            End Get
            Set(ByVal value As String)
                Me("KioskCode") = value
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

        Public Property LastUncountedReceiptPrint() As Date
            Get
                Return CType(Me.GetValue("LastUncountedReceiptPrint"), Date)
            End Get
            Set(ByVal value As Date)
                Me("LastUncountedReceiptPrint") = value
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

        Public Property BookingKioskStatus() As Integer
            Get
                Return CType(Me.GetValue("BookingKioskStatus"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookingKioskStatus") = value
            End Set
        End Property

        Public Property MinAmtForBankingFee() As Integer
            Get
                Return CType(Me.GetValue("MinAmtForBankingFee"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MinAmtForBankingFee") = value
            End Set
        End Property

        Public Property SecondBankingFee() As Integer
            Get
                Return CType(Me.GetValue("SecondBankingFee"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SecondBankingFee") = value
            End Set
        End Property

        Public Property SecondBankingFeeFundID() As Integer
            Get
                Return CType(Me.GetValue("SecondBankingFeeFundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SecondBankingFeeFundID") = value
            End Set
        End Property

        Public Property BondFee() As Integer
            Get
                Return CType(Me.GetValue("BondFee"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BondFee") = value
            End Set
        End Property

        Public Property BondFeeFundID() As Integer
            Get
                Return CType(Me.GetValue("BondFeeFundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BondFeeFundID") = value
            End Set
        End Property

        Public Property BondFeeEnabled() As Boolean
            Get
                Return CType(Me.GetValue("BondFeeEnabled"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BondFeeEnabled") = value
            End Set
        End Property

        Public Property AltFeesFeeEnabled() As Boolean
            Get
                Return CType(Me.GetValue("AltFeesFeeEnabled"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AltFeesFeeEnabled") = value
            End Set
        End Property

        Public Property AltFeesFee() As Integer
            Get
                Return CType(Me.GetValue("AltFeesFee"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AltFeesFee") = value
            End Set
        End Property

        Public Property FeesFeeFundID() As Integer
            Get
                Return CType(Me.GetValue("FeesFeeFundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FeesFeeFundID") = value
            End Set
        End Property

        Public Property HideChargeFee() As Boolean
            Get
                Return CType(Me.GetValue("HideChargeFee"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("HideChargeFee") = value
            End Set
        End Property

        Public Property MaxFillCount() As Integer
            Get
                Return CType(Me.GetValue("MaxFillCount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MaxFillCount") = value
            End Set
        End Property

        Public Function IsMaxFillCountNull() As Boolean
            Return Me.IsNull("MaxFillCount")
        End Function

        Public Property AlertPercent() As Integer
            Get
                Return CType(Me.GetValue("AlertPercent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AlertPercent") = value
            End Set
        End Property

        Public Function IsAlertPercentNull() As Boolean
            Return Me.IsNull("AlertPercent")
        End Function

        Public Property FillPercent() As Integer
            Get
                Return CType(Me.GetValue("FillPercent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FillPercent") = value
            End Set
        End Property

        Public Function IsFillPercentNull() As Boolean
            Return Me.IsNull("FillPercent")
        End Function
    End Class
End Class
