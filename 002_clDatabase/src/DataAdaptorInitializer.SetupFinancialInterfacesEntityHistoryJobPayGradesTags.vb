Imports System.Data.SqlClient

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty50Cent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty50Cent", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty5Cent", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty5Cent", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StationID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StationID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PendingCashLoadID", System.Data.SqlDbType.Int, 4, "PendingCashLoadID"))
        '
        'SqlSelectCommand64
        '
        SqlSelectCommand64.CommandText = "SELECT FinancialInterfaceDetailID, FinancialInterfaceID, AttemptDate, Response, " & _
            "Success FROM FinancialInterfaceDetails"
        '
        'SqlInsertCommand64
        '
        SqlInsertCommand64.CommandText = "INSERT INTO FinancialInterfaceDetails(FinancialInterfaceID, AttemptDate, Response" & _
            ", Success) VALUES (@FinancialInterfaceID, @AttemptDate, @Response, @Success); SE" & _
            "LECT FinancialInterfaceDetailID, FinancialInterfaceID, AttemptDate, Response, Su" & _
            "ccess FROM FinancialInterfaceDetails WHERE (FinancialInterfaceDetailID = @@IDENT" & _
            "ITY)"
        SqlInsertCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FinancialInterfaceID", System.Data.SqlDbType.Int, 4, "FinancialInterfaceID"))
        SqlInsertCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AttemptDate", System.Data.SqlDbType.DateTime, 8, "AttemptDate"))
        SqlInsertCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Response", System.Data.SqlDbType.VarChar, 2500, "Response"))
        SqlInsertCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Success", System.Data.SqlDbType.Bit, 1, "Success"))
        '
        'SqlUpdateCommand63
        '
        SqlUpdateCommand63.CommandText = "UPDATE FinancialInterfaceDetails SET FinancialInterfaceID = @FinancialInterfaceI" & _
            "D, AttemptDate = @AttemptDate, Response = @Response, Success = @Success WHERE (F" & _
            "inancialInterfaceDetailID = @Original_FinancialInterfaceDetailID) AND (AttemptDa" & _
            "te = @Original_AttemptDate) AND (FinancialInterfaceID = @Original_FinancialInte" & _
            "rfaceID) AND (Response = @Original_Response) AND (Success = @Original_Success); " & _
            "SELECT FinancialInterfaceDetailID, FinancialInterfaceID, AttemptDate, Response, " & _
            "Success FROM FinancialInterfaceDetails WHERE (FinancialInterfaceDetailID = @Fina" & _
            "ncialInterfaceDetailID)"
        SqlUpdateCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FinancialInterfaceID", System.Data.SqlDbType.Int, 4, "FinancialInterfaceID"))
        SqlUpdateCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AttemptDate", System.Data.SqlDbType.DateTime, 8, "AttemptDate"))
        SqlUpdateCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Response", System.Data.SqlDbType.VarChar, 2500, "Response"))
        SqlUpdateCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Success", System.Data.SqlDbType.Bit, 1, "Success"))
        SqlUpdateCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FinancialInterfaceDetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FinancialInterfaceDetailID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AttemptDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AttemptDate", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FinancialInterfaceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FinancialInterfaceID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Response", System.Data.SqlDbType.VarChar, 2500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Response", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Success", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Success", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FinancialInterfaceDetailID", System.Data.SqlDbType.Int, 4, "FinancialInterfaceDetailID"))
        '
        'SqlDeleteCommand63
        '
        SqlDeleteCommand63.CommandText = "DELETE FROM FinancialInterfaceDetails WHERE (FinancialInterfaceDetailID = @Origin" & _
            "al_FinancialInterfaceDetailID) AND (AttemptDate = @Original_AttemptDate) AND (Fi" & _
            "nancialInterfaceID = @Original_FinancialInterfaceID) AND (Response = @Original_" & _
            "Response) AND (Success = @Original_Success)"
        SqlDeleteCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FinancialInterfaceDetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FinancialInterfaceDetailID", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AttemptDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AttemptDate", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FinancialInterfaceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FinancialInterfaceID", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Response", System.Data.SqlDbType.VarChar, 2500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Response", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Success", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Success", System.Data.DataRowVersion.Original, Nothing))
        '
        'daFinancialInterfaceDetails
        '
        Me.daFinancialInterfaceDetails.DeleteCommand = SqlDeleteCommand63
        Me.daFinancialInterfaceDetails.InsertCommand = SqlInsertCommand64
        Me.daFinancialInterfaceDetails.SelectCommand = SqlSelectCommand64
        Me.daFinancialInterfaceDetails.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "FinancialInterfaceDetails", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("FinancialInterfaceDetailID", "FinancialInterfaceDetailID"), New System.Data.Common.DataColumnMapping("FinancialInterfaceID", "FinancialInterfaceID"), New System.Data.Common.DataColumnMapping("AttemptDate", "AttemptDate"), New System.Data.Common.DataColumnMapping("Response", "Response"), New System.Data.Common.DataColumnMapping("Success", "Success")})})
        Me.daFinancialInterfaceDetails.UpdateCommand = SqlUpdateCommand63
        '
        'DsRestrictions1
        '
        Me.DsRestrictions1.DataSetName = "dsRestrictions"
        Me.DsRestrictions1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'SqlSelectCommand19
        '
        SqlSelectCommand19.CommandText = "SELECT HistoryID, EntityID, UserID, IsLocationChange, IsIDChange, DatePosted, SSN" & _
            ", Location1, Location2, Location3, Location4, PerDiemCustomerID, IsPerDiemChange" & _
            ", IsPinChange, Pin FROM EntityHistory"
        '
        'SqlInsertCommand19
        '
        SqlInsertCommand19.CommandText = "INSERT INTO EntityHistory(EntityID, UserID, IsLocationChange, IsIDChange, DatePos" & _
            "ted, SSN, Location1, Location2, Location3, Location4, PerDiemCustomerID, IsPerDie" & _
            "mChange, IsPinChange, Pin) VALUES (@EntityID, @UserID, @IsLocationChange, @IsIDC" & _
            "hange, @DatePosted, @SSN, @Location1, @Location2, @Location3, @Location4, @PerDi" & _
            "emCustomerID, @IsPerDiemChange, @IsPinChange, @Pin); SELECT HistoryID, EntityID," & _
            " UserID, IsLocationChange, IsIDChange, DatePosted, SSN, Location1, Location2, Lo" & _
            "cation3, Location4, PerDiemCustomerID, IsPerDiemChange, IsPinChange, Pin FROM En" & _
            "tityHistory WHERE (HistoryID = @@IDENTITY)"
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsLocationChange", System.Data.SqlDbType.Bit, 1, "IsLocationChange"))
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsIDChange", System.Data.SqlDbType.Bit, 1, "IsIDChange"))
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSN", System.Data.SqlDbType.VarChar, 20, "SSN"))
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location1", System.Data.SqlDbType.VarChar, 100, "Location1"))
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location2", System.Data.SqlDbType.VarChar, 100, "Location2"))
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location3", System.Data.SqlDbType.VarChar, 100, "Location3"))
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location4", System.Data.SqlDbType.VarChar, 100, "Location4"))
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PerDiemCustomerID", System.Data.SqlDbType.Int, 4, "PerDiemCustomerID"))
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPerDiemChange", System.Data.SqlDbType.Bit, 1, "IsPerDiemChange"))
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPinChange", System.Data.SqlDbType.Bit, 1, "IsPinChange"))
        SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Pin", System.Data.SqlDbType.Int, 4, "Pin"))
        '
        'SqlUpdateCommand19
        '
        SqlUpdateCommand19.CommandText = "UPDATE EntityHistory SET EntityID = @EntityID, UserID = @UserID, IsLocationChange" & _
            " = @IsLocationChange, IsIDChange = @IsIDChange, DatePosted = @DatePosted, SSN = @" & _
            "SSN, Location1 = @Location1, Location2 = @Location2, Location3 = @Location3, Loc" & _
            "ation4 = @Location4, PerDiemCustomerID = @PerDiemCustomerID, IsPerDiemChange = @I" & _
            "sPerDiemChange, IsPinChange = @IsPinChange, Pin = @Pin WHERE (HistoryID = @Origin" & _
            "al_HistoryID) AND (DatePosted = @Original_DatePosted) AND (EntityID = @Original_" & _
            "EntityID) AND (IsIDChange = @Original_IsIDChange) AND (IsLocationChange = @Origin" & _
            "al_IsLocationChange) AND (IsPerDiemChange = @Original_IsPerDiemChange) AND (IsPin" & _
            "Change = @Original_IsPinChange) AND (Location1 = @Original_Location1) AND (Locati" & _
            "on2 = @Original_Location2) AND (Location3 = @Original_Location3) AND (Location4 " & _
            "= @Original_Location4) AND (PerDiemCustomerID = @Original_PerDiemCustomerID) AND " & _
            "(Pin = @Original_Pin) AND (SSN = @Original_SSN) AND (UserID = @Original_UserID); " & _
            "SELECT HistoryID, EntityID, UserID, IsLocationChange, IsIDChange, DatePosted, SSN" & _
            ", Location1, Location2, Location3, Location4, PerDiemCustomerID, IsPerDiemChange" & _
            ", IsPinChange, Pin FROM EntityHistory WHERE (HistoryID = @HistoryID)"
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsLocationChange", System.Data.SqlDbType.Bit, 1, "IsLocationChange"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsIDChange", System.Data.SqlDbType.Bit, 1, "IsIDChange"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSN", System.Data.SqlDbType.VarChar, 20, "SSN"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location1", System.Data.SqlDbType.VarChar, 100, "Location1"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location2", System.Data.SqlDbType.VarChar, 100, "Location2"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location3", System.Data.SqlDbType.VarChar, 100, "Location3"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location4", System.Data.SqlDbType.VarChar, 100, "Location4"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PerDiemCustomerID", System.Data.SqlDbType.Int, 4, "PerDiemCustomerID"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPerDiemChange", System.Data.SqlDbType.Bit, 1, "IsPerDiemChange"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPinChange", System.Data.SqlDbType.Bit, 1, "IsPinChange"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Pin", System.Data.SqlDbType.Int, 4, "Pin"))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HistoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HistoryID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsIDChange", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsIDChange", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsLocationChange", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsLocationChange", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPerDiemChange", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPerDiemChange", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPinChange", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPinChange", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location1", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location1", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location2", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location2", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location3", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location3", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location4", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location4", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PerDiemCustomerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PerDiemCustomerID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Pin", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Pin", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SSN", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SSN", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HistoryID", System.Data.SqlDbType.Int, 4, "HistoryID"))
        '
        'SqlDeleteCommand19
        '
        SqlDeleteCommand19.CommandText = "DELETE FROM EntityHistory WHERE (HistoryID = @Original_HistoryID) AND (DatePosted" & _
            " = @Original_DatePosted) AND (EntityID = @Original_EntityID) AND (IsIDChange = @O" & _
            "riginal_IsIDChange) AND (IsLocationChange = @Original_IsLocationChange) AND (IsPe" & _
            "rDiemChange = @Original_IsPerDiemChange) AND (IsPinChange = @Original_IsPinChange" & _
            ") AND (Location1 = @Original_Location1) AND (Location2 = @Original_Location2) AN" & _
            "D (Location3 = @Original_Location3) AND (Location4 = @Original_Location4) AND (Pe" & _
            "rDiemCustomerID = @Original_PerDiemCustomerID) AND (Pin = @Original_Pin) AND (SSN" & _
            " = @Original_SSN) AND (UserID = @Original_UserID)"
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HistoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HistoryID", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsIDChange", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsIDChange", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsLocationChange", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsLocationChange", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPerDiemChange", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPerDiemChange", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPinChange", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPinChange", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location1", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location1", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location2", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location2", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location3", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location3", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location4", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location4", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PerDiemCustomerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PerDiemCustomerID", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Pin", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Pin", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SSN", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SSN", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daEntityHistory
        '
        Me.daEntityHistory.DeleteCommand = SqlDeleteCommand19
        Me.daEntityHistory.InsertCommand = SqlInsertCommand19
        Me.daEntityHistory.SelectCommand = SqlSelectCommand19
        Me.daEntityHistory.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EntityHistory", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("HistoryID", "HistoryID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("IsLocationChange", "IsLocationChange"), New System.Data.Common.DataColumnMapping("IsIDChange", "IsIDChange"), New System.Data.Common.DataColumnMapping("DatePosted", "DatePosted"), New System.Data.Common.DataColumnMapping("SSN", "SSN"), New System.Data.Common.DataColumnMapping("Location1", "Location1"), New System.Data.Common.DataColumnMapping("Location2", "Location2"), New System.Data.Common.DataColumnMapping("Location3", "Location3"), New System.Data.Common.DataColumnMapping("Location4", "Location4"), New System.Data.Common.DataColumnMapping("PerDiemCustomerID", "PerDiemCustomerID"), New System.Data.Common.DataColumnMapping("IsPerDiemChange", "IsPerDiemChange"), New System.Data.Common.DataColumnMapping("IsPinChange", "IsPinChange"), New System.Data.Common.DataColumnMapping("Pin", "Pin")})})
        Me.daEntityHistory.UpdateCommand = SqlUpdateCommand19
        '
        'SqlSelectCommand48
        '
        SqlSelectCommand48.CommandText = "SELECT PayGradeID, JobID, Name, GradeLevel, DaysUntilPromotion, IsAutoPromote, Pa" & _
            "yRate, IsActive, PayRateMonthly, PayType, PayRateHourly, PayRateOvertimeHourly, P" & _
            "ayRateBonusHourly, MaxAssignments FROM JobPaygrades"
        '
        'SqlInsertCommand48
        '
        SqlInsertCommand48.CommandText = "INSERT INTO JobPaygrades(JobID, Name, GradeLevel, DaysUntilPromotion, IsAutoPromot" & _
            "e, PayRate, IsActive, PayRateMonthly, PayType, PayRateHourly, PayRateOvertimeHour" & _
            "ly, PayRateBonusHourly, MaxAssignments) VALUES (@JobID, @Name, @GradeLevel, @Day" & _
            "sUntilPromotion, @IsAutoPromote, @PayRate, @IsActive, @PayRateMonthly, @PayType," & _
            " @PayRateHourly, @PayRateOvertimeHourly, @PayRateBonusHourly, @MaxAssignments); S" & _
            "ELECT PayGradeID, JobID, Name, GradeLevel, DaysUntilPromotion, IsAutoPromote, Pa" & _
            "yRate, IsActive, PayRateMonthly, PayType, PayRateHourly, PayRateOvertimeHourly, P" & _
            "ayRateBonusHourly, MaxAssignments FROM JobPaygrades WHERE (PayGradeID = @@IDENTIT" & _
            "Y)"
        SqlInsertCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobID", System.Data.SqlDbType.Int, 4, "JobID"))
        SqlInsertCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        SqlInsertCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GradeLevel", System.Data.SqlDbType.Int, 4, "GradeLevel"))
        SqlInsertCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DaysUntilPromotion", System.Data.SqlDbType.Int, 4, "DaysUntilPromotion"))
        SqlInsertCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsAutoPromote", System.Data.SqlDbType.Bit, 1, "IsAutoPromote"))
        SqlInsertCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayRate", System.Data.SqlDbType.Int, 4, "PayRate"))
        SqlInsertCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        SqlInsertCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayRateMonthly", System.Data.SqlDbType.Int, 4, "PayRateMonthly"))
        SqlInsertCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayType", System.Data.SqlDbType.Int, 4, "PayType"))
        SqlInsertCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayRateHourly", System.Data.SqlDbType.Int, 4, "PayRateHourly"))
        SqlInsertCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayRateOvertimeHourly", System.Data.SqlDbType.Int, 4, "PayRateOvertimeHourly"))
        SqlInsertCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayRateBonusHourly", System.Data.SqlDbType.Int, 4, "PayRateBonusHourly"))
        SqlInsertCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxAssignments", System.Data.SqlDbType.Int, 4, "MaxAssignments"))
        '
        'SqlUpdateCommand48
        '
        SqlUpdateCommand48.CommandText = "UPDATE JobPaygrades SET JobID = @JobID, Name = @Name, GradeLevel = @GradeLevel, D" & _
            "aysUntilPromotion = @DaysUntilPromotion, IsAutoPromote = @IsAutoPromote, PayRate " & _
            "= @PayRate, IsActive = @IsActive, PayRateMonthly = @PayRateMonthly, PayType = @Pa" & _
            "yType, PayRateHourly = @PayRateHourly, PayRateOvertimeHourly = @PayRateOvertimeHo" & _
            "urly, PayRateBonusHourly = @PayRateBonusHourly, MaxAssignments = @MaxAssignments " & _
            "WHERE (PayGradeID = @Original_PayGradeID) AND (DaysUntilPromotion = @Original_Day" & _
            "sUntilPromotion) AND (GradeLevel = @Original_GradeLevel) AND (IsActive = @Origina" & _
            "l_IsActive) AND (IsAutoPromote = @Original_IsAutoPromote) AND (JobID = @Original_" & _
            "JobID) AND (MaxAssignments = @Original_MaxAssignments) AND (Name = @Original_Name" & _
            ") AND (PayRate = @Original_PayRate) AND (PayRateBonusHourly = @Original_PayRateBo" & _
            "nusHourly) AND (PayRateHourly = @Original_PayRateHourly) AND (PayRateMonthly = @O" & _
            "riginal_PayRateMonthly) AND (PayRateOvertimeHourly = @Original_PayRateOvertimeHou" & _
            "rly) AND (PayType = @Original_PayType); SELECT PayGradeID, JobID, Name, GradeLeve" & _
            "l, DaysUntilPromotion, IsAutoPromote, PayRate, IsActive, PayRateMonthly, PayType," & _
            " PayRateHourly, PayRateOvertimeHourly, PayRateBonusHourly, MaxAssignments FROM Jo" & _
            "bPaygrades WHERE (PayGradeID = @PayGradeID)"
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobID", System.Data.SqlDbType.Int, 4, "JobID"))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GradeLevel", System.Data.SqlDbType.Int, 4, "GradeLevel"))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DaysUntilPromotion", System.Data.SqlDbType.Int, 4, "DaysUntilPromotion"))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsAutoPromote", System.Data.SqlDbType.Bit, 1, "IsAutoPromote"))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayRate", System.Data.SqlDbType.Int, 4, "PayRate"))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayRateMonthly", System.Data.SqlDbType.Int, 4, "PayRateMonthly"))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayType", System.Data.SqlDbType.Int, 4, "PayType"))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayRateHourly", System.Data.SqlDbType.Int, 4, "PayRateHourly"))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayRateOvertimeHourly", System.Data.SqlDbType.Int, 4, "PayRateOvertimeHourly"))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayRateBonusHourly", System.Data.SqlDbType.Int, 4, "PayRateBonusHourly"))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxAssignments", System.Data.SqlDbType.Int, 4, "MaxAssignments"))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayGradeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayGradeID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DaysUntilPromotion", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DaysUntilPromotion", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GradeLevel", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GradeLevel", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsAutoPromote", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoPromote", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxAssignments", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxAssignments", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayRate", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayRateBonusHourly", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayRateBonusHourly", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayRateHourly", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayRateHourly", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayRateMonthly", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayRateMonthly", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayRateOvertimeHourly", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayRateOvertimeHourly", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayType", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayGradeID", System.Data.SqlDbType.Int, 4, "PayGradeID"))
        '
        'SqlDeleteCommand48
        '
        SqlDeleteCommand48.CommandText = "DELETE FROM JobPaygrades WHERE (PayGradeID = @Original_PayGradeID) AND (DaysUntil" & _
            "Promotion = @Original_DaysUntilPromotion) AND (GradeLevel = @Original_GradeLevel)" & _
            " AND (IsActive = @Original_IsActive) AND (IsAutoPromote = @Original_IsAutoPromote" & _
            ") AND (JobID = @Original_JobID) AND (MaxAssignments = @Original_MaxAssignments) A" & _
            "ND (Name = @Original_Name) AND (PayRate = @Original_PayRate) AND (PayRateBonusHou" & _
            "rly = @Original_PayRateBonusHourly) AND (PayRateHourly = @Original_PayRateHourly)" & _
            " AND (PayRateMonthly = @Original_PayRateMonthly) AND (PayRateOvertimeHourly = @Or" & _
            "iginal_PayRateOvertimeHourly) AND (PayType = @Original_PayType)"
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayGradeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayGradeID", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DaysUntilPromotion", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DaysUntilPromotion", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GradeLevel", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GradeLevel", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsAutoPromote", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoPromote", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobID", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxAssignments", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxAssignments", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayRate", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayRateBonusHourly", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayRateBonusHourly", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayRateHourly", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayRateHourly", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayRateMonthly", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayRateMonthly", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayRateOvertimeHourly", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayRateOvertimeHourly", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand48.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayType", System.Data.DataRowVersion.Original, Nothing))
        '
        'daJobPayGrades
        '
        Me.daJobPayGrades.DeleteCommand = SqlDeleteCommand48
        Me.daJobPayGrades.InsertCommand = SqlInsertCommand48
        Me.daJobPayGrades.SelectCommand = SqlSelectCommand48
        Me.daJobPayGrades.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "JobPaygrades", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PayGradeID", "PayGradeID"), New System.Data.Common.DataColumnMapping("JobID", "JobID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("GradeLevel", "GradeLevel"), New System.Data.Common.DataColumnMapping("DaysUntilPromotion", "DaysUntilPromotion"), New System.Data.Common.DataColumnMapping("IsAutoPromote", "IsAutoPromote"), New System.Data.Common.DataColumnMapping("PayRate", "PayRate"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("PayRateMonthly", "PayRateMonthly"), New System.Data.Common.DataColumnMapping("PayType", "PayType"), New System.Data.Common.DataColumnMapping("PayRateHourly", "PayRateHourly"), New System.Data.Common.DataColumnMapping("PayRateOvertimeHourly", "PayRateOvertimeHourly"), New System.Data.Common.DataColumnMapping("PayRateBonusHourly", "PayRateBonusHourly"), New System.Data.Common.DataColumnMapping("MaxAssignments", "MaxAssignments")})})
        Me.daJobPayGrades.UpdateCommand = SqlUpdateCommand48
        '
        'SqlSelectCommand62
        '
        SqlSelectCommand62.CommandText = "SELECT TagID, Name, IsActive, CheckPaidTo, CheckMemo FROM Tags"
        '
        'SqlInsertCommand62
        '
        SqlInsertCommand62.CommandText = "INSERT INTO Tags(Name, IsActive, CheckPaidTo, CheckMemo) VALUES (@Name, @IsActive" & _
            ", @CheckPaidTo, @CheckMemo); SELECT TagID, Name, IsActive, CheckPaidTo, CheckMemo" & _
            " FROM Tags WHERE (TagID = @@IDENTITY)"
        SqlInsertCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        SqlInsertCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        SqlInsertCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckPaidTo", System.Data.SqlDbType.VarChar, 50, "CheckPaidTo"))
        SqlInsertCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckMemo", System.Data.SqlDbType.VarChar, 200, "CheckMemo"))
        '
        'SqlUpdateCommand61
        '
        SqlUpdateCommand61.CommandText = "UPDATE Tags SET Name = @Name, IsActive = @IsActive, CheckPaidTo = @CheckPaidTo, C" & _
            "heckMemo = @CheckMemo WHERE (TagID = @Original_TagID) AND (CheckMemo = @Original_" & _
            "CheckMemo) AND (CheckPaidTo = @Original_CheckPaidTo) AND (IsActive = @Original_I" & _
            "sActive) AND (Name = @Original_Name); SELECT TagID, Name, IsActive, CheckPaidTo," & _
            " CheckMemo FROM Tags WHERE (TagID = @TagID)"
        SqlUpdateCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        SqlUpdateCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        SqlUpdateCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckPaidTo", System.Data.SqlDbType.VarChar, 50, "CheckPaidTo"))
        SqlUpdateCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckMemo", System.Data.SqlDbType.VarChar, 200, "CheckMemo"))
        SqlUpdateCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TagID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TagID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckMemo", System.Data.SqlDbType.VarChar, 200, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckMemo", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckPaidTo", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckPaidTo", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TagID", System.Data.SqlDbType.Int, 4, "TagID"))
        '
        'SqlDeleteCommand61
        '
        SqlDeleteCommand61.CommandText = "DELETE FROM Tags WHERE (TagID = @Original_TagID) AND (CheckMemo = @Original_Check" & _
            "Memo) AND (CheckPaidTo = @Original_CheckPaidTo) AND (IsActive = @Original_IsActiv" & _
            "e) AND (Name = @Original_Name)"
        SqlDeleteCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TagID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TagID", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckMemo", System.Data.SqlDbType.VarChar, 200, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckMemo", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckPaidTo", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckPaidTo", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        '
        'daTags
        '
        Me.daTags.DeleteCommand = SqlDeleteCommand61
        Me.daTags.InsertCommand = SqlInsertCommand62
        Me.daTags.SelectCommand = SqlSelectCommand62
        Me.daTags.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Tags", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("TagID", "TagID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("CheckPaidTo", "CheckPaidTo"), New System.Data.Common.DataColumnMapping("CheckMemo", "CheckMemo")})})
        Me.daTags.UpdateCommand = SqlUpdateCommand61
        '
        'SqlSelectCommand63
        '
        SqlSelectCommand63.CommandText = "SELECT FinancialInterfacesID, Guid, Type, DateCreated, IsComplete, TransactionID," & _
            " EntityID, FacilityID FROM FinancialInterfaces"
        '
        'SqlInsertCommand63
        '
        SqlInsertCommand63.CommandText = "INSERT INTO FinancialInterfaces(Guid, Type, DateCreated, IsComplete, Transaction" & _
            "ID, EntityID, FacilityID) VALUES (@Guid, @Type, @DateCreated, @IsComplete, @Tran" & _
            "sactionID, @EntityID, @FacilityID); SELECT FinancialInterfacesID, Guid, Type, Dat" & _
            "eCreated, IsComplete, TransactionID, EntityID, FacilityID FROM FinancialInterfac" & _
            "es WHERE (FinancialInterfacesID = @@IDENTITY)"
        SqlInsertCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Guid", System.Data.SqlDbType.UniqueIdentifier, 16, "Guid"))
        SqlInsertCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        SqlInsertCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"))
        SqlInsertCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsComplete", System.Data.SqlDbType.Bit, 1, "IsComplete"))
        SqlInsertCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        SqlInsertCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        SqlInsertCommand63.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        '
        'SqlUpdateCommand62
        '
        SqlUpdateCommand62.CommandText = "UPDATE FinancialInterfaces SET Guid = @Guid, Type = @Type, DateCreated = @DateCre" & _
            "ated, IsComplete = @IsComplete, TransactionID = @TransactionID, EntityID = @Entit" & _
            "yID, FacilityID = @FacilityID WHERE (FinancialInterfacesID = @Original_FinancialI" & _
            "nterfacesID) AND (DateCreated = @Original_DateCreated) AND (EntityID = @Original_" & _
            "EntityID) AND (FacilityID = @Original_FacilityID) AND (Guid = @Original_Guid) AND" & _
            " (IsComplete = @Original_IsComplete) AND (TransactionID = @Original_TransactionID)" & _
            " AND (Type = @Original_Type); SELECT FinancialInterfacesID, Guid, Type, DateCreate" & _
            "d, IsComplete, TransactionID, EntityID, FacilityID FROM FinancialInterfaces WHERE" & _
            " (FinancialInterfacesID = @FinancialInterfacesID)"
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Guid", System.Data.SqlDbType.UniqueIdentifier, 16, "Guid"))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsComplete", System.Data.SqlDbType.Bit, 1, "IsComplete"))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FinancialInterfacesID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FinancialInterfacesID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Guid", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Guid", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsComplete", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsComplete", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        SqlUpdateCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FinancialInterfacesID", System.Data.SqlDbType.Int, 4, "FinancialInterfacesID"))
        '
        'SqlDeleteCommand62
        '
        SqlDeleteCommand62.CommandText = "DELETE FROM FinancialInterfaces WHERE (FinancialInterfacesID = @Original_Financial" & _
            "InterfacesID) AND (DateCreated = @Original_DateCreated) AND (EntityID = @Origina" & _
            "l_EntityID) AND (FacilityID = @Original_FacilityID) AND (Guid = @Original_Guid) " & _
            "AND (IsComplete = @Original_IsComplete) AND (TransactionID = @Original_Transactio" & _
            "nID) AND (Type = @Original_Type)"
        SqlDeleteCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FinancialInterfacesID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FinancialInterfacesID", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Guid", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Guid", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsComplete", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsComplete", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        SqlDeleteCommand62.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        '
        'daFinancialInterfaces
        '
        Me.daFinancialInterfaces.DeleteCommand = SqlDeleteCommand62
        Me.daFinancialInterfaces.InsertCommand = SqlInsertCommand63
        Me.daFinancialInterfaces.SelectCommand = SqlSelectCommand63
        Me.daFinancialInterfaces.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "FinancialInterfaces", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("FinancialInterfacesID", "FinancialInterfacesID"), New System.Data.Common.DataColumnMapping("Guid", "Guid"), New System.Data.Common.DataColumnMapping("Type", "Type"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("IsComplete", "IsComplete"), New System.Data.Common.DataColumnMapping("TransactionID", "TransactionID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("FacilityID", "FacilityID")})})
        Me.daFinancialInterfaces.UpdateCommand = SqlUpdateCommand62

    End Sub

End Class
