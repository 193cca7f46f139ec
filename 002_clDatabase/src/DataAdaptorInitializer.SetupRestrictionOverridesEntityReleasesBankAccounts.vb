Imports System.Data.SqlClient
Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart28()
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NoVideoCommunication", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoVideoCommunication", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NoWebOrders", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoWebOrders", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PeriodType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PeriodType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PostOnlyItemsWithin", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PostOnlyItemsWithin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PriceListID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PriceListID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrimaryBankAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrimaryBankAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrimarySavingsAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrimarySavingsAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemoveOnRelease", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemoveOnRelease", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionalRestriction", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionalRestriction", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionID", System.Data.SqlDbType.Int, 4, "RestrictionID"))
        Me.SqlDeleteCommand16.CommandText = "DELETE FROM Restrictions WHERE (RestrictionID = @Original_RestrictionID) AND (Aut" & _
            "oBillingFundAmount = @Original_AutoBillingFundAmount) AND (AutoBillingFundCommen" & _
            "t = @Original_AutoBillingFundComment) AND (AutoBillingFundFrequency = @Original_" & _
            "AutoBillingFundFrequency) AND (AutoBillingFundID = @Original_AutoBillingFundID) " & _
            "AND (AutoPostEnabled = @Original_AutoPostEnabled) AND (AutoPostFriday = @Origina" & _
            "l_AutoPostFriday) AND (AutoPostMonday = @Original_AutoPostMonday) AND (AutoPostS" & _
            "aturday = @Original_AutoPostSaturday) AND (AutoPostSunday = @Original_AutoPostSun" & _
            "day) AND (AutoPostThursday = @Original_AutoPostThursday) AND (AutoPostTuesday = " & _
            "@Original_AutoPostTuesday) AND (AutoPostWednesday = @Original_AutoPostWednesday)" & _
            " AND (Comment = @Original_Comment) AND (CustomerSiteID = @Original_CustomerSiteID" & _
            ") AND (IsActive = @Original_IsActive) AND (IsActiveFriday = @Original_IsActiveFri" & _
            "day) AND (IsActiveMonday = @Original_IsActiveMonday) AND (IsActiveSaturday = @Ori" & _
            "ginal_IsActiveSaturday) AND (IsActiveSunday = @Original_IsActiveSunday) AND (IsAc" & _
            "tiveThursday = @Original_IsActiveThursday) AND (IsActiveTuesday = @Original_IsAct" & _
            "iveTuesday) AND (IsActiveWednesday = @Original_IsActiveWednesday) AND (IsAutoAssi" & _
            "gn = @Original_IsAutoAssign) AND (IsAutoRemove = @Original_IsAutoRemove) AND (IsM" & _
            "anualAssign = @Original_IsManualAssign) AND (IsOverridable = @Original_IsOverrida" & _
            "ble) AND (IsPretax = @Original_IsPretax) AND (IsScanReject = @Original_IsScanReje" & _
            "ct) AND (ManualAssignDays = @Original_ManualAssignDays) AND (Name = @Original_Nam" & _
            "e) AND (NoCommunication = @Original_NoCommunication) AND (NoMoneyReceipts = @Orig" & _
            "inal_NoMoneyReceipts) AND (NoVideoCommunication = @Original_NoVideoCommunication)" & _
            " AND (NoWebOrders = @Original_NoWebOrders) AND (PeriodType = @Original_PeriodType" & _
            ") AND (PostOnlyItemsWithin = @Original_PostOnlyItemsWithin) AND (PriceListID = @O" & _
            "riginal_PriceListID) AND (PrimaryBankAccount = @Original_PrimaryBankAccount) AND " & _
            "(PrimarySavingsAccount = @Original_PrimarySavingsAccount) AND (RemoveOnRelease = " & _
            "@Original_RemoveOnRelease) AND (TransactionalRestriction = @Original_Transactiona" & _
            "lRestriction)"
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoBillingFundAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoBillingFundComment", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoBillingFundFrequency", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundFrequency", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoBillingFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostEnabled", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostEnabled", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostFriday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostFriday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostMonday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostMonday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostSaturday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostSaturday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostSunday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostSunday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostThursday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostThursday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostTuesday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostTuesday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostWednesday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostWednesday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveFriday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveFriday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveMonday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveMonday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveSaturday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveSaturday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveSunday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveSunday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveThursday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveThursday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveTuesday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveTuesday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveWednesday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveWednesday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsAutoAssign", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoAssign", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsAutoRemove", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoRemove", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsManualAssign", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsManualAssign", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsOverridable", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOverridable", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPretax", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPretax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsScanReject", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsScanReject", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ManualAssignDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ManualAssignDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NoCommunication", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoCommunication", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NoMoneyReceipts", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoMoneyReceipts", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NoVideoCommunication", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoVideoCommunication", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NoWebOrders", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoWebOrders", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PeriodType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PeriodType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PostOnlyItemsWithin", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PostOnlyItemsWithin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PriceListID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PriceListID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrimaryBankAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrimaryBankAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrimarySavingsAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrimarySavingsAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemoveOnRelease", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemoveOnRelease", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionalRestriction", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionalRestriction", System.Data.DataRowVersion.Original, Nothing))
        Me.daRestrictions.DeleteCommand = Me.SqlDeleteCommand16
        Me.daRestrictions.InsertCommand = Me.SqlInsertCommand16
        Me.daRestrictions.SelectCommand = Me.SqlSelectCommand16
        Me.daRestrictions.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Restrictions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("RestrictionID", "RestrictionID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("IsPretax", "IsPretax"), New System.Data.Common.DataColumnMapping("IsAutoRemove", "IsAutoRemove"), New System.Data.Common.DataColumnMapping("IsAutoAssign", "IsAutoAssign"), New System.Data.Common.DataColumnMapping("IsManualAssign", "IsManualAssign"), New System.Data.Common.DataColumnMapping("ManualAssignDays", "ManualAssignDays"), New System.Data.Common.DataColumnMapping("PeriodType", "PeriodType"), New System.Data.Common.DataColumnMapping("Comment", "Comment"), New System.Data.Common.DataColumnMapping("IsScanReject", "IsScanReject"), New System.Data.Common.DataColumnMapping("IsActiveMonday", "IsActiveMonday"), New System.Data.Common.DataColumnMapping("IsActiveTuesday", "IsActiveTuesday"), New System.Data.Common.DataColumnMapping("IsActiveWednesday", "IsActiveWednesday"), New System.Data.Common.DataColumnMapping("IsActiveThursday", "IsActiveThursday"), New System.Data.Common.DataColumnMapping("IsActiveFriday", "IsActiveFriday"), New System.Data.Common.DataColumnMapping("IsActiveSaturday", "IsActiveSaturday"), New System.Data.Common.DataColumnMapping("IsActiveSunday", "IsActiveSunday"), New System.Data.Common.DataColumnMapping("PriceListID", "PriceListID"), New System.Data.Common.DataColumnMapping("CustomerSiteID", "CustomerSiteID"), New System.Data.Common.DataColumnMapping("NoMoneyReceipts", "NoMoneyReceipts"), New System.Data.Common.DataColumnMapping("AutoPostMonday", "AutoPostMonday"), New System.Data.Common.DataColumnMapping("AutoPostTuesday", "AutoPostTuesday"), New System.Data.Common.DataColumnMapping("AutoPostWednesday", "AutoPostWednesday"), New System.Data.Common.DataColumnMapping("AutoPostThursday", "AutoPostThursday"), New System.Data.Common.DataColumnMapping("AutoPostFriday", "AutoPostFriday"), New System.Data.Common.DataColumnMapping("AutoPostSaturday", "AutoPostSaturday"), New System.Data.Common.DataColumnMapping("AutoPostSunday", "AutoPostSunday"), New System.Data.Common.DataColumnMapping("AutoPostEnabled", "AutoPostEnabled"), New System.Data.Common.DataColumnMapping("TransactionalRestriction", "TransactionalRestriction"), New System.Data.Common.DataColumnMapping("PrimaryBankAccount", "PrimaryBankAccount"), New System.Data.Common.DataColumnMapping("PrimarySavingsAccount", "PrimarySavingsAccount"), New System.Data.Common.DataColumnMapping("IsOverridable", "IsOverridable"), New System.Data.Common.DataColumnMapping("PostOnlyItemsWithin", "PostOnlyItemsWithin"), New System.Data.Common.DataColumnMapping("NoCommunication", "NoCommunication"), New System.Data.Common.DataColumnMapping("AutoBillingFundID", "AutoBillingFundID"), New System.Data.Common.DataColumnMapping("AutoBillingFundAmount", "AutoBillingFundAmount"), New System.Data.Common.DataColumnMapping("AutoBillingFundComment", "AutoBillingFundComment"), New System.Data.Common.DataColumnMapping("AutoBillingFundFrequency", "AutoBillingFundFrequency"), New System.Data.Common.DataColumnMapping("NoWebOrders", "NoWebOrders"), New System.Data.Common.DataColumnMapping("RemoveOnRelease", "RemoveOnRelease"), New System.Data.Common.DataColumnMapping("NoVideoCommunication", "NoVideoCommunication")})})
        Me.daRestrictions.UpdateCommand = Me.SqlUpdateCommand16
        '
        'SqlSelectCommand75
        '
        Me.SqlSelectCommand75.CommandText = "SELECT RestrictionOverrideID, OverrideRestrictionID, OverriddenRestrictionID FRO" & _
            "M RestrictionOverrides"
        '
        'SqlInsertCommand75
        '
        Me.SqlInsertCommand75.CommandText = "INSERT INTO RestrictionOverrides(OverrideRestrictionID, OverriddenRestrictionID)" & _
            " VALUES (@OverrideRestrictionID, @OverriddenRestrictionID); SELECT RestrictionOv" & _
            "errideID, OverrideRestrictionID, OverriddenRestrictionID FROM RestrictionOverrid" & _
            "es WHERE (RestrictionOverrideID = @@IDENTITY)"
        Me.SqlInsertCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverrideRestrictionID", System.Data.SqlDbType.Int, 4, "OverrideRestrictionID"))
        Me.SqlInsertCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverriddenRestrictionID", System.Data.SqlDbType.Int, 4, "OverriddenRestrictionID"))
        '
        'SqlUpdateCommand74
        '
        Me.SqlUpdateCommand74.CommandText = "UPDATE RestrictionOverrides SET OverrideRestrictionID = @OverrideRestrictionID, " & _
            "OverriddenRestrictionID = @OverriddenRestrictionID WHERE (RestrictionOverrideID " & _
            "= @Original_RestrictionOverrideID) AND (OverriddenRestrictionID = @Original_Ove" & _
            "rriddenRestrictionID) AND (OverrideRestrictionID = @Original_OverrideRestriction" & _
            "ID); SELECT RestrictionOverrideID, OverrideRestrictionID, OverriddenRestrictionI" & _
            "D FROM RestrictionOverrides WHERE (RestrictionOverrideID = @RestrictionOverrideI" & _
            "D)"
        Me.SqlUpdateCommand74.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverrideRestrictionID", System.Data.SqlDbType.Int, 4, "OverrideRestrictionID"))
        Me.SqlUpdateCommand74.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverriddenRestrictionID", System.Data.SqlDbType.Int, 4, "OverriddenRestrictionID"))
        Me.SqlUpdateCommand74.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionOverrideID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionOverrideID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand74.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverriddenRestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverriddenRestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand74.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverrideRestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverrideRestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand74.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionOverrideID", System.Data.SqlDbType.Int, 4, "RestrictionOverrideID"))
        '
        'SqlDeleteCommand74
        '
        Me.SqlDeleteCommand74.CommandText = "DELETE FROM RestrictionOverrides WHERE (RestrictionOverrideID = @Original_Restric" & _
            "tionOverrideID) AND (OverriddenRestrictionID = @Original_OverriddenRestrictionID" & _
            ") AND (OverrideRestrictionID = @Original_OverrideRestrictionID)"
        Me.SqlDeleteCommand74.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionOverrideID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionOverrideID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand74.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverriddenRestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverriddenRestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand74.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverrideRestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverrideRestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.daRestrictionOverrides.DeleteCommand = Me.SqlDeleteCommand74
        Me.daRestrictionOverrides.InsertCommand = Me.SqlInsertCommand75
        Me.daRestrictionOverrides.SelectCommand = Me.SqlSelectCommand75
        Me.daRestrictionOverrides.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RestrictionOverrides", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("RestrictionOverrideID", "RestrictionOverrideID"), New System.Data.Common.DataColumnMapping("OverrideRestrictionID", "OverrideRestrictionID"), New System.Data.Common.DataColumnMapping("OverriddenRestrictionID", "OverriddenRestrictionID")})})
        Me.daRestrictionOverrides.UpdateCommand = Me.SqlUpdateCommand74
        '
        'daEntityReleases
        '
        Me.daEntityReleases.DeleteCommand = Me.SqlDeleteCommand75
        Me.daEntityReleases.InsertCommand = Me.SqlInsertCommand76
        Me.daEntityReleases.SelectCommand = Me.SqlSelectCommand76
        Me.daEntityReleases.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EntityReleases", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EntityReleaseID", "EntityReleaseID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("ReleaseStep", "ReleaseStep"), New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated"), New System.Data.Common.DataColumnMapping("EntityReleaseVersion", "EntityReleaseVersion")})})
        Me.daEntityReleases.UpdateCommand = Me.SqlUpdateCommand75
        '
        'SqlDeleteCommand75
        '
        Me.SqlDeleteCommand75.CommandText = "DELETE FROM EntityReleases WHERE (EntityReleaseID = @Original_EntityReleaseID) A" & _
            "ND (EntityID = @Original_EntityID) AND (EntityReleaseVersion = @Original_EntityR" & _
            "eleaseVersion) AND (ReleaseStep = @Original_ReleaseStep)"
        Me.SqlDeleteCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityReleaseID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityReleaseID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityReleaseVersion", System.Data.SqlDbType.VarBinary, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityReleaseVersion", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReleaseStep", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReleaseStep", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand76
        '
        Me.SqlInsertCommand76.CommandText = "INSERT INTO EntityReleases(EntityID, ReleaseStep, LastUpdated) VALUES (@EntityID," & _
            " @ReleaseStep, @LastUpdated); SELECT EntityReleaseID, EntityID, ReleaseStep, Las" & _
            "tUpdated, EntityReleaseVersion FROM EntityReleases WHERE (EntityReleaseID = @@ID" & _
            "ENTITY)"
        Me.SqlInsertCommand76.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand76.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReleaseStep", System.Data.SqlDbType.Int, 4, "ReleaseStep"))
        Me.SqlInsertCommand76.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastUpdated", System.Data.SqlDbType.DateTime, 8, "LastUpdated"))
        Me.SqlInsertCommand76.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityReleaseVersion", System.Data.SqlDbType.VarBinary, 8, "EntityReleaseVersion"))
        '
        'SqlSelectCommand76
        '
        Me.SqlSelectCommand76.CommandText = "SELECT EntityReleaseID, EntityID, ReleaseStep, LastUpdated, EntityReleaseVersion " & _
            "FROM EntityReleases"
        '
        'SqlUpdateCommand75
        '
        Me.SqlUpdateCommand75.CommandText = "UPDATE EntityReleases SET EntityID = @EntityID, ReleaseStep = @ReleaseStep, LastU" & _
            "pdated = @LastUpdated WHERE (EntityReleaseID = @Original_EntityReleaseID) AND (E" & _
            "ntityID = @Original_EntityID) AND (EntityReleaseVersion = @Original_EntityReleaseVersion) AND (ReleaseStep = @Original_ReleaseStep); SELECT " & _
            "EntityReleaseID, EntityID, ReleaseStep, LastUpdated, EntityReleaseVersion FROM E" & _
            "ntityReleases WHERE (EntityReleaseID = @EntityReleaseID)"
        Me.SqlUpdateCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReleaseStep", System.Data.SqlDbType.Int, 4, "ReleaseStep"))
        Me.SqlUpdateCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastUpdated", System.Data.SqlDbType.DateTime, 8, "LastUpdated"))
        Me.SqlUpdateCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityReleaseID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityReleaseID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityReleaseVersion", System.Data.SqlDbType.VarBinary, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityReleaseVersion", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReleaseStep", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReleaseStep", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand75.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityReleaseID", System.Data.SqlDbType.Int, 4, "EntityReleaseID"))
        '
        'SqlSelectCommand5
        '
        Me.SqlSelectCommand5.CommandText = "SELECT BankAccountID, BankAccountNumber, BankAccountName, LedgerReference, Allowe" & _
            "dUserID, InterestFundID, InterestDistributionType, InterestDonationFundID, ACHOn" & _
            "ly, Routing, FacilityCheckPrintInfo, BankCheckPrintInfo, MicrAccount, DateLocked" & _
            " FROM BankAccounts"
        Me.SqlSelectCommand5.Connection = Me.SqlConnection1
        '
        'SqlInsertCommand5
        '
        Me.SqlInsertCommand5.CommandText = "INSERT INTO BankAccounts(BankAccountNumber, BankAccountName, LedgerReference, All" & _
            "owedUserID, InterestFundID, InterestDistributionType, InterestDonationFundID, AC" & _
            "HOnly, Routing, FacilityCheckPrintInfo, BankCheckPrintInfo, MicrAccount, DateLoc" & _
            "ked) VALUES (@BankAccountNumber, @BankAccountName, @LedgerReference, @AllowedUse" & _
            "rID, @InterestFundID, @InterestDistributionType, @InterestDonationFundID, @ACHOn" & _
            "ly, @Routing, @FacilityCheckPrintInfo, @BankCheckPrintInfo, @MicrAccount, @DateL" & _
            "ocked); SELECT BankAccountID, BankAccountNumber, BankAccountName, LedgerReferenc" & _
            "e, AllowedUserID, InterestFundID, InterestDistributionType, InterestDonationFund" & _
            "ID, ACHOnly, Routing, FacilityCheckPrintInfo, BankCheckPrintInfo, MicrAccount, D" & _
            "ateLocked FROM BankAccounts WHERE (BankAccountID = @@IDENTITY)"
        Me.SqlInsertCommand5.Connection = Me.SqlConnection1
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountNumber", System.Data.SqlDbType.VarChar, 50, "BankAccountNumber"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountName", System.Data.SqlDbType.VarChar, 50, "BankAccountName"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LedgerReference", System.Data.SqlDbType.Int, 4, "LedgerReference"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowedUserID", System.Data.SqlDbType.Int, 4, "AllowedUserID"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterestFundID", System.Data.SqlDbType.Int, 4, "InterestFundID"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterestDistributionType", System.Data.SqlDbType.Int, 4, "InterestDistributionType"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterestDonationFundID", System.Data.SqlDbType.Int, 4, "InterestDonationFundID"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ACHOnly", System.Data.SqlDbType.Bit, 1, "ACHOnly"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Routing", System.Data.SqlDbType.VarChar, 9, "Routing"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityCheckPrintInfo", System.Data.SqlDbType.VarChar, 200, "FacilityCheckPrintInfo"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankCheckPrintInfo", System.Data.SqlDbType.VarChar, 200, "BankCheckPrintInfo"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MicrAccount", System.Data.SqlDbType.VarChar, 30, "MicrAccount"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateLocked", System.Data.SqlDbType.DateTime, 8, "DateLocked"))
        '
        'SqlUpdateCommand5
        '
        Me.SqlUpdateCommand5.CommandText = "UPDATE BankAccounts SET BankAccountNumber = @BankAccountNumber, BankAccountName =" & _
            " @BankAccountName, LedgerReference = @LedgerReference, AllowedUserID = @AllowedU" & _
            "serID, InterestFundID = @InterestFundID, InterestDistributionType = @InterestDis" & _
            "tributionType, InterestDonationFundID = @InterestDonationFundID, ACHOnly = @ACHO" & _
            "nly, Routing = @Routing, FacilityCheckPrintInfo = @FacilityCheckPrintInfo, BankC" & _
            "heckPrintInfo = @BankCheckPrintInfo, MicrAccount = @MicrAccount, DateLocked = @D" & _
            "ateLocked WHERE (BankAccountID = @Original_BankAccountID) AND (ACHOnly = @Origin" & _
            "al_ACHOnly) AND (AllowedUserID = @Original_AllowedUserID) AND (BankAccountName =" & _
            " @Original_BankAccountName) AND (BankAccountNumber = @Original_BankAccountNumber)" & _
            " AND (BankCheckPrintInfo = @Original_BankCheckPrintInfo) AND (DateLocked = @Orig" & _
            "inal_DateLocked) AND (FacilityCheckPrintInfo = @Original_FacilityCheckPrintInfo)" & _
            " AND (InterestDistributionType = @Original_InterestDistributionType) AND (Interes" & _
            "tDonationFundID = @Original_InterestDonationFundID) AND (InterestFundID = @Origin" & _
            "al_InterestFundID) AND (LedgerReference = @Original_LedgerReference) AND (MicrAc" & _
            "count = @Original_MicrAccount) AND (Routing = @Original_Routing); SELECT BankAcco" & _
            "untID, BankAccountNumber, BankAccountName, LedgerReference, AllowedUserID, Intere" & _
            "stFundID, InterestDistributionType, InterestDonationFundID, ACHOnly, Routing, Fac" & _
            "ilityCheckPrintInfo, BankCheckPrintInfo, MicrAccount, DateLocked FROM BankAccount" & _
            "s WHERE (BankAccountID = @BankAccountID)"
        Me.SqlUpdateCommand5.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountNumber", System.Data.SqlDbType.VarChar, 50, "BankAccountNumber"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountName", System.Data.SqlDbType.VarChar, 50, "BankAccountName"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LedgerReference", System.Data.SqlDbType.Int, 4, "LedgerReference"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowedUserID", System.Data.SqlDbType.Int, 4, "AllowedUserID"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterestFundID", System.Data.SqlDbType.Int, 4, "InterestFundID"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterestDistributionType", System.Data.SqlDbType.Int, 4, "InterestDistributionType"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterestDonationFundID", System.Data.SqlDbType.Int, 4, "InterestDonationFundID"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ACHOnly", System.Data.SqlDbType.Bit, 1, "ACHOnly"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Routing", System.Data.SqlDbType.VarChar, 9, "Routing"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityCheckPrintInfo", System.Data.SqlDbType.VarChar, 200, "FacilityCheckPrintInfo"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankCheckPrintInfo", System.Data.SqlDbType.VarChar, 200, "BankCheckPrintInfo"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MicrAccount", System.Data.SqlDbType.VarChar, 30, "MicrAccount"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateLocked", System.Data.SqlDbType.DateTime, 8, "DateLocked"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ACHOnly", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ACHOnly", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AllowedUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountNumber", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankCheckPrintInfo", System.Data.SqlDbType.VarChar, 200, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankCheckPrintInfo", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateLocked", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateLocked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityCheckPrintInfo", System.Data.SqlDbType.VarChar, 200, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityCheckPrintInfo", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterestDistributionType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterestDistributionType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterestDonationFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterestDonationFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterestFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterestFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LedgerReference", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LedgerReference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MicrAccount", System.Data.SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MicrAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Routing", System.Data.SqlDbType.VarChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Routing", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.Int, 4, "BankAccountID"))
        '
        'SqlDeleteCommand5
        '
        Me.SqlDeleteCommand5.CommandText = "DELETE FROM BankAccounts WHERE (BankAccountID = @Original_BankAccountID) AND (ACH" & _
            "Only = @Original_ACHOnly) AND (AllowedUserID = @Original_AllowedUserID) AND (Ban" & _
            "kAccountName = @Original_BankAccountName) AND (BankAccountNumber = @Original_Ban" & _
            "kAccountNumber) AND (BankCheckPrintInfo = @Original_BankCheckPrintInfo) AND (Dat" & _
            "eLocked = @Original_DateLocked) AND (FacilityCheckPrintInfo = @Original_Facility" & _
            "CheckPrintInfo) AND (InterestDistributionType = @Original_InterestDistributionTy" & _
            "pe) AND (InterestDonationFundID = @Original_InterestDonationFundID) AND (Interest" & _
            "FundID = @Original_InterestFundID) AND (LedgerReference = @Original_LedgerReferen" & _
            "ce) AND (MicrAccount = @Original_MicrAccount) AND (Routing = @Original_Routing)"
        Me.SqlDeleteCommand5.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ACHOnly", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ACHOnly", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AllowedUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountNumber", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankCheckPrintInfo", System.Data.SqlDbType.VarChar, 200, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankCheckPrintInfo", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateLocked", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateLocked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityCheckPrintInfo", System.Data.SqlDbType.VarChar, 200, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityCheckPrintInfo", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterestDistributionType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterestDistributionType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterestDonationFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterestDonationFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterestFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterestFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LedgerReference", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LedgerReference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MicrAccount", System.Data.SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MicrAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Routing", System.Data.SqlDbType.VarChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Routing", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "workstation id=devhost.example;packet size=4096;integrated security=SSPI;data source=""de" & _
            "vhost.example\PRIDELOR"";persist security info=False;initial catalog=ElneRio1"
        '
        'daBankAccounts
        '
        Me.daBankAccounts.DeleteCommand = Me.SqlDeleteCommand5
        Me.daBankAccounts.InsertCommand = Me.SqlInsertCommand5
        Me.daBankAccounts.SelectCommand = Me.SqlSelectCommand5
        Me.daBankAccounts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "BankAccounts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BankAccountID", "BankAccountID"), New System.Data.Common.DataColumnMapping("BankAccountNumber", "BankAccountNumber"), New System.Data.Common.DataColumnMapping("BankAccountName", "BankAccountName"), New System.Data.Common.DataColumnMapping("LedgerReference", "LedgerReference"), New System.Data.Common.DataColumnMapping("AllowedUserID", "AllowedUserID"), New System.Data.Common.DataColumnMapping("InterestFundID", "InterestFundID"), New System.Data.Common.DataColumnMapping("InterestDistributionType", "InterestDistributionType"), New System.Data.Common.DataColumnMapping("InterestDonationFundID", "InterestDonationFundID"), New System.Data.Common.DataColumnMapping("ACHOnly", "ACHOnly"), New System.Data.Common.DataColumnMapping("Routing", "Routing"), New System.Data.Common.DataColumnMapping("FacilityCheckPrintInfo", "FacilityCheckPrintInfo"), New System.Data.Common.DataColumnMapping("BankCheckPrintInfo", "BankCheckPrintInfo"), New System.Data.Common.DataColumnMapping("MicrAccount", "MicrAccount"), New System.Data.Common.DataColumnMapping("DateLocked", "DateLocked")})})
        Me.daBankAccounts.UpdateCommand = Me.SqlUpdateCommand5
        CType(Me.DsUsers1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsRestrictions1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
