' Ties the typed CustomerDetails data table to the generic TableAdapterBase by giving the base
' constructor a fixed table name, key column, flag and column list. The class adds no other
' members.
Option Strict Off
Option Explicit On

Namespace dsCustomerDetailsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the CustomerDetails table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CustomerDetailsTableAdapter
        Inherits TableAdapterBase(Of dsCustomerDetails.CustomerDetailsDataTable)

        Public Sub New()
            ' DetailID is the key and also the first list entry. The flag is True, as for every
            ' adapter here except ProductUPCs, keyed on UPC, and InterfaceTransactionDetails,
            ' keyed on TransactionID. Each entry is a column name, a space and a SqlDbType member
            ' name. Every literal fragment but the last ends in a comma and space, so "IsExport
            ' Bit, " & "IsLocalDatabase Bit" joins to "IsExport Bit, IsLocalDatabase Bit". Types
            ' differ within name families: ReportResRcptCopies is Int among the Bit Report
            ' columns, and the two default credit reasons are UniqueIdentifier.
            MyBase.New("CustomerDetails", "DetailID", True, _
                "DetailID Int, EntityID Int, ShipMethod VarChar, SalesRep VarChar, IsExport Bit, " & _
                "IsLocalDatabase Bit, PriceListID Int, ExportFormat Int, ImportFormat Int, Code VarChar, " & _
                "Type Int, TaxRate Int, IsTaxRemit Bit, IsBalanceOnResReceipt Bit, CommissionRate Int, " & _
                "PerDiemRate Int, IsWholesaleOnInvoice Bit, IsTaxColumnOnInvoice Bit, " & _
                "UseForeignReceiptData Bit, BulkPriceListID Int, RcptAuthorizeStatement VarChar, " & _
                "ReportInvoice Bit, ReportResidentList Bit, ReportResidentHousingList Bit, " & _
                "ReportProductList Bit, ReportGroupSales Bit, ReportResidentReceipts Bit, " & _
                "ReportResRcptCopies Int, ReportResidentDetails Bit, ReportBillofLading Bit, " & _
                "ReportGroupSalesProducts Bit, ReportPullSheet Bit, ReportOrderVerification Bit, " & _
                "ReportPrintSepPullRcpts Bit, ImportFolder VarChar, ReportResidentTotals Bit, " & _
                "ReportResidentPicklists Bit, ReportBulkProductList Bit, BulkProductReportUnits Bit, " & _
                "RemitContactID Int, ReportProductInvoice Bit, InvoiceComment VarChar, ReceiptSort Int, " & _
                "PrintZeroItemReceipts Int, PerdiemType Int, TaxRate2 Int, TaxRate3 Int, TaxRate4 Int, " & _
                "SpanishNameOnReceipt Bit, ReportBlindReceipts Bit, BlindReceiptPrinter VarChar, " & _
                "IsWebPackCustomer Bit, DefaultNormalCreditReason UniqueIdentifier, " & _
                "DefaultMassCreditReason UniqueIdentifier, CreditReasonFormat Int, WebPackEmailCode VarChar, " & _
                "DBDeductionIntervalType Int, VendingLocationID Int, WebserviceFileTransfer Bit, " & _
                "WebTaxRate Int, WebTaxRate2 Int, WebTaxRate3 Int, WebTaxRate4 Int")
        End Sub
    End Class

End Namespace
