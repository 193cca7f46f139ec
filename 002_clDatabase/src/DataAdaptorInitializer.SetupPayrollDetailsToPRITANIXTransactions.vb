Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk5Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk5Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk6Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk6Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollDetailID", System.Data.SqlDbType.Int, 4, "PayrollDetailID"))
        '
        'SqlDeleteCommand56
        '
        Me.SqlDeleteCommand56.CommandText = "DELETE FROM PayrollDetails WHERE (PayrollDetailID = @Original_PayrollDetailID) A" & _
        "ND (BonusAmount = @Original_BonusAmount) AND (BonusHourlyRate = @Original_BonusH" & _
        "ourlyRate) AND (BonusHoursPaid = @Original_BonusHoursPaid) AND (Comment = @Orig" & _
        "inal_Comment OR @Original_Comment IS NULL AND Comment IS NULL) AND (DailyRate =" & _
        " @Original_DailyRate) AND (DaysPaid = @Original_DaysPaid) AND (HourlyRate = @Or" & _
        "iginal_HourlyRate) AND (HoursPaid = @Original_HoursPaid) AND (MonthlyRate = @Or" & _
        "iginal_MonthlyRate) AND (OTHourlyRate = @Original_OTHourlyRate) AND (OTHoursPai" & _
        "d = @Original_OTHoursPaid) AND (PayPeriodEndDate = @Original_PayPeriodEndDate) A" & _
        "ND (PayPeriodStartDate = @Original_PayPeriodStartDate) AND (TransactionID = @Ori" & _
        "ginal_TransactionID) AND (Wk1Hours = @Original_Wk1Hours) AND (Wk2Hours = @Origin" & _
        "al_Wk2Hours) AND (Wk3Hours = @Original_Wk3Hours) AND (Wk4Hours = @Original_Wk4Ho" & _
        "urs) AND (Wk5Hours = @Original_Wk5Hours) AND (Wk6Hours = @Original_Wk6Hours)"
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollDetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BonusAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BonusAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BonusHourlyRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BonusHourlyRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BonusHoursPaid", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "BonusHoursPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DailyRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DailyRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DaysPaid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DaysPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HourlyRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HourlyRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HoursPaid", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "HoursPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MonthlyRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MonthlyRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OTHourlyRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OTHourlyRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OTHoursPaid", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "OTHoursPaid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayPeriodEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayPeriodEndDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayPeriodStartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayPeriodStartDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk1Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk1Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk2Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk2Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk3Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk3Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk4Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk4Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk5Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk5Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand56.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk6Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk6Hours", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPayrollDetails
        '
        Me.daPayrollDetails.DeleteCommand = Me.SqlDeleteCommand56
        Me.daPayrollDetails.InsertCommand = Me.SqlInsertCommand56
        Me.daPayrollDetails.SelectCommand = Me.SqlSelectCommand56
        Me.daPayrollDetails.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PayrollDetails", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PayrollDetailID", "PayrollDetailID"), New System.Data.Common.DataColumnMapping("TransactionID", "TransactionID"), New System.Data.Common.DataColumnMapping("PayPeriodStartDate", "PayPeriodStartDate"), New System.Data.Common.DataColumnMapping("PayPeriodEndDate", "PayPeriodEndDate"), New System.Data.Common.DataColumnMapping("MonthlyRate", "MonthlyRate"), New System.Data.Common.DataColumnMapping("DaysPaid", "DaysPaid"), New System.Data.Common.DataColumnMapping("DailyRate", "DailyRate"), New System.Data.Common.DataColumnMapping("HoursPaid", "HoursPaid"), New System.Data.Common.DataColumnMapping("HourlyRate", "HourlyRate"), New System.Data.Common.DataColumnMapping("OTHoursPaid", "OTHoursPaid"), New System.Data.Common.DataColumnMapping("OTHourlyRate", "OTHourlyRate"), New System.Data.Common.DataColumnMapping("BonusHoursPaid", "BonusHoursPaid"), New System.Data.Common.DataColumnMapping("BonusHourlyRate", "BonusHourlyRate"), New System.Data.Common.DataColumnMapping("BonusAmount", "BonusAmount"), New System.Data.Common.DataColumnMapping("Wk1Hours", "Wk1Hours"), New System.Data.Common.DataColumnMapping("Wk2Hours", "Wk2Hours"), New System.Data.Common.DataColumnMapping("Wk3Hours", "Wk3Hours"), New System.Data.Common.DataColumnMapping("Wk4Hours", "Wk4Hours"), New System.Data.Common.DataColumnMapping("Wk5Hours", "Wk5Hours"), New System.Data.Common.DataColumnMapping("Wk6Hours", "Wk6Hours"), New System.Data.Common.DataColumnMapping("Comment", "Comment")})})
        Me.daPayrollDetails.UpdateCommand = Me.SqlUpdateCommand56
        '
        'SqlSelectCommand9
        '
        Me.SqlSelectCommand9.CommandText = "SELECT UserID, FirstName, LastName, UserName, Password, IsActive, IsAdmin, Secur" & _
        "ityToken1, SecurityToken2, HandheldUserName, HandheldPassword, HandheldIsAdmin," & _
        " IsGroupTemplate, CashDrawerID, IsInternal, DefaultFacilityID, UserIDString FROM" & _
        " Users"
        '
        'SqlInsertCommand9
        '
        Me.SqlInsertCommand9.CommandText = "INSERT INTO Users(FirstName, LastName, UserName, Password, IsActive, IsAdmin, Sec" & _
        "urityToken1, SecurityToken2, HandheldUserName, HandheldPassword, HandheldIsAdmin" & _
        ", IsGroupTemplate, CashDrawerID, IsInternal, DefaultFacilityID, UserIDString) VA" & _
        "LUES (@FirstName, @LastName, @UserName, @Password, @IsActive, @IsAdmin, @Securit" & _
        "yToken1, @SecurityToken2, @HandheldUserName, @HandheldPassword, @HandheldIsAdmin" & _
        ", @IsGroupTemplate, @CashDrawerID, @IsInternal, @DefaultFacilityID, @UserIDStrin" & _
        "g); SELECT UserID, FirstName, LastName, UserName, Password, IsActive, IsAdmin, Se" & _
        "curityToken1, SecurityToken2, HandheldUserName, HandheldPassword, HandheldIsAdmi" & _
        "n, IsGroupTemplate, CashDrawerID, IsInternal, DefaultFacilityID, UserIDString FR" & _
        "OM Users WHERE (UserID = @@IDENTITY)"
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FirstName", System.Data.SqlDbType.VarChar, 50, "FirstName"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastName", System.Data.SqlDbType.VarChar, 50, "LastName"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.VarChar, 20, "UserName"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Password", System.Data.SqlDbType.VarBinary, 24, "Password"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsAdmin", System.Data.SqlDbType.Bit, 1, "IsAdmin"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecurityToken1", System.Data.SqlDbType.BigInt, 8, "SecurityToken1"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecurityToken2", System.Data.SqlDbType.BigInt, 8, "SecurityToken2"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HandheldUserName", System.Data.SqlDbType.VarChar, 10, "HandheldUserName"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HandheldPassword", System.Data.SqlDbType.VarChar, 10, "HandheldPassword"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HandheldIsAdmin", System.Data.SqlDbType.Bit, 1, "HandheldIsAdmin"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsGroupTemplate", System.Data.SqlDbType.Bit, 1, "IsGroupTemplate"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CashDrawerID", System.Data.SqlDbType.Int, 4, "CashDrawerID"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsInternal", System.Data.SqlDbType.Bit, 1, "IsInternal"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultFacilityID", System.Data.SqlDbType.Int, 4, "DefaultFacilityID"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDString", System.Data.SqlDbType.VarChar, 20, "UserIDString"))
        '
        'SqlUpdateCommand9
        '
        Me.SqlUpdateCommand9.CommandText = "UPDATE Users SET FirstName = @FirstName, LastName = @LastName, UserName = @UserNa" & _
        "me, Password = @Password, IsActive = @IsActive, IsAdmin = @IsAdmin, SecurityToke" & _
        "n1 = @SecurityToken1, SecurityToken2 = @SecurityToken2, HandheldUserName = @Hand" & _
        "heldUserName, HandheldPassword = @HandheldPassword, HandheldIsAdmin = @HandheldI" & _
        "sAdmin, IsGroupTemplate = @IsGroupTemplate, CashDrawerID = @CashDrawerID, IsInte" & _
        "rnal = @IsInternal, DefaultFacilityID = @DefaultFacilityID, UserIDString = @User" & _
        "IDString WHERE (UserID = @Original_UserID) AND (CashDrawerID = @Original_CashDra" & _
        "werID) AND (DefaultFacilityID = @Original_DefaultFacilityID) AND (FirstName = @O" & _
        "riginal_FirstName) AND (HandheldIsAdmin = @Original_HandheldIsAdmin) AND (Handhe" & _
        "ldPassword = @Original_HandheldPassword) AND (HandheldUserName = @Original_Handh" & _
        "eldUserName) AND (IsActive = @Original_IsActive) AND (IsAdmin = @Original_IsAdmi" & _
        "n) AND (IsGroupTemplate = @Original_IsGroupTemplate) AND (IsInternal = @Original" & _
        "_IsInternal) AND (LastName = @Original_LastName) AND (Password = @Original_Passw" & _
        "ord) AND (SecurityToken1 = @Original_SecurityToken1) AND (SecurityToken2 = @Orig" & _
        "inal_SecurityToken2) AND (UserIDString = @Original_UserIDString OR @Original_Use" & _
        "rIDString IS NULL AND UserIDString IS NULL) AND (UserName = @Original_UserName);" & _
        " SELECT UserID, FirstName, LastName, UserName, Password, IsActive, IsAdmin, Secu" & _
        "rityToken1, SecurityToken2, HandheldUserName, HandheldPassword, HandheldIsAdmin," & _
        " IsGroupTemplate, CashDrawerID, IsInternal, DefaultFacilityID, UserIDString FROM" & _
        " Users WHERE (UserID = @UserID)"
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FirstName", System.Data.SqlDbType.VarChar, 50, "FirstName"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastName", System.Data.SqlDbType.VarChar, 50, "LastName"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.VarChar, 20, "UserName"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Password", System.Data.SqlDbType.VarBinary, 24, "Password"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsAdmin", System.Data.SqlDbType.Bit, 1, "IsAdmin"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecurityToken1", System.Data.SqlDbType.BigInt, 8, "SecurityToken1"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecurityToken2", System.Data.SqlDbType.BigInt, 8, "SecurityToken2"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HandheldUserName", System.Data.SqlDbType.VarChar, 10, "HandheldUserName"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HandheldPassword", System.Data.SqlDbType.VarChar, 10, "HandheldPassword"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HandheldIsAdmin", System.Data.SqlDbType.Bit, 1, "HandheldIsAdmin"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsGroupTemplate", System.Data.SqlDbType.Bit, 1, "IsGroupTemplate"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CashDrawerID", System.Data.SqlDbType.Int, 4, "CashDrawerID"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsInternal", System.Data.SqlDbType.Bit, 1, "IsInternal"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultFacilityID", System.Data.SqlDbType.Int, 4, "DefaultFacilityID"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDString", System.Data.SqlDbType.VarChar, 20, "UserIDString"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CashDrawerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultFacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultFacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FirstName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HandheldIsAdmin", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HandheldIsAdmin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HandheldPassword", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HandheldPassword", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HandheldUserName", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HandheldUserName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsAdmin", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAdmin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsGroupTemplate", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsGroupTemplate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsInternal", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsInternal", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Password", System.Data.SqlDbType.VarBinary, 24, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Password", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecurityToken1", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecurityToken1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecurityToken2", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecurityToken2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDString", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDString", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        '
        'SqlDeleteCommand9
        '
        Me.SqlDeleteCommand9.CommandText = "DELETE FROM Users WHERE (UserID = @Original_UserID) AND (CashDrawerID = @Original" & _
        "_CashDrawerID) AND (DefaultFacilityID = @Original_DefaultFacilityID) AND (FirstN" & _
        "ame = @Original_FirstName) AND (HandheldIsAdmin = @Original_HandheldIsAdmin) AND" & _
        " (HandheldPassword = @Original_HandheldPassword) AND (HandheldUserName = @Origin" & _
        "al_HandheldUserName) AND (IsActive = @Original_IsActive) AND (IsAdmin = @Origina" & _
        "l_IsAdmin) AND (IsGroupTemplate = @Original_IsGroupTemplate) AND (IsInternal = @" & _
        "Original_IsInternal) AND (LastName = @Original_LastName) AND (Password = @Origin" & _
        "al_Password) AND (SecurityToken1 = @Original_SecurityToken1) AND (SecurityToken2" & _
        " = @Original_SecurityToken2) AND (UserIDString = @Original_UserIDString OR @Orig" & _
        "inal_UserIDString IS NULL AND UserIDString IS NULL) AND (UserName = @Original_Us" & _
        "erName)"
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CashDrawerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultFacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultFacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FirstName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HandheldIsAdmin", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HandheldIsAdmin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HandheldPassword", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HandheldPassword", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HandheldUserName", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HandheldUserName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsAdmin", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAdmin", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsGroupTemplate", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsGroupTemplate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsInternal", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsInternal", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Password", System.Data.SqlDbType.VarBinary, 24, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Password", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecurityToken1", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecurityToken1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecurityToken2", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecurityToken2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDString", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDString", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing))
        '
        'daUsers
        '
        Me.daUsers.DeleteCommand = Me.SqlDeleteCommand9
        Me.daUsers.InsertCommand = Me.SqlInsertCommand9
        Me.daUsers.SelectCommand = Me.SqlSelectCommand9
        Me.daUsers.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Users", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("LastName", "LastName"), New System.Data.Common.DataColumnMapping("UserName", "UserName"), New System.Data.Common.DataColumnMapping("Password", "Password"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("IsAdmin", "IsAdmin"), New System.Data.Common.DataColumnMapping("SecurityToken1", "SecurityToken1"), New System.Data.Common.DataColumnMapping("SecurityToken2", "SecurityToken2"), New System.Data.Common.DataColumnMapping("HandheldUserName", "HandheldUserName"), New System.Data.Common.DataColumnMapping("HandheldPassword", "HandheldPassword"), New System.Data.Common.DataColumnMapping("HandheldIsAdmin", "HandheldIsAdmin"), New System.Data.Common.DataColumnMapping("IsGroupTemplate", "IsGroupTemplate"), New System.Data.Common.DataColumnMapping("CashDrawerID", "CashDrawerID"), New System.Data.Common.DataColumnMapping("IsInternal", "IsInternal"), New System.Data.Common.DataColumnMapping("DefaultFacilityID", "DefaultFacilityID"), New System.Data.Common.DataColumnMapping("UserIDString", "UserIDString")})})
        Me.daUsers.UpdateCommand = Me.SqlUpdateCommand9
        '
        'DsUsers1
        '
        Me.DsUsers1.DataSetName = "dsUsers"
        Me.DsUsers1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT AccountID, EntityID, AccountNumber, SubAccountKey, Type, Balance, IsDebit" & _
        "Balance, BankAccountID, AccountVersion FROM Accounts"
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.CommandText = "INSERT INTO Accounts (EntityID, AccountNumber, SubAccountKey, Type, Balance, IsD" & _
        "ebitBalance, BankAccountID) VALUES (@EntityID, @AccountNumber, @SubAccountKey, @" & _
        "Type, @Balance, @IsDebitBalance, @BankAccountID); SELECT AccountID, EntityID, Ac" & _
        "countNumber, SubAccountKey, Type, Balance, IsDebitBalance, BankAccountID, Accoun" & _
        "tVersion FROM Accounts WHERE (AccountID = @@IDENTITY)"
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AccountNumber", System.Data.SqlDbType.Int, 4, "AccountNumber"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SubAccountKey", System.Data.SqlDbType.Int, 4, "SubAccountKey"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Balance", System.Data.SqlDbType.Money, 8, "Balance"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsDebitBalance", System.Data.SqlDbType.Bit, 1, "IsDebitBalance"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.Int, 4, "BankAccountID"))
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.CommandText = "UPDATE Accounts SET EntityID = @EntityID, AccountNumber = @AccountNumber, SubAcco" & _
        "untKey = @SubAccountKey, Type = @Type, Balance = @Balance, IsDebitBalance = @IsD" & _
        "ebitBalance, BankAccountID = @BankAccountID WHERE (AccountID = @Original_Account" & _
        "ID) AND (AccountNumber = @Original_AccountNumber) AND (AccountVersion = @Origina" & _
        "l_AccountVersion) AND (Balance = @Original_Balance) AND (BankAccountID = @Origin" & _
        "al_BankAccountID) AND (EntityID = @Original_EntityID) AND (IsDebitBalance = @Orig" & _
        "inal_IsDebitBalance) AND (SubAccountKey = @Original_SubAccountKey) AND (Type = @" & _
        "Original_Type); SELECT AccountID, EntityID, AccountNumber, SubAccountKey, Type, " & _
        "Balance, IsDebitBalance, BankAccountID, AccountVersion FROM Accounts WHERE (Acco" & _
        "untID = @AccountID)"
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AccountNumber", System.Data.SqlDbType.Int, 4, "AccountNumber"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SubAccountKey", System.Data.SqlDbType.Int, 4, "SubAccountKey"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Balance", System.Data.SqlDbType.Money, 8, "Balance"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsDebitBalance", System.Data.SqlDbType.Bit, 1, "IsDebitBalance"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.Int, 4, "BankAccountID"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AccountNumber", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AccountVersion", System.Data.SqlDbType.VarBinary, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountVersion", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Balance", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Balance", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsDebitBalance", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsDebitBalance", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SubAccountKey", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubAccountKey", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AccountID", System.Data.SqlDbType.Int, 4, "AccountID"))
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.CommandText = "DELETE FROM Accounts WHERE (AccountID = @Original_AccountID) AND (AccountNumber =" & _
        " @Original_AccountNumber) AND (AccountVersion = @Original_AccountVersion) AND (B" & _
        "alance = @Original_Balance) AND (BankAccountID = @Original_BankAccountID) AND (E" & _
        "ntityID = @Original_EntityID) AND (IsDebitBalance = @Original_IsDebitBalance) AN" & _
        "D (SubAccountKey = @Original_SubAccountKey) AND (Type = @Original_Type)"
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AccountNumber", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AccountVersion", System.Data.SqlDbType.VarBinary, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountVersion", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Balance", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Balance", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BankAccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BankAccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsDebitBalance", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsDebitBalance", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SubAccountKey", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubAccountKey", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        '
        'daAccounts
        '
        Me.daAccounts.DeleteCommand = Me.SqlDeleteCommand2
        Me.daAccounts.InsertCommand = Me.SqlInsertCommand2
        Me.daAccounts.SelectCommand = Me.SqlSelectCommand2
        Me.daAccounts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Accounts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AccountID", "AccountID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("AccountNumber", "AccountNumber"), New System.Data.Common.DataColumnMapping("SubAccountKey", "SubAccountKey"), New System.Data.Common.DataColumnMapping("Type", "Type"), New System.Data.Common.DataColumnMapping("Balance", "Balance"), New System.Data.Common.DataColumnMapping("IsDebitBalance", "IsDebitBalance"), New System.Data.Common.DataColumnMapping("BankAccountID", "BankAccountID"), New System.Data.Common.DataColumnMapping("AccountVersion", "AccountVersion")})})
        Me.daAccounts.UpdateCommand = Me.SqlUpdateCommand2
        '
        'All_adaptors_above_this_must_have_their_rowversion_columns_removed_from_the_insert_portion_of_the_insert_command_Put_it_back_above_here_when_you_regenerate
        '
        Me.All_adaptors_above_this_must_have_their_rowversion_columns_removed_from_the_insert_portion_of_the_insert_command_Put_it_back_above_here_when_you_regenerate.Location = New System.Drawing.Point(17, 56)
        Me.All_adaptors_above_this_must_have_their_rowversion_columns_removed_from_the_insert_portion_of_the_insert_command_Put_it_back_above_here_when_you_regenerate.Name = "All_adaptors_above_this_must_have_their_rowversion_columns_removed_from_the_ins" & _
        "ert_portion_of_the_insert_command_Put_it_back_above_here_when_you_regenerate"
        Me.All_adaptors_above_this_must_have_their_rowversion_columns_removed_from_the_insert_portion_of_the_insert_command_Put_it_back_above_here_when_you_regenerate.TabIndex = 0
        '
        'SqlSelectCommand51
        '
        Me.SqlSelectCommand51.CommandText = "SELECT TransactionID, InterfaceTransactionID, InterfaceCode FROM InterfaceTransa" & _
        "ctionDetails"
        '
        'SqlInsertCommand51
        '
        Me.SqlInsertCommand51.CommandText = "INSERT INTO InterfaceTransactionDetails(TransactionID, InterfaceTransactionID, I" & _
        "nterfaceCode) VALUES (@TransactionID, @InterfaceTransactionID, @InterfaceCode);" & _
        " SELECT TransactionID, InterfaceTransactionID, InterfaceCode FROM InterfaceTrans" & _
        "actionDetails WHERE (TransactionID = @TransactionID)"
        Me.SqlInsertCommand51.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        Me.SqlInsertCommand51.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterfaceTransactionID", System.Data.SqlDbType.VarChar, 100, "InterfaceTransactionID"))
        Me.SqlInsertCommand51.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterfaceCode", System.Data.SqlDbType.Int, 4, "InterfaceCode"))
        '
        'SqlUpdateCommand51
        '
        Me.SqlUpdateCommand51.CommandText = "UPDATE InterfaceTransactionDetails SET TransactionID = @TransactionID, Interface" & _
        "TransactionID = @InterfaceTransactionID, InterfaceCode = @InterfaceCode WHERE (T" & _
        "ransactionID = @Original_TransactionID) AND (InterfaceCode = @Original_Interface" & _
        "Code) AND (InterfaceTransactionID = @Original_InterfaceTransactionID); SELECT Tr" & _
        "ansactionID, InterfaceTransactionID, InterfaceCode FROM InterfaceTransactionDeta" & _
        "ils WHERE (TransactionID = @TransactionID)"
        Me.SqlUpdateCommand51.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        Me.SqlUpdateCommand51.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterfaceTransactionID", System.Data.SqlDbType.VarChar, 100, "InterfaceTransactionID"))
        Me.SqlUpdateCommand51.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterfaceCode", System.Data.SqlDbType.Int, 4, "InterfaceCode"))
        Me.SqlUpdateCommand51.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand51.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterfaceCode", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterfaceCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand51.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterfaceTransactionID", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterfaceTransactionID", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlDeleteCommand51
        '
        Me.SqlDeleteCommand51.CommandText = "DELETE FROM InterfaceTransactionDetails WHERE (TransactionID = @Original_Transact" & _
        "ionID) AND (InterfaceCode = @Original_InterfaceCode) AND (InterfaceTransactionID" & _
        " = @Original_InterfaceTransactionID)"
        Me.SqlDeleteCommand51.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand51.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterfaceCode", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterfaceCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand51.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterfaceTransactionID", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterfaceTransactionID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daInterfaceTransactionDetails
        '
        Me.daInterfaceTransactionDetails.DeleteCommand = Me.SqlDeleteCommand51
        Me.daInterfaceTransactionDetails.InsertCommand = Me.SqlInsertCommand51
        Me.daInterfaceTransactionDetails.SelectCommand = Me.SqlSelectCommand51
        Me.daInterfaceTransactionDetails.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "InterfaceTransactionDetails", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("TransactionID", "TransactionID"), New System.Data.Common.DataColumnMapping("InterfaceTransactionID", "InterfaceTransactionID"), New System.Data.Common.DataColumnMapping("InterfaceCode", "InterfaceCode")})})
        Me.daInterfaceTransactionDetails.UpdateCommand = Me.SqlUpdateCommand51
        '
        'SqlSelectCommand47
        '
        Me.SqlSelectCommand47.CommandText = "SELECT JobID, Name, IsActive, DefaultDays, RentPercent, FacilityID, PreloadDays " & _
        "FROM ResidentWorkerJob"
        '
        'SqlInsertCommand47
        '
        Me.SqlInsertCommand47.CommandText = "INSERT INTO ResidentWorkerJob(Name, IsActive, DefaultDays, RentPercent, Facility" & _
        "ID, PreloadDays) VALUES (@Name, @IsActive, @DefaultDays, @RentPercent, @Facility" & _
        "ID, @PreloadDays); SELECT JobID, Name, IsActive, DefaultDays, RentPercent, Facil" & _
        "ityID, PreloadDays FROM ResidentWorkerJob WHERE (JobID = @@IDENTITY)"
        Me.SqlInsertCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        Me.SqlInsertCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultDays", System.Data.SqlDbType.Int, 4, "DefaultDays"))
        Me.SqlInsertCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RentPercent", System.Data.SqlDbType.Float, 8, "RentPercent"))
        Me.SqlInsertCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        Me.SqlInsertCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PreloadDays", System.Data.SqlDbType.Bit, 1, "PreloadDays"))
        '
        'SqlUpdateCommand47
        '
        Me.SqlUpdateCommand47.CommandText = "UPDATE ResidentWorkerJob SET Name = @Name, IsActive = @IsActive, DefaultDays = @" & _
        "DefaultDays, RentPercent = @RentPercent, FacilityID = @FacilityID, PreloadDays =" & _
        " @PreloadDays WHERE (JobID = @Original_JobID) AND (DefaultDays = @Original_Defau" & _
        "ltDays) AND (FacilityID = @Original_FacilityID) AND (IsActive = @Original_IsActi" & _
        "ve) AND (Name = @Original_Name) AND (PreloadDays = @Original_PreloadDays) AND (R" & _
        "entPercent = @Original_RentPercent); SELECT JobID, Name, IsActive, DefaultDays, " & _
        "RentPercent, FacilityID, PreloadDays FROM ResidentWorkerJob WHERE (JobID = @JobI" & _
        "D)"
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultDays", System.Data.SqlDbType.Int, 4, "DefaultDays"))
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RentPercent", System.Data.SqlDbType.Float, 8, "RentPercent"))
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PreloadDays", System.Data.SqlDbType.Bit, 1, "PreloadDays"))
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PreloadDays", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PreloadDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RentPercent", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RentPercent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobID", System.Data.SqlDbType.Int, 4, "JobID"))
        '
        'SqlDeleteCommand47
        '
        Me.SqlDeleteCommand47.CommandText = "DELETE FROM ResidentWorkerJob WHERE (JobID = @Original_JobID) AND (DefaultDays =" & _
        " @Original_DefaultDays) AND (FacilityID = @Original_FacilityID) AND (IsActive = " & _
        "@Original_IsActive) AND (Name = @Original_Name) AND (PreloadDays = @Original_Pr" & _
        "eloadDays) AND (RentPercent = @Original_RentPercent)"
        Me.SqlDeleteCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PreloadDays", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PreloadDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand47.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RentPercent", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RentPercent", System.Data.DataRowVersion.Original, Nothing))
        '
        'daResidentWorkerJob
        '
        Me.daResidentWorkerJob.DeleteCommand = Me.SqlDeleteCommand47
        Me.daResidentWorkerJob.InsertCommand = Me.SqlInsertCommand47
        Me.daResidentWorkerJob.SelectCommand = Me.SqlSelectCommand47
        Me.daResidentWorkerJob.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ResidentWorkerJob", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("JobID", "JobID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("DefaultDays", "DefaultDays"), New System.Data.Common.DataColumnMapping("RentPercent", "RentPercent"), New System.Data.Common.DataColumnMapping("FacilityID", "FacilityID"), New System.Data.Common.DataColumnMapping("PreloadDays", "PreloadDays")})})
        Me.daResidentWorkerJob.UpdateCommand = Me.SqlUpdateCommand47
        '
        'SqlSelectCommand58
        '
        Me.SqlSelectCommand58.CommandText = "SELECT TransactionID, DebitAccount, CreditAccount, TransactionType, WriteAmount," & _
        " CashDrawerID, PrimaryEntityID, SecEntityID, DatePosted FROM PRITANIXTransactions"
        '
        'SqlInsertCommand58
        '
        Me.SqlInsertCommand58.CommandText = "INSERT INTO PRITANIXTransactions(TransactionID, DebitAccount, CreditAccount, Transact" & _
        "ionType, WriteAmount, CashDrawerID, PrimaryEntityID, SecEntityID, DatePosted) VA" & _
        "LUES (@TransactionID, @DebitAccount, @CreditAccount, @TransactionType, @WriteAm" & _
        "ount, @CashDrawerID, @PrimaryEntityID, @SecEntityID, @DatePosted); SELECT Transa" & _
        "ctionID, DebitAccount, CreditAccount, TransactionType, WriteAmount, CashDrawerID" & _
        ", PrimaryEntityID, SecEntityID, DatePosted FROM PRITANIXTransactions WHERE (Tran" & _
        "sactionID = @TransactionID)"
        Me.SqlInsertCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        Me.SqlInsertCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DebitAccount", System.Data.SqlDbType.VarChar, 50, "DebitAccount"))
        Me.SqlInsertCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditAccount", System.Data.SqlDbType.VarChar, 50, "CreditAccount"))
        Me.SqlInsertCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionType", System.Data.SqlDbType.Int, 4, "TransactionType"))
        Me.SqlInsertCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WriteAmount", System.Data.SqlDbType.Int, 4, "WriteAmount"))
        Me.SqlInsertCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CashDrawerID", System.Data.SqlDbType.Int, 4, "CashDrawerID"))
        Me.SqlInsertCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrimaryEntityID", System.Data.SqlDbType.Int, 4, "PrimaryEntityID"))
        Me.SqlInsertCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecEntityID", System.Data.SqlDbType.Int, 4, "SecEntityID"))
        Me.SqlInsertCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        '
        'daPRITANIXTransactions
        '
        Me.daPRITANIXTransactions.InsertCommand = Me.SqlInsertCommand58
        Me.daPRITANIXTransactions.SelectCommand = Me.SqlSelectCommand58
    End Sub

#End Region

End Class
