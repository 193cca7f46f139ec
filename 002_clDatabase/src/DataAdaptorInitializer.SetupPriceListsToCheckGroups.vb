Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        '
        'SqlUpdateCommand21
        '
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MarkupMethod", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MarkupMethod", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRateDefault", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRateDefault", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PriceListID", System.Data.SqlDbType.[Int], 4, "PriceListID"))
        '
        'SqlDeleteCommand21
        '
        Me.SqlDeleteCommand21.CommandText = "DELETE FROM PriceLists WHERE (PriceListID = @Original_PriceListID) AND (AllowedUs" & _
            "erID = @Original_AllowedUserID) AND (DateLastUpdated = @Original_DateLastUpdated" & _
            ") AND (IsActive = @Original_IsActive) AND (LastUpdateUserID = @Original_LastUpda" & _
            "teUserID) AND (MarkupMethod = @Original_MarkupMethod) AND (Name = @Original_Name" & _
            ") AND (TaxRateDefault = @Original_TaxRateDefault)"
        Me.SqlDeleteCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PriceListID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PriceListID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AllowedUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateLastUpdated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateLastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastUpdateUserID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdateUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MarkupMethod", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MarkupMethod", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRateDefault", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRateDefault", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPriceLists
        '
        Me.daPriceLists.DeleteCommand = Me.SqlDeleteCommand21
        Me.daPriceLists.InsertCommand = Me.SqlInsertCommand21
        Me.daPriceLists.SelectCommand = Me.SqlSelectCommand21
        Me.daPriceLists.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PriceLists", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PriceListID", "PriceListID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("DateLastUpdated", "DateLastUpdated"), New System.Data.Common.DataColumnMapping("LastUpdateUserID", "LastUpdateUserID"), New System.Data.Common.DataColumnMapping("MarkupMethod", "MarkupMethod"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("TaxRateDefault", "TaxRateDefault"), New System.Data.Common.DataColumnMapping("AllowedUserID", "AllowedUserID")})})
        Me.daPriceLists.UpdateCommand = Me.SqlUpdateCommand21
        '
        'SqlSelectCommand38
        '
        Me.SqlSelectCommand38.CommandText = "SELECT RestrictionFundID, FundID, RestrictionID, NoBilling, BillWarning, CollectP" & _
            "ercentInitial, CollectPercentOverTime, PayrollChargePercent FROM RestrictionFund" & _
            "s"
        '
        'SqlInsertCommand38
        '
        Me.SqlInsertCommand38.CommandText = "INSERT INTO RestrictionFunds(FundID, RestrictionID, NoBilling, BillWarning, Colle" & _
            "ctPercentInitial, CollectPercentOverTime, PayrollChargePercent) VALUES (@FundID," & _
            " @RestrictionID, @NoBilling, @BillWarning, @CollectPercentInitial, @CollectPerce" & _
            "ntOverTime, @PayrollChargePercent); SELECT RestrictionFundID, FundID, Restrictio" & _
            "nID, NoBilling, BillWarning, CollectPercentInitial, CollectPercentOverTime, Payr" & _
            "ollChargePercent FROM RestrictionFunds WHERE (RestrictionFundID = @@IDENTITY)"
        Me.SqlInsertCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FundID", System.Data.SqlDbType.[Int], 4, "FundID"))
        Me.SqlInsertCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionID", System.Data.SqlDbType.[Int], 4, "RestrictionID"))
        Me.SqlInsertCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NoBilling", System.Data.SqlDbType.Bit, 1, "NoBilling"))
        Me.SqlInsertCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BillWarning", System.Data.SqlDbType.Bit, 1, "BillWarning"))
        Me.SqlInsertCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPercentInitial", System.Data.SqlDbType.[Int], 4, "CollectPercentInitial"))
        Me.SqlInsertCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPercentOverTime", System.Data.SqlDbType.[Int], 4, "CollectPercentOverTime"))
        Me.SqlInsertCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollChargePercent", System.Data.SqlDbType.[Int], 4, "PayrollChargePercent"))
        '
        'SqlUpdateCommand38
        '
        Me.SqlUpdateCommand38.CommandText = "UPDATE RestrictionFunds SET FundID = @FundID, RestrictionID = @RestrictionID, NoB" & _
            "illing = @NoBilling, BillWarning = @BillWarning, CollectPercentInitial = @Collec" & _
            "tPercentInitial, CollectPercentOverTime = @CollectPercentOverTime, PayrollCharge" & _
            "Percent = @PayrollChargePercent WHERE (RestrictionFundID = @Original_RestrictionF" & _
            "undID) AND (BillWarning = @Original_BillWarning) AND (CollectPercentInitial = @O" & _
            "riginal_CollectPercentInitial) AND (CollectPercentOverTime = @Original_CollectPe" & _
            "rcentOverTime) AND (FundID = @Original_FundID) AND (NoBilling = @Original_NoBill" & _
            "ing) AND (PayrollChargePercent = @Original_PayrollChargePercent) AND (RestrictionI" & _
            "D = @Original_RestrictionID); SELECT RestrictionFundID, FundID, RestrictionID, No" & _
            "Billing, BillWarning, CollectPercentInitial, CollectPercentOverTime, PayrollCharg" & _
            "ePercent FROM RestrictionFunds WHERE (RestrictionFundID = @RestrictionFundID)"
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FundID", System.Data.SqlDbType.[Int], 4, "FundID"))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionID", System.Data.SqlDbType.[Int], 4, "RestrictionID"))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NoBilling", System.Data.SqlDbType.Bit, 1, "NoBilling"))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BillWarning", System.Data.SqlDbType.Bit, 1, "BillWarning"))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPercentInitial", System.Data.SqlDbType.[Int], 4, "CollectPercentInitial"))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectPercentOverTime", System.Data.SqlDbType.[Int], 4, "CollectPercentOverTime"))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollChargePercent", System.Data.SqlDbType.[Int], 4, "PayrollChargePercent"))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionFundID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BillWarning", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BillWarning", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CollectPercentInitial", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CollectPercentInitial", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CollectPercentOverTime", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CollectPercentOverTime", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FundID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NoBilling", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoBilling", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollChargePercent", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollChargePercent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionFundID", System.Data.SqlDbType.[Int], 4, "RestrictionFundID"))
        '
        'SqlDeleteCommand38
        '
        Me.SqlDeleteCommand38.CommandText = "DELETE FROM RestrictionFunds WHERE (RestrictionFundID = @Original_RestrictionFund" & _
            "ID) AND (BillWarning = @Original_BillWarning) AND (CollectPercentInitial = @Orig" & _
            "inal_CollectPercentInitial) AND (CollectPercentOverTime = @Original_CollectPerce" & _
            "ntOverTime) AND (FundID = @Original_FundID) AND (NoBilling = @Original_NoBillin" & _
            "g) AND (PayrollChargePercent = @Original_PayrollChargePercent) AND (RestrictionID" & _
            " = @Original_RestrictionID)"
        Me.SqlDeleteCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionFundID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BillWarning", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BillWarning", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CollectPercentInitial", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CollectPercentInitial", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CollectPercentOverTime", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CollectPercentOverTime", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FundID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NoBilling", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoBilling", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollChargePercent", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollChargePercent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand38.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daRestrictionFunds
        '
        Me.daRestrictionFunds.DeleteCommand = Me.SqlDeleteCommand38
        Me.daRestrictionFunds.InsertCommand = Me.SqlInsertCommand38
        Me.daRestrictionFunds.SelectCommand = Me.SqlSelectCommand38
        Me.daRestrictionFunds.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RestrictionFunds", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("RestrictionFundID", "RestrictionFundID"), New System.Data.Common.DataColumnMapping("FundID", "FundID"), New System.Data.Common.DataColumnMapping("RestrictionID", "RestrictionID"), New System.Data.Common.DataColumnMapping("NoBilling", "NoBilling"), New System.Data.Common.DataColumnMapping("BillWarning", "BillWarning"), New System.Data.Common.DataColumnMapping("CollectPercentInitial", "CollectPercentInitial"), New System.Data.Common.DataColumnMapping("CollectPercentOverTime", "CollectPercentOverTime"), New System.Data.Common.DataColumnMapping("PayrollChargePercent", "PayrollChargePercent")})})
        Me.daRestrictionFunds.UpdateCommand = Me.SqlUpdateCommand38
        '
        'SqlSelectCommand53
        '
        Me.SqlSelectCommand53.CommandText = "SELECT FacilityID, Name, IsActive, AllowedUserID, FacilityCode FROM Facilities"
        '
        'SqlInsertCommand53
        '
        Me.SqlInsertCommand53.CommandText = "INSERT INTO Facilities(Name, IsActive, AllowedUserID, FacilityCode) VALUES (@Nam" & _
            "e, @IsActive, @AllowedUserID, @FacilityCode); SELECT FacilityID, Name, IsActive," & _
            " AllowedUserID, FacilityCode FROM Facilities WHERE (FacilityID = @@IDENTITY)"
        Me.SqlInsertCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        Me.SqlInsertCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowedUserID", System.Data.SqlDbType.[Int], 4, "AllowedUserID"))
        Me.SqlInsertCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityCode", System.Data.SqlDbType.VarChar, 255, "FacilityCode"))
        '
        'SqlUpdateCommand53
        '
        Me.SqlUpdateCommand53.CommandText = "UPDATE Facilities SET Name = @Name, IsActive = @IsActive, AllowedUserID = @Allowe" & _
            "dUserID, FacilityCode = @FacilityCode WHERE (FacilityID = @Original_FacilityID) " & _
            "AND (AllowedUserID = @Original_AllowedUserID) AND (FacilityCode = @Original_Faci" & _
            "lityCode) AND (IsActive = @Original_IsActive) AND (Name = @Original_Name); SELEC" & _
            "T FacilityID, Name, IsActive, AllowedUserID, FacilityCode FROM Facilities WHERE " & _
            "(FacilityID = @FacilityID)"
        Me.SqlUpdateCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        Me.SqlUpdateCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowedUserID", System.Data.SqlDbType.[Int], 4, "AllowedUserID"))
        Me.SqlUpdateCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityCode", System.Data.SqlDbType.VarChar, 255, "FacilityCode"))
        Me.SqlUpdateCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AllowedUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityCode", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.[Int], 4, "FacilityID"))
        '
        'SqlDeleteCommand53
        '
        Me.SqlDeleteCommand53.CommandText = "DELETE FROM Facilities WHERE (FacilityID = @Original_FacilityID) AND (AllowedUser" & _
            "ID = @Original_AllowedUserID) AND (FacilityCode = @Original_FacilityCode) AND (I" & _
            "sActive = @Original_IsActive) AND (Name = @Original_Name)"
        Me.SqlDeleteCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AllowedUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityCode", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand53.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        '
        'daFacilities
        '
        Me.daFacilities.DeleteCommand = Me.SqlDeleteCommand53
        Me.daFacilities.InsertCommand = Me.SqlInsertCommand53
        Me.daFacilities.SelectCommand = Me.SqlSelectCommand53
        Me.daFacilities.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Facilities", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("FacilityID", "FacilityID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("AllowedUserID", "AllowedUserID"), New System.Data.Common.DataColumnMapping("FacilityCode", "FacilityCode")})})
        Me.daFacilities.UpdateCommand = Me.SqlUpdateCommand53
        '
        'SqlSelectCommand54
        '
        Me.SqlSelectCommand54.CommandText = "SELECT FacilityEntityDetailID, EntityID, FacilityID, DateLastPayroll FROM FacilityE" & _
            "ntityDetails"
        '
        'SqlInsertCommand54
        '
        Me.SqlInsertCommand54.CommandText = "INSERT INTO FacilityEntityDetails(EntityID, FacilityID, DateLastPayroll) VALUES (" & _
            "@EntityID, @FacilityID, @DateLastPayroll); SELECT FacilityEntityDetailID, EntityI" & _
            "D, FacilityID, DateLastPayroll FROM FacilityEntityDetails WHERE (FacilityEntityD" & _
            "etailID = @@IDENTITY)"
        Me.SqlInsertCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.[Int], 4, "EntityID"))
        Me.SqlInsertCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.[Int], 4, "FacilityID"))
        Me.SqlInsertCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateLastPayroll", System.Data.SqlDbType.DateTime, 8, "DateLastPayroll"))
        '
        'SqlUpdateCommand54
        '
        Me.SqlUpdateCommand54.CommandText = "UPDATE FacilityEntityDetails SET EntityID = @EntityID, FacilityID = @FacilityID, " & _
            "DateLastPayroll = @DateLastPayroll WHERE (FacilityEntityDetailID = @Original_Faci" & _
            "lityEntityDetailID) AND (DateLastPayroll = @Original_DateLastPayroll) AND (Entit" & _
            "yID = @Original_EntityID) AND (FacilityID = @Original_FacilityID); SELECT Facilit" & _
            "yEntityDetailID, EntityID, FacilityID, DateLastPayroll FROM FacilityEntityDetail" & _
            "s WHERE (FacilityEntityDetailID = @FacilityEntityDetailID)"
        Me.SqlUpdateCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.[Int], 4, "EntityID"))
        Me.SqlUpdateCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.[Int], 4, "FacilityID"))
        Me.SqlUpdateCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateLastPayroll", System.Data.SqlDbType.DateTime, 8, "DateLastPayroll"))
        Me.SqlUpdateCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityEntityDetailID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityEntityDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateLastPayroll", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateLastPayroll", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityEntityDetailID", System.Data.SqlDbType.[Int], 4, "FacilityEntityDetailID"))
        '
        'SqlDeleteCommand54
        '
        Me.SqlDeleteCommand54.CommandText = "DELETE FROM FacilityEntityDetails WHERE (FacilityEntityDetailID = @Original_Facil" & _
            "ityEntityDetailID) AND (DateLastPayroll = @Original_DateLastPayroll) AND (Entity" & _
            "ID = @Original_EntityID) AND (FacilityID = @Original_FacilityID)"
        Me.SqlDeleteCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityEntityDetailID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityEntityDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateLastPayroll", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateLastPayroll", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand54.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daFacilityEntityDetails
        '
        Me.daFacilityEntityDetails.DeleteCommand = Me.SqlDeleteCommand54
        Me.daFacilityEntityDetails.InsertCommand = Me.SqlInsertCommand54
        Me.daFacilityEntityDetails.SelectCommand = Me.SqlSelectCommand54
        Me.daFacilityEntityDetails.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "FacilityEntityDetails", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("FacilityEntityDetailID", "FacilityEntityDetailID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("FacilityID", "FacilityID"), New System.Data.Common.DataColumnMapping("DateLastPayroll", "DateLastPayroll")})})
        Me.daFacilityEntityDetails.UpdateCommand = Me.SqlUpdateCommand54
        '
        'SqlSelectCommand50
        '
        Me.SqlSelectCommand50.CommandText = "SELECT JobPayrollDetailID, UserID, DateStart, DateEnd, PayTransID, DaysWorked, Jo" & _
            "bAssignmentID FROM JobPayrollDetails"
        '
        'SqlInsertCommand50
        '
        Me.SqlInsertCommand50.CommandText = "INSERT INTO JobPayrollDetails(UserID, DateStart, DateEnd, PayTransID, DaysWorked," & _
            " JobAssignmentID) VALUES (@UserID, @DateStart, @DateEnd, @PayTransID, @DaysWorked" & _
            ", @JobAssignmentID); SELECT JobPayrollDetailID, UserID, DateStart, DateEnd, PayT" & _
            "ransID, DaysWorked, JobAssignmentID FROM JobPayrollDetails WHERE (JobPayrollDeta" & _
            "ilID = @@IDENTITY)"
        Me.SqlInsertCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.[Int], 4, "UserID"))
        Me.SqlInsertCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateStart", System.Data.SqlDbType.DateTime, 8, "DateStart"))
        Me.SqlInsertCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateEnd", System.Data.SqlDbType.DateTime, 8, "DateEnd"))
        Me.SqlInsertCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayTransID", System.Data.SqlDbType.[Int], 4, "PayTransID"))
        Me.SqlInsertCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DaysWorked", System.Data.SqlDbType.[Int], 4, "DaysWorked"))
        Me.SqlInsertCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobAssignmentID", System.Data.SqlDbType.[Int], 4, "JobAssignmentID"))
        '
        'SqlUpdateCommand50
        '
        Me.SqlUpdateCommand50.CommandText = "UPDATE JobPayrollDetails SET UserID = @UserID, DateStart = @DateStart, DateEnd = " & _
            "@DateEnd, PayTransID = @PayTransID, DaysWorked = @DaysWorked, JobAssignmentID = " & _
            "@JobAssignmentID WHERE (JobPayrollDetailID = @Original_JobPayrollDetailID) AND (" & _
            "DateEnd = @Original_DateEnd) AND (DateStart = @Original_DateStart) AND (DaysWork" & _
            "ed = @Original_DaysWorked) AND (JobAssignmentID = @Original_JobAssignmentID) AND" & _
            " (PayTransID = @Original_PayTransID) AND (UserID = @Original_UserID); SELECT JobP" & _
            "ayrollDetailID, UserID, DateStart, DateEnd, PayTransID, DaysWorked, JobAssignment" & _
            "ID FROM JobPayrollDetails WHERE (JobPayrollDetailID = @JobPayrollDetailID)"
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.[Int], 4, "UserID"))
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateStart", System.Data.SqlDbType.DateTime, 8, "DateStart"))
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateEnd", System.Data.SqlDbType.DateTime, 8, "DateEnd"))
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayTransID", System.Data.SqlDbType.[Int], 4, "PayTransID"))
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DaysWorked", System.Data.SqlDbType.[Int], 4, "DaysWorked"))
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobAssignmentID", System.Data.SqlDbType.[Int], 4, "JobAssignmentID"))
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobPayrollDetailID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobPayrollDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateEnd", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateEnd", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateStart", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateStart", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DaysWorked", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DaysWorked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobAssignmentID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobAssignmentID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayTransID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayTransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobPayrollDetailID", System.Data.SqlDbType.[Int], 4, "JobPayrollDetailID"))
        '
        'SqlDeleteCommand50
        '
        Me.SqlDeleteCommand50.CommandText = "DELETE FROM JobPayrollDetails WHERE (JobPayrollDetailID = @Original_JobPayrollDet" & _
            "ailID) AND (DateEnd = @Original_DateEnd) AND (DateStart = @Original_DateStart) A" & _
            "ND (DaysWorked = @Original_DaysWorked) AND (JobAssignmentID = @Original_JobAssig" & _
            "nmentID) AND (PayTransID = @Original_PayTransID) AND (UserID = @Original_UserID)"
        Me.SqlDeleteCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobPayrollDetailID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobPayrollDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateEnd", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateEnd", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateStart", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateStart", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DaysWorked", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DaysWorked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobAssignmentID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobAssignmentID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayTransID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayTransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand50.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daJobPayrollDetails
        '
        Me.daJobPayrollDetails.DeleteCommand = Me.SqlDeleteCommand50
        Me.daJobPayrollDetails.InsertCommand = Me.SqlInsertCommand50
        Me.daJobPayrollDetails.SelectCommand = Me.SqlSelectCommand50
        Me.daJobPayrollDetails.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "JobPayrollDetails", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("JobPayrollDetailID", "JobPayrollDetailID"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("DateStart", "DateStart"), New System.Data.Common.DataColumnMapping("DateEnd", "DateEnd"), New System.Data.Common.DataColumnMapping("PayTransID", "PayTransID"), New System.Data.Common.DataColumnMapping("DaysWorked", "DaysWorked"), New System.Data.Common.DataColumnMapping("JobAssignmentID", "JobAssignmentID")})})
        Me.daJobPayrollDetails.UpdateCommand = Me.SqlUpdateCommand50
        '
        'SqlSelectCommand55
        '
        Me.SqlSelectCommand55.CommandText = "SELECT GroupID, BankAccountID, GroupName, LastCheck FROM CheckGroups"
        '
        'SqlInsertCommand55
        '
        Me.SqlInsertCommand55.CommandText = "INSERT INTO CheckGroups(BankAccountID, GroupName, LastCheck) VALUES (@BankAccount" & _
            "ID, @GroupName, @LastCheck); SELECT GroupID, BankAccountID, GroupName, LastCheck" & _
            " FROM CheckGroups WHERE (GroupID = @@IDENTITY)"
        Me.SqlInsertCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.[Int], 4, "BankAccountID"))
        Me.SqlInsertCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupName", System.Data.SqlDbType.VarChar, 50, "GroupName"))
        Me.SqlInsertCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastCheck", System.Data.SqlDbType.[Int], 4, "LastCheck"))
        '
        'SqlUpdateCommand55
        '
        Me.SqlUpdateCommand55.CommandText = "UPDATE CheckGroups SET BankAccountID = @BankAccountID, GroupName = @GroupName, La" & _
            "stCheck = @LastCheck WHERE (GroupID = @Original_GroupID) AND (BankAccountID = @O" & _
            "riginal_BankAccountID) AND (GroupName = @Original_GroupName) AND (LastCheck = @O" & _
            "riginal_LastCheck); SELECT GroupID, BankAccountID, GroupName, LastCheck FROM Che" & _
            "ckGroups WHERE (GroupID = @GroupID)"
        Me.SqlUpdateCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.[Int], 4, "BankAccountID"))
        Me.SqlUpdateCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupName", System.Data.SqlDbType.VarChar, 50, "GroupName"))
        Me.SqlUpdateCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastCheck", System.Data.SqlDbType.[Int], 4, "LastCheck"))
        Me.SqlUpdateCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastCheck", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastCheck", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupID", System.Data.SqlDbType.[Int], 4, "GroupID"))
        '
        'SqlDeleteCommand55
        '
        Me.SqlDeleteCommand55.CommandText = "DELETE FROM CheckGroups WHERE (GroupID = @Original_GroupID) AND (BankAccountID = " & _
            "@Original_BankAccountID) AND (GroupName = @Original_GroupName) AND (LastCheck = " & _
            "@Original_LastCheck)"
        Me.SqlDeleteCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand55.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastCheck", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastCheck", System.Data.DataRowVersion.Original, Nothing))
        '
        'daCheckGroups
        '
        Me.daCheckGroups.DeleteCommand = Me.SqlDeleteCommand55
        Me.daCheckGroups.InsertCommand = Me.SqlInsertCommand55
        Me.daCheckGroups.SelectCommand = Me.SqlSelectCommand55
        Me.daCheckGroups.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CheckGroups", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("GroupID", "GroupID"), New System.Data.Common.DataColumnMapping("BankAccountID", "BankAccountID"), New System.Data.Common.DataColumnMapping("GroupName", "GroupName"), New System.Data.Common.DataColumnMapping("LastCheck", "LastCheck")})})
        Me.daCheckGroups.UpdateCommand = Me.SqlUpdateCommand55
        '
        'SqlSelectCommand56
        '
        Me.SqlSelectCommand56.CommandText = "SELECT PayrollDetailID, TransactionID, PayPeriodStartDate, PayPeriodEndDate, Mont" & _
            "hlyRate, DaysPaid, DailyRate, HoursPaid, HourlyRate, OTHoursPaid, OTHourlyRate, " & _
            "BonusHoursPaid, BonusHourlyRate, BonusAmount, Wk1Hours, Wk2Hours, Wk3Hours, Wk4H" & _
            "ours, Wk5Hours, Wk6Hours, Comment FROM PayrollDetails"
        '
        'SqlInsertCommand56
        '
        Me.SqlInsertCommand56.CommandText = "INSERT INTO PayrollDetails(TransactionID, PayPeriodStartDate, PayPeriodEndDate, M" & _
            "onthlyRate, DaysPaid, DailyRate, HoursPaid, HourlyRate, OTHoursPaid, OTHourlyRat" & _
            "e, BonusHoursPaid, BonusHourlyRate, BonusAmount, Wk1Hours, Wk2Hours, Wk3Hours, W" & _
            "k4Hours, Wk5Hours, Wk6Hours, Comment) VALUES (@TransactionID, @PayPeriodStartDat" & _
            "e, @PayPeriodEndDate, @MonthlyRate, @DaysPaid, @DailyRate, @HoursPaid, @HourlyRa" & _
            "te, @OTHoursPaid, @OTHourlyRate, @BonusHoursPaid, @BonusHourlyRate, @BonusAmount," & _
            " @Wk1Hours, @Wk2Hours, @Wk3Hours, @Wk4Hours, @Wk5Hours, @Wk6Hours, @Comment); SEL" & _
            "ECT PayrollDetailID, TransactionID, PayPeriodStartDate, PayPeriodEndDate, Monthly" & _
            "Rate, DaysPaid, DailyRate, HoursPaid, HourlyRate, OTHoursPaid, OTHourlyRate, Bonu" & _
            "sHoursPaid, BonusHourlyRate, BonusAmount, Wk1Hours, Wk2Hours, Wk3Hours, Wk4Hours" & _
            ", Wk5Hours, Wk6Hours, Comment FROM PayrollDetails WHERE (PayrollDetailID = @@IDEN" & _
            "TITY)"
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.[Int], 4, "TransactionID"))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayPeriodStartDate", System.Data.SqlDbType.DateTime, 8, "PayPeriodStartDate"))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayPeriodEndDate", System.Data.SqlDbType.DateTime, 8, "PayPeriodEndDate"))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MonthlyRate", System.Data.SqlDbType.[Int], 4, "MonthlyRate"))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DaysPaid", System.Data.SqlDbType.[Int], 4, "DaysPaid"))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DailyRate", System.Data.SqlDbType.[Int], 4, "DailyRate"))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HoursPaid", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "HoursPaid", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HourlyRate", System.Data.SqlDbType.[Int], 4, "HourlyRate"))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OTHoursPaid", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "OTHoursPaid", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OTHourlyRate", System.Data.SqlDbType.[Int], 4, "OTHourlyRate"))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BonusHoursPaid", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "BonusHoursPaid", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BonusHourlyRate", System.Data.SqlDbType.[Int], 4, "BonusHourlyRate"))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BonusAmount", System.Data.SqlDbType.[Int], 4, "BonusAmount"))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk1Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk1Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk2Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk2Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk3Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk3Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk4Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk4Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk5Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk5Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk6Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk6Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 1000, "Comment"))
        '
        'SqlUpdateCommand56
        '
        Me.SqlUpdateCommand56.CommandText = "UPDATE PayrollDetails SET TransactionID = @TransactionID, PayPeriodStartDate = @P" & _
            "ayPeriodStartDate, PayPeriodEndDate = @PayPeriodEndDate, MonthlyRate = @MonthlyR" & _
            "ate, DaysPaid = @DaysPaid, DailyRate = @DailyRate, HoursPaid = @HoursPaid, Hourl" & _
            "yRate = @HourlyRate, OTHoursPaid = @OTHoursPaid, OTHourlyRate = @OTHourlyRate, Bo" & _
            "nusHoursPaid = @BonusHoursPaid, BonusHourlyRate = @BonusHourlyRate, BonusAmount =" & _
            " @BonusAmount, Wk1Hours = @Wk1Hours, Wk2Hours = @Wk2Hours, Wk3Hours = @Wk3Hours," & _
            " Wk4Hours = @Wk4Hours, Wk5Hours = @Wk5Hours, Wk6Hours = @Wk6Hours, Comment = @Co" & _
            "mment WHERE (PayrollDetailID = @Original_PayrollDetailID) AND (BonusAmount = @Or" & _
            "iginal_BonusAmount) AND (BonusHourlyRate = @Original_BonusHourlyRate) AND (BonusH" & _
            "oursPaid = @Original_BonusHoursPaid) AND (Comment = @Original_Comment OR @Origin" & _
            "al_Comment IS NULL AND Comment IS NULL) AND (DailyRate = @Original_DailyRate) AN" & _
            "D (DaysPaid = @Original_DaysPaid) AND (HourlyRate = @Original_HourlyRate) AND (Ho" & _
            "ursPaid = @Original_HoursPaid) AND (MonthlyRate = @Original_MonthlyRate) AND (OTH" & _
            "ourlyRate = @Original_OTHourlyRate) AND (OTHoursPaid = @Original_OTHoursPaid) AND" & _
            " (PayPeriodEndDate = @Original_PayPeriodEndDate) AND (PayPeriodStartDate = @Origi" & _
            "nal_PayPeriodStartDate) AND (TransactionID = @Original_TransactionID) AND (Wk1Ho" & _
            "urs = @Original_Wk1Hours) AND (Wk2Hours = @Original_Wk2Hours) AND (Wk3Hours = @Or" & _
            "iginal_Wk3Hours) AND (Wk4Hours = @Original_Wk4Hours) AND (Wk5Hours = @Original_Wk" & _
            "5Hours) AND (Wk6Hours = @Original_Wk6Hours); SELECT PayrollDetailID, TransactionI" & _
            "D, PayPeriodStartDate, PayPeriodEndDate, MonthlyRate, DaysPaid, DailyRate, HoursP" & _
            "aid, HourlyRate, OTHoursPaid, OTHourlyRate, BonusHoursPaid, BonusHourlyRate, Bonu" & _
            "sAmount, Wk1Hours, Wk2Hours, Wk3Hours, Wk4Hours, Wk5Hours, Wk6Hours, Comment FRO" & _
            "M PayrollDetails WHERE (PayrollDetailID = @PayrollDetailID)"
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.[Int], 4, "TransactionID"))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayPeriodStartDate", System.Data.SqlDbType.DateTime, 8, "PayPeriodStartDate"))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayPeriodEndDate", System.Data.SqlDbType.DateTime, 8, "PayPeriodEndDate"))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MonthlyRate", System.Data.SqlDbType.[Int], 4, "MonthlyRate"))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DaysPaid", System.Data.SqlDbType.[Int], 4, "DaysPaid"))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DailyRate", System.Data.SqlDbType.[Int], 4, "DailyRate"))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HoursPaid", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "HoursPaid", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HourlyRate", System.Data.SqlDbType.[Int], 4, "HourlyRate"))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OTHoursPaid", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "OTHoursPaid", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OTHourlyRate", System.Data.SqlDbType.[Int], 4, "OTHourlyRate"))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BonusHoursPaid", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "BonusHoursPaid", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BonusHourlyRate", System.Data.SqlDbType.[Int], 4, "BonusHourlyRate"))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BonusAmount", System.Data.SqlDbType.[Int], 4, "BonusAmount"))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk1Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk1Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk2Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk2Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk3Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk3Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk4Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk4Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk5Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk5Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk6Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk6Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 1000, "Comment"))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollDetailID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BonusAmount", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BonusAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BonusHourlyRate", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BonusHourlyRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BonusHoursPaid", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "BonusHoursPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DailyRate", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DailyRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DaysPaid", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DaysPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HourlyRate", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HourlyRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HoursPaid", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "HoursPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MonthlyRate", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MonthlyRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OTHourlyRate", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OTHourlyRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OTHoursPaid", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "OTHoursPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayPeriodEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayPeriodEndDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayPeriodStartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayPeriodStartDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.[Int], 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk1Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk1Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk2Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk2Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk3Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk3Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk4Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk4Hours", System.Data.DataRowVersion.Original, Nothing))

    End Sub

End Class
