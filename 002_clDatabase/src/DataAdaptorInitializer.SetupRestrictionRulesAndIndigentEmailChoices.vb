Imports System.Data.Odbc
Imports System.Data.SqlClient

Imports clUtility
Imports clUtility.Global_Subs

Partial Public Class DataAdaptorInitializer
	Inherits System.ComponentModel.Component

#Region "InitializeComponent"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart26()
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorFirstName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorFirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorLastName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorLastName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DepositorPhone", System.Data.SqlDbType.VarChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DepositorPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FeeAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FeeAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GiftCardNumber", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GiftCardNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsComplete", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsComplete", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsExported", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsExported", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPosted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastExportError", System.Data.SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastExportError", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OtherFee", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PhoneAccount", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PhoneAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PhoneProviderID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PhoneProviderID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty1", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty10", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty10", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty100", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty100", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty20", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty20", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty5", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty5", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty50", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty50", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyCredit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyCredit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReceiptNumber", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReceiptNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_State", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "State", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Timestamp", System.Data.SqlDbType.VarBinary, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Timestamp", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand42.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ZIP", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ZIP", System.Data.DataRowVersion.Original, Nothing))
        Me.daKioskTransactions.DeleteCommand = Me.SqlDeleteCommand42
        Me.daKioskTransactions.InsertCommand = Me.SqlInsertCommand42
        Me.daKioskTransactions.SelectCommand = Me.SqlSelectCommand42
        Me.daKioskTransactions.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "KioskTransactions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("KioskTransactionID", "KioskTransactionID"), New System.Data.Common.DataColumnMapping("ReceiptNumber", "ReceiptNumber"), New System.Data.Common.DataColumnMapping("TransactionType", "TransactionType"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("FeeAmount", "FeeAmount"), New System.Data.Common.DataColumnMapping("QtyCredit", "QtyCredit"), New System.Data.Common.DataColumnMapping("Qty1", "Qty1"), New System.Data.Common.DataColumnMapping("Qty5", "Qty5"), New System.Data.Common.DataColumnMapping("Qty10", "Qty10"), New System.Data.Common.DataColumnMapping("Qty20", "Qty20"), New System.Data.Common.DataColumnMapping("Qty50", "Qty50"), New System.Data.Common.DataColumnMapping("Qty100", "Qty100"), New System.Data.Common.DataColumnMapping("DatePosted", "DatePosted"), New System.Data.Common.DataColumnMapping("Comment", "Comment"), New System.Data.Common.DataColumnMapping("Depositor", "Depositor"), New System.Data.Common.DataColumnMapping("CCNumber", "CCNumber"), New System.Data.Common.DataColumnMapping("CCAuthorization", "CCAuthorization"), New System.Data.Common.DataColumnMapping("CCLocation", "CCLocation"), New System.Data.Common.DataColumnMapping("CCTransactionID", "CCTransactionID"), New System.Data.Common.DataColumnMapping("CCExpiration", "CCExpiration"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("GiftCardNumber", "GiftCardNumber"), New System.Data.Common.DataColumnMapping("ATMCode", "ATMCode"), New System.Data.Common.DataColumnMapping("IsPosted", "IsPosted"), New System.Data.Common.DataColumnMapping("IsComplete", "IsComplete"), New System.Data.Common.DataColumnMapping("Timestamp", "Timestamp"), New System.Data.Common.DataColumnMapping("GUID", "GUID"), New System.Data.Common.DataColumnMapping("OtherFee", "OtherFee"), New System.Data.Common.DataColumnMapping("IsExported", "IsExported"), New System.Data.Common.DataColumnMapping("PhoneAccount", "PhoneAccount"), New System.Data.Common.DataColumnMapping("DepositorFirstName", "DepositorFirstName"), New System.Data.Common.DataColumnMapping("DepositorLastName", "DepositorLastName"), New System.Data.Common.DataColumnMapping("Address", "Address"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("ZIP", "ZIP"), New System.Data.Common.DataColumnMapping("LastExportError", "LastExportError"), New System.Data.Common.DataColumnMapping("PhoneProviderID", "PhoneProviderID"), New System.Data.Common.DataColumnMapping("DepositorPhone", "DepositorPhone")})})
        Me.daKioskTransactions.UpdateCommand = Me.SqlUpdateCommand42
        '
        'SqlSelectCommand13
        '
        Me.SqlSelectCommand13.CommandText = "SELECT RestrictionRuleID, RestrictionID, IsInclusive, Location1, Location2, Loca" & _
            "tion3, Location4, Gender, AgeMin, AgeMax, BalanceMin, BalanceMax, BalancePeriodD" & _
            "ays, PrivilegeLevelMin, PrivilegeLevelMax, Weekday, IndigentStatus, PropertyGrou" & _
            "pID, DebtMin, DebtMax, BillingFundID, BillingPeriod, MaxBillAmount, MinBillAmoun" & _
            "t, MaxBillCollectAmount, MinBillCollectAmount, ResidentIsActive, BalancePeriodDa" & _
            "ysMax, NotOrdered, NODays, IndigentEmail, IEDays FROM RestrictionRules"
        '
        'SqlInsertCommand13
        '
        Me.SqlInsertCommand13.CommandText = "INSERT INTO RestrictionRules(RestrictionID, IsInclusive, Location1, Location2, L" & _
            "ocation3, Location4, Gender, AgeMin, AgeMax, BalanceMin, BalanceMax, BalancePeri" & _
            "odDays, PrivilegeLevelMin, PrivilegeLevelMax, Weekday, IndigentStatus, PropertyG" & _
            "roupID, DebtMin, DebtMax, BillingFundID, BillingPeriod, MaxBillAmount, MinBillAm" & _
            "ount, MaxBillCollectAmount, MinBillCollectAmount, ResidentIsActive, BalancePerio" & _
            "dDaysMax, NotOrdered, NODays, IndigentEmail, IEDays) VALUES (@RestrictionID, @Is" & _
            "Inclusive, @Location1, @Location2, @Location3, @Location4, @Gender, @AgeMin, @Ag" & _
            "eMax, @BalanceMin, @BalanceMax, @BalancePeriodDays, @PrivilegeLevelMin, @Privile" & _
            "geLevelMax, @Weekday, @IndigentStatus, @PropertyGroupID, @DebtMin, @DebtMax, @Bi" & _
            "llingFundID, @BillingPeriod, @MaxBillAmount, @MinBillAmount, @MaxBillCollectAmou" & _
            "nt, @MinBillCollectAmount, @ResidentIsActive, @BalancePeriodDaysMax, @NotOrdered" & _
            ", @NODays, @IndigentEmail, @IEDays); SELECT RestrictionRuleID, RestrictionID, Is" & _
            "Inclusive, Location1, Location2, Location3, Location4, Gender, AgeMin, AgeMax, " & _
            "BalanceMin, BalanceMax, BalancePeriodDays, PrivilegeLevelMin, PrivilegeLevelMax," & _
            " Weekday, IndigentStatus, PropertyGroupID, DebtMin, DebtMax, BillingFundID, Bill" & _
            "ingPeriod, MaxBillAmount, MinBillAmount, MaxBillCollectAmount, MinBillCollectAmo" & _
            "unt, ResidentIsActive, BalancePeriodDaysMax, NotOrdered, NODays, IndigentEmail, " & _
            "IEDays FROM RestrictionRules WHERE (RestrictionRuleID = @@IDENTITY)"
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionID", System.Data.SqlDbType.Int, 4, "RestrictionID"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsInclusive", System.Data.SqlDbType.Bit, 1, "IsInclusive"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location1", System.Data.SqlDbType.VarChar, 100, "Location1"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location2", System.Data.SqlDbType.VarChar, 100, "Location2"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location3", System.Data.SqlDbType.VarChar, 100, "Location3"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location4", System.Data.SqlDbType.VarChar, 100, "Location4"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Gender", System.Data.SqlDbType.VarChar, 1, "Gender"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AgeMin", System.Data.SqlDbType.Int, 4, "AgeMin"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AgeMax", System.Data.SqlDbType.Int, 4, "AgeMax"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BalanceMin", System.Data.SqlDbType.Int, 4, "BalanceMin"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BalanceMax", System.Data.SqlDbType.Int, 4, "BalanceMax"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BalancePeriodDays", System.Data.SqlDbType.Int, 4, "BalancePeriodDays"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrivilegeLevelMin", System.Data.SqlDbType.Int, 4, "PrivilegeLevelMin"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrivilegeLevelMax", System.Data.SqlDbType.Int, 4, "PrivilegeLevelMax"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Weekday", System.Data.SqlDbType.Int, 4, "Weekday"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IndigentStatus", System.Data.SqlDbType.Int, 4, "IndigentStatus"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PropertyGroupID", System.Data.SqlDbType.Int, 4, "PropertyGroupID"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DebtMin", System.Data.SqlDbType.Int, 4, "DebtMin"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DebtMax", System.Data.SqlDbType.Int, 4, "DebtMax"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BillingFundID", System.Data.SqlDbType.Int, 4, "BillingFundID"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BillingPeriod", System.Data.SqlDbType.Int, 4, "BillingPeriod"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxBillAmount", System.Data.SqlDbType.Int, 4, "MaxBillAmount"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinBillAmount", System.Data.SqlDbType.Int, 4, "MinBillAmount"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxBillCollectAmount", System.Data.SqlDbType.Int, 4, "MaxBillCollectAmount"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinBillCollectAmount", System.Data.SqlDbType.Int, 4, "MinBillCollectAmount"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentIsActive", System.Data.SqlDbType.Int, 4, "ResidentIsActive"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BalancePeriodDaysMax", System.Data.SqlDbType.Int, 4, "BalancePeriodDaysMax"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NotOrdered", System.Data.SqlDbType.VarChar, 200, "NotOrdered"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NODays", System.Data.SqlDbType.Int, 4, "NODays"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IndigentEmail", System.Data.SqlDbType.Bit, 1, "IndigentEmail"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IEDays", System.Data.SqlDbType.Int, 4, "IEDays"))
        '
        'SqlUpdateCommand13
        '
        Me.SqlUpdateCommand13.CommandText = "UPDATE RestrictionRules SET RestrictionID = @RestrictionID, IsInclusive = @IsInc" & _
            "lusive, Location1 = @Location1, Location2 = @Location2, Location3 = @Location3, " & _
            "Location4 = @Location4, Gender = @Gender, AgeMin = @AgeMin, AgeMax = @AgeMax, Ba" & _
            "lanceMin = @BalanceMin, BalanceMax = @BalanceMax, BalancePeriodDays = @BalancePer" & _
            "iodDays, PrivilegeLevelMin = @PrivilegeLevelMin, PrivilegeLevelMax = @PrivilegeLe" & _
            "velMax, Weekday = @Weekday, IndigentStatus = @IndigentStatus, PropertyGroupID = @" & _
            "PropertyGroupID, DebtMin = @DebtMin, DebtMax = @DebtMax, BillingFundID = @Billing" & _
            "FundID, BillingPeriod = @BillingPeriod, MaxBillAmount = @MaxBillAmount, MinBillAm" & _
            "ount = @MinBillAmount, MaxBillCollectAmount = @MaxBillCollectAmount, MinBillColle" & _
            "ctAmount = @MinBillCollectAmount, ResidentIsActive = @ResidentIsActive, BalancePe" & _
            "riodDaysMax = @BalancePeriodDaysMax, NotOrdered = @NotOrdered, NODays = @NODays, " & _
            "IndigentEmail = @IndigentEmail, IEDays = @IEDays WHERE (RestrictionRuleID = @Orig" & _
            "inal_RestrictionRuleID) AND (AgeMax = @Original_AgeMax) AND (AgeMin = @Original_A" & _
            "geMin) AND (BalanceMax = @Original_BalanceMax) AND (BalanceMin = @Original_Balanc" & _
            "eMin) AND (BalancePeriodDays = @Original_BalancePeriodDays) AND (BalancePeriodDay" & _
            "sMax = @Original_BalancePeriodDaysMax) AND (BillingFundID = @Original_BillingFund" & _
            "ID) AND (BillingPeriod = @Original_BillingPeriod) AND (DebtMax = @Original_DebtMa" & _
            "x) AND (DebtMin = @Original_DebtMin) AND (Gender = @Original_Gender) AND (IEDays " & _
            "= @Original_IEDays) AND (IndigentEmail = @Original_IndigentEmail) AND (IndigentSt" & _
            "atus = @Original_IndigentStatus) AND (IsInclusive = @Original_IsInclusive) AND (L" & _
            "ocation1 = @Original_Location1) AND (Location2 = @Original_Location2) AND (Locatio" & _
            "n3 = @Original_Location3) AND (Location4 = @Original_Location4) AND (MaxBillAmoun" & _
            "t = @Original_MaxBillAmount) AND (MaxBillCollectAmount = @Original_MaxBillCollect" & _
            "Amount) AND (MinBillAmount = @Original_MinBillAmount) AND (MinBillCollectAmount =" & _
            " @Original_MinBillCollectAmount) AND (NODays = @Original_NODays) AND (NotOrdered " & _
            "= @Original_NotOrdered) AND (PrivilegeLevelMax = @Original_PrivilegeLevelMax) AND" & _
            " (PrivilegeLevelMin = @Original_PrivilegeLevelMin) AND (PropertyGroupID = @Origin" & _
            "al_PropertyGroupID) AND (ResidentIsActive = @Original_ResidentIsActive) AND (Rest" & _
            "rictionID = @Original_RestrictionID) AND (Weekday = @Original_Weekday); SELECT Re" & _
            "strictionRuleID, RestrictionID, IsInclusive, Location1, Location2, Location3, Lo" & _
            "cation4, Gender, AgeMin, AgeMax, BalanceMin, BalanceMax, BalancePeriodDays, Privi" & _
            "legeLevelMin, PrivilegeLevelMax, Weekday, IndigentStatus, PropertyGroupID, DebtMi" & _
            "n, DebtMax, BillingFundID, BillingPeriod, MaxBillAmount, MinBillAmount, MaxBillCo" & _
            "llectAmount, MinBillCollectAmount, ResidentIsActive, BalancePeriodDaysMax, NotOrd" & _
            "ered, NODays, IndigentEmail, IEDays FROM RestrictionRules WHERE (RestrictionRuleI" & _
            "D = @RestrictionRuleID)"
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionID", System.Data.SqlDbType.Int, 4, "RestrictionID"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsInclusive", System.Data.SqlDbType.Bit, 1, "IsInclusive"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location1", System.Data.SqlDbType.VarChar, 100, "Location1"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location2", System.Data.SqlDbType.VarChar, 100, "Location2"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location3", System.Data.SqlDbType.VarChar, 100, "Location3"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location4", System.Data.SqlDbType.VarChar, 100, "Location4"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Gender", System.Data.SqlDbType.VarChar, 1, "Gender"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AgeMin", System.Data.SqlDbType.Int, 4, "AgeMin"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AgeMax", System.Data.SqlDbType.Int, 4, "AgeMax"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BalanceMin", System.Data.SqlDbType.Int, 4, "BalanceMin"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BalanceMax", System.Data.SqlDbType.Int, 4, "BalanceMax"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BalancePeriodDays", System.Data.SqlDbType.Int, 4, "BalancePeriodDays"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrivilegeLevelMin", System.Data.SqlDbType.Int, 4, "PrivilegeLevelMin"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrivilegeLevelMax", System.Data.SqlDbType.Int, 4, "PrivilegeLevelMax"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Weekday", System.Data.SqlDbType.Int, 4, "Weekday"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IndigentStatus", System.Data.SqlDbType.Int, 4, "IndigentStatus"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PropertyGroupID", System.Data.SqlDbType.Int, 4, "PropertyGroupID"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DebtMin", System.Data.SqlDbType.Int, 4, "DebtMin"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DebtMax", System.Data.SqlDbType.Int, 4, "DebtMax"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BillingFundID", System.Data.SqlDbType.Int, 4, "BillingFundID"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BillingPeriod", System.Data.SqlDbType.Int, 4, "BillingPeriod"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxBillAmount", System.Data.SqlDbType.Int, 4, "MaxBillAmount"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinBillAmount", System.Data.SqlDbType.Int, 4, "MinBillAmount"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxBillCollectAmount", System.Data.SqlDbType.Int, 4, "MaxBillCollectAmount"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinBillCollectAmount", System.Data.SqlDbType.Int, 4, "MinBillCollectAmount"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentIsActive", System.Data.SqlDbType.Int, 4, "ResidentIsActive"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BalancePeriodDaysMax", System.Data.SqlDbType.Int, 4, "BalancePeriodDaysMax"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NotOrdered", System.Data.SqlDbType.VarChar, 200, "NotOrdered"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NODays", System.Data.SqlDbType.Int, 4, "NODays"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IndigentEmail", System.Data.SqlDbType.Bit, 1, "IndigentEmail"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IEDays", System.Data.SqlDbType.Int, 4, "IEDays"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionRuleID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionRuleID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AgeMax", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AgeMax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AgeMin", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AgeMin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalanceMax", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalanceMax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalanceMin", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalanceMin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalancePeriodDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalancePeriodDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalancePeriodDaysMax", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalancePeriodDaysMax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BillingFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BillingFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BillingPeriod", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BillingPeriod", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DebtMax", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DebtMax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DebtMin", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DebtMin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Gender", System.Data.SqlDbType.VarChar, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Gender", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IEDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IEDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IndigentEmail", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IndigentEmail", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IndigentStatus", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IndigentStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsInclusive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsInclusive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location1", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location2", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location3", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location4", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxBillAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxBillAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxBillCollectAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxBillCollectAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinBillAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinBillAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinBillCollectAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinBillCollectAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NODays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NODays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NotOrdered", System.Data.SqlDbType.VarChar, 200, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NotOrdered", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrivilegeLevelMax", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrivilegeLevelMax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrivilegeLevelMin", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrivilegeLevelMin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyGroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentIsActive", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentIsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Weekday", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Weekday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionRuleID", System.Data.SqlDbType.Int, 4, "RestrictionRuleID"))
        '
        'SqlDeleteCommand13
        '
        Me.SqlDeleteCommand13.CommandText = "DELETE FROM RestrictionRules WHERE (RestrictionRuleID = @Original_RestrictionRul" & _
            "eID) AND (AgeMax = @Original_AgeMax) AND (AgeMin = @Original_AgeMin) AND (Balanc" & _
            "eMax = @Original_BalanceMax) AND (BalanceMin = @Original_BalanceMin) AND (Balance" & _
            "PeriodDays = @Original_BalancePeriodDays) AND (BalancePeriodDaysMax = @Original_B" & _
            "alancePeriodDaysMax) AND (BillingFundID = @Original_BillingFundID) AND (BillingPe" & _
            "riod = @Original_BillingPeriod) AND (DebtMax = @Original_DebtMax) AND (DebtMin = " & _
            "@Original_DebtMin) AND (Gender = @Original_Gender) AND (IEDays = @Original_IEDays" & _
            ") AND (IndigentEmail = @Original_IndigentEmail) AND (IndigentStatus = @Original_I" & _
            "ndigentStatus) AND (IsInclusive = @Original_IsInclusive) AND (Location1 = @Origin" & _
            "al_Location1) AND (Location2 = @Original_Location2) AND (Location3 = @Original_Lo" & _
            "cation3) AND (Location4 = @Original_Location4) AND (MaxBillAmount = @Original_Max" & _
            "BillAmount) AND (MaxBillCollectAmount = @Original_MaxBillCollectAmount) AND (MinB" & _
            "illAmount = @Original_MinBillAmount) AND (MinBillCollectAmount = @Original_MinBil" & _
            "lCollectAmount) AND (NODays = @Original_NODays) AND (NotOrdered = @Original_NotOr" & _
            "dered) AND (PrivilegeLevelMax = @Original_PrivilegeLevelMax) AND (PrivilegeLevelM" & _
            "in = @Original_PrivilegeLevelMin) AND (PropertyGroupID = @Original_PropertyGroupI" & _
            "D) AND (ResidentIsActive = @Original_ResidentIsActive) AND (RestrictionID = @Orig" & _
            "inal_RestrictionID) AND (Weekday = @Original_Weekday)"
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionRuleID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionRuleID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AgeMax", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AgeMax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AgeMin", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AgeMin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalanceMax", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalanceMax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalanceMin", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalanceMin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalancePeriodDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalancePeriodDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalancePeriodDaysMax", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalancePeriodDaysMax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BillingFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BillingFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BillingPeriod", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BillingPeriod", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DebtMax", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DebtMax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DebtMin", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DebtMin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Gender", System.Data.SqlDbType.VarChar, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Gender", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IEDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IEDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IndigentEmail", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IndigentEmail", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IndigentStatus", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IndigentStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsInclusive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsInclusive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location1", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location2", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location3", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location4", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxBillAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxBillAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxBillCollectAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxBillCollectAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinBillAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinBillAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinBillCollectAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinBillCollectAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NODays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NODays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NotOrdered", System.Data.SqlDbType.VarChar, 200, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NotOrdered", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrivilegeLevelMax", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrivilegeLevelMax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrivilegeLevelMin", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrivilegeLevelMin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyGroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentIsActive", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentIsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Weekday", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Weekday", System.Data.DataRowVersion.Original, Nothing))
        '
        'daRestrictionRules
        '
        Me.daRestrictionRules.DeleteCommand = Me.SqlDeleteCommand13
        Me.daRestrictionRules.InsertCommand = Me.SqlInsertCommand13
        Me.daRestrictionRules.SelectCommand = Me.SqlSelectCommand13
        Me.daRestrictionRules.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RestrictionRules", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("RestrictionRuleID", "RestrictionRuleID"), New System.Data.Common.DataColumnMapping("RestrictionID", "RestrictionID"), New System.Data.Common.DataColumnMapping("IsInclusive", "IsInclusive"), New System.Data.Common.DataColumnMapping("Location1", "Location1"), New System.Data.Common.DataColumnMapping("Location2", "Location2"), New System.Data.Common.DataColumnMapping("Location3", "Location3"), New System.Data.Common.DataColumnMapping("Location4", "Location4"), New System.Data.Common.DataColumnMapping("Gender", "Gender"), New System.Data.Common.DataColumnMapping("AgeMin", "AgeMin"), New System.Data.Common.DataColumnMapping("AgeMax", "AgeMax"), New System.Data.Common.DataColumnMapping("BalanceMin", "BalanceMin"), New System.Data.Common.DataColumnMapping("BalanceMax", "BalanceMax"), New System.Data.Common.DataColumnMapping("BalancePeriodDays", "BalancePeriodDays"), New System.Data.Common.DataColumnMapping("PrivilegeLevelMin", "PrivilegeLevelMin"), New System.Data.Common.DataColumnMapping("PrivilegeLevelMax", "PrivilegeLevelMax"), New System.Data.Common.DataColumnMapping("Weekday", "Weekday"), New System.Data.Common.DataColumnMapping("IndigentStatus", "IndigentStatus"), New System.Data.Common.DataColumnMapping("PropertyGroupID", "PropertyGroupID"), New System.Data.Common.DataColumnMapping("DebtMin", "DebtMin"), New System.Data.Common.DataColumnMapping("DebtMax", "DebtMax"), New System.Data.Common.DataColumnMapping("BillingFundID", "BillingFundID"), New System.Data.Common.DataColumnMapping("BillingPeriod", "BillingPeriod"), New System.Data.Common.DataColumnMapping("MaxBillAmount", "MaxBillAmount"), New System.Data.Common.DataColumnMapping("MinBillAmount", "MinBillAmount"), New System.Data.Common.DataColumnMapping("MaxBillCollectAmount", "MaxBillCollectAmount"), New System.Data.Common.DataColumnMapping("MinBillCollectAmount", "MinBillCollectAmount"), New System.Data.Common.DataColumnMapping("ResidentIsActive", "ResidentIsActive"), New System.Data.Common.DataColumnMapping("BalancePeriodDaysMax", "BalancePeriodDaysMax"), New System.Data.Common.DataColumnMapping("NotOrdered", "NotOrdered"), New System.Data.Common.DataColumnMapping("NODays", "NODays"), New System.Data.Common.DataColumnMapping("IndigentEmail", "IndigentEmail"), New System.Data.Common.DataColumnMapping("IEDays", "IEDays")})})
        Me.daRestrictionRules.UpdateCommand = Me.SqlUpdateCommand13
        '
        'SqlSelectCommand74
        '
        Me.SqlSelectCommand74.CommandText = "SELECT IndigentEmailChoiceID, ResidentGUID, ChoseEmail, ChoiceDate, EffectiveDate" & _
            " FROM IndigentEmailChoices"
        '
        'SqlInsertCommand74
        '
        Me.SqlInsertCommand74.CommandText = "INSERT INTO IndigentEmailChoices(ResidentGUID, ChoseEmail, ChoiceDate, EffectiveD" & _
            "ate) VALUES (@ResidentGUID, @ChoseEmail, @ChoiceDate, @EffectiveDate); SELECT In" & _
            "digentEmailChoiceID, ResidentGUID, ChoseEmail, ChoiceDate, EffectiveDate FROM In" & _
            "digentEmailChoices WHERE (IndigentEmailChoiceID = @@IDENTITY)"
        Me.SqlInsertCommand74.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentGUID", System.Data.SqlDbType.UniqueIdentifier, 16, "ResidentGUID"))
        Me.SqlInsertCommand74.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ChoseEmail", System.Data.SqlDbType.Bit, 1, "ChoseEmail"))
        Me.SqlInsertCommand74.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ChoiceDate", System.Data.SqlDbType.DateTime, 8, "ChoiceDate"))
        Me.SqlInsertCommand74.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EffectiveDate", System.Data.SqlDbType.DateTime, 8, "EffectiveDate"))
        '
        'SqlUpdateCommand73
        '
        Me.SqlUpdateCommand73.CommandText = "UPDATE IndigentEmailChoices SET ResidentGUID = @ResidentGUID, ChoseEmail = @Chose" & _
            "Email, ChoiceDate = @ChoiceDate, EffectiveDate = @EffectiveDate WHERE (IndigentE" & _
            "mailChoiceID = @Original_IndigentEmailChoiceID) AND (ChoiceDate = @Original_Choi" & _
            "ceDate) AND (ChoseEmail = @Original_ChoseEmail) AND (EffectiveDate = @Original_E" & _
            "ffectiveDate OR @Original_EffectiveDate IS NULL AND EffectiveDate IS NULL) AND (R" & _
            "esidentGUID = @Original_ResidentGUID); SELECT IndigentEmailChoiceID, ResidentGUID" & _
            ", ChoseEmail, ChoiceDate, EffectiveDate FROM IndigentEmailChoices WHERE (Indigent" & _
            "EmailChoiceID = @IndigentEmailChoiceID)"
        Me.SqlUpdateCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentGUID", System.Data.SqlDbType.UniqueIdentifier, 16, "ResidentGUID"))
        Me.SqlUpdateCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ChoseEmail", System.Data.SqlDbType.Bit, 1, "ChoseEmail"))
        Me.SqlUpdateCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ChoiceDate", System.Data.SqlDbType.DateTime, 8, "ChoiceDate"))
        Me.SqlUpdateCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EffectiveDate", System.Data.SqlDbType.DateTime, 8, "EffectiveDate"))
        Me.SqlUpdateCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IndigentEmailChoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IndigentEmailChoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ChoiceDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChoiceDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ChoseEmail", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChoseEmail", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EffectiveDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EffectiveDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentGUID", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentGUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IndigentEmailChoiceID", System.Data.SqlDbType.Int, 4, "IndigentEmailChoiceID"))
        '
        'SqlDeleteCommand73
        '
        Me.SqlDeleteCommand73.CommandText = "DELETE FROM IndigentEmailChoices WHERE (IndigentEmailChoiceID = @Original_Indigen" & _
            "tEmailChoiceID) AND (ChoiceDate = @Original_ChoiceDate) AND (ChoseEmail = @Origi" & _
            "nal_ChoseEmail) AND (EffectiveDate = @Original_EffectiveDate OR @Original_Effect" & _
            "iveDate IS NULL AND EffectiveDate IS NULL) AND (ResidentGUID = @Original_Resident" & _
            "GUID)"
        Me.SqlDeleteCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IndigentEmailChoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IndigentEmailChoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ChoiceDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChoiceDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ChoseEmail", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChoseEmail", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EffectiveDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EffectiveDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand73.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentGUID", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentGUID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daIndigentEmailChoices
        '
        Me.daIndigentEmailChoices.DeleteCommand = Me.SqlDeleteCommand73
        Me.daIndigentEmailChoices.InsertCommand = Me.SqlInsertCommand74
        Me.daIndigentEmailChoices.SelectCommand = Me.SqlSelectCommand74
        Me.daIndigentEmailChoices.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "IndigentEmailChoices", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("IndigentEmailChoiceID", "IndigentEmailChoiceID"), New System.Data.Common.DataColumnMapping("ResidentGUID", "ResidentGUID"), New System.Data.Common.DataColumnMapping("ChoseEmail", "ChoseEmail"), New System.Data.Common.DataColumnMapping("ChoiceDate", "ChoiceDate"), New System.Data.Common.DataColumnMapping("EffectiveDate", "EffectiveDate")})})
        Me.daIndigentEmailChoices.UpdateCommand = Me.SqlUpdateCommand73
        '
        'SqlSelectCommand26
        '
        Me.SqlSelectCommand26.CommandText = "SELECT AutoTransactionID, EntityID, Amount, IsActive, DateAssigned, DateStart, Da" & _
            "teEnd, DateLastApplied, Type, PeriodType, WeekStart, Comment, UserID, LastUpdate" & _
            "UserID, IsProrated, SecEntityID, DateNextDue, FacilityID, IsRefunded, TagID, Dat" & _
            "eDisabled, TotalAmount, ProcessingMethod, RestrictionID, PeriodLength, Collection" & _
            "AmountThreshold, FixedRateDays FROM AutoTransactions"
        '
        'SqlInsertCommand26
        '
        Me.SqlInsertCommand26.CommandText = "INSERT INTO AutoTransactions(EntityID, Amount, IsActive, DateAssigned, DateStart," & _
            " DateEnd, DateLastApplied, Type, PeriodType, WeekStart, Comment, UserID, LastUpd" & _
            "ateUserID, IsProrated, SecEntityID, DateNextDue, FacilityID, IsRefunded, TagID, " & _
            "DateDisabled, TotalAmount, ProcessingMethod, RestrictionID, PeriodLength, Collect" & _
            "ionAmountThreshold, FixedRateDays) VALUES (@EntityID, @Amount, @IsActive, @DateA" & _
            "ssigned, @DateStart, @DateEnd, @DateLastApplied, @Type, @PeriodType, @WeekStart," & _
            " @Comment, @UserID, @LastUpdateUserID, @IsProrated, @SecEntityID, @DateNextDue, " & _
            "@FacilityID, @IsRefunded, @TagID, @DateDisabled, @TotalAmount, @ProcessingMethod" & _
            ", @RestrictionID, @PeriodLength, @CollectionAmountThreshold, @FixedRateDays); SEL" & _
            "ECT AutoTransactionID, EntityID, Amount, IsActive, DateAssigned, DateStart, DateE" & _
            "nd, DateLastApplied, Type, PeriodType, WeekStart, Comment, UserID, LastUpdateUser" & _
            "ID, IsProrated, SecEntityID, DateNextDue, FacilityID, IsRefunded, TagID, DateDisa" & _
            "bled, TotalAmount, ProcessingMethod, RestrictionID, PeriodLength, CollectionAmoun" & _
            "tThreshold, FixedRateDays FROM AutoTransactions WHERE (AutoTransactionID = @@IDEN" & _
            "TITY)"
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Amount", System.Data.SqlDbType.Int, 4, "Amount"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateAssigned", System.Data.SqlDbType.DateTime, 8, "DateAssigned"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateStart", System.Data.SqlDbType.DateTime, 8, "DateStart"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateEnd", System.Data.SqlDbType.DateTime, 8, "DateEnd"))
    End Sub

#End Region
End Class
