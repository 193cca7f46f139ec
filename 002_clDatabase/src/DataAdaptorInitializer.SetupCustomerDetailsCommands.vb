Imports System.Data.SqlClient

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart21()
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShipMethod", System.Data.SqlDbType.VarChar, 50, "ShipMethod"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SalesRep", System.Data.SqlDbType.VarChar, 50, "SalesRep"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsExport", System.Data.SqlDbType.Bit, 1, "IsExport"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsLocalDatabase", System.Data.SqlDbType.Bit, 1, "IsLocalDatabase"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PriceListID", System.Data.SqlDbType.Int, 4, "PriceListID"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExportFormat", System.Data.SqlDbType.Int, 4, "ExportFormat"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ImportFormat", System.Data.SqlDbType.Int, 4, "ImportFormat"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Code", System.Data.SqlDbType.VarChar, 20, "Code"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate", System.Data.SqlDbType.Int, 4, "TaxRate"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTaxRemit", System.Data.SqlDbType.Bit, 1, "IsTaxRemit"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsBalanceOnResReceipt", System.Data.SqlDbType.Bit, 1, "IsBalanceOnResReceipt"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CommissionRate", System.Data.SqlDbType.Int, 4, "CommissionRate"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PerDiemRate", System.Data.SqlDbType.Int, 4, "PerDiemRate"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsWholesaleOnInvoice", System.Data.SqlDbType.Bit, 1, "IsWholesaleOnInvoice"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTaxColumnOnInvoice", System.Data.SqlDbType.Bit, 1, "IsTaxColumnOnInvoice"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UseForeignReceiptData", System.Data.SqlDbType.Bit, 1, "UseForeignReceiptData"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BulkPriceListID", System.Data.SqlDbType.Int, 4, "BulkPriceListID"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RcptAuthorizeStatement", System.Data.SqlDbType.VarChar, 255, "RcptAuthorizeStatement"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportInvoice", System.Data.SqlDbType.Bit, 1, "ReportInvoice"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResidentList", System.Data.SqlDbType.Bit, 1, "ReportResidentList"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResidentHousingList", System.Data.SqlDbType.Bit, 1, "ReportResidentHousingList"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportProductList", System.Data.SqlDbType.Bit, 1, "ReportProductList"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportGroupSales", System.Data.SqlDbType.Bit, 1, "ReportGroupSales"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResidentReceipts", System.Data.SqlDbType.Bit, 1, "ReportResidentReceipts"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResRcptCopies", System.Data.SqlDbType.Int, 4, "ReportResRcptCopies"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResidentDetails", System.Data.SqlDbType.Bit, 1, "ReportResidentDetails"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportBillofLading", System.Data.SqlDbType.Bit, 1, "ReportBillofLading"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportGroupSalesProducts", System.Data.SqlDbType.Bit, 1, "ReportGroupSalesProducts"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportPullSheet", System.Data.SqlDbType.Bit, 1, "ReportPullSheet"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportOrderVerification", System.Data.SqlDbType.Bit, 1, "ReportOrderVerification"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportPrintSepPullRcpts", System.Data.SqlDbType.Bit, 1, "ReportPrintSepPullRcpts"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ImportFolder", System.Data.SqlDbType.VarChar, 255, "ImportFolder"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResidentTotals", System.Data.SqlDbType.Bit, 1, "ReportResidentTotals"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResidentPicklists", System.Data.SqlDbType.Bit, 1, "ReportResidentPicklists"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportBulkProductList", System.Data.SqlDbType.Bit, 1, "ReportBulkProductList"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BulkProductReportUnits", System.Data.SqlDbType.Bit, 1, "BulkProductReportUnits"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemitContactID", System.Data.SqlDbType.Int, 4, "RemitContactID"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportProductInvoice", System.Data.SqlDbType.Bit, 1, "ReportProductInvoice"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InvoiceComment", System.Data.SqlDbType.VarChar, 1000, "InvoiceComment"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReceiptSort", System.Data.SqlDbType.Int, 4, "ReceiptSort"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrintZeroItemReceipts", System.Data.SqlDbType.Int, 4, "PrintZeroItemReceipts"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PerdiemType", System.Data.SqlDbType.Int, 4, "PerdiemType"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate2", System.Data.SqlDbType.Int, 4, "TaxRate2"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate3", System.Data.SqlDbType.Int, 4, "TaxRate3"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate4", System.Data.SqlDbType.Int, 4, "TaxRate4"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SpanishNameOnReceipt", System.Data.SqlDbType.Bit, 1, "SpanishNameOnReceipt"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportBlindReceipts", System.Data.SqlDbType.Bit, 1, "ReportBlindReceipts"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BlindReceiptPrinter", System.Data.SqlDbType.VarChar, 150, "BlindReceiptPrinter"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsWebPackCustomer", System.Data.SqlDbType.Bit, 1, "IsWebPackCustomer"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultNormalCreditReason", System.Data.SqlDbType.UniqueIdentifier, 16, "DefaultNormalCreditReason"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultMassCreditReason", System.Data.SqlDbType.UniqueIdentifier, 16, "DefaultMassCreditReason"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditReasonFormat", System.Data.SqlDbType.Int, 4, "CreditReasonFormat"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WebPackEmailCode", System.Data.SqlDbType.VarChar, 255, "WebPackEmailCode"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBDeductionIntervalType", System.Data.SqlDbType.Int, 4, "DBDeductionIntervalType"))
        '
        'SqlUpdateCommand23
        '
        Me.SqlUpdateCommand23.CommandText = "UPDATE CustomerDetails SET EntityID = @EntityID, ShipMethod = @ShipMethod, " & _
        "SalesRep = @SalesRep, IsExport = @IsExport, IsLocalDatabase = @IsLocalDatabase, " & _
        "PriceListID = @PriceListID, ExportFormat = @ExportFormat, ImportFormat = @ImportFormat, " & _
        "Code = @Code, Type = @Type, TaxRate = @TaxRate, IsTaxRemit = @IsTaxRemit, " & _
        "IsBalanceOnResReceipt = @IsBalanceOnResReceipt, CommissionRate = @CommissionRate, " & _
        "PerDiemRate = @PerDiemRate, IsWholesaleOnInvoice = @IsWholesaleOnInvoice, " & _
        "IsTaxColumnOnInvoice = @IsTaxColumnOnInvoice, UseForeignReceiptData = @UseForeignReceiptData, " & _
        "BulkPriceListID = @BulkPriceListID, RcptAuthorizeStatement = @RcptAuthorizeStatement, " & _
        "ReportInvoice = @ReportInvoice, ReportResidentList = @ReportResidentList, " & _
        "ReportResidentHousingList = @ReportResidentHousingList, ReportProductList = @ReportProductList, " & _
        "ReportGroupSales = @ReportGroupSales, ReportResidentReceipts = @ReportResidentReceipts, " & _
        "ReportResRcptCopies = @ReportResRcptCopies, ReportResidentDetails = @ReportResidentDetails, " & _
        "ReportBillofLading = @ReportBillofLading, ReportGroupSalesProducts = @ReportGroupSalesProducts, " & _
        "ReportPullSheet = @ReportPullSheet, ReportOrderVerification = @ReportOrderVerification, " & _
        "ReportPrintSepPullRcpts = @ReportPrintSepPullRcpts, ImportFolder = @ImportFolder, " & _
        "ReportResidentTotals = @ReportResidentTotals, ReportResidentPicklists = @ReportResidentPicklists, " & _
        "ReportBulkProductList = @ReportBulkProductList, BulkProductReportUnits = @BulkProductReportUnits, " & _
        "RemitContactID = @RemitContactID, ReportProductInvoice = @ReportProductInvoice, " & _
        "InvoiceComment = @InvoiceComment, ReceiptSort = @ReceiptSort, PrintZeroItemReceipts = @PrintZeroItemReceipts, " & _
        "PerdiemType = @PerdiemType, TaxRate2 = @TaxRate2, TaxRate3 = @TaxRate3, TaxRate4 = @TaxRate4, " & _
        "SpanishNameOnReceipt = @SpanishNameOnReceipt, ReportBlindReceipts = @ReportBlindReceipts, " & _
        "BlindReceiptPrinter = @BlindReceiptPrinter, IsWebPackCustomer = @IsWebPackCustomer, " & _
        "DefaultNormalCreditReason = @DefaultNormalCreditReason, DefaultMassCreditReason = @DefaultMassCreditReason, " & _
        "CreditReasonFormat = @CreditReasonFormat, WebPackEmailCode = @WebPackEmailCode, " & _
        "DBDeductionIntervalType = @DBDeductionIntervalType WHERE (DetailID = @Original_DetailID) AND " & _
        "(BlindReceiptPrinter = @Original_BlindReceiptPrinter) AND (BulkPriceListID = @Original_BulkPriceListID) AND " & _
        "(BulkProductReportUnits = @Original_BulkProductReportUnits) AND (Code = @Original_Code) AND " & _
        "(CommissionRate = @Original_CommissionRate) AND (CreditReasonFormat = @Original_CreditReasonFormat) AND " & _
        "(DBDeductionIntervalType = @Original_DBDeductionIntervalType) AND " & _
        "(DefaultMassCreditReason = @Original_DefaultMassCreditReason) AND " & _
        "(DefaultNormalCreditReason = @Original_DefaultNormalCreditReason) AND (EntityID = @Original_EntityID) AND " & _
        "(ExportFormat = @Original_ExportFormat) AND (ImportFolder = @Original_ImportFolder) AND " & _
        "(ImportFormat = @Original_ImportFormat) AND (InvoiceComment = @Original_InvoiceComment) AND " & _
        "(IsBalanceOnResReceipt = @Original_IsBalanceOnResReceipt) AND (IsExport = @Original_IsExport) AND " & _
        "(IsLocalDatabase = @Original_IsLocalDatabase) AND (IsTaxColumnOnInvoice = @Original_IsTaxColumnOnInvoice) AND " & _
        "(IsTaxRemit = @Original_IsTaxRemit) AND (IsWebPackCustomer = @Original_IsWebPackCustomer) AND " & _
        "(IsWholesaleOnInvoice = @Original_IsWholesaleOnInvoice) AND (PerDiemRate = @Original_PerDiemRate) AND " & _
        "(PerdiemType = @Original_PerdiemType) AND (PriceListID = @Original_PriceListID) AND " & _
        "(PrintZeroItemReceipts = @Original_PrintZeroItemReceipts) AND " & _
        "(RcptAuthorizeStatement = @Original_RcptAuthorizeStatement) AND (ReceiptSort = @Original_ReceiptSort) AND " & _
        "(RemitContactID = @Original_RemitContactID) AND (ReportBillofLading = @Original_ReportBillofLading) AND " & _
        "(ReportBlindReceipts = @Original_ReportBlindReceipts) AND (ReportBulkProductList = @Original_ReportBulkProductList) AND " & _
        "(ReportGroupSales = @Original_ReportGroupSales) AND (ReportGroupSalesProducts = @Original_ReportGroupSalesProducts) AND " & _
        "(ReportInvoice = @Original_ReportInvoice) AND (ReportOrderVerification = @Original_ReportOrderVerification) AND " & _
        "(ReportPrintSepPullRcpts = @Original_ReportPrintSepPullRcpts) AND (ReportProductInvoice = @Original_ReportProductInvoice) AND " & _
        "(ReportProductList = @Original_ReportProductList) AND (ReportPullSheet = @Original_ReportPullSheet) AND " & _
        "(ReportResRcptCopies = @Original_ReportResRcptCopies) AND (ReportResidentDetails = @Original_ReportResidentDetails) AND " & _
        "(ReportResidentHousingList = @Original_ReportResidentHousingList) AND (ReportResidentList = @Original_ReportResidentList) AND " & _
        "(ReportResidentPicklists = @Original_ReportResidentPicklists) AND (ReportResidentReceipts = @Original_ReportResidentReceipts) AND " & _
        "(ReportResidentTotals = @Original_ReportResidentTotals) AND (SalesRep = @Original_SalesRep) AND " & _
        "(ShipMethod = @Original_ShipMethod) AND (SpanishNameOnReceipt = @Original_SpanishNameOnReceipt) AND " & _
        "(TaxRate = @Original_TaxRate) AND (TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND " & _
        "(TaxRate4 = @Original_TaxRate4) AND (Type = @Original_Type) AND (UseForeignReceiptData = @Original_UseForeignReceiptData) AND " & _
        "(WebPackEmailCode = @Original_WebPackEmailCode); SELECT DetailID, EntityID, ShipMethod, SalesRep, IsExport, " & _
        "IsLocalDatabase, PriceListID, ExportFormat, ImportFormat, Code, Type, TaxRate, IsTaxRemit, IsBalanceOnResReceipt, " & _
        "CommissionRate, PerDiemRate, IsWholesaleOnInvoice, IsTaxColumnOnInvoice, UseForeignReceiptData, BulkPriceListID, " & _
        "RcptAuthorizeStatement, ReportInvoice, ReportResidentList, ReportResidentHousingList, ReportProductList, " & _
        "ReportGroupSales, ReportResidentReceipts, ReportResRcptCopies, ReportResidentDetails, ReportBillofLading, " & _
        "ReportGroupSalesProducts, ReportPullSheet, ReportOrderVerification, ReportPrintSepPullRcpts, ImportFolder, " & _
        "ReportResidentTotals, ReportResidentPicklists, ReportBulkProductList, BulkProductReportUnits, RemitContactID, " & _
        "ReportProductInvoice, InvoiceComment, ReceiptSort, PrintZeroItemReceipts, PerdiemType, TaxRate2, TaxRate3, " & _
        "TaxRate4, SpanishNameOnReceipt, ReportBlindReceipts, BlindReceiptPrinter, IsWebPackCustomer, " & _
        "DefaultNormalCreditReason, DefaultMassCreditReason, CreditReasonFormat, WebPackEmailCode, " & _
        "DBDeductionIntervalType FROM CustomerDetails WHERE (DetailID = @DetailID)"
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShipMethod", System.Data.SqlDbType.VarChar, 50, "ShipMethod"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SalesRep", System.Data.SqlDbType.VarChar, 50, "SalesRep"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsExport", System.Data.SqlDbType.Bit, 1, "IsExport"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsLocalDatabase", System.Data.SqlDbType.Bit, 1, "IsLocalDatabase"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PriceListID", System.Data.SqlDbType.Int, 4, "PriceListID"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExportFormat", System.Data.SqlDbType.Int, 4, "ExportFormat"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ImportFormat", System.Data.SqlDbType.Int, 4, "ImportFormat"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Code", System.Data.SqlDbType.VarChar, 20, "Code"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate", System.Data.SqlDbType.Int, 4, "TaxRate"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTaxRemit", System.Data.SqlDbType.Bit, 1, "IsTaxRemit"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsBalanceOnResReceipt", System.Data.SqlDbType.Bit, 1, "IsBalanceOnResReceipt"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CommissionRate", System.Data.SqlDbType.Int, 4, "CommissionRate"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PerDiemRate", System.Data.SqlDbType.Int, 4, "PerDiemRate"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsWholesaleOnInvoice", System.Data.SqlDbType.Bit, 1, "IsWholesaleOnInvoice"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTaxColumnOnInvoice", System.Data.SqlDbType.Bit, 1, "IsTaxColumnOnInvoice"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UseForeignReceiptData", System.Data.SqlDbType.Bit, 1, "UseForeignReceiptData"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BulkPriceListID", System.Data.SqlDbType.Int, 4, "BulkPriceListID"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RcptAuthorizeStatement", System.Data.SqlDbType.VarChar, 255, "RcptAuthorizeStatement"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportInvoice", System.Data.SqlDbType.Bit, 1, "ReportInvoice"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResidentList", System.Data.SqlDbType.Bit, 1, "ReportResidentList"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResidentHousingList", System.Data.SqlDbType.Bit, 1, "ReportResidentHousingList"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportProductList", System.Data.SqlDbType.Bit, 1, "ReportProductList"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportGroupSales", System.Data.SqlDbType.Bit, 1, "ReportGroupSales"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResidentReceipts", System.Data.SqlDbType.Bit, 1, "ReportResidentReceipts"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResRcptCopies", System.Data.SqlDbType.Int, 4, "ReportResRcptCopies"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResidentDetails", System.Data.SqlDbType.Bit, 1, "ReportResidentDetails"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportBillofLading", System.Data.SqlDbType.Bit, 1, "ReportBillofLading"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportGroupSalesProducts", System.Data.SqlDbType.Bit, 1, "ReportGroupSalesProducts"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportPullSheet", System.Data.SqlDbType.Bit, 1, "ReportPullSheet"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportOrderVerification", System.Data.SqlDbType.Bit, 1, "ReportOrderVerification"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportPrintSepPullRcpts", System.Data.SqlDbType.Bit, 1, "ReportPrintSepPullRcpts"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ImportFolder", System.Data.SqlDbType.VarChar, 255, "ImportFolder"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResidentTotals", System.Data.SqlDbType.Bit, 1, "ReportResidentTotals"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportResidentPicklists", System.Data.SqlDbType.Bit, 1, "ReportResidentPicklists"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportBulkProductList", System.Data.SqlDbType.Bit, 1, "ReportBulkProductList"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BulkProductReportUnits", System.Data.SqlDbType.Bit, 1, "BulkProductReportUnits"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemitContactID", System.Data.SqlDbType.Int, 4, "RemitContactID"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportProductInvoice", System.Data.SqlDbType.Bit, 1, "ReportProductInvoice"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InvoiceComment", System.Data.SqlDbType.VarChar, 1000, "InvoiceComment"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReceiptSort", System.Data.SqlDbType.Int, 4, "ReceiptSort"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrintZeroItemReceipts", System.Data.SqlDbType.Int, 4, "PrintZeroItemReceipts"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PerdiemType", System.Data.SqlDbType.Int, 4, "PerdiemType"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate2", System.Data.SqlDbType.Int, 4, "TaxRate2"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate3", System.Data.SqlDbType.Int, 4, "TaxRate3"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate4", System.Data.SqlDbType.Int, 4, "TaxRate4"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SpanishNameOnReceipt", System.Data.SqlDbType.Bit, 1, "SpanishNameOnReceipt"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReportBlindReceipts", System.Data.SqlDbType.Bit, 1, "ReportBlindReceipts"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BlindReceiptPrinter", System.Data.SqlDbType.VarChar, 150, "BlindReceiptPrinter"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsWebPackCustomer", System.Data.SqlDbType.Bit, 1, "IsWebPackCustomer"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultNormalCreditReason", System.Data.SqlDbType.UniqueIdentifier, 16, "DefaultNormalCreditReason"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultMassCreditReason", System.Data.SqlDbType.UniqueIdentifier, 16, "DefaultMassCreditReason"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditReasonFormat", System.Data.SqlDbType.Int, 4, "CreditReasonFormat"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WebPackEmailCode", System.Data.SqlDbType.VarChar, 255, "WebPackEmailCode"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBDeductionIntervalType", System.Data.SqlDbType.Int, 4, "DBDeductionIntervalType"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BlindReceiptPrinter", System.Data.SqlDbType.VarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BlindReceiptPrinter", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BulkPriceListID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BulkPriceListID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BulkProductReportUnits", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BulkProductReportUnits", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Code", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Code", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CommissionRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommissionRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditReasonFormat", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditReasonFormat", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBDeductionIntervalType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBDeductionIntervalType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultMassCreditReason", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultMassCreditReason", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultNormalCreditReason", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultNormalCreditReason", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExportFormat", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExportFormat", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ImportFolder", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ImportFolder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ImportFormat", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ImportFormat", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceComment", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsBalanceOnResReceipt", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsBalanceOnResReceipt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsExport", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsExport", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsLocalDatabase", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsLocalDatabase", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTaxColumnOnInvoice", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTaxColumnOnInvoice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTaxRemit", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTaxRemit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsWebPackCustomer", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsWebPackCustomer", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsWholesaleOnInvoice", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsWholesaleOnInvoice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PerDiemRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PerDiemRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PerdiemType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PerdiemType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PriceListID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PriceListID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrintZeroItemReceipts", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrintZeroItemReceipts", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RcptAuthorizeStatement", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RcptAuthorizeStatement", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReceiptSort", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReceiptSort", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemitContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemitContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportBillofLading", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportBillofLading", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportBlindReceipts", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportBlindReceipts", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportBulkProductList", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportBulkProductList", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportGroupSales", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportGroupSales", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportGroupSalesProducts", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportGroupSalesProducts", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportInvoice", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportInvoice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportOrderVerification", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportOrderVerification", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportPrintSepPullRcpts", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportPrintSepPullRcpts", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportProductInvoice", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportProductInvoice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportProductList", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportProductList", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportPullSheet", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportPullSheet", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResRcptCopies", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResRcptCopies", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResidentDetails", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResidentDetails", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResidentHousingList", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResidentHousingList", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResidentList", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResidentList", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResidentPicklists", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResidentPicklists", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResidentReceipts", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResidentReceipts", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResidentTotals", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResidentTotals", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SalesRep", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SalesRep", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShipMethod", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShipMethod", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SpanishNameOnReceipt", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SpanishNameOnReceipt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate3", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate4", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UseForeignReceiptData", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UseForeignReceiptData", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WebPackEmailCode", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WebPackEmailCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DetailID", System.Data.SqlDbType.Int, 4, "DetailID"))
        '
        'SqlDeleteCommand23
        '
        Me.SqlDeleteCommand23.CommandText = "DELETE FROM CustomerDetails WHERE (DetailID = @Original_DetailID) AND " & _
        "(BlindReceiptPrinter = @Original_BlindReceiptPrinter) AND (BulkPriceListID = @Original_BulkPriceListID) AND " & _
        "(BulkProductReportUnits = @Original_BulkProductReportUnits) AND (Code = @Original_Code) AND " & _
        "(CommissionRate = @Original_CommissionRate) AND (CreditReasonFormat = @Original_CreditReasonFormat) AND " & _
        "(DBDeductionIntervalType = @Original_DBDeductionIntervalType) AND " & _
        "(DefaultMassCreditReason = @Original_DefaultMassCreditReason) AND " & _
        "(DefaultNormalCreditReason = @Original_DefaultNormalCreditReason) AND (EntityID = @Original_EntityID) AND " & _
        "(ExportFormat = @Original_ExportFormat) AND (ImportFolder = @Original_ImportFolder) AND " & _
        "(ImportFormat = @Original_ImportFormat) AND (InvoiceComment = @Original_InvoiceComment) AND " & _
        "(IsBalanceOnResReceipt = @Original_IsBalanceOnResReceipt) AND (IsExport = @Original_IsExport) AND " & _
        "(IsLocalDatabase = @Original_IsLocalDatabase) AND (IsTaxColumnOnInvoice = @Original_IsTaxColumnOnInvoice) AND " & _
        "(IsTaxRemit = @Original_IsTaxRemit) AND (IsWebPackCustomer = @Original_IsWebPackCustomer) AND " & _
        "(IsWholesaleOnInvoice = @Original_IsWholesaleOnInvoice) AND (PerDiemRate = @Original_PerDiemRate) AND " & _
        "(PerdiemType = @Original_PerdiemType) AND (PriceListID = @Original_PriceListID) AND " & _
        "(PrintZeroItemReceipts = @Original_PrintZeroItemReceipts) AND " & _
        "(RcptAuthorizeStatement = @Original_RcptAuthorizeStatement) AND (ReceiptSort = @Original_ReceiptSort) AND " & _
        "(RemitContactID = @Original_RemitContactID) AND (ReportBillofLading = @Original_ReportBillofLading) AND " & _
        "(ReportBlindReceipts = @Original_ReportBlindReceipts) AND (ReportBulkProductList = @Original_ReportBulkProductList) AND " & _
        "(ReportGroupSales = @Original_ReportGroupSales) AND (ReportGroupSalesProducts = @Original_ReportGroupSalesProducts) AND " & _
        "(ReportInvoice = @Original_ReportInvoice) AND (ReportOrderVerification = @Original_ReportOrderVerification) AND " & _
        "(ReportPrintSepPullRcpts = @Original_ReportPrintSepPullRcpts) AND (ReportProductInvoice = @Original_ReportProductInvoice) AND " & _
        "(ReportProductList = @Original_ReportProductList) AND (ReportPullSheet = @Original_ReportPullSheet) AND " & _
        "(ReportResRcptCopies = @Original_ReportResRcptCopies) AND (ReportResidentDetails = @Original_ReportResidentDetails) AND " & _
        "(ReportResidentHousingList = @Original_ReportResidentHousingList) AND (ReportResidentList = @Original_ReportResidentList) AND " & _
        "(ReportResidentPicklists = @Original_ReportResidentPicklists) AND (ReportResidentReceipts = @Original_ReportResidentReceipts) AND " & _
        "(ReportResidentTotals = @Original_ReportResidentTotals) AND (SalesRep = @Original_SalesRep) AND " & _
        "(ShipMethod = @Original_ShipMethod) AND (SpanishNameOnReceipt = @Original_SpanishNameOnReceipt) AND " & _
        "(TaxRate = @Original_TaxRate) AND (TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND " & _
        "(TaxRate4 = @Original_TaxRate4) AND (Type = @Original_Type) AND (UseForeignReceiptData = @Original_UseForeignReceiptData) AND " & _
        "(WebPackEmailCode = @Original_WebPackEmailCode)"
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BlindReceiptPrinter", System.Data.SqlDbType.VarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BlindReceiptPrinter", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BulkPriceListID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BulkPriceListID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BulkProductReportUnits", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BulkProductReportUnits", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Code", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Code", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CommissionRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommissionRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditReasonFormat", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditReasonFormat", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBDeductionIntervalType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBDeductionIntervalType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultMassCreditReason", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultMassCreditReason", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultNormalCreditReason", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultNormalCreditReason", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExportFormat", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExportFormat", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ImportFolder", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ImportFolder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ImportFormat", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ImportFormat", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceComment", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsBalanceOnResReceipt", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsBalanceOnResReceipt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsExport", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsExport", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsLocalDatabase", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsLocalDatabase", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTaxColumnOnInvoice", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTaxColumnOnInvoice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTaxRemit", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTaxRemit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsWebPackCustomer", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsWebPackCustomer", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsWholesaleOnInvoice", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsWholesaleOnInvoice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PerDiemRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PerDiemRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PerdiemType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PerdiemType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PriceListID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PriceListID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrintZeroItemReceipts", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrintZeroItemReceipts", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RcptAuthorizeStatement", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RcptAuthorizeStatement", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReceiptSort", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReceiptSort", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemitContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemitContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportBillofLading", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportBillofLading", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportBlindReceipts", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportBlindReceipts", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportBulkProductList", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportBulkProductList", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportGroupSales", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportGroupSales", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportGroupSalesProducts", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportGroupSalesProducts", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportInvoice", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportInvoice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportOrderVerification", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportOrderVerification", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportPrintSepPullRcpts", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportPrintSepPullRcpts", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportProductInvoice", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportProductInvoice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportProductList", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportProductList", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportPullSheet", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportPullSheet", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResRcptCopies", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResRcptCopies", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResidentDetails", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResidentDetails", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResidentHousingList", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResidentHousingList", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResidentList", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResidentList", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResidentPicklists", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResidentPicklists", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResidentReceipts", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResidentReceipts", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReportResidentTotals", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReportResidentTotals", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SalesRep", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SalesRep", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShipMethod", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShipMethod", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SpanishNameOnReceipt", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SpanishNameOnReceipt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate2", System.Data.DataRowVersion.Original, Nothing))
    End Sub

#End Region

End Class
