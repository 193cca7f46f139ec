Imports clDatabase
Namespace Global.clDatabase
Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        '
        'SqlInsertCommand37
        '
        Me.SqlInsertCommand37.CommandText = "INSERT INTO IVRCalls(DateCallStart, DateCallEnd, CallSeconds, CallHour, EntityID)" & _
        " VALUES (@DateCallStart, @DateCallEnd, @CallSeconds, @CallHour, @EntityID); SEL" & _
        "ECT IVRCallID, DateCallStart, DateCallEnd, CallSeconds, CallHour, EntityID FROM " & _
        "IVRCalls WHERE (IVRCallID = @@IDENTITY)"
        Me.SqlInsertCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCallStart", System.Data.SqlDbType.DateTime, 8, "DateCallStart"))
        Me.SqlInsertCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCallEnd", System.Data.SqlDbType.DateTime, 8, "DateCallEnd"))
        Me.SqlInsertCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CallSeconds", System.Data.SqlDbType.Int, 4, "CallSeconds"))
        Me.SqlInsertCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CallHour", System.Data.SqlDbType.Int, 4, "CallHour"))
        Me.SqlInsertCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        '
        'SqlUpdateCommand37
        '
        Me.SqlUpdateCommand37.CommandText = "UPDATE IVRCalls SET DateCallStart = @DateCallStart, DateCallEnd = @DateCallEnd, " & _
        "CallSeconds = @CallSeconds, CallHour = @CallHour, EntityID = @EntityID WHERE (IVR" & _
        "CallID = @Original_IVRCallID) AND (CallHour = @Original_CallHour) AND (CallSecon" & _
        "ds = @Original_CallSeconds) AND (DateCallEnd = @Original_DateCallEnd) AND (DateC" & _
        "allStart = @Original_DateCallStart) AND (EntityID = @Original_EntityID); SELECT I" & _
        "VRCallID, DateCallStart, DateCallEnd, CallSeconds, CallHour, EntityID FROM IVRCa" & _
        "lls WHERE (IVRCallID = @IVRCallID)"
        Me.SqlUpdateCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCallStart", System.Data.SqlDbType.DateTime, 8, "DateCallStart"))
        Me.SqlUpdateCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCallEnd", System.Data.SqlDbType.DateTime, 8, "DateCallEnd"))
        Me.SqlUpdateCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CallSeconds", System.Data.SqlDbType.Int, 4, "CallSeconds"))
        Me.SqlUpdateCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CallHour", System.Data.SqlDbType.Int, 4, "CallHour"))
        Me.SqlUpdateCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IVRCallID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IVRCallID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CallHour", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CallHour", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CallSeconds", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CallSeconds", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCallEnd", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCallEnd", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCallStart", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCallStart", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IVRCallID", System.Data.SqlDbType.Int, 4, "IVRCallID"))
        '
        'SqlDeleteCommand37
        '
        Me.SqlDeleteCommand37.CommandText = "DELETE FROM IVRCalls WHERE (IVRCallID = @Original_IVRCallID) AND (CallHour = @Ori" & _
        "ginal_CallHour) AND (CallSeconds = @Original_CallSeconds) AND (DateCallEnd = @Or" & _
        "iginal_DateCallEnd) AND (DateCallStart = @Original_DateCallStart) AND (EntityID " & _
        "= @Original_EntityID)"
        Me.SqlDeleteCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IVRCallID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IVRCallID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CallHour", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CallHour", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CallSeconds", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CallSeconds", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCallEnd", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCallEnd", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCallStart", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCallStart", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand37.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daIVRCalls
        '
        Me.daIVRCalls.DeleteCommand = Me.SqlDeleteCommand37
        Me.daIVRCalls.InsertCommand = Me.SqlInsertCommand37
        Me.daIVRCalls.SelectCommand = Me.SqlSelectCommand37
        Me.daIVRCalls.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "IVRCalls", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("IVRCallID", "IVRCallID"), New System.Data.Common.DataColumnMapping("DateCallStart", "DateCallStart"), New System.Data.Common.DataColumnMapping("DateCallEnd", "DateCallEnd"), New System.Data.Common.DataColumnMapping("CallSeconds", "CallSeconds"), New System.Data.Common.DataColumnMapping("CallHour", "CallHour"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID")})})
        Me.daIVRCalls.UpdateCommand = Me.SqlUpdateCommand37
        '
        'SqlSelectCommand39
        '
        Me.SqlSelectCommand39.CommandText = "SELECT GroupAssignmentID, UserID, GroupID FROM UserGroupAssignments"
        '
        'SqlInsertCommand39
        '
        Me.SqlInsertCommand39.CommandText = "INSERT INTO UserGroupAssignments(UserID, GroupID) VALUES (@UserID, @GroupID); SE" & _
        "LECT GroupAssignmentID, UserID, GroupID FROM UserGroupAssignments WHERE (GroupAs" & _
        "signmentID = @@IDENTITY)"
        Me.SqlInsertCommand39.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand39.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupID", System.Data.SqlDbType.Int, 4, "GroupID"))
        '
        'SqlUpdateCommand39
        '
        Me.SqlUpdateCommand39.CommandText = "UPDATE UserGroupAssignments SET UserID = @UserID, GroupID = @GroupID WHERE (Group" & _
        "AssignmentID = @Original_GroupAssignmentID) AND (GroupID = @Original_GroupID) AN" & _
        "D (UserID = @Original_UserID); SELECT GroupAssignmentID, UserID, GroupID FROM Us" & _
        "erGroupAssignments WHERE (GroupAssignmentID = @GroupAssignmentID)"
        Me.SqlUpdateCommand39.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand39.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupID", System.Data.SqlDbType.Int, 4, "GroupID"))
        Me.SqlUpdateCommand39.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupAssignmentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupAssignmentID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand39.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand39.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand39.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupAssignmentID", System.Data.SqlDbType.Int, 4, "GroupAssignmentID"))
        '
        'SqlDeleteCommand39
        '
        Me.SqlDeleteCommand39.CommandText = "DELETE FROM UserGroupAssignments WHERE (GroupAssignmentID = @Original_GroupAssig" & _
        "nmentID) AND (GroupID = @Original_GroupID) AND (UserID = @Original_UserID)"
        Me.SqlDeleteCommand39.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupAssignmentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupAssignmentID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand39.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand39.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daUserGroupAssignments
        '
        Me.daUserGroupAssignments.DeleteCommand = Me.SqlDeleteCommand39
        Me.daUserGroupAssignments.InsertCommand = Me.SqlInsertCommand39
        Me.daUserGroupAssignments.SelectCommand = Me.SqlSelectCommand39
        Me.daUserGroupAssignments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "UserGroupAssignments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("GroupAssignmentID", "GroupAssignmentID"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("GroupID", "GroupID")})})
        Me.daUserGroupAssignments.UpdateCommand = Me.SqlUpdateCommand39
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = "SELECT EntryID, TransactionID, AccountID, CRAmount, DBAmount, DatePosted FROM Jo" & _
        "urnal"
        '
        'SqlInsertCommand3
        '
        Me.SqlInsertCommand3.CommandText = "INSERT INTO Journal(TransactionID, AccountID, CRAmount, DBAmount, DatePosted) VA" & _
        "LUES (@TransactionID, @AccountID, @CRAmount, @DBAmount, @DatePosted); SELECT En" & _
        "tryID, TransactionID, AccountID, CRAmount, DBAmount, DatePosted FROM Journal WHE" & _
        "RE (EntryID = @@IDENTITY)"
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AccountID", System.Data.SqlDbType.Int, 4, "AccountID"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CRAmount", System.Data.SqlDbType.Money, 8, "CRAmount"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBAmount", System.Data.SqlDbType.Money, 8, "DBAmount"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        '
        'SqlUpdateCommand3
        '
        Me.SqlUpdateCommand3.CommandText = "UPDATE Journal SET TransactionID = @TransactionID, AccountID = @AccountID, CRAmou" & _
        "nt = @CRAmount, DBAmount = @DBAmount, DatePosted = @DatePosted WHERE (EntryID = " & _
        "@Original_EntryID) AND (AccountID = @Original_AccountID) AND (CRAmount = @Origi" & _
        "nal_CRAmount) AND (DBAmount = @Original_DBAmount) AND (DatePosted = @Original_Da" & _
        "tePosted) AND (TransactionID = @Original_TransactionID); SELECT EntryID, Transac" & _
        "tionID, AccountID, CRAmount, DBAmount, DatePosted FROM Journal WHERE (EntryID = " & _
        "@EntryID)"
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AccountID", System.Data.SqlDbType.Int, 4, "AccountID"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CRAmount", System.Data.SqlDbType.Money, 8, "CRAmount"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DBAmount", System.Data.SqlDbType.Money, 8, "DBAmount"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CRAmount", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CRAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBAmount", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntryID", System.Data.SqlDbType.Int, 4, "EntryID"))
        '
        'SqlDeleteCommand3
        '
        Me.SqlDeleteCommand3.CommandText = "DELETE FROM Journal WHERE (EntryID = @Original_EntryID) AND (AccountID = @Origina" & _
        "l_AccountID) AND (CRAmount = @Original_CRAmount) AND (DBAmount = @Original_DBAmo" & _
        "unt) AND (DatePosted = @Original_DatePosted) AND (TransactionID = @Original_Tran" & _
        "sactionID)"
        Me.SqlDeleteCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntryID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AccountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CRAmount", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CRAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DBAmount", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DBAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daJournal
        '
        Me.daJournal.DeleteCommand = Me.SqlDeleteCommand3
        Me.daJournal.InsertCommand = Me.SqlInsertCommand3
        Me.daJournal.SelectCommand = Me.SqlSelectCommand3
        Me.daJournal.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Journal", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EntryID", "EntryID"), New System.Data.Common.DataColumnMapping("TransactionID", "TransactionID"), New System.Data.Common.DataColumnMapping("AccountID", "AccountID"), New System.Data.Common.DataColumnMapping("CRAmount", "CRAmount"), New System.Data.Common.DataColumnMapping("DBAmount", "DBAmount"), New System.Data.Common.DataColumnMapping("DatePosted", "DatePosted")})})
        Me.daJournal.UpdateCommand = Me.SqlUpdateCommand3
        '
        'SqlSelectCommand41
        '
        Me.SqlSelectCommand41.CommandText = "SELECT FileTransferID, FileName, SiteCode, TransferTime, Type, Retries, StationNa" & _
        "me, UserID, WindowsUser, Message FROM FileTransfers"
        '
        'SqlInsertCommand41
        '
        Me.SqlInsertCommand41.CommandText = "INSERT INTO FileTransfers(FileName, SiteCode, TransferTime, Type, Retries, Stati" & _
        "onName, UserID, WindowsUser, Message) VALUES (@FileName, @SiteCode, @TransferTi" & _
        "me, @Type, @Retries, @StationName, @UserID, @WindowsUser, @Message); SELECT File" & _
        "TransferID, FileName, SiteCode, TransferTime, Type, Retries, StationName, UserID" & _
        ", WindowsUser, Message FROM FileTransfers WHERE (FileTransferID = @@IDENTITY)"
        Me.SqlInsertCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FileName", System.Data.SqlDbType.NVarChar, 260, "FileName"))
        Me.SqlInsertCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SiteCode", System.Data.SqlDbType.NVarChar, 20, "SiteCode"))
        Me.SqlInsertCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransferTime", System.Data.SqlDbType.DateTime, 8, "TransferTime"))
        Me.SqlInsertCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlInsertCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Retries", System.Data.SqlDbType.Int, 4, "Retries"))
        Me.SqlInsertCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StationName", System.Data.SqlDbType.NVarChar, 25, "StationName"))
        Me.SqlInsertCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WindowsUser", System.Data.SqlDbType.NVarChar, 35, "WindowsUser"))
        Me.SqlInsertCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Message", System.Data.SqlDbType.NVarChar, 255, "Message"))
        '
        'SqlUpdateCommand41
        '
        Me.SqlUpdateCommand41.CommandText = "UPDATE FileTransfers SET FileName = @FileName, SiteCode = @SiteCode, TransferTime" & _
        " = @TransferTime, Type = @Type, Retries = @Retries, StationName = @StationName, " & _
        "UserID = @UserID, WindowsUser = @WindowsUser, Message = @Message WHERE (FileTran" & _
        "sferID = @Original_FileTransferID) AND (FileName = @Original_FileName) AND (Mess" & _
        "age = @Original_Message) AND (Retries = @Original_Retries) AND (SiteCode = @Orig" & _
        "inal_SiteCode) AND (StationName = @Original_StationName) AND (TransferTime = @Or" & _
        "iginal_TransferTime) AND (Type = @Original_Type) AND (UserID = @Original_UserID)" & _
        " AND (WindowsUser = @Original_WindowsUser); SELECT FileTransferID, FileName, Sit" & _
        "eCode, TransferTime, Type, Retries, StationName, UserID, WindowsUser, Message FR" & _
        "OM FileTransfers WHERE (FileTransferID = @FileTransferID)"
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FileName", System.Data.SqlDbType.NVarChar, 260, "FileName"))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SiteCode", System.Data.SqlDbType.NVarChar, 20, "SiteCode"))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransferTime", System.Data.SqlDbType.DateTime, 8, "TransferTime"))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Retries", System.Data.SqlDbType.Int, 4, "Retries"))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StationName", System.Data.SqlDbType.NVarChar, 25, "StationName"))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WindowsUser", System.Data.SqlDbType.NVarChar, 35, "WindowsUser"))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Message", System.Data.SqlDbType.NVarChar, 255, "Message"))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FileTransferID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FileTransferID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FileName", System.Data.SqlDbType.NVarChar, 260, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FileName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Message", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Message", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Retries", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Retries", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SiteCode", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SiteCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StationName", System.Data.SqlDbType.NVarChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StationName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransferTime", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransferTime", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WindowsUser", System.Data.SqlDbType.NVarChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WindowsUser", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FileTransferID", System.Data.SqlDbType.Int, 4, "FileTransferID"))
        '
        'SqlDeleteCommand41
        '
        Me.SqlDeleteCommand41.CommandText = "DELETE FROM FileTransfers WHERE (FileTransferID = @Original_FileTransferID) AND " & _
        "(FileName = @Original_FileName) AND (Message = @Original_Message) AND (Retries =" & _
        " @Original_Retries) AND (SiteCode = @Original_SiteCode) AND (StationName = @Orig" & _
        "inal_StationName) AND (TransferTime = @Original_TransferTime) AND (Type = @Origi" & _
        "nal_Type) AND (UserID = @Original_UserID) AND (WindowsUser = @Original_WindowsUs" & _
        "er)"
        Me.SqlDeleteCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FileTransferID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FileTransferID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FileName", System.Data.SqlDbType.NVarChar, 260, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FileName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Message", System.Data.SqlDbType.NVarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Message", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Retries", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Retries", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SiteCode", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SiteCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StationName", System.Data.SqlDbType.NVarChar, 25, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StationName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransferTime", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransferTime", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand41.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WindowsUser", System.Data.SqlDbType.NVarChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WindowsUser", System.Data.DataRowVersion.Original, Nothing))
        '
        'daFileTransfers
        '
        Me.daFileTransfers.DeleteCommand = Me.SqlDeleteCommand41
        Me.daFileTransfers.InsertCommand = Me.SqlInsertCommand41
        Me.daFileTransfers.SelectCommand = Me.SqlSelectCommand41
        Me.daFileTransfers.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "FileTransfers", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("FileTransferID", "FileTransferID"), New System.Data.Common.DataColumnMapping("FileName", "FileName"), New System.Data.Common.DataColumnMapping("SiteCode", "SiteCode"), New System.Data.Common.DataColumnMapping("TransferTime", "TransferTime"), New System.Data.Common.DataColumnMapping("Type", "Type"), New System.Data.Common.DataColumnMapping("Retries", "Retries"), New System.Data.Common.DataColumnMapping("StationName", "StationName"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("WindowsUser", "WindowsUser"), New System.Data.Common.DataColumnMapping("Message", "Message")})})
        Me.daFileTransfers.UpdateCommand = Me.SqlUpdateCommand41
        '
        'SqlSelectCommand40
        '
        Me.SqlSelectCommand40.CommandText = "SELECT LocationID, Name, Type FROM Locations"
        '
        'SqlInsertCommand40
        '
        Me.SqlInsertCommand40.CommandText = "INSERT INTO Locations(Name, Type) VALUES (@Name, @Type); SELECT LocationID, Name" & _
        ", Type FROM Locations WHERE (LocationID = @@IDENTITY)"
        Me.SqlInsertCommand40.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 100, "Name"))
        Me.SqlInsertCommand40.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        '
        'SqlUpdateCommand40
        '
        Me.SqlUpdateCommand40.CommandText = "UPDATE Locations SET Name = @Name, Type = @Type WHERE (LocationID = @Original_Loc" & _
        "ationID) AND (Name = @Original_Name) AND (Type = @Original_Type); SELECT Locatio" & _
        "nID, Name, Type FROM Locations WHERE (LocationID = @LocationID)"
        Me.SqlUpdateCommand40.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 100, "Name"))
        Me.SqlUpdateCommand40.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlUpdateCommand40.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LocationID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LocationID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand40.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand40.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand40.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LocationID", System.Data.SqlDbType.Int, 4, "LocationID"))
        '
        'SqlDeleteCommand40
        '
        Me.SqlDeleteCommand40.CommandText = "DELETE FROM Locations WHERE (LocationID = @Original_LocationID) AND (Name = @Orig" & _
        "inal_Name) AND (Type = @Original_Type)"
        Me.SqlDeleteCommand40.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LocationID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LocationID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand40.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand40.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        '
        'daLocations
        '
        Me.daLocations.DeleteCommand = Me.SqlDeleteCommand40
        Me.daLocations.InsertCommand = Me.SqlInsertCommand40
        Me.daLocations.SelectCommand = Me.SqlSelectCommand40
        Me.daLocations.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Locations", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("LocationID", "LocationID"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("Type", "Type")})})
        Me.daLocations.UpdateCommand = Me.SqlUpdateCommand40
        '
        'SqlSelectCommand22
        '
        Me.SqlSelectCommand22.CommandText = "SELECT DetailID, EntityID, Code, Type, SubAccount, BlanketAward, ExpiryDate FROM" & _
        " VendorDetails"
        '
        'SqlInsertCommand22
        '
        Me.SqlInsertCommand22.CommandText = "INSERT INTO VendorDetails(EntityID, Code, Type, SubAccount, BlanketAward, Expiry" & _
        "Date) VALUES (@EntityID, @Code, @Type, @SubAccount, @BlanketAward, @ExpiryDate);" & _
        " SELECT DetailID, EntityID, Code, Type, SubAccount, BlanketAward, ExpiryDate FRO" & _
        "M VendorDetails WHERE (DetailID = @@IDENTITY)"
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Code", System.Data.SqlDbType.NVarChar, 30, "Code"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SubAccount", System.Data.SqlDbType.NVarChar, 30, "SubAccount"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BlanketAward", System.Data.SqlDbType.NVarChar, 30, "BlanketAward"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExpiryDate", System.Data.SqlDbType.DateTime, 8, "ExpiryDate"))
        '
        'SqlUpdateCommand22
        '
        Me.SqlUpdateCommand22.CommandText = "UPDATE VendorDetails SET EntityID = @EntityID, Code = @Code, Type = @Type, SubAcc" & _
        "ount = @SubAccount, BlanketAward = @BlanketAward, ExpiryDate = @ExpiryDate WHERE" & _
        " (DetailID = @Original_DetailID) AND (BlanketAward = @Original_BlanketAward) AND" & _
        " (Code = @Original_Code) AND (EntityID = @Original_EntityID) AND (ExpiryDate = @" & _
        "Original_ExpiryDate) AND (SubAccount = @Original_SubAccount) AND (Type = @Origin" & _
        "al_Type); SELECT DetailID, EntityID, Code, Type, SubAccount, BlanketAward, Expiry" & _
        "Date FROM VendorDetails WHERE (DetailID = @DetailID)"
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Code", System.Data.SqlDbType.NVarChar, 30, "Code"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SubAccount", System.Data.SqlDbType.NVarChar, 30, "SubAccount"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BlanketAward", System.Data.SqlDbType.NVarChar, 30, "BlanketAward"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExpiryDate", System.Data.SqlDbType.DateTime, 8, "ExpiryDate"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BlanketAward", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BlanketAward", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Code", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Code", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExpiryDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExpiryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SubAccount", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DetailID", System.Data.SqlDbType.Int, 4, "DetailID"))
        '
        'SqlDeleteCommand22
        '
        Me.SqlDeleteCommand22.CommandText = "DELETE FROM VendorDetails WHERE (DetailID = @Original_DetailID) AND (BlanketAward" & _
        " = @Original_BlanketAward) AND (Code = @Original_Code) AND (EntityID = @Original" & _
        "_EntityID) AND (ExpiryDate = @Original_ExpiryDate) AND (SubAccount = @Original_S" & _
        "ubAccount) AND (Type = @Original_Type)"
        Me.SqlDeleteCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BlanketAward", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BlanketAward", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Code", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Code", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExpiryDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExpiryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SubAccount", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        '
        'daVendorDetails
        '
        Me.daVendorDetails.DeleteCommand = Me.SqlDeleteCommand22
        Me.daVendorDetails.InsertCommand = Me.SqlInsertCommand22
        Me.daVendorDetails.SelectCommand = Me.SqlSelectCommand22
        Me.daVendorDetails.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "VendorDetails", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("DetailID", "DetailID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("Code", "Code"), New System.Data.Common.DataColumnMapping("Type", "Type"), New System.Data.Common.DataColumnMapping("SubAccount", "SubAccount"), New System.Data.Common.DataColumnMapping("BlanketAward", "BlanketAward"), New System.Data.Common.DataColumnMapping("ExpiryDate", "ExpiryDate")})})
        Me.daVendorDetails.UpdateCommand = Me.SqlUpdateCommand22
        '
        'SqlSelectCommand46
        '
        Me.SqlSelectCommand46.CommandText = "SELECT WorkSignoutID, EntityID, EmployerEntityID, UserID, BillTransactionID, Date" & _
        "Out, DateIn, Hours FROM WorkSignouts"
        '
        'SqlInsertCommand46
        '
        Me.SqlInsertCommand46.CommandText = "INSERT INTO WorkSignouts(EntityID, EmployerEntityID, UserID, BillTransactionID, " & _
        "DateOut, DateIn, Hours) VALUES (@EntityID, @EmployerEntityID, @UserID, @BillTran" & _
        "sactionID, @DateOut, @DateIn, @Hours); SELECT WorkSignoutID, EntityID, EmployerE" & _
        "ntityID, UserID, BillTransactionID, DateOut, DateIn, Hours FROM WorkSignouts WHE" & _
        "RE (WorkSignoutID = @@IDENTITY)"
        Me.SqlInsertCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EmployerEntityID", System.Data.SqlDbType.Int, 4, "EmployerEntityID"))
        Me.SqlInsertCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BillTransactionID", System.Data.SqlDbType.Int, 4, "BillTransactionID"))
        Me.SqlInsertCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateOut", System.Data.SqlDbType.DateTime, 8, "DateOut"))
        Me.SqlInsertCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateIn", System.Data.SqlDbType.DateTime, 8, "DateIn"))
        Me.SqlInsertCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "Hours", System.Data.DataRowVersion.Current, Nothing))
        '
        'SqlUpdateCommand46
        '
        Me.SqlUpdateCommand46.CommandText = "UPDATE WorkSignouts SET EntityID = @EntityID, EmployerEntityID = @EmployerEntityI" & _
        "D, UserID = @UserID, BillTransactionID = @BillTransactionID, DateOut = @DateOut," & _
        " DateIn = @DateIn, Hours = @Hours WHERE (WorkSignoutID = @Original_WorkSignoutID" & _
        ") AND (BillTransactionID = @Original_BillTransactionID) AND (DateIn = @Original_" & _
        "DateIn) AND (DateOut = @Original_DateOut) AND (EmployerEntityID = @Original_Empl" & _
        "oyerEntityID) AND (EntityID = @Original_EntityID) AND (Hours = @Original_Hours) " & _
        "AND (UserID = @Original_UserID); SELECT WorkSignoutID, EntityID, EmployerEntityID" & _
        ", UserID, BillTransactionID, DateOut, DateIn, Hours FROM WorkSignouts WHERE (Wor" & _
        "kSignoutID = @WorkSignoutID)"
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EmployerEntityID", System.Data.SqlDbType.Int, 4, "EmployerEntityID"))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BillTransactionID", System.Data.SqlDbType.Int, 4, "BillTransactionID"))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateOut", System.Data.SqlDbType.DateTime, 8, "DateOut"))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateIn", System.Data.SqlDbType.DateTime, 8, "DateIn"))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WorkSignoutID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WorkSignoutID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BillTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BillTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateIn", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateIn", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateOut", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOut", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EmployerEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployerEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WorkSignoutID", System.Data.SqlDbType.Int, 4, "WorkSignoutID"))
        '
        'SqlDeleteCommand46
        '
        Me.SqlDeleteCommand46.CommandText = "DELETE FROM WorkSignouts WHERE (WorkSignoutID = @Original_WorkSignoutID) AND (Bil" & _
        "lTransactionID = @Original_BillTransactionID) AND (DateIn = @Original_DateIn) AN" & _
        "D (DateOut = @Original_DateOut) AND (EmployerEntityID = @Original_EmployerEntity" & _
        "ID) AND (EntityID = @Original_EntityID) AND (Hours = @Original_Hours) AND (UserI" & _
        "D = @Original_UserID)"
        Me.SqlDeleteCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WorkSignoutID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WorkSignoutID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BillTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BillTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateIn", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateIn", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateOut", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOut", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EmployerEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployerEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand46.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daWorkSignouts
        '
        Me.daWorkSignouts.DeleteCommand = Me.SqlDeleteCommand46
        Me.daWorkSignouts.InsertCommand = Me.SqlInsertCommand46
        Me.daWorkSignouts.SelectCommand = Me.SqlSelectCommand46
        Me.daWorkSignouts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "WorkSignouts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("WorkSignoutID", "WorkSignoutID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("EmployerEntityID", "EmployerEntityID"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("BillTransactionID", "BillTransactionID"), New System.Data.Common.DataColumnMapping("DateOut", "DateOut"), New System.Data.Common.DataColumnMapping("DateIn", "DateIn"), New System.Data.Common.DataColumnMapping("Hours", "Hours")})})
        Me.daWorkSignouts.UpdateCommand = Me.SqlUpdateCommand46
        '
        'SqlSelectCommand21
        '
        Me.SqlSelectCommand21.CommandText = "SELECT PriceListID, Name, DateLastUpdated, LastUpdateUserID, MarkupMethod, IsActi" & _
        "ve, TaxRateDefault, AllowedUserID FROM PriceLists"
        '
        'SqlInsertCommand21
        '
        Me.SqlInsertCommand21.CommandText = "INSERT INTO PriceLists(Name, DateLastUpdated, LastUpdateUserID, MarkupMethod, Is" & _
        "Active, TaxRateDefault, AllowedUserID) VALUES (@Name, @DateLastUpdated, @LastUp" & _
        "dateUserID, @MarkupMethod, @IsActive, @TaxRateDefault, @AllowedUserID); SELECT " & _
        "PriceListID, Name, DateLastUpdated, LastUpdateUserID, MarkupMethod, IsActive, Ta" & _
        "xRateDefault, AllowedUserID FROM PriceLists WHERE (PriceListID = @@IDENTITY)"
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 500, "Name"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateLastUpdated", System.Data.SqlDbType.DateTime, 8, "DateLastUpdated"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastUpdateUserID", System.Data.SqlDbType.Int, 4, "LastUpdateUserID"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MarkupMethod", System.Data.SqlDbType.Int, 4, "MarkupMethod"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRateDefault", System.Data.SqlDbType.Int, 4, "TaxRateDefault"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowedUserID", System.Data.SqlDbType.Int, 4, "AllowedUserID"))
        '
        'SqlUpdateCommand21
        '
        Me.SqlUpdateCommand21.CommandText = "UPDATE PriceLists SET Name = @Name, DateLastUpdated = @DateLastUpdated, LastUpdat" & _
        "eUserID = @LastUpdateUserID, MarkupMethod = @MarkupMethod, IsActive = @IsActive," & _
        " TaxRateDefault = @TaxRateDefault, AllowedUserID = @AllowedUserID WHERE (PriceLi" & _
        "stID = @Original_PriceListID) AND (AllowedUserID = @Original_AllowedUserID) AND " & _
        "(DateLastUpdated = @Original_DateLastUpdated) AND (IsActive = @Original_IsActive" & _
        ") AND (LastUpdateUserID = @Original_LastUpdateUserID) AND (MarkupMethod = @Origi" & _
        "nal_MarkupMethod) AND (Name = @Original_Name) AND (TaxRateDefault = @Original_Ta" & _
        "xRateDefault); SELECT PriceListID, Name, DateLastUpdated, LastUpdateUserID, Mark" & _
        "upMethod, IsActive, TaxRateDefault, AllowedUserID FROM PriceLists WHERE (PriceLi" & _
        "stID = @PriceListID)"
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 500, "Name"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateLastUpdated", System.Data.SqlDbType.DateTime, 8, "DateLastUpdated"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastUpdateUserID", System.Data.SqlDbType.Int, 4, "LastUpdateUserID"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MarkupMethod", System.Data.SqlDbType.Int, 4, "MarkupMethod"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRateDefault", System.Data.SqlDbType.Int, 4, "TaxRateDefault"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AllowedUserID", System.Data.SqlDbType.Int, 4, "AllowedUserID"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PriceListID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PriceListID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AllowedUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AllowedUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateLastUpdated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateLastUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastUpdateUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastUpdateUserID", System.Data.DataRowVersion.Original, Nothing))
    End Sub

End Class
End Namespace
