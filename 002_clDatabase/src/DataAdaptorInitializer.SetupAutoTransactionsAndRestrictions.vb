Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.ComponentModel.Design
Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart27()
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateLastApplied", System.Data.SqlDbType.DateTime, 8, "DateLastApplied"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PeriodType", System.Data.SqlDbType.Int, 4, "PeriodType"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WeekStart", System.Data.SqlDbType.Int, 4, "WeekStart"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 2000, "Comment"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastUpdateUserID", System.Data.SqlDbType.Int, 4, "LastUpdateUserID"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsProrated", System.Data.SqlDbType.Bit, 1, "IsProrated"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecEntityID", System.Data.SqlDbType.Int, 4, "SecEntityID"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateNextDue", System.Data.SqlDbType.DateTime, 8, "DateNextDue"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsRefunded", System.Data.SqlDbType.Bit, 1, "IsRefunded"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TagID", System.Data.SqlDbType.Int, 4, "TagID"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateDisabled", System.Data.SqlDbType.DateTime, 8, "DateDisabled"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TotalAmount", System.Data.SqlDbType.Int, 4, "TotalAmount"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProcessingMethod", System.Data.SqlDbType.Int, 4, "ProcessingMethod"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionID", System.Data.SqlDbType.Int, 4, "RestrictionID"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PeriodLength", System.Data.SqlDbType.Int, 4, "PeriodLength"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectionAmountThreshold", System.Data.SqlDbType.Int, 4, "CollectionAmountThreshold"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FixedRateDays", System.Data.SqlDbType.TinyInt, 1, "FixedRateDays"))
        'SqlUpdateCommand26
        Me.SqlUpdateCommand26.CommandText = "UPDATE AutoTransactions SET EntityID = @EntityID, Amount = @Amount, IsActive = @I" & _
        "sActive, DateAssigned = @DateAssigned, DateStart = @DateStart, DateEnd = @DateEn" & _
        "d, DateLastApplied = @DateLastApplied, Type = @Type, PeriodType = @PeriodType, W" & _
        "eekStart = @WeekStart, Comment = @Comment, UserID = @UserID, LastUpdateUserID = " & _
        "@LastUpdateUserID, IsProrated = @IsProrated, SecEntityID = @SecEntityID, DateNext" & _
        "Due = @DateNextDue, FacilityID = @FacilityID, IsRefunded = @IsRefunded, TagID = " & _
        "@TagID, DateDisabled = @DateDisabled, TotalAmount = @TotalAmount, ProcessingMeth" & _
        "od = @ProcessingMethod, RestrictionID = @RestrictionID, PeriodLength = @PeriodLe" & _
        "ngth, CollectionAmountThreshold = @CollectionAmountThreshold, FixedRateDays = @F" & _
        "ixedRateDays WHERE (AutoTransactionID = @Original_AutoTransactionID) AND (Amount" & _
        " = @Original_Amount) AND (CollectionAmountThreshold = @Original_CollectionAmount" & _
        "Threshold) AND (Comment = @Original_Comment) AND (DateAssigned = @Original_DateA" & _
        "ssigned) AND (DateDisabled = @Original_DateDisabled) AND (DateEnd = @Original_Da" & _
        "teEnd) AND (DateLastApplied = @Original_DateLastApplied) AND (DateNextDue = @Ori" & _
        "ginal_DateNextDue) AND (DateStart = @Original_DateStart) AND (EntityID = @Origin" & _
        "al_EntityID) AND (FacilityID = @Original_FacilityID) AND (FixedRateDays = @Origi" & _
        "nal_FixedRateDays) AND (IsActive = @Original_IsActive) AND (IsProrated = @Origin" & _
        "al_IsProrated) AND (IsRefunded = @Original_IsRefunded) AND (LastUpdateUserID = @" & _
        "Original_LastUpdateUserID) AND (PeriodLength = @Original_PeriodLength) AND (Perio" & _
        "dType = @Original_PeriodType) AND (ProcessingMethod = @Original_ProcessingMethod)" & _
        " AND (RestrictionID = @Original_RestrictionID) AND (SecEntityID = @Original_SecEn" & _
        "tityID) AND (TagID = @Original_TagID) AND (TotalAmount = @Original_TotalAmount) " & _
        "AND (Type = @Original_Type) AND (UserID = @Original_UserID) AND (WeekStart = @Ori" & _
        "ginal_WeekStart); SELECT AutoTransactionID, EntityID, Amount, IsActive, DateAssig" & _
        "ned, DateStart, DateEnd, DateLastApplied, Type, PeriodType, WeekStart, Comment, " & _
        "UserID, LastUpdateUserID, IsProrated, SecEntityID, DateNextDue, FacilityID, IsRe" & _
        "funded, TagID, DateDisabled, TotalAmount, ProcessingMethod, RestrictionID, Period" & _
        "Length, CollectionAmountThreshold, FixedRateDays FROM AutoTransactions WHERE (Au" & _
        "toTransactionID = @AutoTransactionID)"
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Amount", System.Data.SqlDbType.Int, 4, "Amount"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateAssigned", System.Data.SqlDbType.DateTime, 8, "DateAssigned"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateStart", System.Data.SqlDbType.DateTime, 8, "DateStart"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateEnd", System.Data.SqlDbType.DateTime, 8, "DateEnd"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateLastApplied", System.Data.SqlDbType.DateTime, 8, "DateLastApplied"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PeriodType", System.Data.SqlDbType.Int, 4, "PeriodType"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WeekStart", System.Data.SqlDbType.Int, 4, "WeekStart"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 2000, "Comment"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastUpdateUserID", System.Data.SqlDbType.Int, 4, "LastUpdateUserID"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsProrated", System.Data.SqlDbType.Bit, 1, "IsProrated"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecEntityID", System.Data.SqlDbType.Int, 4, "SecEntityID"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateNextDue", System.Data.SqlDbType.DateTime, 8, "DateNextDue"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsRefunded", System.Data.SqlDbType.Bit, 1, "IsRefunded"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TagID", System.Data.SqlDbType.Int, 4, "TagID"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateDisabled", System.Data.SqlDbType.DateTime, 8, "DateDisabled"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TotalAmount", System.Data.SqlDbType.Int, 4, "TotalAmount"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProcessingMethod", System.Data.SqlDbType.Int, 4, "ProcessingMethod"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionID", System.Data.SqlDbType.Int, 4, "RestrictionID"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PeriodLength", System.Data.SqlDbType.Int, 4, "PeriodLength"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CollectionAmountThreshold", System.Data.SqlDbType.Int, 4, "CollectionAmountThreshold"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FixedRateDays", System.Data.SqlDbType.TinyInt, 1, "FixedRateDays"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Amount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CollectionAmountThreshold", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CollectionAmountThreshold", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateAssigned", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateAssigned", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateDisabled", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateDisabled", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateEnd", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateEnd", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateLastApplied", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateLastApplied", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateNextDue", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateNextDue", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateStart", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateStart", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FixedRateDays", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FixedRateDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsProrated", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsProrated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsRefunded", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsRefunded", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastUpdateUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdateUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PeriodLength", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PeriodLength", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PeriodType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PeriodType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProcessingMethod", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessingMethod", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TagID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TagID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TotalAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WeekStart", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WeekStart", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoTransactionID", System.Data.SqlDbType.Int, 4, "AutoTransactionID"))
        'SqlDeleteCommand26
        Me.SqlDeleteCommand26.CommandText = "DELETE FROM AutoTransactions WHERE (AutoTransactionID = @Original_AutoTransaction" & _
        "ID) AND (Amount = @Original_Amount) AND (CollectionAmountThreshold = @Original_C" & _
        "ollectionAmountThreshold) AND (Comment = @Original_Comment) AND (DateAssigned = " & _
        "@Original_DateAssigned) AND (DateDisabled = @Original_DateDisabled) AND (DateEnd" & _
        " = @Original_DateEnd) AND (DateLastApplied = @Original_DateLastApplied) AND (Dat" & _
        "eNextDue = @Original_DateNextDue) AND (DateStart = @Original_DateStart) AND (Ent" & _
        "ityID = @Original_EntityID) AND (FacilityID = @Original_FacilityID) AND (FixedRa" & _
        "teDays = @Original_FixedRateDays) AND (IsActive = @Original_IsActive) AND (IsPro" & _
        "rated = @Original_IsProrated) AND (IsRefunded = @Original_IsRefunded) AND (LastU" & _
        "pdateUserID = @Original_LastUpdateUserID) AND (PeriodLength = @Original_PeriodLe" & _
        "ngth) AND (PeriodType = @Original_PeriodType) AND (ProcessingMethod = @Original_" & _
        "ProcessingMethod) AND (RestrictionID = @Original_RestrictionID) AND (SecEntityID" & _
        " = @Original_SecEntityID) AND (TagID = @Original_TagID) AND (TotalAmount = @Origi" & _
        "nal_TotalAmount) AND (Type = @Original_Type) AND (UserID = @Original_UserID) AND" & _
        " (WeekStart = @Original_WeekStart)"
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Amount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CollectionAmountThreshold", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CollectionAmountThreshold", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateAssigned", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateAssigned", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateDisabled", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateDisabled", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateEnd", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateEnd", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateLastApplied", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateLastApplied", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateNextDue", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateNextDue", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateStart", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateStart", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FixedRateDays", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FixedRateDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsProrated", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsProrated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsRefunded", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsRefunded", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastUpdateUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdateUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PeriodLength", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PeriodLength", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PeriodType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PeriodType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProcessingMethod", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessingMethod", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TagID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TagID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TotalAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WeekStart", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WeekStart", System.Data.DataRowVersion.Original, Nothing))
        'daAutoTransactions
        Me.daAutoTransactions.DeleteCommand = Me.SqlDeleteCommand26
        Me.daAutoTransactions.InsertCommand = Me.SqlInsertCommand26
        Me.daAutoTransactions.SelectCommand = Me.SqlSelectCommand26
        Me.daAutoTransactions.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AutoTransactions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AutoTransactionID", "AutoTransactionID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("DateAssigned", "DateAssigned"), New System.Data.Common.DataColumnMapping("DateStart", "DateStart"), New System.Data.Common.DataColumnMapping("DateEnd", "DateEnd"), New System.Data.Common.DataColumnMapping("DateLastApplied", "DateLastApplied"), New System.Data.Common.DataColumnMapping("Type", "Type"), New System.Data.Common.DataColumnMapping("PeriodType", "PeriodType"), New System.Data.Common.DataColumnMapping("WeekStart", "WeekStart"), New System.Data.Common.DataColumnMapping("Comment", "Comment"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("LastUpdateUserID", "LastUpdateUserID"), New System.Data.Common.DataColumnMapping("IsProrated", "IsProrated"), New System.Data.Common.DataColumnMapping("SecEntityID", "SecEntityID"), New System.Data.Common.DataColumnMapping("DateNextDue", "DateNextDue"), New System.Data.Common.DataColumnMapping("FacilityID", "FacilityID"), New System.Data.Common.DataColumnMapping("IsRefunded", "IsRefunded"), New System.Data.Common.DataColumnMapping("TagID", "TagID"), New System.Data.Common.DataColumnMapping("DateDisabled", "DateDisabled"), New System.Data.Common.DataColumnMapping("TotalAmount", "TotalAmount"), New System.Data.Common.DataColumnMapping("ProcessingMethod", "ProcessingMethod"), New System.Data.Common.DataColumnMapping("RestrictionID", "RestrictionID"), New System.Data.Common.DataColumnMapping("PeriodLength", "PeriodLength"), New System.Data.Common.DataColumnMapping("CollectionAmountThreshold", "CollectionAmountThreshold"), New System.Data.Common.DataColumnMapping("FixedRateDays", "FixedRateDays")})})
        Me.daAutoTransactions.UpdateCommand = Me.SqlUpdateCommand26
        'SqlSelectCommand16
        Me.SqlSelectCommand16.CommandText = "SELECT RestrictionID, Name, IsActive, IsPretax, IsAutoRemove, IsAutoAssign, IsMan" & _
        "ualAssign, ManualAssignDays, PeriodType, Comment, IsScanReject, IsActiveMonday, " & _
        "IsActiveTuesday, IsActiveWednesday, IsActiveThursday, IsActiveFriday, IsActiveSa" & _
        "turday, IsActiveSunday, PriceListID, CustomerSiteID, NoMoneyReceipts, AutoPostMo" & _
        "nday, AutoPostTuesday, AutoPostWednesday, AutoPostThursday, AutoPostFriday, Auto" & _
        "PostSaturday, AutoPostSunday, AutoPostEnabled, TransactionalRestriction, Primary" & _
        "BankAccount, PrimarySavingsAccount, IsOverridable, PostOnlyItemsWithin, NoCommun" & _
        "ication, AutoBillingFundID, AutoBillingFundAmount, AutoBillingFundComment, AutoB" & _
        "illingFundFrequency, NoWebOrders, RemoveOnRelease, NoVideoCommunication FROM Res" & _
        "trictions"
        'SqlInsertCommand16
        Me.SqlInsertCommand16.CommandText = "INSERT INTO Restrictions(Name, IsActive, IsPretax, IsAutoRemove, IsAutoAssign, Is" & _
        "ManualAssign, ManualAssignDays, PeriodType, Comment, IsScanReject, IsActiveMonda" & _
        "y, IsActiveTuesday, IsActiveWednesday, IsActiveThursday, IsActiveFriday, IsActive" & _
        "Saturday, IsActiveSunday, PriceListID, CustomerSiteID, NoMoneyReceipts, AutoPost" & _
        "Monday, AutoPostTuesday, AutoPostWednesday, AutoPostThursday, AutoPostFriday, Aut" & _
        "oPostSaturday, AutoPostSunday, AutoPostEnabled, TransactionalRestriction, Primary" & _
        "BankAccount, PrimarySavingsAccount, IsOverridable, PostOnlyItemsWithin, NoCommun" & _
        "ication, AutoBillingFundID, AutoBillingFundAmount, AutoBillingFundComment, AutoB" & _
        "illingFundFrequency, NoWebOrders, RemoveOnRelease, NoVideoCommunication) VALUES " & _
        "(@Name, @IsActive, @IsPretax, @IsAutoRemove, @IsAutoAssign, @IsManualAssign, @Ma" & _
        "nualAssignDays, @PeriodType, @Comment, @IsScanReject, @IsActiveMonday, @IsActive" & _
        "Tuesday, @IsActiveWednesday, @IsActiveThursday, @IsActiveFriday, @IsActiveSaturd" & _
        "ay, @IsActiveSunday, @PriceListID, @CustomerSiteID, @NoMoneyReceipts, @AutoPostM" & _
        "onday, @AutoPostTuesday, @AutoPostWednesday, @AutoPostThursday, @AutoPostFriday," & _
        " @AutoPostSaturday, @AutoPostSunday, @AutoPostEnabled, @TransactionalRestriction" & _
        ", @PrimaryBankAccount, @PrimarySavingsAccount, @IsOverridable, @PostOnlyItemsWit" & _
        "hin, @NoCommunication, @AutoBillingFundID, @AutoBillingFundAmount, @AutoBillingF" & _
        "undComment, @AutoBillingFundFrequency, @NoWebOrders, @RemoveOnRelease, @NoVideoC" & _
        "ommunication); SELECT RestrictionID, Name, IsActive, IsPretax, IsAutoRemove, IsA" & _
        "utoAssign, IsManualAssign, ManualAssignDays, PeriodType, Comment, IsScanReject, " & _
        "IsActiveMonday, IsActiveTuesday, IsActiveWednesday, IsActiveThursday, IsActiveFr" & _
        "iday, IsActiveSaturday, IsActiveSunday, PriceListID, CustomerSiteID, NoMoneyRece" & _
        "ipts, AutoPostMonday, AutoPostTuesday, AutoPostWednesday, AutoPostThursday, Auto" & _
        "PostFriday, AutoPostSaturday, AutoPostSunday, AutoPostEnabled, TransactionalRest" & _
        "riction, PrimaryBankAccount, PrimarySavingsAccount, IsOverridable, PostOnlyItems" & _
        "Within, NoCommunication, AutoBillingFundID, AutoBillingFundAmount, AutoBillingFu" & _
        "ndComment, AutoBillingFundFrequency, NoWebOrders, RemoveOnRelease, NoVideoCommun" & _
        "ication FROM Restrictions WHERE (RestrictionID = @@IDENTITY)"
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPretax", System.Data.SqlDbType.Bit, 1, "IsPretax"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsAutoRemove", System.Data.SqlDbType.Bit, 1, "IsAutoRemove"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsAutoAssign", System.Data.SqlDbType.Bit, 1, "IsAutoAssign"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsManualAssign", System.Data.SqlDbType.Bit, 1, "IsManualAssign"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ManualAssignDays", System.Data.SqlDbType.Int, 4, "ManualAssignDays"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PeriodType", System.Data.SqlDbType.Int, 4, "PeriodType"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 2000, "Comment"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsScanReject", System.Data.SqlDbType.Bit, 1, "IsScanReject"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveMonday", System.Data.SqlDbType.Bit, 1, "IsActiveMonday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveTuesday", System.Data.SqlDbType.Bit, 1, "IsActiveTuesday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveWednesday", System.Data.SqlDbType.Bit, 1, "IsActiveWednesday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveThursday", System.Data.SqlDbType.Bit, 1, "IsActiveThursday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveFriday", System.Data.SqlDbType.Bit, 1, "IsActiveFriday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveSaturday", System.Data.SqlDbType.Bit, 1, "IsActiveSaturday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveSunday", System.Data.SqlDbType.Bit, 1, "IsActiveSunday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PriceListID", System.Data.SqlDbType.Int, 4, "PriceListID"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerSiteID", System.Data.SqlDbType.Int, 4, "CustomerSiteID"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NoMoneyReceipts", System.Data.SqlDbType.Bit, 1, "NoMoneyReceipts"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostMonday", System.Data.SqlDbType.Bit, 1, "AutoPostMonday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostTuesday", System.Data.SqlDbType.Bit, 1, "AutoPostTuesday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostWednesday", System.Data.SqlDbType.Bit, 1, "AutoPostWednesday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostThursday", System.Data.SqlDbType.Bit, 1, "AutoPostThursday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostFriday", System.Data.SqlDbType.Bit, 1, "AutoPostFriday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostSaturday", System.Data.SqlDbType.Bit, 1, "AutoPostSaturday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostSunday", System.Data.SqlDbType.Bit, 1, "AutoPostSunday"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostEnabled", System.Data.SqlDbType.Bit, 1, "AutoPostEnabled"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionalRestriction", System.Data.SqlDbType.Bit, 1, "TransactionalRestriction"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrimaryBankAccount", System.Data.SqlDbType.Int, 4, "PrimaryBankAccount"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrimarySavingsAccount", System.Data.SqlDbType.Int, 4, "PrimarySavingsAccount"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsOverridable", System.Data.SqlDbType.Bit, 1, "IsOverridable"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PostOnlyItemsWithin", System.Data.SqlDbType.Bit, 1, "PostOnlyItemsWithin"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NoCommunication", System.Data.SqlDbType.Bit, 1, "NoCommunication"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoBillingFundID", System.Data.SqlDbType.Int, 4, "AutoBillingFundID"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoBillingFundAmount", System.Data.SqlDbType.Int, 4, "AutoBillingFundAmount"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoBillingFundComment", System.Data.SqlDbType.VarChar, 100, "AutoBillingFundComment"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoBillingFundFrequency", System.Data.SqlDbType.Int, 4, "AutoBillingFundFrequency"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NoWebOrders", System.Data.SqlDbType.Bit, 1, "NoWebOrders"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemoveOnRelease", System.Data.SqlDbType.Bit, 1, "RemoveOnRelease"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NoVideoCommunication", System.Data.SqlDbType.Bit, 1, "NoVideoCommunication"))
        'SqlUpdateCommand16
        Me.SqlUpdateCommand16.CommandText = "UPDATE Restrictions SET Name = @Name, IsActive = @IsActive, IsPretax = @IsPretax," & _
        " IsAutoRemove = @IsAutoRemove, IsAutoAssign = @IsAutoAssign, IsManualAssign = @Is" & _
        "ManualAssign, ManualAssignDays = @ManualAssignDays, PeriodType = @PeriodType, Co" & _
        "mment = @Comment, IsScanReject = @IsScanReject, IsActiveMonday = @IsActiveMonday" & _
        ", IsActiveTuesday = @IsActiveTuesday, IsActiveWednesday = @IsActiveWednesday, Is" & _
        "ActiveThursday = @IsActiveThursday, IsActiveFriday = @IsActiveFriday, IsActiveSa" & _
        "turday = @IsActiveSaturday, IsActiveSunday = @IsActiveSunday, PriceListID = @Pri" & _
        "ceListID, CustomerSiteID = @CustomerSiteID, NoMoneyReceipts = @NoMoneyReceipts, " & _
        "AutoPostMonday = @AutoPostMonday, AutoPostTuesday = @AutoPostTuesday, AutoPostWe" & _
        "dnesday = @AutoPostWednesday, AutoPostThursday = @AutoPostThursday, AutoPostFrid" & _
        "ay = @AutoPostFriday, AutoPostSaturday = @AutoPostSaturday, AutoPostSunday = @Au" & _
        "toPostSunday, AutoPostEnabled = @AutoPostEnabled, TransactionalRestriction = @Tr" & _
        "ansactionalRestriction, PrimaryBankAccount = @PrimaryBankAccount, PrimarySavingsA" & _
        "ccount = @PrimarySavingsAccount, IsOverridable = @IsOverridable, PostOnlyItemsWi" & _
        "thin = @PostOnlyItemsWithin, NoCommunication = @NoCommunication, AutoBillingFund" & _
        "ID = @AutoBillingFundID, AutoBillingFundAmount = @AutoBillingFundAmount, AutoBill" & _
        "ingFundComment = @AutoBillingFundComment, AutoBillingFundFrequency = @AutoBilling" & _
        "FundFrequency, NoWebOrders = @NoWebOrders, RemoveOnRelease = @RemoveOnRelease, N" & _
        "oVideoCommunication = @NoVideoCommunication WHERE (RestrictionID = @Original_Rest" & _
        "rictionID) AND (AutoBillingFundAmount = @Original_AutoBillingFundAmount) AND (Au" & _
        "toBillingFundComment = @Original_AutoBillingFundComment) AND (AutoBillingFundFre" & _
        "quency = @Original_AutoBillingFundFrequency) AND (AutoBillingFundID = @Original_A" & _
        "utoBillingFundID) AND (AutoPostEnabled = @Original_AutoPostEnabled) AND (AutoPos" & _
        "tFriday = @Original_AutoPostFriday) AND (AutoPostMonday = @Original_AutoPostMond" & _
        "ay) AND (AutoPostSaturday = @Original_AutoPostSaturday) AND (AutoPostSunday = @O" & _
        "riginal_AutoPostSunday) AND (AutoPostThursday = @Original_AutoPostThursday) AND " & _
        "(AutoPostTuesday = @Original_AutoPostTuesday) AND (AutoPostWednesday = @Original" & _
        "_AutoPostWednesday) AND (Comment = @Original_Comment) AND (CustomerSiteID = @Ori" & _
        "ginal_CustomerSiteID) AND (IsActive = @Original_IsActive) AND (IsActiveFriday = " & _
        "@Original_IsActiveFriday) AND (IsActiveMonday = @Original_IsActiveMonday) AND (I" & _
        "sActiveSaturday = @Original_IsActiveSaturday) AND (IsActiveSunday = @Original_Is" & _
        "ActiveSunday) AND (IsActiveThursday = @Original_IsActiveThursday) AND (IsActiveT" & _
        "uesday = @Original_IsActiveTuesday) AND (IsActiveWednesday = @Original_IsActiveWe" & _
        "dnesday) AND (IsAutoAssign = @Original_IsAutoAssign) AND (IsAutoRemove = @Origina" & _
        "l_IsAutoRemove) AND (IsManualAssign = @Original_IsManualAssign) AND (IsOverridab" & _
        "le = @Original_IsOverridable) AND (IsPretax = @Original_IsPretax) AND (IsScanReje" & _
        "ct = @Original_IsScanReject) AND (ManualAssignDays = @Original_ManualAssignDays)" & _
        " AND (Name = @Original_Name) AND (NoCommunication = @Original_NoCommunication) AN" & _
        "D (NoMoneyReceipts = @Original_NoMoneyReceipts) AND (NoVideoCommunication = @Orig" & _
        "inal_NoVideoCommunication) AND (NoWebOrders = @Original_NoWebOrders) AND (PeriodT" & _
        "ype = @Original_PeriodType) AND (PostOnlyItemsWithin = @Original_PostOnlyItemsWit" & _
        "hin) AND (PriceListID = @Original_PriceListID) AND (PrimaryBankAccount = @Origina" & _
        "l_PrimaryBankAccount) AND (PrimarySavingsAccount = @Original_PrimarySavingsAccou" & _
        "nt) AND (RemoveOnRelease = @Original_RemoveOnRelease) AND (TransactionalRestrict" & _
        "ion = @Original_TransactionalRestriction); SELECT RestrictionID, Name, IsActive, " & _
        "IsPretax, IsAutoRemove, IsAutoAssign, IsManualAssign, ManualAssignDays, PeriodTy" & _
        "pe, Comment, IsScanReject, IsActiveMonday, IsActiveTuesday, IsActiveWednesday, Is" & _
        "ActiveThursday, IsActiveFriday, IsActiveSaturday, IsActiveSunday, PriceListID, Cu" & _
        "stomerSiteID, NoMoneyReceipts, AutoPostMonday, AutoPostTuesday, AutoPostWednesday" & _
        ", AutoPostThursday, AutoPostFriday, AutoPostSaturday, AutoPostSunday, AutoPostEna" & _
        "bled, TransactionalRestriction, PrimaryBankAccount, PrimarySavingsAccount, IsOver" & _
        "ridable, PostOnlyItemsWithin, NoCommunication, AutoBillingFundID, AutoBillingFund" & _
        "Amount, AutoBillingFundComment, AutoBillingFundFrequency, NoWebOrders, RemoveOnRe" & _
        "lease, NoVideoCommunication FROM Restrictions WHERE (RestrictionID = @Restriction" & _
        "ID)"
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPretax", System.Data.SqlDbType.Bit, 1, "IsPretax"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsAutoRemove", System.Data.SqlDbType.Bit, 1, "IsAutoRemove"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsAutoAssign", System.Data.SqlDbType.Bit, 1, "IsAutoAssign"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsManualAssign", System.Data.SqlDbType.Bit, 1, "IsManualAssign"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ManualAssignDays", System.Data.SqlDbType.Int, 4, "ManualAssignDays"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PeriodType", System.Data.SqlDbType.Int, 4, "PeriodType"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 2000, "Comment"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsScanReject", System.Data.SqlDbType.Bit, 1, "IsScanReject"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveMonday", System.Data.SqlDbType.Bit, 1, "IsActiveMonday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveTuesday", System.Data.SqlDbType.Bit, 1, "IsActiveTuesday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveWednesday", System.Data.SqlDbType.Bit, 1, "IsActiveWednesday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveThursday", System.Data.SqlDbType.Bit, 1, "IsActiveThursday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveFriday", System.Data.SqlDbType.Bit, 1, "IsActiveFriday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveSaturday", System.Data.SqlDbType.Bit, 1, "IsActiveSaturday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActiveSunday", System.Data.SqlDbType.Bit, 1, "IsActiveSunday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PriceListID", System.Data.SqlDbType.Int, 4, "PriceListID"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerSiteID", System.Data.SqlDbType.Int, 4, "CustomerSiteID"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NoMoneyReceipts", System.Data.SqlDbType.Bit, 1, "NoMoneyReceipts"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostMonday", System.Data.SqlDbType.Bit, 1, "AutoPostMonday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostTuesday", System.Data.SqlDbType.Bit, 1, "AutoPostTuesday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostWednesday", System.Data.SqlDbType.Bit, 1, "AutoPostWednesday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostThursday", System.Data.SqlDbType.Bit, 1, "AutoPostThursday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostFriday", System.Data.SqlDbType.Bit, 1, "AutoPostFriday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostSaturday", System.Data.SqlDbType.Bit, 1, "AutoPostSaturday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostSunday", System.Data.SqlDbType.Bit, 1, "AutoPostSunday"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoPostEnabled", System.Data.SqlDbType.Bit, 1, "AutoPostEnabled"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionalRestriction", System.Data.SqlDbType.Bit, 1, "TransactionalRestriction"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrimaryBankAccount", System.Data.SqlDbType.Int, 4, "PrimaryBankAccount"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrimarySavingsAccount", System.Data.SqlDbType.Int, 4, "PrimarySavingsAccount"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsOverridable", System.Data.SqlDbType.Bit, 1, "IsOverridable"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PostOnlyItemsWithin", System.Data.SqlDbType.Bit, 1, "PostOnlyItemsWithin"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NoCommunication", System.Data.SqlDbType.Bit, 1, "NoCommunication"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoBillingFundID", System.Data.SqlDbType.Int, 4, "AutoBillingFundID"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoBillingFundAmount", System.Data.SqlDbType.Int, 4, "AutoBillingFundAmount"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoBillingFundComment", System.Data.SqlDbType.VarChar, 100, "AutoBillingFundComment"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AutoBillingFundFrequency", System.Data.SqlDbType.Int, 4, "AutoBillingFundFrequency"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NoWebOrders", System.Data.SqlDbType.Bit, 1, "NoWebOrders"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemoveOnRelease", System.Data.SqlDbType.Bit, 1, "RemoveOnRelease"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NoVideoCommunication", System.Data.SqlDbType.Bit, 1, "NoVideoCommunication"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoBillingFundAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoBillingFundComment", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoBillingFundFrequency", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundFrequency", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoBillingFundID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostEnabled", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostEnabled", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostFriday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostFriday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostMonday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostMonday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostSaturday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostSaturday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostSunday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostSunday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostThursday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostThursday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostTuesday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostTuesday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AutoPostWednesday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostWednesday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveFriday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveFriday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveMonday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveMonday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveSaturday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveSaturday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveSunday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveSunday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveThursday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveThursday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveTuesday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveTuesday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActiveWednesday", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveWednesday", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsAutoAssign", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoAssign", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsAutoRemove", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoRemove", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsManualAssign", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsManualAssign", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsOverridable", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOverridable", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPretax", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPretax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsScanReject", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsScanReject", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ManualAssignDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ManualAssignDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NoCommunication", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoCommunication", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NoMoneyReceipts", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoMoneyReceipts", System.Data.DataRowVersion.Original, Nothing))
    End Sub
End Class
