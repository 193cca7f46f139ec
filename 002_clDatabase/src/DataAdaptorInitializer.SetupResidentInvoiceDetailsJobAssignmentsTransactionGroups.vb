Option Strict Off
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart20()
        '
        'daPreOrders
        '
        Me.daPreOrders.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Preorders", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("LineID", "LineID"), New System.Data.Common.DataColumnMapping("SaleEntityID", "SaleEntityID"), New System.Data.Common.DataColumnMapping("OrderEntityID", "OrderEntityID"), New System.Data.Common.DataColumnMapping("ProductID", "ProductID"), New System.Data.Common.DataColumnMapping("Quantity", "Quantity"), New System.Data.Common.DataColumnMapping("IsPosted", "IsPosted"), New System.Data.Common.DataColumnMapping("InvoiceID", "InvoiceID"), New System.Data.Common.DataColumnMapping("CreditInvoiceID", "CreditInvoiceID"), New System.Data.Common.DataColumnMapping("QtyOrdered", "QtyOrdered"), New System.Data.Common.DataColumnMapping("LineMessage", "LineMessage"), New System.Data.Common.DataColumnMapping("HandheldLineID", "HandheldLineID"), New System.Data.Common.DataColumnMapping("CustomerSiteID", "CustomerSiteID"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateUpdated", "DateUpdated"), New System.Data.Common.DataColumnMapping("UserUpdated", "UserUpdated"), New System.Data.Common.DataColumnMapping("IsWebOrder", "IsWebOrder"), New System.Data.Common.DataColumnMapping("RemoteEntityID", "RemoteEntityID")})})
        Me.daPreOrders.UpdateCommand = Me.SqlUpdateCommand11
        '
        'SqlSelectCommand71
        '
        Me.SqlSelectCommand71.CommandText = "SELECT ResidentInvoiceDetailID, GUIDRef, ResidentEntityID, InvoiceID, DateConfirm" & _
        "ed, DateCreated, SigningUserID FROM ResidentInvoiceDetails"
        '
        'SqlInsertCommand71
        '
        Me.SqlInsertCommand71.CommandText = "INSERT INTO ResidentInvoiceDetails(GUIDRef, ResidentEntityID, InvoiceID, DateConf" & _
        "irmed, DateCreated, SigningUserID) VALUES (@GUIDRef, @ResidentEntityID, @Invoice" & _
        "ID, @DateConfirmed, @DateCreated, @SigningUserID); SELECT ResidentInvoiceDetailI" & _
        "D, GUIDRef, ResidentEntityID, InvoiceID, DateConfirmed, DateCreated, SigningUser" & _
        "ID FROM ResidentInvoiceDetails WHERE (ResidentInvoiceDetailID = @@IDENTITY)"
        Me.SqlInsertCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRef", System.Data.SqlDbType.UniqueIdentifier, 16, "GUIDRef"))
        Me.SqlInsertCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentEntityID", System.Data.SqlDbType.Int, 4, "ResidentEntityID"))
        Me.SqlInsertCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InvoiceID", System.Data.SqlDbType.Int, 4, "InvoiceID"))
        Me.SqlInsertCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateConfirmed", System.Data.SqlDbType.DateTime, 8, "DateConfirmed"))
        Me.SqlInsertCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"))
        Me.SqlInsertCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SigningUserID", System.Data.SqlDbType.Int, 4, "SigningUserID"))
        '
        'SqlUpdateCommand70
        '
        Me.SqlUpdateCommand70.CommandText = "UPDATE ResidentInvoiceDetails SET GUIDRef = @GUIDRef, ResidentEntityID = @Residen" & _
        "tEntityID, InvoiceID = @InvoiceID, DateConfirmed = @DateConfirmed, DateCreated =" & _
        " @DateCreated, SigningUserID = @SigningUserID WHERE (ResidentInvoiceDetailID = @" & _
        "Original_ResidentInvoiceDetailID) AND (DateConfirmed = @Original_DateConfirmed)" & _
        " AND (DateCreated = @Original_DateCreated) AND (GUIDRef = @Original_GUIDRef) AND" & _
        " (InvoiceID = @Original_InvoiceID) AND (ResidentEntityID = @Original_ResidentEnt" & _
        "ityID) AND (SigningUserID = @Original_SigningUserID); SELECT ResidentInvoiceDeta" & _
        "ilID, GUIDRef, ResidentEntityID, InvoiceID, DateConfirmed, DateCreated, SigningU" & _
        "serID FROM ResidentInvoiceDetails WHERE (ResidentInvoiceDetailID = @ResidentInvo" & _
        "iceDetailID)"
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRef", System.Data.SqlDbType.UniqueIdentifier, 16, "GUIDRef"))
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentEntityID", System.Data.SqlDbType.Int, 4, "ResidentEntityID"))
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InvoiceID", System.Data.SqlDbType.Int, 4, "InvoiceID"))
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateConfirmed", System.Data.SqlDbType.DateTime, 8, "DateConfirmed"))
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"))
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SigningUserID", System.Data.SqlDbType.Int, 4, "SigningUserID"))
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentInvoiceDetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentInvoiceDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateConfirmed", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateConfirmed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDRef", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDRef", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SigningUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SigningUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentInvoiceDetailID", System.Data.SqlDbType.Int, 4, "ResidentInvoiceDetailID"))
        '
        'SqlDeleteCommand70
        '
        Me.SqlDeleteCommand70.CommandText = "DELETE FROM ResidentInvoiceDetails WHERE (ResidentInvoiceDetailID = @Original_Res" & _
        "identInvoiceDetailID) AND (DateConfirmed = @Original_DateConfirmed) AND (DateCre" & _
        "ated = @Original_DateCreated) AND (GUIDRef = @Original_GUIDRef) AND (InvoiceID =" & _
        " @Original_InvoiceID) AND (ResidentEntityID = @Original_ResidentEntityID) AND (S" & _
        "igningUserID = @Original_SigningUserID)"
        Me.SqlDeleteCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentInvoiceDetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentInvoiceDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateConfirmed", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateConfirmed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDRef", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDRef", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SigningUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SigningUserID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daResidentInvoiceDetails
        '
        Me.daResidentInvoiceDetails.DeleteCommand = Me.SqlDeleteCommand70
        Me.daResidentInvoiceDetails.InsertCommand = Me.SqlInsertCommand71
        Me.daResidentInvoiceDetails.SelectCommand = Me.SqlSelectCommand71
        Me.daResidentInvoiceDetails.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ResidentInvoiceDetails", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ResidentInvoiceDetailID", "ResidentInvoiceDetailID"), New System.Data.Common.DataColumnMapping("GUIDRef", "GUIDRef"), New System.Data.Common.DataColumnMapping("ResidentEntityID", "ResidentEntityID"), New System.Data.Common.DataColumnMapping("InvoiceID", "InvoiceID"), New System.Data.Common.DataColumnMapping("DateConfirmed", "DateConfirmed"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("SigningUserID", "SigningUserID")})})
        Me.daResidentInvoiceDetails.UpdateCommand = Me.SqlUpdateCommand70
        '
        'SqlSelectCommand49
        '
        Me.SqlSelectCommand49.CommandText = "SELECT JobAssignmentID, EntityID, JobID, DateAssigned, IsActive, JobPayGradeID, " & _
        "AssignUserID, TerminateUserID, DateTerminated, Comment, FacilityID, IsDeleted, D" & _
        "eleteUserID, DateDeleted, IsTimesheet, UnpaidDaysWorked, UnpaidHoursWorked, Unpa" & _
        "idOTHoursWorked, UnpaidBonusAmount, Wk1Hours, Wk2Hours, Wk3Hours, Wk4Hours, Wk5H" & _
        "ours, Wk6Hours, UnpaidBonusHoursWorked, PayrollComment, CreatedStationID FROM Jo" & _
        "bAssignments"
        '
        'SqlInsertCommand49
        '
        Me.SqlInsertCommand49.CommandText = "INSERT INTO JobAssignments(EntityID, JobID, DateAssigned, IsActive, JobPayGradeI" & _
        "D, AssignUserID, TerminateUserID, DateTerminated, Comment, FacilityID, IsDeleted" & _
        ", DeleteUserID, DateDeleted, IsTimesheet, UnpaidDaysWorked, UnpaidHoursWorked, U" & _
        "npaidOTHoursWorked, UnpaidBonusAmount, Wk1Hours, Wk2Hours, Wk3Hours, Wk4Hours, " & _
        "Wk5Hours, Wk6Hours, UnpaidBonusHoursWorked, PayrollComment, CreatedStationID) VA" & _
        "LUES (@EntityID, @JobID, @DateAssigned, @IsActive, @JobPayGradeID, @AssignUserI" & _
        "D, @TerminateUserID, @DateTerminated, @Comment, @FacilityID, @IsDeleted, @Delete" & _
        "UserID, @DateDeleted, @IsTimesheet, @UnpaidDaysWorked, @UnpaidHoursWorked, @Unpa" & _
        "idOTHoursWorked, @UnpaidBonusAmount, @Wk1Hours, @Wk2Hours, @Wk3Hours, @Wk4Hours," & _
        " @Wk5Hours, @Wk6Hours, @UnpaidBonusHoursWorked, @PayrollComment, @CreatedStation" & _
        "ID); SELECT JobAssignmentID, EntityID, JobID, DateAssigned, IsActive, JobPayGrade" & _
        "ID, AssignUserID, TerminateUserID, DateTerminated, Comment, FacilityID, IsDelete" & _
        "d, DeleteUserID, DateDeleted, IsTimesheet, UnpaidDaysWorked, UnpaidHoursWorked, " & _
        "UnpaidOTHoursWorked, UnpaidBonusAmount, Wk1Hours, Wk2Hours, Wk3Hours, Wk4Hours, " & _
        "Wk5Hours, Wk6Hours, UnpaidBonusHoursWorked, PayrollComment, CreatedStationID FRO" & _
        "M JobAssignments WHERE (JobAssignmentID = @@IDENTITY)"
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobID", System.Data.SqlDbType.Int, 4, "JobID"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateAssigned", System.Data.SqlDbType.DateTime, 8, "DateAssigned"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobPayGradeID", System.Data.SqlDbType.Int, 4, "JobPayGradeID"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AssignUserID", System.Data.SqlDbType.Int, 4, "AssignUserID"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TerminateUserID", System.Data.SqlDbType.Int, 4, "TerminateUserID"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateTerminated", System.Data.SqlDbType.DateTime, 8, "DateTerminated"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 2000, "Comment"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsDeleted", System.Data.SqlDbType.Bit, 1, "IsDeleted"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DeleteUserID", System.Data.SqlDbType.Int, 4, "DeleteUserID"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateDeleted", System.Data.SqlDbType.DateTime, 8, "DateDeleted"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTimesheet", System.Data.SqlDbType.Bit, 1, "IsTimesheet"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnpaidDaysWorked", System.Data.SqlDbType.Int, 4, "UnpaidDaysWorked"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnpaidHoursWorked", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "UnpaidHoursWorked", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnpaidOTHoursWorked", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "UnpaidOTHoursWorked", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnpaidBonusAmount", System.Data.SqlDbType.Int, 4, "UnpaidBonusAmount"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk1Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk1Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk2Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk2Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk3Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk3Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk4Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk4Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk5Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk5Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk6Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk6Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnpaidBonusHoursWorked", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "UnpaidBonusHoursWorked", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollComment", System.Data.SqlDbType.VarChar, 1000, "PayrollComment"))
        Me.SqlInsertCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreatedStationID", System.Data.SqlDbType.Int, 4, "CreatedStationID"))
        '
        'SqlUpdateCommand49
        '
        Me.SqlUpdateCommand49.CommandText = "UPDATE JobAssignments SET EntityID = @EntityID, JobID = @JobID, DateAssigned = @D" & _
        "ateAssigned, IsActive = @IsActive, JobPayGradeID = @JobPayGradeID, AssignUserID " & _
        "= @AssignUserID, TerminateUserID = @TerminateUserID, DateTerminated = @DateTermi" & _
        "nated, Comment = @Comment, FacilityID = @FacilityID, IsDeleted = @IsDeleted, Del" & _
        "eteUserID = @DeleteUserID, DateDeleted = @DateDeleted, IsTimesheet = @IsTimeshee" & _
        "t, UnpaidDaysWorked = @UnpaidDaysWorked, UnpaidHoursWorked = @UnpaidHoursWorked," & _
        " UnpaidOTHoursWorked = @UnpaidOTHoursWorked, UnpaidBonusAmount = @UnpaidBonusAmo" & _
        "unt, Wk1Hours = @Wk1Hours, Wk2Hours = @Wk2Hours, Wk3Hours = @Wk3Hours, Wk4Hours " & _
        "= @Wk4Hours, Wk5Hours = @Wk5Hours, Wk6Hours = @Wk6Hours, UnpaidBonusHoursWorked " & _
        "= @UnpaidBonusHoursWorked, PayrollComment = @PayrollComment, CreatedStationID = " & _
        "@CreatedStationID WHERE (JobAssignmentID = @Original_JobAssignmentID) AND (Assig" & _
        "nUserID = @Original_AssignUserID) AND (Comment = @Original_Comment) AND (Created" & _
        "StationID = @Original_CreatedStationID) AND (DateAssigned = @Original_DateAssign" & _
        "ed) AND (DateDeleted = @Original_DateDeleted) AND (DateTerminated = @Original_Da" & _
        "teTerminated) AND (DeleteUserID = @Original_DeleteUserID) AND (EntityID = @Origi" & _
        "nal_EntityID) AND (FacilityID = @Original_FacilityID) AND (IsActive = @Original_" & _
        "IsActive) AND (IsDeleted = @Original_IsDeleted) AND (IsTimesheet = @Original_IsT" & _
        "imesheet) AND (JobID = @Original_JobID) AND (JobPayGradeID = @Original_JobPayGra" & _
        "deID) AND (PayrollComment = @Original_PayrollComment) AND (TerminateUserID = @Or" & _
        "iginal_TerminateUserID) AND (UnpaidBonusAmount = @Original_UnpaidBonusAmount) AN" & _
        "D (UnpaidBonusHoursWorked = @Original_UnpaidBonusHoursWorked) AND (UnpaidDaysWor" & _
        "ked = @Original_UnpaidDaysWorked) AND (UnpaidHoursWorked = @Original_UnpaidHours" & _
        "Worked) AND (UnpaidOTHoursWorked = @Original_UnpaidOTHoursWorked) AND (Wk1Hours " & _
        "= @Original_Wk1Hours) AND (Wk2Hours = @Original_Wk2Hours) AND (Wk3Hours = @Orig" & _
        "inal_Wk3Hours) AND (Wk4Hours = @Original_Wk4Hours) AND (Wk5Hours = @Original_Wk" & _
        "5Hours) AND (Wk6Hours = @Original_Wk6Hours); SELECT JobAssignmentID, EntityID, J" & _
        "obID, DateAssigned, IsActive, JobPayGradeID, AssignUserID, TerminateUserID, Date" & _
        "Terminated, Comment, FacilityID, IsDeleted, DeleteUserID, DateDeleted, IsTimeshe" & _
        "et, UnpaidDaysWorked, UnpaidHoursWorked, UnpaidOTHoursWorked, UnpaidBonusAmount," & _
        " Wk1Hours, Wk2Hours, Wk3Hours, Wk4Hours, Wk5Hours, Wk6Hours, UnpaidBonusHoursWor" & _
        "ked, PayrollComment, CreatedStationID FROM JobAssignments WHERE (JobAssignmentID" & _
        " = @JobAssignmentID)"
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobID", System.Data.SqlDbType.Int, 4, "JobID"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateAssigned", System.Data.SqlDbType.DateTime, 8, "DateAssigned"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobPayGradeID", System.Data.SqlDbType.Int, 4, "JobPayGradeID"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AssignUserID", System.Data.SqlDbType.Int, 4, "AssignUserID"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TerminateUserID", System.Data.SqlDbType.Int, 4, "TerminateUserID"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateTerminated", System.Data.SqlDbType.DateTime, 8, "DateTerminated"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 2000, "Comment"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsDeleted", System.Data.SqlDbType.Bit, 1, "IsDeleted"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DeleteUserID", System.Data.SqlDbType.Int, 4, "DeleteUserID"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateDeleted", System.Data.SqlDbType.DateTime, 8, "DateDeleted"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsTimesheet", System.Data.SqlDbType.Bit, 1, "IsTimesheet"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnpaidDaysWorked", System.Data.SqlDbType.Int, 4, "UnpaidDaysWorked"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnpaidHoursWorked", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "UnpaidHoursWorked", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnpaidOTHoursWorked", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "UnpaidOTHoursWorked", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnpaidBonusAmount", System.Data.SqlDbType.Int, 4, "UnpaidBonusAmount"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk1Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk1Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk2Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk2Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk3Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk3Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk4Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk4Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk5Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk5Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Wk6Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk6Hours", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnpaidBonusHoursWorked", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "UnpaidBonusHoursWorked", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollComment", System.Data.SqlDbType.VarChar, 1000, "PayrollComment"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreatedStationID", System.Data.SqlDbType.Int, 4, "CreatedStationID"))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobAssignmentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobAssignmentID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AssignUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AssignUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreatedStationID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreatedStationID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateAssigned", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateAssigned", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateDeleted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateDeleted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateTerminated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateTerminated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DeleteUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeleteUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsDeleted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsDeleted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTimesheet", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTimesheet", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobPayGradeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobPayGradeID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollComment", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TerminateUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TerminateUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UnpaidBonusAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnpaidBonusAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UnpaidBonusHoursWorked", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "UnpaidBonusHoursWorked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UnpaidDaysWorked", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnpaidDaysWorked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UnpaidHoursWorked", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "UnpaidHoursWorked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UnpaidOTHoursWorked", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "UnpaidOTHoursWorked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk1Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk1Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk2Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk2Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk3Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk3Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk4Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk4Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk5Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk5Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk6Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk6Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobAssignmentID", System.Data.SqlDbType.Int, 4, "JobAssignmentID"))
        '
        'SqlDeleteCommand49
        '
        Me.SqlDeleteCommand49.CommandText = "DELETE FROM JobAssignments WHERE (JobAssignmentID = @Original_JobAssignmentID) AN" & _
        "D (AssignUserID = @Original_AssignUserID) AND (Comment = @Original_Comment) AND " & _
        "(CreatedStationID = @Original_CreatedStationID) AND (DateAssigned = @Original_Da" & _
        "teAssigned) AND (DateDeleted = @Original_DateDeleted) AND (DateTerminated = @Ori" & _
        "ginal_DateTerminated) AND (DeleteUserID = @Original_DeleteUserID) AND (EntityID " & _
        "= @Original_EntityID) AND (FacilityID = @Original_FacilityID) AND (IsActive = @O" & _
        "riginal_IsActive) AND (IsDeleted = @Original_IsDeleted) AND (IsTimesheet = @Orig" & _
        "inal_IsTimesheet) AND (JobID = @Original_JobID) AND (JobPayGradeID = @Original_J" & _
        "obPayGradeID) AND (PayrollComment = @Original_PayrollComment) AND (TerminateUser" & _
        "ID = @Original_TerminateUserID) AND (UnpaidBonusAmount = @Original_UnpaidBonusAm" & _
        "ount) AND (UnpaidBonusHoursWorked = @Original_UnpaidBonusHoursWorked) AND (Unpai" & _
        "dDaysWorked = @Original_UnpaidDaysWorked) AND (UnpaidHoursWorked = @Original_Unp" & _
        "aidHoursWorked) AND (UnpaidOTHoursWorked = @Original_UnpaidOTHoursWorked) AND (W" & _
        "k1Hours = @Original_Wk1Hours) AND (Wk2Hours = @Original_Wk2Hours) AND (Wk3Hours " & _
        "= @Original_Wk3Hours) AND (Wk4Hours = @Original_Wk4Hours) AND (Wk5Hours = @Origi" & _
        "nal_Wk5Hours) AND (Wk6Hours = @Original_Wk6Hours)"
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobAssignmentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobAssignmentID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AssignUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AssignUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreatedStationID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreatedStationID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateAssigned", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateAssigned", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateDeleted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateDeleted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateTerminated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateTerminated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DeleteUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeleteUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsDeleted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsDeleted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsTimesheet", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsTimesheet", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_JobPayGradeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobPayGradeID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PayrollComment", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PayrollComment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TerminateUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TerminateUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UnpaidBonusAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnpaidBonusAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UnpaidBonusHoursWorked", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "UnpaidBonusHoursWorked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UnpaidDaysWorked", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnpaidDaysWorked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UnpaidHoursWorked", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "UnpaidHoursWorked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UnpaidOTHoursWorked", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "UnpaidOTHoursWorked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk1Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk1Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk2Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk2Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk3Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk3Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk4Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk4Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk5Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk5Hours", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand49.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Wk6Hours", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(6, Byte), CType(2, Byte), "Wk6Hours", System.Data.DataRowVersion.Original, Nothing))
        '
        'daJobAssignments
        '
        Me.daJobAssignments.DeleteCommand = Me.SqlDeleteCommand49
        Me.daJobAssignments.InsertCommand = Me.SqlInsertCommand49
        Me.daJobAssignments.SelectCommand = Me.SqlSelectCommand49
        Me.daJobAssignments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "JobAssignments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("JobAssignmentID", "JobAssignmentID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("JobID", "JobID"), New System.Data.Common.DataColumnMapping("DateAssigned", "DateAssigned"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("JobPayGradeID", "JobPayGradeID"), New System.Data.Common.DataColumnMapping("AssignUserID", "AssignUserID"), New System.Data.Common.DataColumnMapping("TerminateUserID", "TerminateUserID"), New System.Data.Common.DataColumnMapping("DateTerminated", "DateTerminated"), New System.Data.Common.DataColumnMapping("Comment", "Comment"), New System.Data.Common.DataColumnMapping("FacilityID", "FacilityID"), New System.Data.Common.DataColumnMapping("IsDeleted", "IsDeleted"), New System.Data.Common.DataColumnMapping("DeleteUserID", "DeleteUserID"), New System.Data.Common.DataColumnMapping("DateDeleted", "DateDeleted"), New System.Data.Common.DataColumnMapping("IsTimesheet", "IsTimesheet"), New System.Data.Common.DataColumnMapping("UnpaidDaysWorked", "UnpaidDaysWorked"), New System.Data.Common.DataColumnMapping("UnpaidHoursWorked", "UnpaidHoursWorked"), New System.Data.Common.DataColumnMapping("UnpaidOTHoursWorked", "UnpaidOTHoursWorked"), New System.Data.Common.DataColumnMapping("UnpaidBonusAmount", "UnpaidBonusAmount"), New System.Data.Common.DataColumnMapping("Wk1Hours", "Wk1Hours"), New System.Data.Common.DataColumnMapping("Wk2Hours", "Wk2Hours"), New System.Data.Common.DataColumnMapping("Wk3Hours", "Wk3Hours"), New System.Data.Common.DataColumnMapping("Wk4Hours", "Wk4Hours"), New System.Data.Common.DataColumnMapping("Wk5Hours", "Wk5Hours"), New System.Data.Common.DataColumnMapping("Wk6Hours", "Wk6Hours"), New System.Data.Common.DataColumnMapping("UnpaidBonusHoursWorked", "UnpaidBonusHoursWorked"), New System.Data.Common.DataColumnMapping("PayrollComment", "PayrollComment"), New System.Data.Common.DataColumnMapping("CreatedStationID", "CreatedStationID")})})
        Me.daJobAssignments.UpdateCommand = Me.SqlUpdateCommand49
        '
        'SqlSelectCommand72
        '
        Me.SqlSelectCommand72.CommandText = "SELECT TransactionGroupID, DateCreated, UserID, Type, CashDrawerID, IsActive FROM" & _
        " TransactionGroups"
        '
        'SqlInsertCommand72
        '
        Me.SqlInsertCommand72.CommandText = "INSERT INTO TransactionGroups(DateCreated, UserID, Type, CashDrawerID, IsActive)" & _
        " VALUES (@DateCreated, @UserID, @Type, @CashDrawerID, @IsActive); SELECT Transac" & _
        "tionGroupID, DateCreated, UserID, Type, CashDrawerID, IsActive FROM Transaction" & _
        "Groups WHERE (TransactionGroupID = @@IDENTITY)"
        Me.SqlInsertCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"))
        Me.SqlInsertCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlInsertCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CashDrawerID", System.Data.SqlDbType.Int, 4, "CashDrawerID"))
        Me.SqlInsertCommand72.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        '
        'SqlUpdateCommand71
        '
        Me.SqlUpdateCommand71.CommandText = "UPDATE TransactionGroups SET DateCreated = @DateCreated, UserID = @UserID, Type =" & _
        " @Type, CashDrawerID = @CashDrawerID, IsActive = @IsActive WHERE (TransactionGro" & _
        "upID = @Original_TransactionGroupID) AND (CashDrawerID = @Original_CashDrawerID)" & _
        " AND (DateCreated = @Original_DateCreated) AND (IsActive = @Original_IsActive) A" & _
        "ND (Type = @Original_Type) AND (UserID = @Original_UserID); SELECT TransactionGr" & _
        "oupID, DateCreated, UserID, Type, CashDrawerID, IsActive FROM TransactionGroups " & _
        "WHERE (TransactionGroupID = @TransactionGroupID)"
        Me.SqlUpdateCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"))
        Me.SqlUpdateCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlUpdateCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CashDrawerID", System.Data.SqlDbType.Int, 4, "CashDrawerID"))
        Me.SqlUpdateCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionGroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CashDrawerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionGroupID", System.Data.SqlDbType.Int, 4, "TransactionGroupID"))
        '
        'SqlDeleteCommand71
        '
        Me.SqlDeleteCommand71.CommandText = "DELETE FROM TransactionGroups WHERE (TransactionGroupID = @Original_TransactionGr" & _
        "oupID) AND (CashDrawerID = @Original_CashDrawerID) AND (DateCreated = @Original_" & _
        "DateCreated) AND (IsActive = @Original_IsActive) AND (Type = @Original_Type) AND" & _
        " (UserID = @Original_UserID)"
        Me.SqlDeleteCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionGroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CashDrawerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand71.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daTransactionGroups
        '
        Me.daTransactionGroups.DeleteCommand = Me.SqlDeleteCommand71
        Me.daTransactionGroups.InsertCommand = Me.SqlInsertCommand72
        Me.daTransactionGroups.SelectCommand = Me.SqlSelectCommand72
        Me.daTransactionGroups.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TransactionGroups", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("TransactionGroupID", "TransactionGroupID"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("Type", "Type"), New System.Data.Common.DataColumnMapping("CashDrawerID", "CashDrawerID"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive")})})
        Me.daTransactionGroups.UpdateCommand = Me.SqlUpdateCommand71
        '
        'SqlSelectCommand23
        '
        Me.SqlSelectCommand23.CommandText = "SELECT DetailID, EntityID, ShipMethod, SalesRep, IsExport, IsLocalDatabase, Price" & _
        "ListID, ExportFormat, ImportFormat, Code, Type, TaxRate, IsTaxRemit, IsBalanceOn" & _
        "ResReceipt, CommissionRate, PerDiemRate, IsWholesaleOnInvoice, IsTaxColumnOnInvo" & _
        "ice, UseForeignReceiptData, BulkPriceListID, RcptAuthorizeStatement, ReportInvoi" & _
        "ce, ReportResidentList, ReportResidentHousingList, ReportProductList, ReportG" & _
        "roupSales, ReportResidentReceipts, ReportResRcptCopies, ReportResidentDetails, R" & _
        "eportBillofLading, ReportGroupSalesProducts, ReportPullSheet, ReportOrderVeri" & _
        "fication, ReportPrintSepPullRcpts, ImportFolder, ReportResidentTotals, ReportR" & _
        "esidentPicklists, ReportBulkProductList, BulkProductReportUnits, RemitContactID, " & _
        "ReportProductInvoice, InvoiceComment, ReceiptSort, PrintZeroItemReceipts, PerdiemT" & _
        "ype, TaxRate2, TaxRate3, TaxRate4, SpanishNameOnReceipt, ReportBlindReceipts, Bl" & _
        "indReceiptPrinter, IsWebPackCustomer, DefaultNormalCreditReason, DefaultMassCred" & _
        "itReason, CreditReasonFormat, WebPackEmailCode, DBDeductionIntervalType FROM Cus" & _
        "tomerDetails"
        '
        'SqlInsertCommand23
        '
        Me.SqlInsertCommand23.CommandText = "INSERT INTO CustomerDetails(EntityID, ShipMethod, SalesRep, IsExport, IsLocalData" & _
        "base, PriceListID, ExportFormat, ImportFormat, Code, Type, TaxRate, IsTaxRemit, " & _
        "IsBalanceOnResReceipt, CommissionRate, PerDiemRate, IsWholesaleOnInvoice, IsTaxC" & _
        "olumnOnInvoice, UseForeignReceiptData, BulkPriceListID, RcptAuthorizeStatement, " & _
        "ReportInvoice, ReportResidentList, ReportResidentHousingList, ReportProductList," & _
        " ReportGroupSales, ReportResidentReceipts, ReportResRcptCopies, ReportResidentDet" & _
        "ails, ReportBillofLading, ReportGroupSalesProducts, ReportPullSheet, ReportOrder" & _
        "Verification, ReportPrintSepPullRcpts, ImportFolder, ReportResidentTotals, Report" & _
        "ResidentPicklists, ReportBulkProductList, BulkProductReportUnits, RemitContactID," & _
        " ReportProductInvoice, InvoiceComment, ReceiptSort, PrintZeroItemReceipts, Perdiem" & _
        "Type, TaxRate2, TaxRate3, TaxRate4, SpanishNameOnReceipt, ReportBlindReceipts, Bl" & _
        "indReceiptPrinter, IsWebPackCustomer, DefaultNormalCreditReason, DefaultMassCredi" & _
        "tReason, CreditReasonFormat, WebPackEmailCode, DBDeductionIntervalType) VALUES (@" & _
        "EntityID, @ShipMethod, @SalesRep, @IsExport, @IsLocalDatabase, @PriceListID, @Ex" & _
        "portFormat, @ImportFormat, @Code, @Type, @TaxRate, @IsTaxRemit, @IsBalanceOnResR" & _
        "eceipt, @CommissionRate, @PerDiemRate, @IsWholesaleOnInvoice, @IsTaxColumnOnInvo" & _
        "ice, @UseForeignReceiptData, @BulkPriceListID, @RcptAuthorizeStatement, @ReportI" & _
        "nvoice, @ReportResidentList, @ReportResidentHousingList, @ReportProductList, @Re" & _
        "portGroupSales, @ReportResidentReceipts, @ReportResRcptCopies, @ReportResidentDe" & _
        "tails, @ReportBillofLading, @ReportGroupSalesProducts, @ReportPullSheet, @Report" & _
        "OrderVerification, @ReportPrintSepPullRcpts, @ImportFolder, @ReportResidentTotal" & _
        "s, @ReportResidentPicklists, @ReportBulkProductList, @BulkProductReportUnits, @Re" & _
        "mitContactID, @ReportProductInvoice, @InvoiceComment, @ReceiptSort, @PrintZeroIt" & _
        "emReceipts, @PerdiemType, @TaxRate2, @TaxRate3, @TaxRate4, @SpanishNameOnReceipt" & _
        ", @ReportBlindReceipts, @BlindReceiptPrinter, @IsWebPackCustomer, @DefaultNormal" & _
        "CreditReason, @DefaultMassCreditReason, @CreditReasonFormat, @WebPackEmailCode, @" & _
        "DBDeductionIntervalType); SELECT DetailID, EntityID, ShipMethod, SalesRep, IsExpo" & _
        "rt, IsLocalDatabase, PriceListID, ExportFormat, ImportFormat, Code, Type, TaxRat" & _
        "e, IsTaxRemit, IsBalanceOnResReceipt, CommissionRate, PerDiemRate, IsWholesaleOnI" & _
        "nvoice, IsTaxColumnOnInvoice, UseForeignReceiptData, BulkPriceListID, RcptAuthori" & _
        "zeStatement, ReportInvoice, ReportResidentList, ReportResidentHousingList, Report" & _
        "ProductList, ReportGroupSales, ReportResidentReceipts, ReportResRcptCopies, Report" & _
        "ResidentDetails, ReportBillofLading, ReportGroupSalesProducts, ReportPullSheet, R" & _
        "eportOrderVerification, ReportPrintSepPullRcpts, ImportFolder, ReportResidentTota" & _
        "ls, ReportResidentPicklists, ReportBulkProductList, BulkProductReportUnits, Remit" & _
        "ContactID, ReportProductInvoice, InvoiceComment, ReceiptSort, PrintZeroItemReceip" & _
        "ts, PerdiemType, TaxRate2, TaxRate3, TaxRate4, SpanishNameOnReceipt, ReportBlindR" & _
        "eceipts, BlindReceiptPrinter, IsWebPackCustomer, DefaultNormalCreditReason, Defau" & _
        "ltMassCreditReason, CreditReasonFormat, WebPackEmailCode, DBDeductionIntervalType" & _
        " FROM CustomerDetails WHERE (DetailID = @@IDENTITY)"
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
    End Sub

#End Region

End Class
