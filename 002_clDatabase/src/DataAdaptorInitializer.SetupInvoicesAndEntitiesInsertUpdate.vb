Option Strict Off
Option Explicit On

Partial Public Class DataAdaptorInitializer
	Inherits System.ComponentModel.Component

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart13()
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CommissionPercent", System.Data.SqlDbType.Int, 4, "CommissionPercent"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount2", System.Data.SqlDbType.Int, 4, "TaxAmount2"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount3", System.Data.SqlDbType.Int, 4, "TaxAmount3"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount4", System.Data.SqlDbType.Int, 4, "TaxAmount4"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionID", System.Data.SqlDbType.Int, 4, "RestrictionID"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsCollect", System.Data.SqlDbType.Bit, 1, "IsCollect"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUID", System.Data.SqlDbType.VarChar, 36, "GUID"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PostingID", System.Data.SqlDbType.Int, 4, "PostingID"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CommissionPercent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommissionPercent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateFinalized", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateFinalized", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePaid", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsCollect", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsCollect", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsCredit", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsCredit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsFinalized", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsFinalized", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsHandheld", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsHandheld", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsIndigent", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsIndigent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsOnsite", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOnsite", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPaid", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PostingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PostingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Reference", System.Data.SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SaleEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SaleEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SubTotalAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubTotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount3", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount4", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TotalAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InvoiceID", System.Data.SqlDbType.Int, 4, "InvoiceID"))
        '
        'SqlDeleteCommand32
        '
        Me.SqlDeleteCommand32.CommandText = "DELETE FROM Invoices WHERE (InvoiceID = @Original_InvoiceID) AND (BankAccountID " & _
        "= @Original_BankAccountID) AND (CheckID = @Original_CheckID) AND (Comment = @Ori" & _
        "ginal_Comment) AND (CommissionPercent = @Original_CommissionPercent) AND (Custome" & _
        "rSiteID = @Original_CustomerSiteID) AND (DateFinalized = @Original_DateFinalized)" & _
        " AND (DatePaid = @Original_DatePaid) AND (GUID = @Original_GUID) AND (IsCollect =" & _
        " @Original_IsCollect) AND (IsCredit = @Original_IsCredit) AND (IsFinalized = @Ori" & _
        "ginal_IsFinalized) AND (IsHandheld = @Original_IsHandheld) AND (IsIndigent = @Ori" & _
        "ginal_IsIndigent) AND (IsOnsite = @Original_IsOnsite) AND (IsPaid = @Original_IsP" & _
        "aid) AND (PostingID = @Original_PostingID) AND (Reference = @Original_Reference) " & _
        "AND (RestrictionID = @Original_RestrictionID) AND (SaleEntityID = @Original_SaleE" & _
        "ntityID) AND (SubTotalAmount = @Original_SubTotalAmount) AND (TaxAmount = @Origin" & _
        "al_TaxAmount) AND (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Origina" & _
        "l_TaxAmount3) AND (TaxAmount4 = @Original_TaxAmount4) AND (TotalAmount = @Origina" & _
        "l_TotalAmount)"
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CommissionPercent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommissionPercent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateFinalized", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateFinalized", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePaid", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsCollect", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsCollect", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsCredit", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsCredit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsFinalized", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsFinalized", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsHandheld", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsHandheld", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsIndigent", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsIndigent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsOnsite", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOnsite", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPaid", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PostingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PostingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Reference", System.Data.SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Reference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SaleEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SaleEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SubTotalAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubTotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount3", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount4", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TotalAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalAmount", System.Data.DataRowVersion.Original, Nothing))
        '
        'daInvoices
        '
        Me.daInvoices.DeleteCommand = Me.SqlDeleteCommand32
        Me.daInvoices.InsertCommand = Me.SqlInsertCommand32
        Me.daInvoices.SelectCommand = Me.SqlSelectCommand32
        Me.daInvoices.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Invoices", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("InvoiceID", "InvoiceID"), New System.Data.Common.DataColumnMapping("SaleEntityID", "SaleEntityID"), New System.Data.Common.DataColumnMapping("DateFinalized", "DateFinalized"), New System.Data.Common.DataColumnMapping("IsFinalized", "IsFinalized"), New System.Data.Common.DataColumnMapping("SubTotalAmount", "SubTotalAmount"), New System.Data.Common.DataColumnMapping("TaxAmount", "TaxAmount"), New System.Data.Common.DataColumnMapping("TotalAmount", "TotalAmount"), New System.Data.Common.DataColumnMapping("Reference", "Reference"), New System.Data.Common.DataColumnMapping("CheckID", "CheckID"), New System.Data.Common.DataColumnMapping("IsPaid", "IsPaid"), New System.Data.Common.DataColumnMapping("DatePaid", "DatePaid"), New System.Data.Common.DataColumnMapping("Comment", "Comment"), New System.Data.Common.DataColumnMapping("IsCredit", "IsCredit"), New System.Data.Common.DataColumnMapping("IsOnsite", "IsOnsite"), New System.Data.Common.DataColumnMapping("IsIndigent", "IsIndigent"), New System.Data.Common.DataColumnMapping("IsHandheld", "IsHandheld"), New System.Data.Common.DataColumnMapping("BankAccountID", "BankAccountID"), New System.Data.Common.DataColumnMapping("CustomerSiteID", "CustomerSiteID"), New System.Data.Common.DataColumnMapping("CommissionPercent", "CommissionPercent"), New System.Data.Common.DataColumnMapping("TaxAmount2", "TaxAmount2"), New System.Data.Common.DataColumnMapping("TaxAmount3", "TaxAmount3"), New System.Data.Common.DataColumnMapping("TaxAmount4", "TaxAmount4"), New System.Data.Common.DataColumnMapping("RestrictionID", "RestrictionID"), New System.Data.Common.DataColumnMapping("IsCollect", "IsCollect"), New System.Data.Common.DataColumnMapping("GUID", "GUID"), New System.Data.Common.DataColumnMapping("PostingID", "PostingID")})})
        Me.daInvoices.UpdateCommand = Me.SqlUpdateCommand32
        '
        'SqlSelectCommand66
        '
        Me.SqlSelectCommand66.CommandText = "SELECT EntityID, Name, SSN, SSNString, BookingID, IsActive, DateOpened, DateClose" & _
        "d, Comment, FirstName, MiddleName, LastName, SurName, Location1, Location2, Locat" & _
        "ion3, Location4, Race, Birthday, Gender, SoundexLastName, EntityGroup, LedgerRef" & _
        "erence, CheckPayTo, CollectPercent, CollectPriority, CashOnlySales, PrivilegeLeve" & _
        "l, EthnicCode, DetailID, SavingsEnabled, PerDiemCustomerID, BookInDate, PIN, SSNP" & _
        "refix, CollectSalesTax, SalesTaxPercent, SalesTaxInPrice, CollectPercentInit, Mer" & _
        "geEntityID, IsBondFund, DebtWriteOffDays, TaxCollectionFundID, BankAccountID, Min" & _
        "DiscretionaryBalance, AllowedUserID, SocialSecurityID, DOCNumber, DriversLicense," & _
        " IndividualBondSweepChecks, EntitySubGroup, PhotoFile, AllowNegativeBalance, Mini" & _
        "mumShippingBalance, InventoryID, CustomerID, PayrollCollectionPercent, PrimarySav" & _
        "ingsBankAccountID, IgnoreCheckDisbNSF, FederalID, ScheduledReleaseDate, HeldForAg" & _
        "ency, EntityVersion, InitCollectAvgDays, AvgBalancePayrollCollection, AutoTransWr" & _
        "iteOffDebt, GUIDRef, ReleaseDisposition, PhoneOrderID, AllowMedSavingsBillCollect" & _
        ", OPUSID, CollectOnlyWhileClosed, AllowNegativeCashDisbursements, OldDebtWriteOff" & _
        "Enabled, Tax2CollectionFundID, Tax3CollectionFundID, Tax4CollectionFundID, IsLANDAVELA" & _
        "ctive, WriteOffReleaseDebt, AssignedUserID, Jurisdiction, EMType, District, Billi" & _
        "ngCode, CollectInitialPercentBill, CollectOnRelease, CollectionAmountThreshold FR" & _
        "OM Entities"
        '
        'SqlInsertCommand66
        '
        Me.SqlInsertCommand66.CommandText = "INSERT INTO Entities (Name, SSN, SSNString, BookingID, IsActive, DateOpened, Date" & _
        "Closed, Comment, FirstName, MiddleName, LastName, SurName, Location1, Location2, " & _
        "Location3, Location4, Race, Birthday, Gender, SoundexLastName, EntityGroup, Ledge" & _
        "rReference, CheckPayTo, CollectPercent, CollectPriority, CashOnlySales, Privilege" & _
        "Level, EthnicCode, DetailID, SavingsEnabled, PerDiemCustomerID, BookInDate, PIN, " & _
        "SSNPrefix, CollectSalesTax, SalesTaxPercent, SalesTaxInPrice, CollectPercentInit," & _
        " MergeEntityID, IsBondFund, DebtWriteOffDays, TaxCollectionFundID, BankAccountID," & _
        " MinDiscretionaryBalance, AllowedUserID, SocialSecurityID, DOCNumber, DriversLice" & _
        "nse, IndividualBondSweepChecks, EntitySubGroup, PhotoFile, AllowNegativeBalance, " & _
        "MinimumShippingBalance, InventoryID, CustomerID, PayrollCollectionPercent, Primar" & _
        "ySavingsBankAccountID, IgnoreCheckDisbNSF, FederalID, ScheduledReleaseDate, HeldF" & _
        "orAgency, InitCollectAvgDays, AvgBalancePayrollCollection, AutoTransWriteOffDebt," & _
        " GUIDRef, ReleaseDisposition, PhoneOrderID, AllowMedSavingsBillCollect, OPUSID, C" & _
        "ollectOnlyWhileClosed, AllowNegativeCashDisbursements, OldDebtWriteOffEnabled, Ta" & _
        "x2CollectionFundID, Tax3CollectionFundID, Tax4CollectionFundID, IsLANDAVELActive, Writ" & _
        "eOffReleaseDebt, AssignedUserID, Jurisdiction, EMType, District, BillingCode, Col" & _
        "lectInitialPercentBill, CollectOnRelease, CollectionAmountThreshold) VALUES (@Nam" & _
        "e, @SSN, @SSNString, @BookingID, @IsActive, @DateOpened, @DateClosed, @Comment, " & _
        "@FirstName, @MiddleName, @LastName, @SurName, @Location1, @Location2, @Location3" & _
        ", @Location4, @Race, @Birthday, @Gender, @SoundexLastName, @EntityGroup, @LedgerR" & _
        "eference, @CheckPayTo, @CollectPercent, @CollectPriority, @CashOnlySales, @Privil" & _
        "egeLevel, @EthnicCode, @DetailID, @SavingsEnabled, @PerDiemCustomerID, @BookInDat" & _
        "e, @PIN, @SSNPrefix, @CollectSalesTax, @SalesTaxPercent, @SalesTaxInPrice, @Colle" & _
        "ctPercentInit, @MergeEntityID, @IsBondFund, @DebtWriteOffDays, @TaxCollectionFund" & _
        "ID, @BankAccountID, @MinDiscretionaryBalance, @AllowedUserID, @SocialSecurityID, " & _
        "@DOCNumber, @DriversLicense, @IndividualBondSweepChecks, @EntitySubGroup, @PhotoFi" & _
        "le, @AllowNegativeBalance, @MinimumShippingBalance, @InventoryID, @CustomerID, @P" & _
        "ayrollCollectionPercent, @PrimarySavingsBankAccountID, @IgnoreCheckDisbNSF, @Fede" & _
        "ralID, @ScheduledReleaseDate, @HeldForAgency, @InitCollectAvgDays, @AvgBalancePay" & _
        "rollCollection, @AutoTransWriteOffDebt, @GUIDRef, @ReleaseDisposition, @PhoneOrder" & _
        "ID, @AllowMedSavingsBillCollect, @OPUSID, @CollectOnlyWhileClosed, @AllowNegativeC" & _
        "ashDisbursements, @OldDebtWriteOffEnabled, @Tax2CollectionFundID, @Tax3Collection" & _
        "FundID, @Tax4CollectionFundID, @IsLANDAVELActive, @WriteOffReleaseDebt, @AssignedUserI" & _
        "D, @Jurisdiction, @EMType, @District, @BillingCode, @CollectInitialPercentBill, @" & _
        "CollectOnRelease, @CollectionAmountThreshold); SELECT EntityID, Name, SSN, SSNStr" & _
        "ing, BookingID, IsActive, DateOpened, DateClosed, Comment, FirstName, MiddleName," & _
        " LastName, SurName, Location1, Location2, Location3, Location4, Race, Birthday, G" & _
        "ender, SoundexLastName, EntityGroup, LedgerReference, CheckPayTo, CollectPercent," & _
        " CollectPriority, CashOnlySales, PrivilegeLevel, EthnicCode, DetailID, SavingsEna" & _
        "bled, PerDiemCustomerID, BookInDate, PIN, SSNPrefix, CollectSalesTax, SalesTaxPer" & _
        "cent, SalesTaxInPrice, CollectPercentInit, MergeEntityID, IsBondFund, DebtWriteOf" & _
        "fDays, TaxCollectionFundID, BankAccountID, MinDiscretionaryBalance, AllowedUserID" & _
        ", SocialSecurityID, DOCNumber, DriversLicense, IndividualBondSweepChecks, EntityS" & _
        "ubGroup, PhotoFile, AllowNegativeBalance, MinimumShippingBalance, InventoryID, Cu" & _
        "stomerID, PayrollCollectionPercent, PrimarySavingsBankAccountID, IgnoreCheckDisbN" & _
        "SF, FederalID, ScheduledReleaseDate, HeldForAgency, EntityVersion, InitCollectAvg" & _
        "Days, AvgBalancePayrollCollection, AutoTransWriteOffDebt, GUIDRef, ReleaseDisposi" & _
        "tion, PhoneOrderID, AllowMedSavingsBillCollect, OPUSID, CollectOnlyWhileClosed, A" & _
        "llowNegativeCashDisbursements, OldDebtWriteOffEnabled, Tax2CollectionFundID, Tax3" & _
        "CollectionFundID, Tax4CollectionFundID, IsLANDAVELActive, WriteOffReleaseDebt, Assigne" & _
        "dUserID, Jurisdiction, EMType, District, BillingCode, CollectInitialPercentBill, " & _
        "CollectOnRelease, CollectionAmountThreshold FROM Entities WHERE (EntityID = @@IDE" & _
        "NTITY)"
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSN", System.Data.SqlDbType.BigInt, 8, "SSN"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSNString", System.Data.SqlDbType.VarChar, 32, "SSNString"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BookingID", System.Data.SqlDbType.VarChar, 20, "BookingID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateOpened", System.Data.SqlDbType.DateTime, 8, "DateOpened"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateClosed", System.Data.SqlDbType.DateTime, 8, "DateClosed"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 8000, "Comment"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FirstName", System.Data.SqlDbType.VarChar, 50, "FirstName"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MiddleName", System.Data.SqlDbType.VarChar, 50, "MiddleName"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastName", System.Data.SqlDbType.VarChar, 50, "LastName"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SurName", System.Data.SqlDbType.VarChar, 50, "SurName"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location1", System.Data.SqlDbType.VarChar, 100, "Location1"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location2", System.Data.SqlDbType.VarChar, 100, "Location2"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location3", System.Data.SqlDbType.VarChar, 100, "Location3"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location4", System.Data.SqlDbType.VarChar, 100, "Location4"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Race", System.Data.SqlDbType.VarChar, 20, "Race"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Birthday", System.Data.SqlDbType.DateTime, 8, "Birthday"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Gender", System.Data.SqlDbType.VarChar, 1, "Gender"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SoundexLastName", System.Data.SqlDbType.VarChar, 10, "SoundexLastName"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityGroup", System.Data.SqlDbType.Int, 4, "EntityGroup"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LedgerReference", System.Data.SqlDbType.Int, 4, "LedgerReference"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckPayTo", System.Data.SqlDbType.VarChar, 50, "CheckPayTo"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPercent", System.Data.SqlDbType.Int, 4, "CollectPercent"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPriority", System.Data.SqlDbType.Int, 4, "CollectPriority"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CashOnlySales", System.Data.SqlDbType.Bit, 1, "CashOnlySales"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrivilegeLevel", System.Data.SqlDbType.Int, 4, "PrivilegeLevel"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EthnicCode", System.Data.SqlDbType.Int, 4, "EthnicCode"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DetailID", System.Data.SqlDbType.Int, 4, "DetailID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SavingsEnabled", System.Data.SqlDbType.Bit, 1, "SavingsEnabled"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PerDiemCustomerID", System.Data.SqlDbType.Int, 4, "PerDiemCustomerID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BookInDate", System.Data.SqlDbType.DateTime, 8, "BookInDate"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PIN", System.Data.SqlDbType.Int, 4, "PIN"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSNPrefix", System.Data.SqlDbType.VarChar, 20, "SSNPrefix"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectSalesTax", System.Data.SqlDbType.Bit, 1, "CollectSalesTax"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SalesTaxPercent", System.Data.SqlDbType.Int, 4, "SalesTaxPercent"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SalesTaxInPrice", System.Data.SqlDbType.Bit, 1, "SalesTaxInPrice"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPercentInit", System.Data.SqlDbType.Int, 4, "CollectPercentInit"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MergeEntityID", System.Data.SqlDbType.Int, 4, "MergeEntityID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsBondFund", System.Data.SqlDbType.Bit, 1, "IsBondFund"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DebtWriteOffDays", System.Data.SqlDbType.Int, 4, "DebtWriteOffDays"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxCollectionFundID", System.Data.SqlDbType.Int, 4, "TaxCollectionFundID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.Int, 4, "BankAccountID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinDiscretionaryBalance", System.Data.SqlDbType.Int, 4, "MinDiscretionaryBalance"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowedUserID", System.Data.SqlDbType.Int, 4, "AllowedUserID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SocialSecurityID", System.Data.SqlDbType.VarChar, 20, "SocialSecurityID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DOCNumber", System.Data.SqlDbType.VarChar, 25, "DOCNumber"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DriversLicense", System.Data.SqlDbType.VarChar, 25, "DriversLicense"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IndividualBondSweepChecks", System.Data.SqlDbType.Bit, 1, "IndividualBondSweepChecks"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntitySubGroup", System.Data.SqlDbType.Int, 4, "EntitySubGroup"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PhotoFile", System.Data.SqlDbType.VarChar, 255, "PhotoFile"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowNegativeBalance", System.Data.SqlDbType.Bit, 1, "AllowNegativeBalance"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinimumShippingBalance", System.Data.SqlDbType.Int, 4, "MinimumShippingBalance"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InventoryID", System.Data.SqlDbType.Int, 4, "InventoryID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerID", System.Data.SqlDbType.Int, 4, "CustomerID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollCollectionPercent", System.Data.SqlDbType.Int, 4, "PayrollCollectionPercent"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrimarySavingsBankAccountID", System.Data.SqlDbType.Int, 4, "PrimarySavingsBankAccountID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IgnoreCheckDisbNSF", System.Data.SqlDbType.Bit, 1, "IgnoreCheckDisbNSF"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FederalID", System.Data.SqlDbType.VarChar, 30, "FederalID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ScheduledReleaseDate", System.Data.SqlDbType.DateTime, 8, "ScheduledReleaseDate"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HeldForAgency", System.Data.SqlDbType.VarChar, 500, "HeldForAgency"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InitCollectAvgDays", System.Data.SqlDbType.Int, 4, "InitCollectAvgDays"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AvgBalancePayrollCollection", System.Data.SqlDbType.Int, 4, "AvgBalancePayrollCollection"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoTransWriteOffDebt", System.Data.SqlDbType.Bit, 1, "AutoTransWriteOffDebt"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRef", System.Data.SqlDbType.UniqueIdentifier, 16, "GUIDRef"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReleaseDisposition", System.Data.SqlDbType.VarChar, 100, "ReleaseDisposition"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PhoneOrderID", System.Data.SqlDbType.VarChar, 20, "PhoneOrderID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowMedSavingsBillCollect", System.Data.SqlDbType.Bit, 1, "AllowMedSavingsBillCollect"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OPUSID", System.Data.SqlDbType.VarChar, 20, "OPUSID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectOnlyWhileClosed", System.Data.SqlDbType.Bit, 1, "CollectOnlyWhileClosed"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowNegativeCashDisbursements", System.Data.SqlDbType.Bit, 1, "AllowNegativeCashDisbursements"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OldDebtWriteOffEnabled", System.Data.SqlDbType.Bit, 1, "OldDebtWriteOffEnabled"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Tax2CollectionFundID", System.Data.SqlDbType.Int, 4, "Tax2CollectionFundID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Tax3CollectionFundID", System.Data.SqlDbType.Int, 4, "Tax3CollectionFundID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Tax4CollectionFundID", System.Data.SqlDbType.Int, 4, "Tax4CollectionFundID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsLANDAVELActive", System.Data.SqlDbType.Bit, 1, "IsLANDAVELActive"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WriteOffReleaseDebt", System.Data.SqlDbType.Bit, 1, "WriteOffReleaseDebt"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AssignedUserID", System.Data.SqlDbType.Int, 4, "AssignedUserID"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Jurisdiction", System.Data.SqlDbType.VarChar, 100, "Jurisdiction"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EMType", System.Data.SqlDbType.VarChar, 100, "EMType"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@District", System.Data.SqlDbType.VarChar, 100, "District"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BillingCode", System.Data.SqlDbType.VarChar, 30, "BillingCode"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectInitialPercentBill", System.Data.SqlDbType.Bit, 1, "CollectInitialPercentBill"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectOnRelease", System.Data.SqlDbType.Bit, 1, "CollectOnRelease"))
        Me.SqlInsertCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectionAmountThreshold", System.Data.SqlDbType.Int, 4, "CollectionAmountThreshold"))
        '
        'SqlUpdateCommand65
        '
        Me.SqlUpdateCommand65.CommandText = "UPDATE Entities SET Name = @Name, SSN = @SSN, SSNString = @SSNString, BookingID = " & _
        "@BookingID, IsActive = @IsActive, DateOpened = @DateOpened, DateClosed = @DateClo" & _
        "sed, Comment = @Comment, FirstName = @FirstName, MiddleName = @MiddleName, LastNa" & _
        "me = @LastName, SurName = @SurName, Location1 = @Location1, Location2 = @Location" & _
        "2, Location3 = @Location3, Location4 = @Location4, Race = @Race, Birthday = @Birt" & _
        "hday, Gender = @Gender, SoundexLastName = @SoundexLastName, EntityGroup = @Entity" & _
        "Group, LedgerReference = @LedgerReference, CheckPayTo = @CheckPayTo, CollectPerce" & _
        "nt = @CollectPercent, CollectPriority = @CollectPriority, CashOnlySales = @CashOn" & _
        "lySales, PrivilegeLevel = @PrivilegeLevel, EthnicCode = @EthnicCode, DetailID = @" & _
        "DetailID, SavingsEnabled = @SavingsEnabled, PerDiemCustomerID = @PerDiemCustomerI" & _
        "D, BookInDate = @BookInDate, PIN = @PIN, SSNPrefix = @SSNPrefix, CollectSalesTax " & _
        "= @CollectSalesTax, SalesTaxPercent = @SalesTaxPercent, SalesTaxInPrice = @SalesT" & _
        "axInPrice, CollectPercentInit = @CollectPercentInit, MergeEntityID = @MergeEntity" & _
        "ID, IsBondFund = @IsBondFund, DebtWriteOffDays = @DebtWriteOffDays, TaxCollection" & _
        "FundID = @TaxCollectionFundID, BankAccountID = @BankAccountID, MinDiscretionaryBa" & _
        "lance = @MinDiscretionaryBalance, AllowedUserID = @AllowedUserID, SocialSecurityI" & _
        "D = @SocialSecurityID, DOCNumber = @DOCNumber, DriversLicense = @DriversLicense, " & _
        "IndividualBondSweepChecks = @IndividualBondSweepChecks, EntitySubGroup = @EntitySu" & _
        "bGroup, PhotoFile = @PhotoFile, AllowNegativeBalance = @AllowNegativeBalance, Min" & _
        "imumShippingBalance = @MinimumShippingBalance, InventoryID = @InventoryID, Custome" & _
        "rID = @CustomerID, PayrollCollectionPercent = @PayrollCollectionPercent, PrimarySa" & _
        "vingsBankAccountID = @PrimarySavingsBankAccountID, IgnoreCheckDisbNSF = @IgnoreChe" & _
        "ckDisbNSF, FederalID = @FederalID, ScheduledReleaseDate = @ScheduledReleaseDate, H" & _
        "eldForAgency = @HeldForAgency, InitCollectAvgDays = @InitCollectAvgDays, AvgBalanc" & _
        "ePayrollCollection = @AvgBalancePayrollCollection, AutoTransWriteOffDebt = @AutoTr" & _
        "ansWriteOffDebt, GUIDRef = @GUIDRef, ReleaseDisposition = @ReleaseDisposition, Pho" & _
        "neOrderID = @PhoneOrderID, AllowMedSavingsBillCollect = @AllowMedSavingsBillColle" & _
        "ct, OPUSID = @OPUSID, CollectOnlyWhileClosed = @CollectOnlyWhileClosed, AllowNegat" & _
        "iveCashDisbursements = @AllowNegativeCashDisbursements, OldDebtWriteOffEnabled = @" & _
        "OldDebtWriteOffEnabled, Tax2CollectionFundID = @Tax2CollectionFundID, Tax3Collect" & _
        "ionFundID = @Tax3CollectionFundID, Tax4CollectionFundID = @Tax4CollectionFundID, " & _
        "IsLANDAVELActive = @IsLANDAVELActive, WriteOffReleaseDebt = @WriteOffReleaseDebt, AssignedU" & _
        "serID = @AssignedUserID, Jurisdiction = @Jurisdiction, EMType = @EMType, District" & _
        " = @District, BillingCode = @BillingCode, CollectInitialPercentBill = @CollectInit" & _
        "ialPercentBill, CollectOnRelease = @CollectOnRelease, CollectionAmountThreshold = " & _
        "@CollectionAmountThreshold WHERE (EntityID = @Original_EntityID) AND (AllowMedSav" & _
        "ingsBillCollect = @Original_AllowMedSavingsBillCollect) AND (AllowNegativeBalance" & _
        " = @Original_AllowNegativeBalance) AND (AllowNegativeCashDisbursements = @Origina" & _
        "l_AllowNegativeCashDisbursements) AND (AllowedUserID = @Original_AllowedUserID) A" & _
        "ND (AssignedUserID = @Original_AssignedUserID) AND (AutoTransWriteOffDebt = @Orig" & _
        "inal_AutoTransWriteOffDebt) AND (AvgBalancePayrollCollection = @Original_AvgBalan" & _
        "cePayrollCollection) AND (BankAccountID = @Original_BankAccountID) AND (BillingCo" & _
        "de = @Original_BillingCode) AND (Birthday = @Original_Birthday) AND (BookInDate =" & _
        " @Original_BookInDate) AND (BookingID = @Original_BookingID) AND (CashOnlySales =" & _
        " @Original_CashOnlySales) AND (CheckPayTo = @Original_CheckPayTo) AND (CollectIni" & _
        "tialPercentBill = @Original_CollectInitialPercentBill) AND (CollectOnRelease = @Or" & _
        "iginal_CollectOnRelease) AND (CollectOnlyWhileClosed = @Original_CollectOnlyWhile" & _
        "Closed) AND (CollectPercent = @Original_CollectPercent) AND (CollectPercentInit =" & _
        " @Original_CollectPercentInit) AND (CollectPriority = @Original_CollectPriority) A" & _
        "ND (CollectSalesTax = @Original_CollectSalesTax) AND (CollectionAmountThreshold =" & _
        " @Original_CollectionAmountThreshold) AND (Comment = @Original_Comment OR @Origin" & _
        "al_Comment IS NULL AND Comment IS NULL) AND (CustomerID = @Original_CustomerID) A" & _
        "ND (DOCNumber = @Original_DOCNumber) AND (DateClosed = @Original_DateClosed) AND " & _
        "(DateOpened = @Original_DateOpened) AND (DebtWriteOffDays = @Original_DebtWriteOf" & _
        "fDays) AND (DetailID = @Original_DetailID) AND (District = @Original_District) AN" & _
        "D (DriversLicense = @Original_DriversLicense) AND (EMType = @Original_EMType) AND" & _
        " (EntityGroup = @Original_EntityGroup) AND (EntitySubGroup = @Original_EntitySubG" & _
        "roup) AND (EntityVersion = @Original_EntityVersion) AND (EthnicCode = @Original_E" & _
        "thnicCode) AND (FederalID = @Original_FederalID) AND (FirstName = @Original_First" & _
        "Name) AND (GUIDRef = @Original_GUIDRef) AND (Gender = @Original_Gender) AND (Held" & _
        "ForAgency = @Original_HeldForAgency) AND (IgnoreCheckDisbNSF = @Original_IgnoreCh" & _
        "eckDisbNSF) AND (IndividualBondSweepChecks = @Original_IndividualBondSweepChecks)" & _
        " AND (InitCollectAvgDays = @Original_InitCollectAvgDays) AND (InventoryID = @Orig" & _
        "inal_InventoryID) AND (IsActive = @Original_IsActive) AND (IsBondFund = @Original" & _
        "_IsBondFund) AND (IsLANDAVELActive = @Original_IsLANDAVELActive) AND (Jurisdiction = @Origin" & _
        "al_Jurisdiction) AND (LastName = @Original_LastName) AND (LedgerReference = @Orig" & _
        "inal_LedgerReference) AND (Location1 = @Original_Location1) AND (Location2 = @Ori" & _
        "ginal_Location2) AND (Location3 = @Original_Location3) AND (Location4 = @Original" & _
        "_Location4) AND (MergeEntityID = @Original_MergeEntityID) AND (MiddleName = @Origi" & _
        "nal_MiddleName) AND (MinDiscretionaryBalance = @Original_MinDiscretionaryBalance)" & _
        " AND (MinimumShippingBalance = @Original_MinimumShippingBalance) AND (Name = @Ori" & _
        "ginal_Name) AND (OPUSID = @Original_OPUSID) AND (OldDebtWriteOffEnabled = @Origin" & _
        "al_OldDebtWriteOffEnabled) AND (PIN = @Original_PIN) AND (PayrollCollectionPercen" & _
        "t = @Original_PayrollCollectionPercent) AND (PerDiemCustomerID = @Original_PerDiem" & _
        "CustomerID) AND (PhoneOrderID = @Original_PhoneOrderID) AND (PhotoFile = @Origina" & _
        "l_PhotoFile) AND (PrimarySavingsBankAccountID = @Original_PrimarySavingsBankAccou" & _
        "ntID) AND (PrivilegeLevel = @Original_PrivilegeLevel) AND (Race = @Original_Race)" & _
        " AND (ReleaseDisposition = @Original_ReleaseDisposition) AND (SSN = @Original_SSN" & _
        ") AND (SSNPrefix = @Original_SSNPrefix) AND (SSNString = @Original_SSNString) AND " & _
        "(SalesTaxInPrice = @Original_SalesTaxInPrice) AND (SalesTaxPercent = @Original_Sa" & _
        "lesTaxPercent) AND (SavingsEnabled = @Original_SavingsEnabled) AND (ScheduledRele" & _
        "aseDate = @Original_ScheduledReleaseDate) AND (SocialSecurityID = @Original_Socia" & _
        "lSecurityID) AND (SoundexLastName = @Original_SoundexLastName) AND (SurName = @Or" & _
        "iginal_SurName) AND (Tax2CollectionFundID = @Original_Tax2CollectionFundID) AND (" & _
        "Tax3CollectionFundID = @Original_Tax3CollectionFundID) AND (Tax4CollectionFundID " & _
        "= @Original_Tax4CollectionFundID) AND (TaxCollectionFundID = @Original_TaxCollecti" & _
        "onFundID) AND (WriteOffReleaseDebt = @Original_WriteOffReleaseDebt); SELECT Entit" & _
        "yID, Name, SSN, SSNString, BookingID, IsActive, DateOpened, DateClosed, Comment, " & _
        "FirstName, MiddleName, LastName, SurName, Location1, Location2, Location3, Locati" & _
        "on4, Race, Birthday, Gender, SoundexLastName, EntityGroup, LedgerReference, Check" & _
        "PayTo, CollectPercent, CollectPriority, CashOnlySales, PrivilegeLevel, EthnicCode," & _
        " DetailID, SavingsEnabled, PerDiemCustomerID, BookInDate, PIN, SSNPrefix, Collect" & _
        "SalesTax, SalesTaxPercent, SalesTaxInPrice, CollectPercentInit, MergeEntityID, Is" & _
        "BondFund, DebtWriteOffDays, TaxCollectionFundID, BankAccountID, MinDiscretionaryB" & _
        "alance, AllowedUserID, SocialSecurityID, DOCNumber, DriversLicense, IndividualBon" & _
        "dSweepChecks, EntitySubGroup, PhotoFile, AllowNegativeBalance, MinimumShippingBal" & _
        "ance, InventoryID, CustomerID, PayrollCollectionPercent, PrimarySavingsBankAccoun" & _
        "tID, IgnoreCheckDisbNSF, FederalID, ScheduledReleaseDate, HeldForAgency, EntityVe" & _
        "rsion, InitCollectAvgDays, AvgBalancePayrollCollection, AutoTransWriteOffDebt, GU" & _
        "IDRef, ReleaseDisposition, PhoneOrderID, AllowMedSavingsBillCollect, OPUSID, Coll" & _
        "ectOnlyWhileClosed, AllowNegativeCashDisbursements, OldDebtWriteOffEnabled, Tax2C" & _
        "ollectionFundID, Tax3CollectionFundID, Tax4CollectionFundID, IsLANDAVELActive, WriteOff" & _
        "ReleaseDebt, AssignedUserID, Jurisdiction, EMType, District, BillingCode, Collect" & _
        "InitialPercentBill, CollectOnRelease, CollectionAmountThreshold FROM Entities WHER" & _
        "E (EntityID = @EntityID)"
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSN", System.Data.SqlDbType.BigInt, 8, "SSN"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSNString", System.Data.SqlDbType.VarChar, 32, "SSNString"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BookingID", System.Data.SqlDbType.VarChar, 20, "BookingID"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateOpened", System.Data.SqlDbType.DateTime, 8, "DateOpened"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateClosed", System.Data.SqlDbType.DateTime, 8, "DateClosed"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 8000, "Comment"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FirstName", System.Data.SqlDbType.VarChar, 50, "FirstName"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MiddleName", System.Data.SqlDbType.VarChar, 50, "MiddleName"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastName", System.Data.SqlDbType.VarChar, 50, "LastName"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SurName", System.Data.SqlDbType.VarChar, 50, "SurName"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location1", System.Data.SqlDbType.VarChar, 100, "Location1"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location2", System.Data.SqlDbType.VarChar, 100, "Location2"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location3", System.Data.SqlDbType.VarChar, 100, "Location3"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location4", System.Data.SqlDbType.VarChar, 100, "Location4"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Race", System.Data.SqlDbType.VarChar, 20, "Race"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Birthday", System.Data.SqlDbType.DateTime, 8, "Birthday"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Gender", System.Data.SqlDbType.VarChar, 1, "Gender"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SoundexLastName", System.Data.SqlDbType.VarChar, 10, "SoundexLastName"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityGroup", System.Data.SqlDbType.Int, 4, "EntityGroup"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LedgerReference", System.Data.SqlDbType.Int, 4, "LedgerReference"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckPayTo", System.Data.SqlDbType.VarChar, 50, "CheckPayTo"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPercent", System.Data.SqlDbType.Int, 4, "CollectPercent"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPriority", System.Data.SqlDbType.Int, 4, "CollectPriority"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CashOnlySales", System.Data.SqlDbType.Bit, 1, "CashOnlySales"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrivilegeLevel", System.Data.SqlDbType.Int, 4, "PrivilegeLevel"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EthnicCode", System.Data.SqlDbType.Int, 4, "EthnicCode"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DetailID", System.Data.SqlDbType.Int, 4, "DetailID"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SavingsEnabled", System.Data.SqlDbType.Bit, 1, "SavingsEnabled"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PerDiemCustomerID", System.Data.SqlDbType.Int, 4, "PerDiemCustomerID"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BookInDate", System.Data.SqlDbType.DateTime, 8, "BookInDate"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PIN", System.Data.SqlDbType.Int, 4, "PIN"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSNPrefix", System.Data.SqlDbType.VarChar, 20, "SSNPrefix"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectSalesTax", System.Data.SqlDbType.Bit, 1, "CollectSalesTax"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SalesTaxPercent", System.Data.SqlDbType.Int, 4, "SalesTaxPercent"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SalesTaxInPrice", System.Data.SqlDbType.Bit, 1, "SalesTaxInPrice"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPercentInit", System.Data.SqlDbType.Int, 4, "CollectPercentInit"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MergeEntityID", System.Data.SqlDbType.Int, 4, "MergeEntityID"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsBondFund", System.Data.SqlDbType.Bit, 1, "IsBondFund"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DebtWriteOffDays", System.Data.SqlDbType.Int, 4, "DebtWriteOffDays"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxCollectionFundID", System.Data.SqlDbType.Int, 4, "TaxCollectionFundID"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.Int, 4, "BankAccountID"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinDiscretionaryBalance", System.Data.SqlDbType.Int, 4, "MinDiscretionaryBalance"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowedUserID", System.Data.SqlDbType.Int, 4, "AllowedUserID"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SocialSecurityID", System.Data.SqlDbType.VarChar, 20, "SocialSecurityID"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DOCNumber", System.Data.SqlDbType.VarChar, 25, "DOCNumber"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DriversLicense", System.Data.SqlDbType.VarChar, 25, "DriversLicense"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IndividualBondSweepChecks", System.Data.SqlDbType.Bit, 1, "IndividualBondSweepChecks"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntitySubGroup", System.Data.SqlDbType.Int, 4, "EntitySubGroup"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PhotoFile", System.Data.SqlDbType.VarChar, 255, "PhotoFile"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowNegativeBalance", System.Data.SqlDbType.Bit, 1, "AllowNegativeBalance"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinimumShippingBalance", System.Data.SqlDbType.Int, 4, "MinimumShippingBalance"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InventoryID", System.Data.SqlDbType.Int, 4, "InventoryID"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerID", System.Data.SqlDbType.Int, 4, "CustomerID"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollCollectionPercent", System.Data.SqlDbType.Int, 4, "PayrollCollectionPercent"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrimarySavingsBankAccountID", System.Data.SqlDbType.Int, 4, "PrimarySavingsBankAccountID"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IgnoreCheckDisbNSF", System.Data.SqlDbType.Bit, 1, "IgnoreCheckDisbNSF"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FederalID", System.Data.SqlDbType.VarChar, 30, "FederalID"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ScheduledReleaseDate", System.Data.SqlDbType.DateTime, 8, "ScheduledReleaseDate"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HeldForAgency", System.Data.SqlDbType.VarChar, 500, "HeldForAgency"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InitCollectAvgDays", System.Data.SqlDbType.Int, 4, "InitCollectAvgDays"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AvgBalancePayrollCollection", System.Data.SqlDbType.Int, 4, "AvgBalancePayrollCollection"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoTransWriteOffDebt", System.Data.SqlDbType.Bit, 1, "AutoTransWriteOffDebt"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRef", System.Data.SqlDbType.UniqueIdentifier, 16, "GUIDRef"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReleaseDisposition", System.Data.SqlDbType.VarChar, 100, "ReleaseDisposition"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PhoneOrderID", System.Data.SqlDbType.VarChar, 20, "PhoneOrderID"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowMedSavingsBillCollect", System.Data.SqlDbType.Bit, 1, "AllowMedSavingsBillCollect"))
        Me.SqlUpdateCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OPUSID", System.Data.SqlDbType.VarChar, 20, "OPUSID"))
    End Sub

End Class
