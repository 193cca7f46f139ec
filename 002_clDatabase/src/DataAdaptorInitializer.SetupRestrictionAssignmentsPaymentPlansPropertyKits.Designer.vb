Imports clDatabase
Namespace Global.clDatabase
Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart11()
        Me.daContacts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Contacts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ContactID", "ContactID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("MiddleName", "MiddleName"), New System.Data.Common.DataColumnMapping("LastName", "LastName"), New System.Data.Common.DataColumnMapping("SurName", "SurName"), New System.Data.Common.DataColumnMapping("HomePhone", "HomePhone"), New System.Data.Common.DataColumnMapping("BusinessPhone", "BusinessPhone"), New System.Data.Common.DataColumnMapping("BusinessFax", "BusinessFax"), New System.Data.Common.DataColumnMapping("CarPhone", "CarPhone"), New System.Data.Common.DataColumnMapping("MobilePhone", "MobilePhone"), New System.Data.Common.DataColumnMapping("Pager", "Pager"), New System.Data.Common.DataColumnMapping("Radio", "Radio"), New System.Data.Common.DataColumnMapping("OtherPhone", "OtherPhone"), New System.Data.Common.DataColumnMapping("BusinessStreet", "BusinessStreet"), New System.Data.Common.DataColumnMapping("BusinessCity", "BusinessCity"), New System.Data.Common.DataColumnMapping("BusinessState", "BusinessState"), New System.Data.Common.DataColumnMapping("BusinessZIP", "BusinessZIP"), New System.Data.Common.DataColumnMapping("HomeStreet", "HomeStreet"), New System.Data.Common.DataColumnMapping("HomeCity", "HomeCity"), New System.Data.Common.DataColumnMapping("HomeState", "HomeState"), New System.Data.Common.DataColumnMapping("HomeZIP", "HomeZIP"), New System.Data.Common.DataColumnMapping("ShipStreet", "ShipStreet"), New System.Data.Common.DataColumnMapping("ShipCity", "ShipCity"), New System.Data.Common.DataColumnMapping("ShipState", "ShipState"), New System.Data.Common.DataColumnMapping("ShipZIP", "ShipZIP"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("WebSite", "WebSite"), New System.Data.Common.DataColumnMapping("IMAddress", "IMAddress"), New System.Data.Common.DataColumnMapping("Type", "Type"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("SupervisorName", "SupervisorName"), New System.Data.Common.DataColumnMapping("Income", "Income"), New System.Data.Common.DataColumnMapping("DateOfBirth", "DateOfBirth"), New System.Data.Common.DataColumnMapping("GUIDRef", "GUIDRef")})})
        Me.daContacts.UpdateCommand = Me.SqlUpdateCommand10
        '
        'SqlSelectCommand18
        '
        Me.SqlSelectCommand18.CommandText = "SELECT RestrictionAssignmentID, RestrictionID, EntityID, UserID, DateAssigned, D" & _
            "ateRemove, IsAutoRemove, Comment, RemovedOn, RemovedByUserID FROM RestrictionAss" & _
            "ignments"
        '
        'SqlInsertCommand18
        '
        Me.SqlInsertCommand18.CommandText = "INSERT INTO RestrictionAssignments(RestrictionID, EntityID, UserID, DateAssigned," & _
            " DateRemove, IsAutoRemove, Comment, RemovedOn, RemovedByUserID) VALUES (@Restric" & _
            "tionID, @EntityID, @UserID, @DateAssigned, @DateRemove, @IsAutoRemove, @Comment," & _
            " @RemovedOn, @RemovedByUserID); SELECT RestrictionAssignmentID, RestrictionID, E" & _
            "ntityID, UserID, DateAssigned, DateRemove, IsAutoRemove, Comment, RemovedOn, Rem" & _
            "ovedByUserID FROM RestrictionAssignments WHERE (RestrictionAssignmentID = @@IDEN" & _
            "TITY)"
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionID", System.Data.SqlDbType.Int, 4, "RestrictionID"))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateAssigned", System.Data.SqlDbType.DateTime, 8, "DateAssigned"))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateRemove", System.Data.SqlDbType.DateTime, 8, "DateRemove"))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsAutoRemove", System.Data.SqlDbType.Bit, 1, "IsAutoRemove"))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 2000, "Comment"))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemovedOn", System.Data.SqlDbType.DateTime, 8, "RemovedOn"))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemovedByUserID", System.Data.SqlDbType.Int, 4, "RemovedByUserID"))
        '
        'SqlUpdateCommand18
        '
        Me.SqlUpdateCommand18.CommandText = "UPDATE RestrictionAssignments SET RestrictionID = @RestrictionID, EntityID = @En" & _
            "tityID, UserID = @UserID, DateAssigned = @DateAssigned, DateRemove = @DateRemove" & _
            ", IsAutoRemove = @IsAutoRemove, Comment = @Comment, RemovedOn = @RemovedOn, Remo" & _
            "vedByUserID = @RemovedByUserID WHERE (RestrictionAssignmentID = @Original_Restri" & _
            "ctionAssignmentID) AND (Comment = @Original_Comment) AND (DateAssigned = @Origi" & _
            "nal_DateAssigned) AND (DateRemove = @Original_DateRemove) AND (EntityID = @Origi" & _
            "nal_EntityID) AND (IsAutoRemove = @Original_IsAutoRemove) AND (RemovedByUserID =" & _
            " @Original_RemovedByUserID) AND (RemovedOn = @Original_RemovedOn) AND (Restricti" & _
            "onID = @Original_RestrictionID) AND (UserID = @Original_UserID); SELECT Restrict" & _
            "ionAssignmentID, RestrictionID, EntityID, UserID, DateAssigned, DateRemove, IsAu" & _
            "toRemove, Comment, RemovedOn, RemovedByUserID FROM RestrictionAssignments WHERE " & _
            "(RestrictionAssignmentID = @RestrictionAssignmentID)"
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionID", System.Data.SqlDbType.Int, 4, "RestrictionID"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateAssigned", System.Data.SqlDbType.DateTime, 8, "DateAssigned"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateRemove", System.Data.SqlDbType.DateTime, 8, "DateRemove"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsAutoRemove", System.Data.SqlDbType.Bit, 1, "IsAutoRemove"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 2000, "Comment"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemovedOn", System.Data.SqlDbType.DateTime, 8, "RemovedOn"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemovedByUserID", System.Data.SqlDbType.Int, 4, "RemovedByUserID"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionAssignmentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionAssignmentID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateAssigned", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateAssigned", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateRemove", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateRemove", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsAutoRemove", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoRemove", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemovedByUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemovedByUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemovedOn", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemovedOn", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionAssignmentID", System.Data.SqlDbType.Int, 4, "RestrictionAssignmentID"))
        '
        'SqlDeleteCommand18
        '
        Me.SqlDeleteCommand18.CommandText = "DELETE FROM RestrictionAssignments WHERE (RestrictionAssignmentID = @Original_Res" & _
            "trictionAssignmentID) AND (Comment = @Original_Comment) AND (DateAssigned = @Ori" & _
            "ginal_DateAssigned) AND (DateRemove = @Original_DateRemove) AND (EntityID = @Ori" & _
            "ginal_EntityID) AND (IsAutoRemove = @Original_IsAutoRemove) AND (RemovedByUserID" & _
            " = @Original_RemovedByUserID) AND (RemovedOn = @Original_RemovedOn) AND (Restric" & _
            "tionID = @Original_RestrictionID) AND (UserID = @Original_UserID)"
        Me.SqlDeleteCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionAssignmentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionAssignmentID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateAssigned", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateAssigned", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateRemove", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateRemove", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsAutoRemove", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoRemove", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemovedByUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemovedByUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemovedOn", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemovedOn", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RestrictionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daRestrictionAssignments
        '
        Me.daRestrictionAssignments.DeleteCommand = Me.SqlDeleteCommand18
        Me.daRestrictionAssignments.InsertCommand = Me.SqlInsertCommand18
        Me.daRestrictionAssignments.SelectCommand = Me.SqlSelectCommand18
        Me.daRestrictionAssignments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RestrictionAssignments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("RestrictionAssignmentID", "RestrictionAssignmentID"), New System.Data.Common.DataColumnMapping("RestrictionID", "RestrictionID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("DateAssigned", "DateAssigned"), New System.Data.Common.DataColumnMapping("DateRemove", "DateRemove"), New System.Data.Common.DataColumnMapping("IsAutoRemove", "IsAutoRemove"), New System.Data.Common.DataColumnMapping("Comment", "Comment"), New System.Data.Common.DataColumnMapping("RemovedOn", "RemovedOn"), New System.Data.Common.DataColumnMapping("RemovedByUserID", "RemovedByUserID")})})
        Me.daRestrictionAssignments.UpdateCommand = Me.SqlUpdateCommand18
        '
        'SqlSelectCommand67
        '
        Me.SqlSelectCommand67.CommandText = "SELECT PaymentPlanID, DatePosted, UserOpened, EntityID, AgreementFormGUID, DatePl" & _
            "anStart, Comment, PaymentAmount, DayDue, IsActive, IsConfirmed, DateClosed, User" & _
            "Closed, InmateContactID, EmployerContactID, InitialDebtAmount, GUIDRef, NextDueD" & _
            "ate FROM PaymentPlans"
        '
        'SqlInsertCommand67
        '
        Me.SqlInsertCommand67.CommandText = "INSERT INTO PaymentPlans(DatePosted, UserOpened, EntityID, AgreementFormGUID, Dat" & _
            "ePlanStart, Comment, PaymentAmount, DayDue, IsActive, IsConfirmed, DateClosed, U" & _
            "serClosed, InmateContactID, EmployerContactID, InitialDebtAmount, GUIDRef, NextD" & _
            "ueDate) VALUES (@DatePosted, @UserOpened, @EntityID, @AgreementFormGUID, @DatePla" & _
            "nStart, @Comment, @PaymentAmount, @DayDue, @IsActive, @IsConfirmed, @DateClosed," & _
            " @UserClosed, @InmateContactID, @EmployerContactID, @InitialDebtAmount, @GUIDRef" & _
            ", @NextDueDate); SELECT PaymentPlanID, DatePosted, UserOpened, EntityID, Agreeme" & _
            "ntFormGUID, DatePlanStart, Comment, PaymentAmount, DayDue, IsActive, IsConfirmed" & _
            ", DateClosed, UserClosed, InmateContactID, EmployerContactID, InitialDebtAmount," & _
            " GUIDRef, NextDueDate FROM PaymentPlans WHERE (PaymentPlanID = @@IDENTITY)"
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserOpened", System.Data.SqlDbType.Int, 4, "UserOpened"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AgreementFormGUID", System.Data.SqlDbType.VarChar, 36, "AgreementFormGUID"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePlanStart", System.Data.SqlDbType.DateTime, 8, "DatePlanStart"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 1000, "Comment"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PaymentAmount", System.Data.SqlDbType.Int, 4, "PaymentAmount"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DayDue", System.Data.SqlDbType.Int, 4, "DayDue"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsConfirmed", System.Data.SqlDbType.Bit, 1, "IsConfirmed"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateClosed", System.Data.SqlDbType.DateTime, 8, "DateClosed"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserClosed", System.Data.SqlDbType.Int, 4, "UserClosed"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InmateContactID", System.Data.SqlDbType.Int, 4, "InmateContactID"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EmployerContactID", System.Data.SqlDbType.Int, 4, "EmployerContactID"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InitialDebtAmount", System.Data.SqlDbType.Int, 4, "InitialDebtAmount"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRef", System.Data.SqlDbType.VarChar, 36, "GUIDRef"))
        Me.SqlInsertCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NextDueDate", System.Data.SqlDbType.DateTime, 8, "NextDueDate"))
        '
        'SqlUpdateCommand66
        '
        Me.SqlUpdateCommand66.CommandText = "UPDATE PaymentPlans SET DatePosted = @DatePosted, UserOpened = @UserOpened, Entit" & _
            "yID = @EntityID, AgreementFormGUID = @AgreementFormGUID, DatePlanStart = @DatePla" & _
            "nStart, Comment = @Comment, PaymentAmount = @PaymentAmount, DayDue = @DayDue, Is" & _
            "Active = @IsActive, IsConfirmed = @IsConfirmed, DateClosed = @DateClosed, UserCl" & _
            "osed = @UserClosed, InmateContactID = @InmateContactID, EmployerContactID = @Emp" & _
            "loyerContactID, InitialDebtAmount = @InitialDebtAmount, GUIDRef = @GUIDRef, Next" & _
            "DueDate = @NextDueDate WHERE (PaymentPlanID = @Original_PaymentPlanID) AND (Agre" & _
            "ementFormGUID = @Original_AgreementFormGUID) AND (Comment = @Original_Comment) A" & _
            "ND (DateClosed = @Original_DateClosed) AND (DatePlanStart = @Original_DatePlanSt" & _
            "art) AND (DatePosted = @Original_DatePosted) AND (DayDue = @Original_DayDue) AND" & _
            " (EmployerContactID = @Original_EmployerContactID) AND (EntityID = @Original_Ent" & _
            "ityID) AND (GUIDRef = @Original_GUIDRef) AND (InitialDebtAmount = @Original_Init" & _
            "ialDebtAmount) AND (InmateContactID = @Original_InmateContactID) AND (IsActive =" & _
            " @Original_IsActive) AND (IsConfirmed = @Original_IsConfirmed) AND (NextDueDate " & _
            "= @Original_NextDueDate) AND (PaymentAmount = @Original_PaymentAmount) AND (UserC" & _
            "losed = @Original_UserClosed) AND (UserOpened = @Original_UserOpened); SELECT Pa" & _
            "ymentPlanID, DatePosted, UserOpened, EntityID, AgreementFormGUID, DatePlanStart," & _
            " Comment, PaymentAmount, DayDue, IsActive, IsConfirmed, DateClosed, UserClosed, I" & _
            "nmateContactID, EmployerContactID, InitialDebtAmount, GUIDRef, NextDueDate FROM " & _
            "PaymentPlans WHERE (PaymentPlanID = @PaymentPlanID)"
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserOpened", System.Data.SqlDbType.Int, 4, "UserOpened"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AgreementFormGUID", System.Data.SqlDbType.VarChar, 36, "AgreementFormGUID"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePlanStart", System.Data.SqlDbType.DateTime, 8, "DatePlanStart"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 1000, "Comment"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PaymentAmount", System.Data.SqlDbType.Int, 4, "PaymentAmount"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DayDue", System.Data.SqlDbType.Int, 4, "DayDue"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsConfirmed", System.Data.SqlDbType.Bit, 1, "IsConfirmed"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateClosed", System.Data.SqlDbType.DateTime, 8, "DateClosed"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserClosed", System.Data.SqlDbType.Int, 4, "UserClosed"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InmateContactID", System.Data.SqlDbType.Int, 4, "InmateContactID"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EmployerContactID", System.Data.SqlDbType.Int, 4, "EmployerContactID"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InitialDebtAmount", System.Data.SqlDbType.Int, 4, "InitialDebtAmount"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRef", System.Data.SqlDbType.VarChar, 36, "GUIDRef"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NextDueDate", System.Data.SqlDbType.DateTime, 8, "NextDueDate"))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PaymentPlanID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentPlanID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AgreementFormGUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AgreementFormGUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateClosed", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateClosed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePlanStart", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePlanStart", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DayDue", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DayDue", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EmployerContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployerContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDRef", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDRef", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InitialDebtAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InitialDebtAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InmateContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InmateContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsConfirmed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsConfirmed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NextDueDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NextDueDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PaymentAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserClosed", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserClosed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserOpened", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserOpened", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PaymentPlanID", System.Data.SqlDbType.Int, 4, "PaymentPlanID"))
        '
        'SqlDeleteCommand66
        '
        Me.SqlDeleteCommand66.CommandText = "DELETE FROM PaymentPlans WHERE (PaymentPlanID = @Original_PaymentPlanID) AND (Ag" & _
            "reementFormGUID = @Original_AgreementFormGUID) AND (Comment = @Original_Comment" & _
            ") AND (DateClosed = @Original_DateClosed) AND (DatePlanStart = @Original_DatePla" & _
            "nStart) AND (DatePosted = @Original_DatePosted) AND (DayDue = @Original_DayDue) " & _
            "AND (EmployerContactID = @Original_EmployerContactID) AND (EntityID = @Original_" & _
            "EntityID) AND (GUIDRef = @Original_GUIDRef) AND (InitialDebtAmount = @Original_I" & _
            "nitialDebtAmount) AND (InmateContactID = @Original_InmateContactID) AND (IsActiv" & _
            "e = @Original_IsActive) AND (IsConfirmed = @Original_IsConfirmed) AND (NextDueDa" & _
            "te = @Original_NextDueDate) AND (PaymentAmount = @Original_PaymentAmount) AND (U" & _
            "serClosed = @Original_UserClosed) AND (UserOpened = @Original_UserOpened)"
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PaymentPlanID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentPlanID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AgreementFormGUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AgreementFormGUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateClosed", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateClosed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePlanStart", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePlanStart", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DayDue", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DayDue", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EmployerContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployerContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDRef", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDRef", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InitialDebtAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InitialDebtAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InmateContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InmateContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsConfirmed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsConfirmed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NextDueDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NextDueDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PaymentAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserClosed", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserClosed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand66.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserOpened", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserOpened", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPaymentPlans
        '
        Me.daPaymentPlans.DeleteCommand = Me.SqlDeleteCommand66
        Me.daPaymentPlans.InsertCommand = Me.SqlInsertCommand67
        Me.daPaymentPlans.SelectCommand = Me.SqlSelectCommand67
        Me.daPaymentPlans.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PaymentPlans", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PaymentPlanID", "PaymentPlanID"), New System.Data.Common.DataColumnMapping("DatePosted", "DatePosted"), New System.Data.Common.DataColumnMapping("UserOpened", "UserOpened"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("AgreementFormGUID", "AgreementFormGUID"), New System.Data.Common.DataColumnMapping("DatePlanStart", "DatePlanStart"), New System.Data.Common.DataColumnMapping("Comment", "Comment"), New System.Data.Common.DataColumnMapping("PaymentAmount", "PaymentAmount"), New System.Data.Common.DataColumnMapping("DayDue", "DayDue"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("IsConfirmed", "IsConfirmed"), New System.Data.Common.DataColumnMapping("DateClosed", "DateClosed"), New System.Data.Common.DataColumnMapping("UserClosed", "UserClosed"), New System.Data.Common.DataColumnMapping("InmateContactID", "InmateContactID"), New System.Data.Common.DataColumnMapping("EmployerContactID", "EmployerContactID"), New System.Data.Common.DataColumnMapping("InitialDebtAmount", "InitialDebtAmount"), New System.Data.Common.DataColumnMapping("GUIDRef", "GUIDRef"), New System.Data.Common.DataColumnMapping("NextDueDate", "NextDueDate")})})
        Me.daPaymentPlans.UpdateCommand = Me.SqlUpdateCommand66
        '
        'SqlSelectCommand31
        '
        Me.SqlSelectCommand31.CommandText = "SELECT PropertyKitItemID, PropertyKitID, IsActive, ItemDescription, GroupID, Amo" & _
            "unt, ItemNumber, InventoryEntityID, Qty, VendorEntityID FROM PropertyKitItems"
        '
        'SqlInsertCommand31
        '
        Me.SqlInsertCommand31.CommandText = "INSERT INTO PropertyKitItems(PropertyKitID, IsActive, ItemDescription, GroupID, " & _
            "Amount, ItemNumber, InventoryEntityID, Qty, VendorEntityID) VALUES (@PropertyKit" & _
            "ID, @IsActive, @ItemDescription, @GroupID, @Amount, @ItemNumber, @InventoryEnti" & _
            "tyID, @Qty, @VendorEntityID); SELECT PropertyKitItemID, PropertyKitID, IsActive," & _
            " ItemDescription, GroupID, Amount, ItemNumber, InventoryEntityID, Qty, VendorEnt" & _
            "ityID FROM PropertyKitItems WHERE (PropertyKitItemID = @@IDENTITY)"
        Me.SqlInsertCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PropertyKitID", System.Data.SqlDbType.Int, 4, "PropertyKitID"))
        Me.SqlInsertCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ItemDescription", System.Data.SqlDbType.VarChar, 100, "ItemDescription"))
        Me.SqlInsertCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupID", System.Data.SqlDbType.Int, 4, "GroupID"))
        Me.SqlInsertCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Amount", System.Data.SqlDbType.Int, 4, "Amount"))
        Me.SqlInsertCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ItemNumber", System.Data.SqlDbType.VarChar, 50, "ItemNumber"))
        Me.SqlInsertCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InventoryEntityID", System.Data.SqlDbType.Int, 4, "InventoryEntityID"))
        Me.SqlInsertCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty", System.Data.SqlDbType.Int, 4, "Qty"))
        Me.SqlInsertCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VendorEntityID", System.Data.SqlDbType.Int, 4, "VendorEntityID"))
        '
        'SqlUpdateCommand31
        '
        Me.SqlUpdateCommand31.CommandText = "UPDATE PropertyKitItems SET PropertyKitID = @PropertyKitID, IsActive = @IsActive," & _
            " ItemDescription = @ItemDescription, GroupID = @GroupID, Amount = @Amount, ItemN" & _
            "umber = @ItemNumber, InventoryEntityID = @InventoryEntityID, Qty = @Qty, VendorE" & _
            "ntityID = @VendorEntityID WHERE (PropertyKitItemID = @Original_PropertyKitItemID" & _
            ") AND (Amount = @Original_Amount) AND (GroupID = @Original_GroupID) AND (Invento" & _
            "ryEntityID = @Original_InventoryEntityID) AND (IsActive = @Original_IsActive) AND" & _
            " (ItemDescription = @Original_ItemDescription) AND (ItemNumber = @Original_ItemN" & _
            "umber) AND (PropertyKitID = @Original_PropertyKitID) AND (Qty = @Original_Qty) A" & _
            "ND (VendorEntityID = @Original_VendorEntityID); SELECT PropertyKitItemID, Proper" & _
            "tyKitID, IsActive, ItemDescription, GroupID, Amount, ItemNumber, InventoryEntity" & _
            "ID, Qty, VendorEntityID FROM PropertyKitItems WHERE (PropertyKitItemID = @Propert" & _
            "yKitItemID)"
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PropertyKitID", System.Data.SqlDbType.Int, 4, "PropertyKitID"))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ItemDescription", System.Data.SqlDbType.VarChar, 100, "ItemDescription"))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupID", System.Data.SqlDbType.Int, 4, "GroupID"))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Amount", System.Data.SqlDbType.Int, 4, "Amount"))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ItemNumber", System.Data.SqlDbType.VarChar, 50, "ItemNumber"))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InventoryEntityID", System.Data.SqlDbType.Int, 4, "InventoryEntityID"))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty", System.Data.SqlDbType.Int, 4, "Qty"))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VendorEntityID", System.Data.SqlDbType.Int, 4, "VendorEntityID"))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyKitItemID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyKitItemID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Amount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InventoryEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ItemDescription", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ItemNumber", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyKitID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyKitID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PropertyKitItemID", System.Data.SqlDbType.Int, 4, "PropertyKitItemID"))
        '
        'SqlDeleteCommand31
        '
        Me.SqlDeleteCommand31.CommandText = "DELETE FROM PropertyKitItems WHERE (PropertyKitItemID = @Original_PropertyKitItem" & _
            "ID) AND (Amount = @Original_Amount) AND (GroupID = @Original_GroupID) AND (Inven" & _
            "toryEntityID = @Original_InventoryEntityID) AND (IsActive = @Original_IsActive) " & _
            "AND (ItemDescription = @Original_ItemDescription) AND (ItemNumber = @Original_It" & _
            "emNumber) AND (PropertyKitID = @Original_PropertyKitID) AND (Qty = @Original_Qty" & _
            ") AND (VendorEntityID = @Original_VendorEntityID)"
        Me.SqlDeleteCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyKitItemID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyKitItemID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Amount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InventoryEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ItemDescription", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ItemNumber", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyKitID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyKitID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorEntityID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPropertyKitItems
        '
        Me.daPropertyKitItems.DeleteCommand = Me.SqlDeleteCommand31
        Me.daPropertyKitItems.InsertCommand = Me.SqlInsertCommand31
        Me.daPropertyKitItems.SelectCommand = Me.SqlSelectCommand31
        Me.daPropertyKitItems.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PropertyKitItems", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PropertyKitItemID", "PropertyKitItemID"), New System.Data.Common.DataColumnMapping("PropertyKitID", "PropertyKitID"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("ItemDescription", "ItemDescription"), New System.Data.Common.DataColumnMapping("GroupID", "GroupID"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("ItemNumber", "ItemNumber"), New System.Data.Common.DataColumnMapping("InventoryEntityID", "InventoryEntityID"), New System.Data.Common.DataColumnMapping("Qty", "Qty"), New System.Data.Common.DataColumnMapping("VendorEntityID", "VendorEntityID")})})
        Me.daPropertyKitItems.UpdateCommand = Me.SqlUpdateCommand31
        '
        'SqlSelectCommand68
        '
        Me.SqlSelectCommand68.CommandText = "SELECT PropertyKitID, KitName, UserID, IsActive, FacilityID, IsGlobal, Comment F" & _
            "ROM PropertyKits"
        '
        'SqlInsertCommand68
        '
        Me.SqlInsertCommand68.CommandText = "INSERT INTO PropertyKits(KitName, UserID, IsActive, FacilityID, IsGlobal, Commen" & _
            "t) VALUES (@KitName, @UserID, @IsActive, @FacilityID, @IsGlobal, @Comment); SELE" & _
            "CT PropertyKitID, KitName, UserID, IsActive, FacilityID, IsGlobal, Comment FROM " & _
            "PropertyKits WHERE (PropertyKitID = @@IDENTITY)"
        Me.SqlInsertCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@KitName", System.Data.SqlDbType.VarChar, 100, "KitName"))
        Me.SqlInsertCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        Me.SqlInsertCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsGlobal", System.Data.SqlDbType.Bit, 1, "IsGlobal"))
        Me.SqlInsertCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 1000, "Comment"))
        '
        'SqlUpdateCommand67
        '
        Me.SqlUpdateCommand67.CommandText = "UPDATE PropertyKits SET KitName = @KitName, UserID = @UserID, IsActive = @IsActive" & _
            ", FacilityID = @FacilityID, IsGlobal = @IsGlobal, Comment = @Comment WHERE (Prop" & _
            "ertyKitID = @Original_PropertyKitID) AND (Comment = @Original_Comment) AND (Faci" & _
            "lityID = @Original_FacilityID) AND (IsActive = @Original_IsActive) AND (IsGlobal " & _
            "= @Original_IsGlobal) AND (KitName = @Original_KitName) AND (UserID = @Original_" & _
            "UserID); SELECT PropertyKitID, KitName, UserID, IsActive, FacilityID, IsGlobal, C" & _
            "omment FROM PropertyKits WHERE (PropertyKitID = @PropertyKitID)"
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@KitName", System.Data.SqlDbType.VarChar, 100, "KitName"))
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsGlobal", System.Data.SqlDbType.Bit, 1, "IsGlobal"))
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 1000, "Comment"))
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyKitID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyKitID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsGlobal", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsGlobal", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KitName", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KitName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PropertyKitID", System.Data.SqlDbType.Int, 4, "PropertyKitID"))
        '
        'SqlDeleteCommand67
        '
        Me.SqlDeleteCommand67.CommandText = "DELETE FROM PropertyKits WHERE (PropertyKitID = @Original_PropertyKitID) AND (Co" & _
            "mment = @Original_Comment) AND (FacilityID = @Original_FacilityID) AND (IsActive" & _
            " = @Original_IsActive) AND (IsGlobal = @Original_IsGlobal) AND (KitName = @Origi" & _
            "nal_KitName) AND (UserID = @Original_UserID)"
        Me.SqlDeleteCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyKitID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyKitID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsGlobal", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsGlobal", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_KitName", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KitName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand67.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPropertyKits
        '
        Me.daPropertyKits.DeleteCommand = Me.SqlDeleteCommand67
        Me.daPropertyKits.InsertCommand = Me.SqlInsertCommand68
        Me.daPropertyKits.SelectCommand = Me.SqlSelectCommand68
        Me.daPropertyKits.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PropertyKits", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PropertyKitID", "PropertyKitID"), New System.Data.Common.DataColumnMapping("KitName", "KitName"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("FacilityID", "FacilityID"), New System.Data.Common.DataColumnMapping("IsGlobal", "IsGlobal"), New System.Data.Common.DataColumnMapping("Comment", "Comment")})})
        Me.daPropertyKits.UpdateCommand = Me.SqlUpdateCommand67

    End Sub

End Class
End Namespace
