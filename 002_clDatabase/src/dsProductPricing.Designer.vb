Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the ProductPricing table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsProductPricing
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsProductPricing"
        Me.Tables.Add(New ProductPricingDataTable())
    End Sub

    Public ReadOnly Property ProductPricing() As ProductPricingDataTable
        Get
            Return CType(Me.Tables("ProductPricing"), ProductPricingDataTable)
        End Get
    End Property

    Partial Public Class ProductPricingDataTable
        Inherits TypedDataTable(Of ProductPricingRow)

        Public Sub New()
            MyBase.New("ProductPricing")
            Me.AddColumn("PricingID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("ProductID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("PriceListID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ResidentPrice", GetType(Integer), AllowNull:=False)
            Me.AddColumn("SitePrice", GetType(Integer), AllowNull:=False)
            Me.AddColumn("TaxRate", GetType(Integer), AllowNull:=False)
            Me.AddColumn("MarkupPercent", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("IsTaxable", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("PickList", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CommissionableAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("ExemptAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsAutoPrice", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("IsIndigent", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("OutOfStock", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False, DefaultValue:=1)
            Me.AddColumn("DateChanged", GetType(Date), AllowNull:=False)
            Me.AddColumn("TaxRate2", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxRate3", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxRate4", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsTaxable2", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsTaxable3", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsTaxable4", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("Mass", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Volume", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsActiveWeb", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("WebPrice", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsActiveVend", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("VendPrice", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("WebMarkupPercent", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("VendMarkupPercent", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("WebTaxable", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("WebTaxable2", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("WebTaxable3", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("WebTaxable4", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("WebTaxRate", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("WebTaxRate2", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("WebTaxRate3", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("WebTaxRate4", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxExemptAmount", GetType(Integer))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PricingID")}
        End Sub

        Public Function NewProductPricingRow() As ProductPricingRow
            Return CType(Me.NewRow, ProductPricingRow)
        End Function

        Public Sub AddProductPricingRow(ByVal row As ProductPricingRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class ProductPricingRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PricingID() As Integer
            Get
                Return CType(Me.GetValue("PricingID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PricingID") = value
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

        Public Property PriceListID() As Integer
            Get
                Return CType(Me.GetValue("PriceListID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PriceListID") = value
            End Set
        End Property

        Public Property ResidentPrice() As Integer
            Get
                Return CType(Me.GetValue("ResidentPrice"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ResidentPrice") = value
            End Set
        End Property

        Public Property SitePrice() As Integer
            Get
                Return CType(Me.GetValue("SitePrice"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SitePrice") = value
            End Set
        End Property

        Public Property TaxRate() As Integer
            Get
                Return CType(Me.GetValue("TaxRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxRate") = value
            End Set
        End Property

        Public Property MarkupPercent() As Integer
            Get
                Return CType(Me.GetValue("MarkupPercent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MarkupPercent") = value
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

        Public Property IsTaxable() As Boolean
            Get
                Return CType(Me.GetValue("IsTaxable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsTaxable") = value
            End Set
        End Property

        Public Property PickList() As Integer
            Get
                Return CType(Me.GetValue("PickList"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PickList") = value
            End Set
        End Property

        Public Property CommissionableAmount() As Integer
            Get
                Return CType(Me.GetValue("CommissionableAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CommissionableAmount") = value
            End Set
        End Property

        Public Property ExemptAmount() As Integer
            Get
                Return CType(Me.GetValue("ExemptAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ExemptAmount") = value
            End Set
        End Property

        Public Property IsAutoPrice() As Boolean
            Get
                Return CType(Me.GetValue("IsAutoPrice"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsAutoPrice") = value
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

        Public Property OutOfStock() As Boolean
            Get
                Return CType(Me.GetValue("OutOfStock"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("OutOfStock") = value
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

        Public Property DateChanged() As Date
            Get
                Return CType(Me.GetValue("DateChanged"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateChanged") = value
            End Set
        End Property

        Public Property TaxRate2() As Integer
            Get
                Return CType(Me.GetValue("TaxRate2"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxRate2") = value
            End Set
        End Property

        Public Property TaxRate3() As Integer
            Get
                Return CType(Me.GetValue("TaxRate3"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxRate3") = value
            End Set
        End Property

        Public Property TaxRate4() As Integer
            Get
                Return CType(Me.GetValue("TaxRate4"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxRate4") = value
            End Set
        End Property

        Public Property IsTaxable2() As Boolean
            Get
                Return CType(Me.GetValue("IsTaxable2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsTaxable2") = value
            End Set
        End Property

        Public Property IsTaxable3() As Boolean
            Get
                Return CType(Me.GetValue("IsTaxable3"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsTaxable3") = value
            End Set
        End Property

        Public Property IsTaxable4() As Boolean
            Get
                Return CType(Me.GetValue("IsTaxable4"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsTaxable4") = value
            End Set
        End Property

        Public Property Mass() As Integer
            Get
                Return CType(Me.GetValue("Mass"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Mass") = value
            End Set
        End Property

        Public Property Volume() As Integer
            Get
                Return CType(Me.GetValue("Volume"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Volume") = value
            End Set
        End Property

        Public Property IsActiveWeb() As Boolean
            Get
                Return CType(Me.GetValue("IsActiveWeb"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActiveWeb") = value
            End Set
        End Property

        Public Property WebPrice() As Integer
            Get
                Return CType(Me.GetValue("WebPrice"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WebPrice") = value
            End Set
        End Property

        Public Property IsActiveVend() As Boolean
            Get
                Return CType(Me.GetValue("IsActiveVend"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActiveVend") = value
            End Set
        End Property

        Public Property VendPrice() As Integer
            Get
                Return CType(Me.GetValue("VendPrice"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VendPrice") = value
            End Set
        End Property

        Public Property WebMarkupPercent() As Integer
            Get
                Return CType(Me.GetValue("WebMarkupPercent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WebMarkupPercent") = value
            End Set
        End Property

        Public Property VendMarkupPercent() As Integer
            Get
                Return CType(Me.GetValue("VendMarkupPercent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VendMarkupPercent") = value
            End Set
        End Property

        Public Property WebTaxable() As Boolean
            Get
                Return CType(Me.GetValue("WebTaxable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WebTaxable") = value
            End Set
        End Property

        Public Property WebTaxable2() As Boolean
            Get
                Return CType(Me.GetValue("WebTaxable2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WebTaxable2") = value
            End Set
        End Property

        Public Property WebTaxable3() As Boolean
            Get
                Return CType(Me.GetValue("WebTaxable3"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WebTaxable3") = value
            End Set
        End Property

        Public Property WebTaxable4() As Boolean
            Get
                Return CType(Me.GetValue("WebTaxable4"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WebTaxable4") = value
            End Set
        End Property

        Public Property WebTaxRate() As Integer
            Get
                Return CType(Me.GetValue("WebTaxRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WebTaxRate") = value
            End Set
        End Property

        Public Property WebTaxRate2() As Integer
            Get
                Return CType(Me.GetValue("WebTaxRate2"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WebTaxRate2") = value
            End Set
        End Property

        Public Property WebTaxRate3() As Integer
            Get
                Return CType(Me.GetValue("WebTaxRate3"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WebTaxRate3") = value
            End Set
        End Property

        Public Property WebTaxRate4() As Integer
            Get
                Return CType(Me.GetValue("WebTaxRate4"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WebTaxRate4") = value
            End Set
        End Property

        Public Property TaxExemptAmount() As Integer
            Get
                Return CType(Me.GetValue("TaxExemptAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxExemptAmount") = value
            End Set
        End Property
    End Class
End Class
