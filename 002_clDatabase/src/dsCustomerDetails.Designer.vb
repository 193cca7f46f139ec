Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the CustomerDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsCustomerDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsCustomerDetails"
        Me.Tables.Add(New CustomerDetailsDataTable())
    End Sub

    Public ReadOnly Property CustomerDetails() As CustomerDetailsDataTable
        Get
            Return CType(Me.Tables("CustomerDetails"), CustomerDetailsDataTable)
        End Get
    End Property

    Partial Public Class CustomerDetailsDataTable
        Inherits TypedDataTable(Of CustomerDetailsRow)

        Public Sub New()
            MyBase.New("CustomerDetails")
            Me.AddColumn("DetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ShipMethod", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("SalesRep", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("IsExport", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("IsLocalDatabase", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("PriceListID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ExportFormat", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ImportFormat", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Code", GetType(String), AllowNull:=False, MaxLength:=20)
            Me.AddColumn("Type", GetType(Integer), AllowNull:=False)
            Me.AddColumn("TaxRate", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsTaxRemit", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsBalanceOnResReceipt", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("CommissionRate", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PerDiemRate", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsWholesaleOnInvoice", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("IsTaxColumnOnInvoice", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("UseForeignReceiptData", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("BulkPriceListID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("RcptAuthorizeStatement", GetType(String), AllowNull:=False, MaxLength:=255)
            Me.AddColumn("ReportInvoice", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("ReportResidentList", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("ReportResidentHousingList", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("ReportProductList", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("ReportGroupSales", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("ReportResidentReceipts", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("ReportResRcptCopies", GetType(Integer), AllowNull:=False, DefaultValue:=1)
            Me.AddColumn("ReportResidentDetails", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("ReportBillofLading", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("ReportGroupSalesProducts", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("ReportPullSheet", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("ReportOrderVerification", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("ReportPrintSepPullRcpts", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("ImportFolder", GetType(String), AllowNull:=False, MaxLength:=255, DefaultValue:="")
            Me.AddColumn("ReportResidentTotals", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("ReportResidentPicklists", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("ReportBulkProductList", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("BulkProductReportUnits", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("RemitContactID", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("ReportProductInvoice", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("InvoiceComment", GetType(String), AllowNull:=False, MaxLength:=1000, DefaultValue:="")
            Me.AddColumn("ReceiptSort", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PrintZeroItemReceipts", GetType(Integer), AllowNull:=False, DefaultValue:=1)
            Me.AddColumn("PerdiemType", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxRate2", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxRate3", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TaxRate4", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("SpanishNameOnReceipt", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("ReportBlindReceipts", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("BlindReceiptPrinter", GetType(String), AllowNull:=False, MaxLength:=150, DefaultValue:="")
            Me.AddColumn("IsWebPackCustomer", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("DefaultNormalCreditReason", GetType(Guid))
            Me.AddColumn("DefaultMassCreditReason", GetType(Guid))
            Me.AddColumn("CreditReasonFormat", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("WebPackEmailCode", GetType(String), AllowNull:=False, MaxLength:=255, DefaultValue:="")
            Me.AddColumn("DBDeductionIntervalType", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("VendingLocationID", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("WebserviceFileTransfer", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("WebTaxRate", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("WebTaxRate2", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("WebTaxRate3", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("WebTaxRate4", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("DetailID")}
        End Sub

        Public Function NewCustomerDetailsRow() As CustomerDetailsRow
            Return CType(Me.NewRow, CustomerDetailsRow)
        End Function

        Public Sub AddCustomerDetailsRow(ByVal row As CustomerDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class CustomerDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property DetailID() As Integer
            Get
                Return CType(Me.GetValue("DetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DetailID") = value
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

        Public Property ShipMethod() As String
            Get
                Return CType(Me.GetValue("ShipMethod"), String)
            End Get
            Set(ByVal value As String)
                Me("ShipMethod") = value
            End Set
        End Property

        Public Property SalesRep() As String
            Get
                Return CType(Me.GetValue("SalesRep"), String)
            End Get
            Set(ByVal value As String)
                Me("SalesRep") = value
            End Set
        End Property

        Public Property IsExport() As Boolean
            Get
                Return CType(Me.GetValue("IsExport"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsExport") = value
            End Set
        End Property

        Public Property IsLocalDatabase() As Boolean
            Get
                Return CType(Me.GetValue("IsLocalDatabase"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsLocalDatabase") = value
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

        Public Property ExportFormat() As Integer
            Get
                Return CType(Me.GetValue("ExportFormat"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ExportFormat") = value
            End Set
        End Property

        Public Property ImportFormat() As Integer
            Get
                Return CType(Me.GetValue("ImportFormat"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ImportFormat") = value
            End Set
        End Property

        Public Property Code() As String
            Get
                Return CType(Me.GetValue("Code"), String)
            End Get
            Set(ByVal value As String)
                Me("Code") = value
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

        Public Property TaxRate() As Integer
            Get
                Return CType(Me.GetValue("TaxRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxRate") = value
            End Set
        End Property

        Public Property IsTaxRemit() As Boolean
            Get
                Return CType(Me.GetValue("IsTaxRemit"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsTaxRemit") = value
            End Set
        End Property

        Public Property IsBalanceOnResReceipt() As Boolean
            Get
                Return CType(Me.GetValue("IsBalanceOnResReceipt"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsBalanceOnResReceipt") = value
            End Set
        End Property

        Public Property CommissionRate() As Integer
            Get
                Return CType(Me.GetValue("CommissionRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CommissionRate") = value
            End Set
        End Property

        Public Property PerDiemRate() As Integer
            Get
                Return CType(Me.GetValue("PerDiemRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PerDiemRate") = value
            End Set
        End Property

        Public Property IsWholesaleOnInvoice() As Boolean
            Get
                Return CType(Me.GetValue("IsWholesaleOnInvoice"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsWholesaleOnInvoice") = value
            End Set
        End Property

        Public Property IsTaxColumnOnInvoice() As Boolean
            Get
                Return CType(Me.GetValue("IsTaxColumnOnInvoice"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsTaxColumnOnInvoice") = value
            End Set
        End Property

        Public Property UseForeignReceiptData() As Boolean
            Get
                Return CType(Me.GetValue("UseForeignReceiptData"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UseForeignReceiptData") = value
            End Set
        End Property

        Public Property BulkPriceListID() As Integer
            Get
                Return CType(Me.GetValue("BulkPriceListID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BulkPriceListID") = value
            End Set
        End Property

        Public Property RcptAuthorizeStatement() As String
            Get
                Return CType(Me.GetValue("RcptAuthorizeStatement"), String)
            End Get
            Set(ByVal value As String)
                Me("RcptAuthorizeStatement") = value
            End Set
        End Property

        Public Property ReportInvoice() As Boolean
            Get
                Return CType(Me.GetValue("ReportInvoice"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportInvoice") = value
            End Set
        End Property

        Public Property ReportResidentList() As Boolean
            Get
                Return CType(Me.GetValue("ReportResidentList"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportResidentList") = value
            End Set
        End Property

        Public Property ReportResidentHousingList() As Boolean
            Get
                Return CType(Me.GetValue("ReportResidentHousingList"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportResidentHousingList") = value
            End Set
        End Property

        Public Property ReportProductList() As Boolean
            Get
                Return CType(Me.GetValue("ReportProductList"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportProductList") = value
            End Set
        End Property

        Public Property ReportGroupSales() As Boolean
            Get
                Return CType(Me.GetValue("ReportGroupSales"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportGroupSales") = value
            End Set
        End Property

        Public Property ReportResidentReceipts() As Boolean
            Get
                Return CType(Me.GetValue("ReportResidentReceipts"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportResidentReceipts") = value
            End Set
        End Property

        Public Property ReportResRcptCopies() As Integer
            Get
                Return CType(Me.GetValue("ReportResRcptCopies"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReportResRcptCopies") = value
            End Set
        End Property

        Public Property ReportResidentDetails() As Boolean
            Get
                Return CType(Me.GetValue("ReportResidentDetails"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportResidentDetails") = value
            End Set
        End Property

        Public Property ReportBillofLading() As Boolean
            Get
                Return CType(Me.GetValue("ReportBillofLading"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportBillofLading") = value
            End Set
        End Property

        Public Property ReportGroupSalesProducts() As Boolean
            Get
                Return CType(Me.GetValue("ReportGroupSalesProducts"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportGroupSalesProducts") = value
            End Set
        End Property

        Public Property ReportPullSheet() As Boolean
            Get
                Return CType(Me.GetValue("ReportPullSheet"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportPullSheet") = value
            End Set
        End Property

        Public Property ReportOrderVerification() As Boolean
            Get
                Return CType(Me.GetValue("ReportOrderVerification"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportOrderVerification") = value
            End Set
        End Property

        Public Property ReportPrintSepPullRcpts() As Boolean
            Get
                Return CType(Me.GetValue("ReportPrintSepPullRcpts"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportPrintSepPullRcpts") = value
            End Set
        End Property

        Public Property ImportFolder() As String
            Get
                Return CType(Me.GetValue("ImportFolder"), String)
            End Get
            Set(ByVal value As String)
                Me("ImportFolder") = value
            End Set
        End Property

        Public Property ReportResidentTotals() As Boolean
            Get
                Return CType(Me.GetValue("ReportResidentTotals"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportResidentTotals") = value
            End Set
        End Property

        Public Property ReportResidentPicklists() As Boolean
            Get
                Return CType(Me.GetValue("ReportResidentPicklists"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportResidentPicklists") = value
            End Set
        End Property

        Public Property ReportBulkProductList() As Boolean
            Get
                Return CType(Me.GetValue("ReportBulkProductList"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportBulkProductList") = value
            End Set
        End Property

        Public Property BulkProductReportUnits() As Boolean
            Get
                Return CType(Me.GetValue("BulkProductReportUnits"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BulkProductReportUnits") = value
            End Set
        End Property

        Public Property RemitContactID() As Integer
            Get
                Return CType(Me.GetValue("RemitContactID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RemitContactID") = value
            End Set
        End Property

        Public Property ReportProductInvoice() As Boolean
            Get
                Return CType(Me.GetValue("ReportProductInvoice"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportProductInvoice") = value
            End Set
        End Property

        Public Property InvoiceComment() As String
            Get
                Return CType(Me.GetValue("InvoiceComment"), String)
            End Get
            Set(ByVal value As String)
                Me("InvoiceComment") = value
            End Set
        End Property

        Public Property ReceiptSort() As Integer
            Get
                Return CType(Me.GetValue("ReceiptSort"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReceiptSort") = value
            End Set
        End Property

        Public Property PrintZeroItemReceipts() As Integer
            Get
                Return CType(Me.GetValue("PrintZeroItemReceipts"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PrintZeroItemReceipts") = value
            End Set
        End Property

        Public Property PerdiemType() As Integer
            Get
                Return CType(Me.GetValue("PerdiemType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PerdiemType") = value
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

        Public Property SpanishNameOnReceipt() As Boolean
            Get
                Return CType(Me.GetValue("SpanishNameOnReceipt"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SpanishNameOnReceipt") = value
            End Set
        End Property

        Public Property ReportBlindReceipts() As Boolean
            Get
                Return CType(Me.GetValue("ReportBlindReceipts"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ReportBlindReceipts") = value
            End Set
        End Property

        Public Property BlindReceiptPrinter() As String
            Get
                Return CType(Me.GetValue("BlindReceiptPrinter"), String)
            End Get
            Set(ByVal value As String)
                Me("BlindReceiptPrinter") = value
            End Set
        End Property

        Public Property IsWebPackCustomer() As Boolean
            Get
                Return CType(Me.GetValue("IsWebPackCustomer"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsWebPackCustomer") = value
            End Set
        End Property

        Public Property DefaultNormalCreditReason() As Guid
            Get
                Return CType(Me.GetValue("DefaultNormalCreditReason"), Guid)
            End Get
            Set(ByVal value As Guid)
                Me("DefaultNormalCreditReason") = value
            End Set
        End Property

        Public Property DefaultMassCreditReason() As Guid
            Get
                Return CType(Me.GetValue("DefaultMassCreditReason"), Guid)
            End Get
            Set(ByVal value As Guid)
                Me("DefaultMassCreditReason") = value
            End Set
        End Property

        Public Property CreditReasonFormat() As Integer
            Get
                Return CType(Me.GetValue("CreditReasonFormat"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CreditReasonFormat") = value
            End Set
        End Property

        Public Property WebPackEmailCode() As String
            Get
                Return CType(Me.GetValue("WebPackEmailCode"), String)
            End Get
            Set(ByVal value As String)
                Me("WebPackEmailCode") = value
            End Set
        End Property

        Public Property DBDeductionIntervalType() As Integer
            Get
                Return CType(Me.GetValue("DBDeductionIntervalType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DBDeductionIntervalType") = value
            End Set
        End Property

        Public Property VendingLocationID() As Integer
            Get
                Return CType(Me.GetValue("VendingLocationID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VendingLocationID") = value
            End Set
        End Property

        Public Property WebserviceFileTransfer() As Boolean
            Get
                Return CType(Me.GetValue("WebserviceFileTransfer"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WebserviceFileTransfer") = value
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
    End Class
End Class
