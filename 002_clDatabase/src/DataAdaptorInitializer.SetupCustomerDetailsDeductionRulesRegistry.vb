Option Strict Off
Option Explicit On 

Imports System.Data
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart22()
        '
        'SqlDeleteCommand23
        '
        SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate3", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate3", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate4", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate4", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UseForeignReceiptData", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UseForeignReceiptData", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WebPackEmailCode", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WebPackEmailCode", System.Data.DataRowVersion.Original, Nothing))
        '
        'daCustomerDetails
        '
        Me.daCustomerDetails.DeleteCommand = Me.SqlDeleteCommand23
        Me.daCustomerDetails.InsertCommand = Me.SqlInsertCommand23
        Me.daCustomerDetails.SelectCommand = Me.SqlSelectCommand23
        Me.daCustomerDetails.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CustomerDetails", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("DetailID", "DetailID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("ShipMethod", "ShipMethod"), New System.Data.Common.DataColumnMapping("SalesRep", "SalesRep"), New System.Data.Common.DataColumnMapping("IsExport", "IsExport"), New System.Data.Common.DataColumnMapping("IsLocalDatabase", "IsLocalDatabase"), New System.Data.Common.DataColumnMapping("PriceListID", "PriceListID"), New System.Data.Common.DataColumnMapping("ExportFormat", "ExportFormat"), New System.Data.Common.DataColumnMapping("ImportFormat", "ImportFormat"), New System.Data.Common.DataColumnMapping("Code", "Code"), New System.Data.Common.DataColumnMapping("Type", "Type"), New System.Data.Common.DataColumnMapping("TaxRate", "TaxRate"), New System.Data.Common.DataColumnMapping("IsTaxRemit", "IsTaxRemit"), New System.Data.Common.DataColumnMapping("IsBalanceOnResReceipt", "IsBalanceOnResReceipt"), New System.Data.Common.DataColumnMapping("CommissionRate", "CommissionRate"), New System.Data.Common.DataColumnMapping("PerDiemRate", "PerDiemRate"), New System.Data.Common.DataColumnMapping("IsWholesaleOnInvoice", "IsWholesaleOnInvoice"), New System.Data.Common.DataColumnMapping("IsTaxColumnOnInvoice", "IsTaxColumnOnInvoice"), New System.Data.Common.DataColumnMapping("UseForeignReceiptData", "UseForeignReceiptData"), New System.Data.Common.DataColumnMapping("BulkPriceListID", "BulkPriceListID"), New System.Data.Common.DataColumnMapping("RcptAuthorizeStatement", "RcptAuthorizeStatement"), New System.Data.Common.DataColumnMapping("ReportInvoice", "ReportInvoice"), New System.Data.Common.DataColumnMapping("ReportResidentList", "ReportResidentList"), New System.Data.Common.DataColumnMapping("ReportResidentHousingList", "ReportResidentHousingList"), New System.Data.Common.DataColumnMapping("ReportProductList", "ReportProductList"), New System.Data.Common.DataColumnMapping("ReportGroupSales", "ReportGroupSales"), New System.Data.Common.DataColumnMapping("ReportResidentReceipts", "ReportResidentReceipts"), New System.Data.Common.DataColumnMapping("ReportResRcptCopies", "ReportResRcptCopies"), New System.Data.Common.DataColumnMapping("ReportResidentDetails", "ReportResidentDetails"), New System.Data.Common.DataColumnMapping("ReportBillofLading", "ReportBillofLading"), New System.Data.Common.DataColumnMapping("ReportGroupSalesProducts", "ReportGroupSalesProducts"), New System.Data.Common.DataColumnMapping("ReportPullSheet", "ReportPullSheet"), New System.Data.Common.DataColumnMapping("ReportOrderVerification", "ReportOrderVerification"), New System.Data.Common.DataColumnMapping("ReportPrintSepPullRcpts", "ReportPrintSepPullRcpts"), New System.Data.Common.DataColumnMapping("ImportFolder", "ImportFolder"), New System.Data.Common.DataColumnMapping("ReportResidentTotals", "ReportResidentTotals"), New System.Data.Common.DataColumnMapping("ReportResidentPicklists", "ReportResidentPicklists"), New System.Data.Common.DataColumnMapping("ReportBulkProductList", "ReportBulkProductList"), New System.Data.Common.DataColumnMapping("BulkProductReportUnits", "BulkProductReportUnits"), New System.Data.Common.DataColumnMapping("RemitContactID", "RemitContactID"), New System.Data.Common.DataColumnMapping("ReportProductInvoice", "ReportProductInvoice"), New System.Data.Common.DataColumnMapping("InvoiceComment", "InvoiceComment"), New System.Data.Common.DataColumnMapping("ReceiptSort", "ReceiptSort"), New System.Data.Common.DataColumnMapping("PrintZeroItemReceipts", "PrintZeroItemReceipts"), New System.Data.Common.DataColumnMapping("PerdiemType", "PerdiemType"), New System.Data.Common.DataColumnMapping("TaxRate2", "TaxRate2"), New System.Data.Common.DataColumnMapping("TaxRate3", "TaxRate3"), New System.Data.Common.DataColumnMapping("TaxRate4", "TaxRate4"), New System.Data.Common.DataColumnMapping("SpanishNameOnReceipt", "SpanishNameOnReceipt"), New System.Data.Common.DataColumnMapping("ReportBlindReceipts", "ReportBlindReceipts"), New System.Data.Common.DataColumnMapping("BlindReceiptPrinter", "BlindReceiptPrinter"), New System.Data.Common.DataColumnMapping("IsWebPackCustomer", "IsWebPackCustomer"), New System.Data.Common.DataColumnMapping("DefaultNormalCreditReason", "DefaultNormalCreditReason"), New System.Data.Common.DataColumnMapping("DefaultMassCreditReason", "DefaultMassCreditReason"), New System.Data.Common.DataColumnMapping("CreditReasonFormat", "CreditReasonFormat"), New System.Data.Common.DataColumnMapping("WebPackEmailCode", "WebPackEmailCode"), New System.Data.Common.DataColumnMapping("DBDeductionIntervalType", "DBDeductionIntervalType")})})
        Me.daCustomerDetails.UpdateCommand = Me.SqlUpdateCommand23
        '
        'SqlSelectCommand73
        '
        Me.SqlSelectCommand73.CommandText = "SELECT DeductionRuleID, Name, GUIDReference, IsActive, IsRequired, IsOverrideable" & _
        ", IsDeleted, FundID, DBCalculateType, DBOverageHandlingType, DBDeductionRuleType" & _
        ", DefaultComment, RuleAmount, RuleMinimum, IntervalLength, DBIntervalType, Prior" & _
        "ityIndex, FacilityID FROM DeductionRules"
        '
        'SqlInsertCommand73
        '
        Me.SqlInsertCommand73.CommandText = "INSERT INTO DeductionRules(Name, GUIDReference, IsActive, IsRequired, IsOverridea" & _
        "ble, IsDeleted, FundID, DBCalculateType, DBOverageHandlingType, DBDeductionRuleT" & _
        "ype, DefaultComment, RuleAmount, RuleMinimum, IntervalLength, DBIntervalType, Pr" & _
        "iorityIndex, FacilityID) VALUES (@Name, @GUIDReference, @IsActive, @IsRequired, " & _
        "@IsOverrideable, @IsDeleted, @FundID, @DBCalculateType, @DBOverageHandlingType, " & _
        "@DBDeductionRuleType, @DefaultComment, @RuleAmount, @RuleMinimum, @IntervalLengt" & _
        "h, @DBIntervalType, @PriorityIndex, @FacilityID); SELECT DeductionRuleID, Name, " & _
        "GUIDReference, IsActive, IsRequired, IsOverrideable, IsDeleted, FundID, DBCalcul" & _
        "ateType, DBOverageHandlingType, DBDeductionRuleType, DefaultComment, RuleAmount," & _
        " RuleMinimum, IntervalLength, DBIntervalType, PriorityIndex, FacilityID FROM Dedu" & _
        "ctionRules WHERE (DeductionRuleID = @@IDENTITY)"
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 100, "Name"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDReference", System.Data.SqlDbType.VarChar, 50, "GUIDReference"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsRequired", System.Data.SqlDbType.Bit, 1, "IsRequired"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsOverrideable", System.Data.SqlDbType.Bit, 1, "IsOverrideable"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsDeleted", System.Data.SqlDbType.Bit, 1, "IsDeleted"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FundID", System.Data.SqlDbType.Int, 4, "FundID"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBCalculateType", System.Data.SqlDbType.Int, 4, "DBCalculateType"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBOverageHandlingType", System.Data.SqlDbType.Int, 4, "DBOverageHandlingType"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBDeductionRuleType", System.Data.SqlDbType.Int, 4, "DBDeductionRuleType"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultComment", System.Data.SqlDbType.VarChar, 2000, "DefaultComment"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RuleAmount", System.Data.SqlDbType.Int, 4, "RuleAmount"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RuleMinimum", System.Data.SqlDbType.Int, 4, "RuleMinimum"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IntervalLength", System.Data.SqlDbType.Int, 4, "IntervalLength"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBIntervalType", System.Data.SqlDbType.Int, 4, "DBIntervalType"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PriorityIndex", System.Data.SqlDbType.Int, 4, "PriorityIndex"))
        Me.SqlInsertCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        '
        'SqlUpdateCommand72
        '
        Me.SqlUpdateCommand72.CommandText = "UPDATE DeductionRules SET Name = @Name, GUIDReference = @GUIDReference, IsActive " & _
        "= @IsActive, IsRequired = @IsRequired, IsOverrideable = @IsOverrideable, IsDelet" & _
        "ed = @IsDeleted, FundID = @FundID, DBCalculateType = @DBCalculateType, DBOverage" & _
        "HandlingType = @DBOverageHandlingType, DBDeductionRuleType = @DBDeductionRuleTyp" & _
        "e, DefaultComment = @DefaultComment, RuleAmount = @RuleAmount, RuleMinimum = @Ru" & _
        "leMinimum, IntervalLength = @IntervalLength, DBIntervalType = @DBIntervalType, P" & _
        "riorityIndex = @PriorityIndex, FacilityID = @FacilityID WHERE (DeductionRuleID =" & _
        " @Original_DeductionRuleID) AND (DBCalculateType = @Original_DBCalculateType) AN" & _
        "D (DBDeductionRuleType = @Original_DBDeductionRuleType) AND (DBIntervalType = @O" & _
        "riginal_DBIntervalType) AND (DBOverageHandlingType = @Original_DBOverageHandling" & _
        "Type) AND (DefaultComment = @Original_DefaultComment) AND (FacilityID = @Origina" & _
        "l_FacilityID) AND (FundID = @Original_FundID) AND (GUIDReference = @Original_GUI" & _
        "DReference) AND (IntervalLength = @Original_IntervalLength) AND (IsActive = @Ori" & _
        "ginal_IsActive) AND (IsDeleted = @Original_IsDeleted) AND (IsOverrideable = @Orig" & _
        "inal_IsOverrideable) AND (IsRequired = @Original_IsRequired) AND (Name = @Origin" & _
        "al_Name) AND (PriorityIndex = @Original_PriorityIndex OR @Original_PriorityIndex " & _
        "IS NULL AND PriorityIndex IS NULL) AND (RuleAmount = @Original_RuleAmount) AND (" & _
        "RuleMinimum = @Original_RuleMinimum); SELECT DeductionRuleID, Name, GUIDReferenc" & _
        "e, IsActive, IsRequired, IsOverrideable, IsDeleted, FundID, DBCalculateType, DBOv" & _
        "erageHandlingType, DBDeductionRuleType, DefaultComment, RuleAmount, RuleMinimum," & _
        " IntervalLength, DBIntervalType, PriorityIndex, FacilityID FROM DeductionRules W" & _
        "HERE (DeductionRuleID = @DeductionRuleID)"
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 100, "Name"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDReference", System.Data.SqlDbType.VarChar, 50, "GUIDReference"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsRequired", System.Data.SqlDbType.Bit, 1, "IsRequired"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsOverrideable", System.Data.SqlDbType.Bit, 1, "IsOverrideable"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsDeleted", System.Data.SqlDbType.Bit, 1, "IsDeleted"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FundID", System.Data.SqlDbType.Int, 4, "FundID"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBCalculateType", System.Data.SqlDbType.Int, 4, "DBCalculateType"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBOverageHandlingType", System.Data.SqlDbType.Int, 4, "DBOverageHandlingType"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBDeductionRuleType", System.Data.SqlDbType.Int, 4, "DBDeductionRuleType"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultComment", System.Data.SqlDbType.VarChar, 2000, "DefaultComment"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RuleAmount", System.Data.SqlDbType.Int, 4, "RuleAmount"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RuleMinimum", System.Data.SqlDbType.Int, 4, "RuleMinimum"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IntervalLength", System.Data.SqlDbType.Int, 4, "IntervalLength"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBIntervalType", System.Data.SqlDbType.Int, 4, "DBIntervalType"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PriorityIndex", System.Data.SqlDbType.Int, 4, "PriorityIndex"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DeductionRuleID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeductionRuleID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBCalculateType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBCalculateType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBDeductionRuleType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBDeductionRuleType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBIntervalType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBIntervalType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBOverageHandlingType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBOverageHandlingType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultComment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDReference", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDReference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IntervalLength", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IntervalLength", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsDeleted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsDeleted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsOverrideable", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOverrideable", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsRequired", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsRequired", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PriorityIndex", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PriorityIndex", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RuleAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RuleAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RuleMinimum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RuleMinimum", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DeductionRuleID", System.Data.SqlDbType.Int, 4, "DeductionRuleID"))
        '
        'SqlDeleteCommand72
        '
        Me.SqlDeleteCommand72.CommandText = "DELETE FROM DeductionRules WHERE (DeductionRuleID = @Original_DeductionRuleID) A" & _
        "ND (DBCalculateType = @Original_DBCalculateType) AND (DBDeductionRuleType = @Ori" & _
        "ginal_DBDeductionRuleType) AND (DBIntervalType = @Original_DBIntervalType) AND (" & _
        "DBOverageHandlingType = @Original_DBOverageHandlingType) AND (DefaultComment = @" & _
        "Original_DefaultComment) AND (FacilityID = @Original_FacilityID) AND (FundID = @" & _
        "Original_FundID) AND (GUIDReference = @Original_GUIDReference) AND (IntervalLeng" & _
        "th = @Original_IntervalLength) AND (IsActive = @Original_IsActive) AND (IsDeleted" & _
        " = @Original_IsDeleted) AND (IsOverrideable = @Original_IsOverrideable) AND (IsRe" & _
        "quired = @Original_IsRequired) AND (Name = @Original_Name) AND (PriorityIndex = @" & _
        "Original_PriorityIndex OR @Original_PriorityIndex IS NULL AND PriorityIndex IS NU" & _
        "LL) AND (RuleAmount = @Original_RuleAmount) AND (RuleMinimum = @Original_RuleMin" & _
        "imum)"
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DeductionRuleID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeductionRuleID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBCalculateType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBCalculateType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBDeductionRuleType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBDeductionRuleType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBIntervalType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBIntervalType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBOverageHandlingType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBOverageHandlingType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultComment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDReference", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDReference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IntervalLength", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IntervalLength", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsDeleted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsDeleted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsOverrideable", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOverrideable", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsRequired", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsRequired", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PriorityIndex", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PriorityIndex", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RuleAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RuleAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RuleMinimum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RuleMinimum", System.Data.DataRowVersion.Original, Nothing))
        '
        'daDeductionRules
        '
        Me.daDeductionRules.DeleteCommand = Me.SqlDeleteCommand72
        Me.daDeductionRules.InsertCommand = Me.SqlInsertCommand73
        Me.daDeductionRules.SelectCommand = Me.SqlSelectCommand73
        Me.daDeductionRules.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "DeductionRules", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("DeductionRuleID", "DeductionRuleID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("GUIDReference", "GUIDReference"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("IsRequired", "IsRequired"), New System.Data.Common.DataColumnMapping("IsOverrideable", "IsOverrideable"), New System.Data.Common.DataColumnMapping("IsDeleted", "IsDeleted"), New System.Data.Common.DataColumnMapping("FundID", "FundID"), New System.Data.Common.DataColumnMapping("DBCalculateType", "DBCalculateType"), New System.Data.Common.DataColumnMapping("DBOverageHandlingType", "DBOverageHandlingType"), New System.Data.Common.DataColumnMapping("DBDeductionRuleType", "DBDeductionRuleType"), New System.Data.Common.DataColumnMapping("DefaultComment", "DefaultComment"), New System.Data.Common.DataColumnMapping("RuleAmount", "RuleAmount"), New System.Data.Common.DataColumnMapping("RuleMinimum", "RuleMinimum"), New System.Data.Common.DataColumnMapping("IntervalLength", "IntervalLength"), New System.Data.Common.DataColumnMapping("DBIntervalType", "DBIntervalType"), New System.Data.Common.DataColumnMapping("PriorityIndex", "PriorityIndex"), New System.Data.Common.DataColumnMapping("FacilityID", "FacilityID")})})
        Me.daDeductionRules.UpdateCommand = Me.SqlUpdateCommand72
        '
        'daRegistry
        '
        Me.daRegistry.DeleteCommand = Me.OleDbDeleteCommand1
        Me.daRegistry.InsertCommand = Me.OleDbInsertCommand1
        Me.daRegistry.SelectCommand = Me.OleDbSelectCommand1
        Me.daRegistry.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Restrictions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("RestrictionID", "RestrictionID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("IsPretax", "IsPretax"), New System.Data.Common.DataColumnMapping("IsAutoRemove", "IsAutoRemove"), New System.Data.Common.DataColumnMapping("IsAutoAssign", "IsAutoAssign"), New System.Data.Common.DataColumnMapping("ManualAssignDays", "ManualAssignDays"), New System.Data.Common.DataColumnMapping("IsManualAssign", "IsManualAssign"), New System.Data.Common.DataColumnMapping("PeriodType", "PeriodType"), New System.Data.Common.DataColumnMapping("Comment", "Comment"), New System.Data.Common.DataColumnMapping("IsScanReject", "IsScanReject"), New System.Data.Common.DataColumnMapping("IsActiveMonday", "IsActiveMonday"), New System.Data.Common.DataColumnMapping("IsActiveTuesday", "IsActiveTuesday"), New System.Data.Common.DataColumnMapping("IsActiveWednesday", "IsActiveWednesday"), New System.Data.Common.DataColumnMapping("IsActiveThursday", "IsActiveThursday"), New System.Data.Common.DataColumnMapping("IsActiveFriday", "IsActiveFriday"), New System.Data.Common.DataColumnMapping("IsActiveSaturday", "IsActiveSaturday"), New System.Data.Common.DataColumnMapping("IsActiveSunday", "IsActiveSunday"), New System.Data.Common.DataColumnMapping("PriceListID", "PriceListID"), New System.Data.Common.DataColumnMapping("CustomerSiteID", "CustomerSiteID"), New System.Data.Common.DataColumnMapping("NoMoneyReceipts", "NoMoneyReceipts"), New System.Data.Common.DataColumnMapping("AutoPostMonday", "AutoPostMonday"), New System.Data.Common.DataColumnMapping("AutoPostTuesday", "AutoPostTuesday"), New System.Data.Common.DataColumnMapping("AutoPostWednesday", "AutoPostWednesday"), New System.Data.Common.DataColumnMapping("AutoPostThursday", "AutoPostThursday"), New System.Data.Common.DataColumnMapping("AutoPostFriday", "AutoPostFriday"), New System.Data.Common.DataColumnMapping("AutoPostSaturday", "AutoPostSaturday"), New System.Data.Common.DataColumnMapping("AutoPostSunday", "AutoPostSunday"), New System.Data.Common.DataColumnMapping("AutoPostEnabled", "AutoPostEnabled"), New System.Data.Common.DataColumnMapping("TransactionalRestriction", "TransactionalRestriction"), New System.Data.Common.DataColumnMapping("PrimaryBankAccount", "PrimaryBankAccount"), New System.Data.Common.DataColumnMapping("PrimarySavingsAccount", "PrimarySavingsAccount"), New System.Data.Common.DataColumnMapping("IsOverridable", "IsOverridable"), New System.Data.Common.DataColumnMapping("PostOnlyItemsWithin", "PostOnlyItemsWithin"), New System.Data.Common.DataColumnMapping("NoCommunication", "NoCommunication"), New System.Data.Common.DataColumnMapping("AutoBillingFundID", "AutoBillingFundID"), New System.Data.Common.DataColumnMapping("AutoBillingFundAmount", "AutoBillingFundAmount"), New System.Data.Common.DataColumnMapping("AutoBillingFundComment", "AutoBillingFundComment"), New System.Data.Common.DataColumnMapping("AutoBillingFundFrequency", "AutoBillingFundFrequency"), New System.Data.Common.DataColumnMapping("NoWebOrders", "NoWebOrders")})})
        Me.daRegistry.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM Restrictions WHERE (RestrictionID = ?) AND (AutoBillingFundAmount = ?" & _
        ") AND (AutoBillingFundComment = ?) AND (AutoBillingFundFrequency = ?) AND (AutoB" & _
        "illingFundID = ?) AND (AutoPostEnabled = ?) AND (AutoPostFriday = ?) AND (AutoPo" & _
        "stMonday = ?) AND (AutoPostSaturday = ?) AND (AutoPostSunday = ?) AND (AutoPostT" & _
        "hursday = ?) AND (AutoPostTuesday = ?) AND (AutoPostWednesday = ?) AND (Comment " & _
        "= ?) AND (CustomerSiteID = ?) AND (IsActive = ?) AND (IsActiveFriday = ?) AND (I" & _
        "sActiveMonday = ?) AND (IsActiveSaturday = ?) AND (IsActiveSunday = ?) AND (IsAc" & _
        "tiveThursday = ?) AND (IsActiveTuesday = ?) AND (IsActiveWednesday = ?) AND (IsA" & _
        "utoAssign = ?) AND (IsAutoRemove = ?) AND (IsManualAssign = ?) AND (IsOverridabl" & _
        "e = ?) AND (IsPretax = ?) AND (IsScanReject = ?) AND (ManualAssignDays = ?) AND " & _
        "(Name = ?) AND (NoCommunication = ?) AND (NoMoneyReceipts = ?) AND (NoWebOrders " & _
        "= ?) AND (PeriodType = ?) AND (PostOnlyItemsWithin = ?) AND (PriceListID = ?) AN" & _
        "D (PrimaryBankAccount = ?) AND (PrimarySavingsAccount = ?) AND (TransactionalRes" & _
        "triction = ?)"
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_RestrictionID", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoBillingFundAmount", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoBillingFundComment", System.Data.OleDb.OleDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundComment", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoBillingFundFrequency", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundFrequency", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoBillingFundID", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostEnabled", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostEnabled", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostFriday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostFriday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostMonday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostMonday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostSaturday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostSaturday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostSunday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostSunday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostThursday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostThursday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostTuesday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostTuesday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostWednesday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostWednesday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Comment", System.Data.OleDb.OleDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CustomerSiteID", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActive", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveFriday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveFriday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveMonday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveMonday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveSaturday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveSaturday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveSunday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveSunday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveThursday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveThursday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveTuesday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveTuesday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveWednesday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveWednesday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsAutoAssign", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoAssign", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsAutoRemove", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoRemove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsManualAssign", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsManualAssign", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsOverridable", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOverridable", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsPretax", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPretax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsScanReject", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsScanReject", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ManualAssignDays", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ManualAssignDays", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name", System.Data.OleDb.OleDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NoCommunication", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoCommunication", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NoMoneyReceipts", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoMoneyReceipts", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NoWebOrders", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoWebOrders", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PeriodType", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PeriodType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PostOnlyItemsWithin", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PostOnlyItemsWithin", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PriceListID", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PriceListID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PrimaryBankAccount", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrimaryBankAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PrimarySavingsAccount", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrimarySavingsAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TransactionalRestriction", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionalRestriction", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO Restrictions(Name, IsActive, IsPretax, IsAutoRemove, IsAutoAssign, Ma" & _
        "nualAssignDays, IsManualAssign, PeriodType, Comment, IsScanReject, IsActiveMonda" & _
        "y, IsActiveTuesday, IsActiveWednesday, IsActiveThursday, IsActiveFriday, IsActive" & _
        "Saturday, IsActiveSunday, PriceListID, CustomerSiteID, NoMoneyReceipts, AutoPost" & _
        "Monday, AutoPostTuesday, AutoPostWednesday, AutoPostThursday, AutoPostFriday, Aut" & _
        "oPostSaturday, AutoPostSunday, AutoPostEnabled, TransactionalRestriction, Primary" & _
        "BankAccount, PrimarySavingsAccount, IsOverridable, PostOnlyItemsWithin, NoCommuni" & _
        "cation, AutoBillingFundID, AutoBillingFundAmount, AutoBillingFundComment, AutoBil" & _
        "lingFundFrequency, NoWebOrders) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?," & _
        " ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?); SELECT" & _
        " RestrictionID, Name, IsActive, IsPretax, IsAutoRemove, IsAutoAssign, ManualAssig" & _
        "nDays, IsManualAssign, PeriodType, Comment, IsScanReject, IsActiveMonday, IsActiv" & _
        "eTuesday, IsActiveWednesday, IsActiveThursday, IsActiveFriday, IsActiveSaturday, " & _
        "IsActiveSunday, PriceListID, CustomerSiteID, NoMoneyReceipts, AutoPostMonday, Aut" & _
        "oPostTuesday, AutoPostWednesday, AutoPostThursday, AutoPostFriday, AutoPostSaturd" & _
        "ay, AutoPostSunday, AutoPostEnabled, TransactionalRestriction, PrimaryBankAccount" & _
        ", PrimarySavingsAccount, IsOverridable, PostOnlyItemsWithin, NoCommunication, Aut" & _
        "oBillingFundID, AutoBillingFundAmount, AutoBillingFundComment, AutoBillingFundFre" & _
        "quency, NoWebOrders FROM Restrictions WHERE (RestrictionID = @@IDENTITY)"
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Name", System.Data.OleDb.OleDbType.VarChar, 50, "Name"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActive", System.Data.OleDb.OleDbType.Boolean, 1, "IsActive"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsPretax", System.Data.OleDb.OleDbType.Boolean, 1, "IsPretax"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsAutoRemove", System.Data.OleDb.OleDbType.Boolean, 1, "IsAutoRemove"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsAutoAssign", System.Data.OleDb.OleDbType.Boolean, 1, "IsAutoAssign"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ManualAssignDays", System.Data.OleDb.OleDbType.Integer, 4, "ManualAssignDays"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsManualAssign", System.Data.OleDb.OleDbType.Boolean, 1, "IsManualAssign"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PeriodType", System.Data.OleDb.OleDbType.Integer, 4, "PeriodType"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Comment", System.Data.OleDb.OleDbType.VarChar, 2000, "Comment"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsScanReject", System.Data.OleDb.OleDbType.Boolean, 1, "IsScanReject"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveMonday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveMonday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveTuesday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveTuesday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveWednesday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveWednesday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveThursday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveThursday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveFriday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveFriday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveSaturday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveSaturday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveSunday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveSunday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PriceListID", System.Data.OleDb.OleDbType.Integer, 4, "PriceListID"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerSiteID", System.Data.OleDb.OleDbType.Integer, 4, "CustomerSiteID"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NoMoneyReceipts", System.Data.OleDb.OleDbType.Boolean, 1, "NoMoneyReceipts"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostMonday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostMonday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostTuesday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostTuesday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostWednesday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostWednesday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostThursday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostThursday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostFriday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostFriday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostSaturday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostSaturday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostSunday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostSunday"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostEnabled", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostEnabled"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TransactionalRestriction", System.Data.OleDb.OleDbType.Boolean, 1, "TransactionalRestriction"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PrimaryBankAccount", System.Data.OleDb.OleDbType.Integer, 4, "PrimaryBankAccount"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PrimarySavingsAccount", System.Data.OleDb.OleDbType.Integer, 4, "PrimarySavingsAccount"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsOverridable", System.Data.OleDb.OleDbType.Boolean, 1, "IsOverridable"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PostOnlyItemsWithin", System.Data.OleDb.OleDbType.Boolean, 1, "PostOnlyItemsWithin"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NoCommunication", System.Data.OleDb.OleDbType.Boolean, 1, "NoCommunication"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoBillingFundID", System.Data.OleDb.OleDbType.Integer, 4, "AutoBillingFundID"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoBillingFundAmount", System.Data.OleDb.OleDbType.Integer, 4, "AutoBillingFundAmount"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoBillingFundComment", System.Data.OleDb.OleDbType.VarChar, 100, "AutoBillingFundComment"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoBillingFundFrequency", System.Data.OleDb.OleDbType.Integer, 4, "AutoBillingFundFrequency"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NoWebOrders", System.Data.OleDb.OleDbType.Boolean, 1, "NoWebOrders"))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT RestrictionID, Name, IsActive, IsPretax, IsAutoRemove, IsAutoAssign, Manua" & _
        "lAssignDays, IsManualAssign, PeriodType, Comment, IsScanReject, IsActiveMonday, " & _
        "IsActiveTuesday, IsActiveWednesday, IsActiveThursday, IsActiveFriday, IsActiveSat" & _
        "urday, IsActiveSunday, PriceListID, CustomerSiteID, NoMoneyReceipts, AutoPostMond" & _
        "ay, AutoPostTuesday, AutoPostWednesday, AutoPostThursday, AutoPostFriday, AutoPos" & _
        "tSaturday, AutoPostSunday, AutoPostEnabled, TransactionalRestriction, PrimaryBank" & _
        "Account, PrimarySavingsAccount, IsOverridable, PostOnlyItemsWithin, NoCommunicati" & _
        "on, AutoBillingFundID, AutoBillingFundAmount, AutoBillingFundComment, AutoBilling" & _
        "FundFrequency, NoWebOrders FROM Restrictions"
    End Sub

#End Region

End Class
