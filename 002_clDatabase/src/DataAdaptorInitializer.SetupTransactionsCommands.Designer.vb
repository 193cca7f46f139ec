Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart15()
        Me.daEntities.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Entities", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("SSN", "SSN"), New System.Data.Common.DataColumnMapping("SSNString", "SSNString"), New System.Data.Common.DataColumnMapping("BookingID", "BookingID"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("DateOpened", "DateOpened"), New System.Data.Common.DataColumnMapping("DateClosed", "DateClosed"), New System.Data.Common.DataColumnMapping("Comment", "Comment"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("MiddleName", "MiddleName"), New System.Data.Common.DataColumnMapping("LastName", "LastName"), New System.Data.Common.DataColumnMapping("SurName", "SurName"), New System.Data.Common.DataColumnMapping("Location1", "Location1"), New System.Data.Common.DataColumnMapping("Location2", "Location2"), New System.Data.Common.DataColumnMapping("Location3", "Location3"), New System.Data.Common.DataColumnMapping("Location4", "Location4"), New System.Data.Common.DataColumnMapping("Race", "Race"), New System.Data.Common.DataColumnMapping("Birthday", "Birthday"), New System.Data.Common.DataColumnMapping("Gender", "Gender"), New System.Data.Common.DataColumnMapping("SoundexLastName", "SoundexLastName"), New System.Data.Common.DataColumnMapping("EntityGroup", "EntityGroup"), New System.Data.Common.DataColumnMapping("LedgerReference", "LedgerReference"), New System.Data.Common.DataColumnMapping("CheckPayTo", "CheckPayTo"), New System.Data.Common.DataColumnMapping("CollectPercent", "CollectPercent"), New System.Data.Common.DataColumnMapping("CollectPriority", "CollectPriority"), New System.Data.Common.DataColumnMapping("CashOnlySales", "CashOnlySales"), New System.Data.Common.DataColumnMapping("PrivilegeLevel", "PrivilegeLevel"), New System.Data.Common.DataColumnMapping("EthnicCode", "EthnicCode"), New System.Data.Common.DataColumnMapping("DetailID", "DetailID"), New System.Data.Common.DataColumnMapping("SavingsEnabled", "SavingsEnabled"), New System.Data.Common.DataColumnMapping("PerDiemCustomerID", "PerDiemCustomerID"), New System.Data.Common.DataColumnMapping("BookInDate", "BookInDate"), New System.Data.Common.DataColumnMapping("PIN", "PIN"), New System.Data.Common.DataColumnMapping("SSNPrefix", "SSNPrefix"), New System.Data.Common.DataColumnMapping("CollectSalesTax", "CollectSalesTax"), New System.Data.Common.DataColumnMapping("SalesTaxPercent", "SalesTaxPercent"), New System.Data.Common.DataColumnMapping("SalesTaxInPrice", "SalesTaxInPrice"), New System.Data.Common.DataColumnMapping("CollectPercentInit", "CollectPercentInit"), New System.Data.Common.DataColumnMapping("MergeEntityID", "MergeEntityID"), New System.Data.Common.DataColumnMapping("IsBondFund", "IsBondFund"), New System.Data.Common.DataColumnMapping("DebtWriteOffDays", "DebtWriteOffDays"), New System.Data.Common.DataColumnMapping("TaxCollectionFundID", "TaxCollectionFundID"), New System.Data.Common.DataColumnMapping("BankAccountID", "BankAccountID"), New System.Data.Common.DataColumnMapping("MinDiscretionaryBalance", "MinDiscretionaryBalance"), New System.Data.Common.DataColumnMapping("AllowedUserID", "AllowedUserID"), New System.Data.Common.DataColumnMapping("SocialSecurityID", "SocialSecurityID"), New System.Data.Common.DataColumnMapping("DOCNumber", "DOCNumber"), New System.Data.Common.DataColumnMapping("DriversLicense", "DriversLicense"), New System.Data.Common.DataColumnMapping("IndividualBondSweepChecks", "IndividualBondSweepChecks"), New System.Data.Common.DataColumnMapping("EntitySubGroup", "EntitySubGroup"), New System.Data.Common.DataColumnMapping("PhotoFile", "PhotoFile"), New System.Data.Common.DataColumnMapping("AllowNegativeBalance", "AllowNegativeBalance"), New System.Data.Common.DataColumnMapping("MinimumShippingBalance", "MinimumShippingBalance"), New System.Data.Common.DataColumnMapping("InventoryID", "InventoryID"), New System.Data.Common.DataColumnMapping("CustomerID", "CustomerID"), New System.Data.Common.DataColumnMapping("PayrollCollectionPercent", "PayrollCollectionPercent"), New System.Data.Common.DataColumnMapping("PrimarySavingsBankAccountID", "PrimarySavingsBankAccountID"), New System.Data.Common.DataColumnMapping("IgnoreCheckDisbNSF", "IgnoreCheckDisbNSF"), New System.Data.Common.DataColumnMapping("FederalID", "FederalID"), New System.Data.Common.DataColumnMapping("ScheduledReleaseDate", "ScheduledReleaseDate"), New System.Data.Common.DataColumnMapping("HeldForAgency", "HeldForAgency"), New System.Data.Common.DataColumnMapping("EntityVersion", "EntityVersion"), New System.Data.Common.DataColumnMapping("InitCollectAvgDays", "InitCollectAvgDays"), New System.Data.Common.DataColumnMapping("AvgBalancePayrollCollection", "AvgBalancePayrollCollection"), New System.Data.Common.DataColumnMapping("AutoTransWriteOffDebt", "AutoTransWriteOffDebt"), New System.Data.Common.DataColumnMapping("GUIDRef", "GUIDRef"), New System.Data.Common.DataColumnMapping("ReleaseDisposition", "ReleaseDisposition"), New System.Data.Common.DataColumnMapping("PhoneOrderID", "PhoneOrderID"), New System.Data.Common.DataColumnMapping("AllowMedSavingsBillCollect", "AllowMedSavingsBillCollect"), New System.Data.Common.DataColumnMapping("OPUSID", "OPUSID"), New System.Data.Common.DataColumnMapping("CollectOnlyWhileClosed", "CollectOnlyWhileClosed"), New System.Data.Common.DataColumnMapping("AllowNegativeCashDisbursements", "AllowNegativeCashDisbursements"), New System.Data.Common.DataColumnMapping("OldDebtWriteOffEnabled", "OldDebtWriteOffEnabled"), New System.Data.Common.DataColumnMapping("Tax2CollectionFundID", "Tax2CollectionFundID"), New System.Data.Common.DataColumnMapping("Tax3CollectionFundID", "Tax3CollectionFundID"), New System.Data.Common.DataColumnMapping("Tax4CollectionFundID", "Tax4CollectionFundID"), New System.Data.Common.DataColumnMapping("IsLANDAVELActive", "IsLANDAVELActive"), New System.Data.Common.DataColumnMapping("WriteOffReleaseDebt", "WriteOffReleaseDebt"), New System.Data.Common.DataColumnMapping("AssignedUserID", "AssignedUserID"), New System.Data.Common.DataColumnMapping("Jurisdiction", "Jurisdiction"), New System.Data.Common.DataColumnMapping("EMType", "EMType"), New System.Data.Common.DataColumnMapping("District", "District"), New System.Data.Common.DataColumnMapping("BillingCode", "BillingCode"), New System.Data.Common.DataColumnMapping("CollectInitialPercentBill", "CollectInitialPercentBill"), New System.Data.Common.DataColumnMapping("CollectOnRelease", "CollectOnRelease"), New System.Data.Common.DataColumnMapping("CollectionAmountThreshold", "CollectionAmountThreshold")})})
        Me.daEntities.UpdateCommand = Me.SqlUpdateCommand65
        Me.SqlSelectCommand12.CommandText = "SELECT TransactionID, UserID, StationID, GUIDReference, ParentTransactionID, Ori" & _
        "gTransactionID, ReissueNumber, CashDrawerID, TransactionType, WriteAmount, ClrAm" & _
        "ount, DateWritten, DateCleared, IsCleared, IsVoided, DateVoided, CommentOrig, Ad" & _
        "dNumber, AddType, DatePosted, CheckPayableTo, CheckNumber, BankAccountID, MoneyC" & _
        "ountID, IsReclaimed, DateReclaimed, IsActive, DaysActive, PrimaryEntityID, SecEn" & _
        "tityID, CollectPriority, CollectPercent, InvoiceID, DepositID, ReconcileID, IsPos" & _
        "ted, DBAccountID, CRAccountID, AutoTransactionID, CreditOrigTransID, ProductID, " & _
        "Qty, ThirdEntityID, PaymentID, TagUser, TagDate, Tag, InventoryDetailID, Inventor" & _
        "yID, JobAssignmentID, IsBankCleared, CollectionAmountThreshold FROM Transactions"
        Me.SqlInsertCommand12.CommandText = "INSERT INTO Transactions(UserID, StationID, GUIDReference, ParentTransactionID, O" & _
        "rigTransactionID, ReissueNumber, CashDrawerID, TransactionType, WriteAmount, Clr" & _
        "Amount, DateWritten, DateCleared, IsCleared, IsVoided, DateVoided, CommentOrig, " & _
        "AddNumber, AddType, DatePosted, CheckPayableTo, CheckNumber, BankAccountID, Mone" & _
        "yCountID, IsReclaimed, DateReclaimed, IsActive, DaysActive, PrimaryEntityID, Sec" & _
        "EntityID, CollectPriority, CollectPercent, InvoiceID, DepositID, ReconcileID, IsP" & _
        "osted, DBAccountID, CRAccountID, AutoTransactionID, CreditOrigTransID, ProductID" & _
        ", Qty, ThirdEntityID, PaymentID, TagUser, TagDate, Tag, InventoryDetailID, Inven" & _
        "toryID, JobAssignmentID, IsBankCleared, CollectionAmountThreshold) VALUES (@User" & _
        "ID, @StationID, @GUIDReference, @ParentTransactionID, @OrigTransactionID, @Reiss" & _
        "ueNumber, @CashDrawerID, @TransactionType, @WriteAmount, @ClrAmount, @DateWritte" & _
        "n, @DateCleared, @IsCleared, @IsVoided, @DateVoided, @CommentOrig, @AddNumber, @" & _
        "AddType, @DatePosted, @CheckPayableTo, @CheckNumber, @BankAccountID, @MoneyCount" & _
        "ID, @IsReclaimed, @DateReclaimed, @IsActive, @DaysActive, @PrimaryEntityID, @Sec" & _
        "EntityID, @CollectPriority, @CollectPercent, @InvoiceID, @DepositID, @ReconcileI" & _
        "D, @IsPosted, @DBAccountID, @CRAccountID, @AutoTransactionID, @CreditOrigTransID" & _
        ", @ProductID, @Qty, @ThirdEntityID, @PaymentID, @TagUser, @TagDate, @Tag, @Inven" & _
        "toryDetailID, @InventoryID, @JobAssignmentID, @IsBankCleared, @CollectionAmountT" & _
        "hreshold); SELECT TransactionID, UserID, StationID, GUIDReference, ParentTransac" & _
        "tionID, OrigTransactionID, ReissueNumber, CashDrawerID, TransactionType, WriteAm" & _
        "ount, ClrAmount, DateWritten, DateCleared, IsCleared, IsVoided, DateVoided, Comm" & _
        "entOrig, AddNumber, AddType, DatePosted, CheckPayableTo, CheckNumber, BankAccoun" & _
        "tID, MoneyCountID, IsReclaimed, DateReclaimed, IsActive, DaysActive, PrimaryEnti" & _
        "tyID, SecEntityID, CollectPriority, CollectPercent, InvoiceID, DepositID, Reconci" & _
        "leID, IsPosted, DBAccountID, CRAccountID, AutoTransactionID, CreditOrigTransID, P" & _
        "roductID, Qty, ThirdEntityID, PaymentID, TagUser, TagDate, Tag, InventoryDetailID" & _
        ", InventoryID, JobAssignmentID, IsBankCleared, CollectionAmountThreshold FROM Tr" & _
        "ansactions WHERE (TransactionID = @@IDENTITY)"
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StationID", System.Data.SqlDbType.Int, 4, "StationID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDReference", System.Data.SqlDbType.VarChar, 50, "GUIDReference"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ParentTransactionID", System.Data.SqlDbType.Int, 4, "ParentTransactionID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OrigTransactionID", System.Data.SqlDbType.Int, 4, "OrigTransactionID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReissueNumber", System.Data.SqlDbType.Int, 4, "ReissueNumber"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CashDrawerID", System.Data.SqlDbType.Int, 4, "CashDrawerID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionType", System.Data.SqlDbType.Int, 4, "TransactionType"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WriteAmount", System.Data.SqlDbType.Int, 4, "WriteAmount"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ClrAmount", System.Data.SqlDbType.Int, 4, "ClrAmount"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateWritten", System.Data.SqlDbType.DateTime, 8, "DateWritten"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCleared", System.Data.SqlDbType.DateTime, 8, "DateCleared"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsCleared", System.Data.SqlDbType.Bit, 1, "IsCleared"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsVoided", System.Data.SqlDbType.Bit, 1, "IsVoided"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateVoided", System.Data.SqlDbType.DateTime, 8, "DateVoided"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CommentOrig", System.Data.SqlDbType.VarChar, 2000, "CommentOrig"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AddNumber", System.Data.SqlDbType.Int, 4, "AddNumber"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AddType", System.Data.SqlDbType.Int, 4, "AddType"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckPayableTo", System.Data.SqlDbType.VarChar, 100, "CheckPayableTo"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckNumber", System.Data.SqlDbType.Int, 4, "CheckNumber"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.Int, 4, "BankAccountID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MoneyCountID", System.Data.SqlDbType.Int, 4, "MoneyCountID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsReclaimed", System.Data.SqlDbType.Bit, 1, "IsReclaimed"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateReclaimed", System.Data.SqlDbType.DateTime, 8, "DateReclaimed"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DaysActive", System.Data.SqlDbType.Int, 4, "DaysActive"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrimaryEntityID", System.Data.SqlDbType.Int, 4, "PrimaryEntityID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecEntityID", System.Data.SqlDbType.Int, 4, "SecEntityID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPriority", System.Data.SqlDbType.Int, 4, "CollectPriority"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPercent", System.Data.SqlDbType.Int, 4, "CollectPercent"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InvoiceID", System.Data.SqlDbType.Int, 4, "InvoiceID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositID", System.Data.SqlDbType.Int, 4, "DepositID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReconcileID", System.Data.SqlDbType.Int, 4, "ReconcileID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPosted", System.Data.SqlDbType.Bit, 1, "IsPosted"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBAccountID", System.Data.SqlDbType.Int, 4, "DBAccountID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CRAccountID", System.Data.SqlDbType.Int, 4, "CRAccountID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoTransactionID", System.Data.SqlDbType.Int, 4, "AutoTransactionID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditOrigTransID", System.Data.SqlDbType.Int, 4, "CreditOrigTransID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty", System.Data.SqlDbType.Int, 4, "Qty"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ThirdEntityID", System.Data.SqlDbType.Int, 4, "ThirdEntityID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PaymentID", System.Data.SqlDbType.Int, 4, "PaymentID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TagUser", System.Data.SqlDbType.Int, 4, "TagUser"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TagDate", System.Data.SqlDbType.DateTime, 8, "TagDate"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Tag", System.Data.SqlDbType.Int, 4, "Tag"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InventoryDetailID", System.Data.SqlDbType.Int, 4, "InventoryDetailID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InventoryID", System.Data.SqlDbType.Int, 4, "InventoryID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobAssignmentID", System.Data.SqlDbType.Int, 4, "JobAssignmentID"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsBankCleared", System.Data.SqlDbType.Bit, 1, "IsBankCleared"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectionAmountThreshold", System.Data.SqlDbType.Int, 4, "CollectionAmountThreshold"))
        Me.SqlUpdateCommand12.CommandText = "UPDATE Transactions SET UserID = @UserID, StationID = @StationID, GUIDReference " & _
        "= @GUIDReference, ParentTransactionID = @ParentTransactionID, OrigTransactionID " & _
        "= @OrigTransactionID, ReissueNumber = @ReissueNumber, CashDrawerID = @CashDrawer" & _
        "ID, TransactionType = @TransactionType, WriteAmount = @WriteAmount, ClrAmount = " & _
        "@ClrAmount, DateWritten = @DateWritten, DateCleared = @DateCleared, IsCleared = " & _
        "@IsCleared, IsVoided = @IsVoided, DateVoided = @DateVoided, CommentOrig = @Comme" & _
        "ntOrig, AddNumber = @AddNumber, AddType = @AddType, DatePosted = @DatePosted, Ch" & _
        "eckPayableTo = @CheckPayableTo, CheckNumber = @CheckNumber, BankAccountID = @Ba" & _
        "nkAccountID, MoneyCountID = @MoneyCountID, IsReclaimed = @IsReclaimed, DateRecla" & _
        "imed = @DateReclaimed, IsActive = @IsActive, DaysActive = @DaysActive, PrimaryEn" & _
        "tityID = @PrimaryEntityID, SecEntityID = @SecEntityID, CollectPriority = @Collect" & _
        "Priority, CollectPercent = @CollectPercent, InvoiceID = @InvoiceID, DepositID = @" & _
        "DepositID, ReconcileID = @ReconcileID, IsPosted = @IsPosted, DBAccountID = @DBAc" & _
        "countID, CRAccountID = @CRAccountID, AutoTransactionID = @AutoTransactionID, Cred" & _
        "itOrigTransID = @CreditOrigTransID, ProductID = @ProductID, Qty = @Qty, ThirdEnti" & _
        "tyID = @ThirdEntityID, PaymentID = @PaymentID, TagUser = @TagUser, TagDate = @Tag" & _
        "Date, Tag = @Tag, InventoryDetailID = @InventoryDetailID, InventoryID = @Inventor" & _
        "yID, JobAssignmentID = @JobAssignmentID, IsBankCleared = @IsBankCleared, Collecti" & _
        "onAmountThreshold = @CollectionAmountThreshold WHERE (TransactionID = @Original_T" & _
        "ransactionID) AND (AddNumber = @Original_AddNumber) AND (AddType = @Original_Add" & _
        "Type) AND (AutoTransactionID = @Original_AutoTransactionID) AND (BankAccountID =" & _
        " @Original_BankAccountID) AND (CRAccountID = @Original_CRAccountID) AND (CashDra" & _
        "werID = @Original_CashDrawerID) AND (CheckNumber = @Original_CheckNumber) AND (Ch" & _
        "eckPayableTo = @Original_CheckPayableTo) AND (ClrAmount = @Original_ClrAmount) A" & _
        "ND (CollectPercent = @Original_CollectPercent) AND (CollectPriority = @Original_C" & _
        "ollectPriority) AND (CollectionAmountThreshold = @Original_CollectionAmountThresh" & _
        "old) AND (CommentOrig = @Original_CommentOrig) AND (CreditOrigTransID = @Original" & _
        "_CreditOrigTransID) AND (DBAccountID = @Original_DBAccountID) AND (DateCleared = " & _
        "@Original_DateCleared) AND (DatePosted = @Original_DatePosted) AND (DateReclaimed" & _
        " = @Original_DateReclaimed) AND (DateVoided = @Original_DateVoided) AND (DateWrit" & _
        "ten = @Original_DateWritten) AND (DaysActive = @Original_DaysActive) AND (Deposit" & _
        "ID = @Original_DepositID) AND (GUIDReference = @Original_GUIDReference) AND (Inve" & _
        "ntoryDetailID = @Original_InventoryDetailID) AND (InventoryID = @Original_Invento" & _
        "ryID) AND (InvoiceID = @Original_InvoiceID) AND (IsActive = @Original_IsActive) A" & _
        "ND (IsBankCleared = @Original_IsBankCleared) AND (IsCleared = @Original_IsCleared" & _
        ") AND (IsPosted = @Original_IsPosted) AND (IsReclaimed = @Original_IsReclaimed) A" & _
        "ND (IsVoided = @Original_IsVoided) AND (JobAssignmentID = @Original_JobAssignment" & _
        "ID) AND (MoneyCountID = @Original_MoneyCountID) AND (OrigTransactionID = @Origina" & _
        "l_OrigTransactionID) AND (ParentTransactionID = @Original_ParentTransactionID) AN" & _
        "D (PaymentID = @Original_PaymentID) AND (PrimaryEntityID = @Original_PrimaryEntit" & _
        "yID) AND (ProductID = @Original_ProductID) AND (Qty = @Original_Qty) AND (Reconci" & _
        "leID = @Original_ReconcileID) AND (ReissueNumber = @Original_ReissueNumber) AND (" & _
        "SecEntityID = @Original_SecEntityID) AND (StationID = @Original_StationID) AND (T" & _
        "ag = @Original_Tag) AND (TagDate = @Original_TagDate) AND (TagUser = @Original_Ta" & _
        "gUser) AND (ThirdEntityID = @Original_ThirdEntityID) AND (TransactionType = @Orig" & _
        "inal_TransactionType) AND (UserID = @Original_UserID) AND (WriteAmount = @Origina" & _
        "l_WriteAmount); SELECT TransactionID, UserID, StationID, GUIDReference, ParentTra" & _
        "nsactionID, OrigTransactionID, ReissueNumber, CashDrawerID, TransactionType, Writ" & _
        "eAmount, ClrAmount, DateWritten, DateCleared, IsCleared, IsVoided, DateVoided, Co" & _
        "mmentOrig, AddNumber, AddType, DatePosted, CheckPayableTo, CheckNumber, BankAcco" & _
        "untID, MoneyCountID, IsReclaimed, DateReclaimed, IsActive, DaysActive, PrimaryEnt" & _
        "ityID, SecEntityID, CollectPriority, CollectPercent, InvoiceID, DepositID, Reconc" & _
        "ileID, IsPosted, DBAccountID, CRAccountID, AutoTransactionID, CreditOrigTransID, " & _
        "ProductID, Qty, ThirdEntityID, PaymentID, TagUser, TagDate, Tag, InventoryDetailI" & _
        "D, InventoryID, JobAssignmentID, IsBankCleared, CollectionAmountThreshold FROM Tr" & _
        "ansactions WHERE (TransactionID = @TransactionID)"
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StationID", System.Data.SqlDbType.Int, 4, "StationID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDReference", System.Data.SqlDbType.VarChar, 50, "GUIDReference"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ParentTransactionID", System.Data.SqlDbType.Int, 4, "ParentTransactionID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OrigTransactionID", System.Data.SqlDbType.Int, 4, "OrigTransactionID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReissueNumber", System.Data.SqlDbType.Int, 4, "ReissueNumber"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CashDrawerID", System.Data.SqlDbType.Int, 4, "CashDrawerID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionType", System.Data.SqlDbType.Int, 4, "TransactionType"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WriteAmount", System.Data.SqlDbType.Int, 4, "WriteAmount"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ClrAmount", System.Data.SqlDbType.Int, 4, "ClrAmount"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateWritten", System.Data.SqlDbType.DateTime, 8, "DateWritten"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCleared", System.Data.SqlDbType.DateTime, 8, "DateCleared"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsCleared", System.Data.SqlDbType.Bit, 1, "IsCleared"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsVoided", System.Data.SqlDbType.Bit, 1, "IsVoided"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateVoided", System.Data.SqlDbType.DateTime, 8, "DateVoided"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CommentOrig", System.Data.SqlDbType.VarChar, 2000, "CommentOrig"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AddNumber", System.Data.SqlDbType.Int, 4, "AddNumber"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AddType", System.Data.SqlDbType.Int, 4, "AddType"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckPayableTo", System.Data.SqlDbType.VarChar, 100, "CheckPayableTo"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckNumber", System.Data.SqlDbType.Int, 4, "CheckNumber"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.Int, 4, "BankAccountID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MoneyCountID", System.Data.SqlDbType.Int, 4, "MoneyCountID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsReclaimed", System.Data.SqlDbType.Bit, 1, "IsReclaimed"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateReclaimed", System.Data.SqlDbType.DateTime, 8, "DateReclaimed"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DaysActive", System.Data.SqlDbType.Int, 4, "DaysActive"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrimaryEntityID", System.Data.SqlDbType.Int, 4, "PrimaryEntityID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecEntityID", System.Data.SqlDbType.Int, 4, "SecEntityID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPriority", System.Data.SqlDbType.Int, 4, "CollectPriority"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPercent", System.Data.SqlDbType.Int, 4, "CollectPercent"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InvoiceID", System.Data.SqlDbType.Int, 4, "InvoiceID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositID", System.Data.SqlDbType.Int, 4, "DepositID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReconcileID", System.Data.SqlDbType.Int, 4, "ReconcileID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPosted", System.Data.SqlDbType.Bit, 1, "IsPosted"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBAccountID", System.Data.SqlDbType.Int, 4, "DBAccountID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CRAccountID", System.Data.SqlDbType.Int, 4, "CRAccountID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoTransactionID", System.Data.SqlDbType.Int, 4, "AutoTransactionID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditOrigTransID", System.Data.SqlDbType.Int, 4, "CreditOrigTransID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty", System.Data.SqlDbType.Int, 4, "Qty"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ThirdEntityID", System.Data.SqlDbType.Int, 4, "ThirdEntityID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PaymentID", System.Data.SqlDbType.Int, 4, "PaymentID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TagUser", System.Data.SqlDbType.Int, 4, "TagUser"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TagDate", System.Data.SqlDbType.DateTime, 8, "TagDate"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Tag", System.Data.SqlDbType.Int, 4, "Tag"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InventoryDetailID", System.Data.SqlDbType.Int, 4, "InventoryDetailID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InventoryID", System.Data.SqlDbType.Int, 4, "InventoryID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobAssignmentID", System.Data.SqlDbType.Int, 4, "JobAssignmentID"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsBankCleared", System.Data.SqlDbType.Bit, 1, "IsBankCleared"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectionAmountThreshold", System.Data.SqlDbType.Int, 4, "CollectionAmountThreshold"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AddNumber", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AddNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AddType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AddType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CRAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CRAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CashDrawerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckNumber", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckPayableTo", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckPayableTo", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ClrAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClrAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CollectPercent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CollectPercent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CollectPriority", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CollectPriority", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CollectionAmountThreshold", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CollectionAmountThreshold", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CommentOrig", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommentOrig", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditOrigTransID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditOrigTransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCleared", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCleared", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateReclaimed", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateReclaimed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateVoided", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateVoided", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateWritten", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateWritten", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DaysActive", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DaysActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDReference", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDReference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InventoryDetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InventoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsBankCleared", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsBankCleared", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsCleared", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsCleared", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPosted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsReclaimed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsReclaimed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsVoided", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsVoided", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobAssignmentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobAssignmentID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MoneyCountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MoneyCountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OrigTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrigTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ParentTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ParentTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PaymentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrimaryEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrimaryEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReconcileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReconcileID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReissueNumber", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReissueNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StationID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StationID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Tag", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Tag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TagDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TagDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TagUser", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TagUser", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ThirdEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ThirdEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WriteAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WriteAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        Me.SqlDeleteCommand12.CommandText = "DELETE FROM Transactions WHERE (TransactionID = @Original_TransactionID) AND (Ad" & _
        "dNumber = @Original_AddNumber) AND (AddType = @Original_AddType) AND (AutoTransa" & _
        "ctionID = @Original_AutoTransactionID) AND (BankAccountID = @Original_BankAccoun" & _
        "tID) AND (CRAccountID = @Original_CRAccountID) AND (CashDrawerID = @Original_Cash" & _
        "DrawerID) AND (CheckNumber = @Original_CheckNumber) AND (CheckPayableTo = @Origin" & _
        "al_CheckPayableTo) AND (ClrAmount = @Original_ClrAmount) AND (CollectPercent = @O" & _
        "riginal_CollectPercent) AND (CollectPriority = @Original_CollectPriority) AND (Co" & _
        "llectionAmountThreshold = @Original_CollectionAmountThreshold) AND (CommentOrig =" & _
        " @Original_CommentOrig) AND (CreditOrigTransID = @Original_CreditOrigTransID) AND" & _
        " (DBAccountID = @Original_DBAccountID) AND (DateCleared = @Original_DateCleared) " & _
        "AND (DatePosted = @Original_DatePosted) AND (DateReclaimed = @Original_DateReclai" & _
        "med) AND (DateVoided = @Original_DateVoided) AND (DateWritten = @Original_DateWri" & _
        "tten) AND (DaysActive = @Original_DaysActive) AND (DepositID = @Original_DepositI" & _
        "D) AND (GUIDReference = @Original_GUIDReference) AND (InventoryDetailID = @Origin" & _
        "al_InventoryDetailID) AND (InventoryID = @Original_InventoryID) AND (InvoiceID = " & _
        "@Original_InvoiceID) AND (IsActive = @Original_IsActive) AND (IsBankCleared = @Or" & _
        "iginal_IsBankCleared) AND (IsCleared = @Original_IsCleared) AND (IsPosted = @Orig" & _
        "inal_IsPosted) AND (IsReclaimed = @Original_IsReclaimed) AND (IsVoided = @Origina" & _
        "l_IsVoided) AND (JobAssignmentID = @Original_JobAssignmentID) AND (MoneyCountID =" & _
        " @Original_MoneyCountID) AND (OrigTransactionID = @Original_OrigTransactionID) AN" & _
        "D (ParentTransactionID = @Original_ParentTransactionID) AND (PaymentID = @Origina" & _
        "l_PaymentID) AND (PrimaryEntityID = @Original_PrimaryEntityID) AND (ProductID = @" & _
        "Original_ProductID) AND (Qty = @Original_Qty) AND (ReconcileID = @Original_Reconc" & _
        "ileID) AND (ReissueNumber = @Original_ReissueNumber) AND (SecEntityID = @Original" & _
        "_SecEntityID) AND (StationID = @Original_StationID) AND (Tag = @Original_Tag) AND" & _
        " (TagDate = @Original_TagDate) AND (TagUser = @Original_TagUser) AND (ThirdEntity" & _
        "ID = @Original_ThirdEntityID) AND (TransactionType = @Original_TransactionType) A" & _
        "ND (UserID = @Original_UserID) AND (WriteAmount = @Original_WriteAmount)"
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AddNumber", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AddNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AddType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AddType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CRAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CRAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CashDrawerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckNumber", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckPayableTo", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckPayableTo", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ClrAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ClrAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CollectPercent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CollectPercent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CollectPriority", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CollectPriority", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CollectionAmountThreshold", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CollectionAmountThreshold", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CommentOrig", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommentOrig", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditOrigTransID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditOrigTransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCleared", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCleared", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateReclaimed", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateReclaimed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateVoided", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateVoided", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateWritten", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateWritten", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DaysActive", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DaysActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDReference", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDReference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InventoryDetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InventoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsBankCleared", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsBankCleared", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsCleared", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsCleared", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPosted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsReclaimed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsReclaimed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsVoided", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsVoided", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobAssignmentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobAssignmentID", System.Data.DataRowVersion.Original, Nothing))
    End Sub

End Class
