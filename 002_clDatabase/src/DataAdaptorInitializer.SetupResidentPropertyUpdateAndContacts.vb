Option Strict Off
Option Explicit On 

Imports System.Data.SqlClient

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()
        '
        'SqlUpdateCommand44
        '
        Me.SqlUpdateCommand44.CommandText = "UPDATE ResidentProperty SET ItemDescription = @ItemDescription, PropertyGroupID =" & _
        " @PropertyGroupID, IsActive = @IsActive, EntityID = @EntityID, IsVoid = @IsVoid," & _
        " Location1 = @Location1, Location2 = @Location2, Location3 = @Location3, UserIDR" & _
        "eceived = @UserIDReceived, Amount = @Amount, Comment = @Comment, DateReceived = " & _
        "@DateReceived, DateReleased = @DateReleased, ItemNumber = @ItemNumber, UserIDRel" & _
        "eased = @UserIDReleased, BatchNumber = @BatchNumber, ReleasedTo = @ReleasedTo, T" & _
        "ransID = @TransID, Condition = @Condition, VendorEntityID = @VendorEntityID, Ori" & _
        "ginalValue = @OriginalValue, DateRetired = @DateRetired, DateFacilityReceived = " & _
        "@DateFacilityReceived, UserIDFacilityReceived = @UserIDFacilityReceived, UserIDR" & _
        "etired = @UserIDRetired, IsRetired = @IsRetired, IsPropertyDeleted = @IsProperty" & _
        "Deleted, DatePosted = @DatePosted, GUIDReference = @GUIDReference, InventoryEnti" & _
        "tyID = @InventoryEntityID, DateReturned = @DateReturned, IsReturned = @IsReturne" & _
        "d, UserIDReturned = @UserIDReturned, GUIDFacilityReceiveBatch = @GUIDFacilityRec" & _
        "eiveBatch, GUIDReceiveBatch = @GUIDReceiveBatch, GUIDReleaseBatch = @GUIDRelease" & _
        "Batch, GUIDReturnBatch = @GUIDReturnBatch, GUIDRetireBatch = @GUIDRetireBatch, U" & _
        "serIDUpdate = @UserIDUpdate WHERE (ResidentPropertyID = @Original_ResidentProper" & _
        "tyID) AND (Amount = @Original_Amount) AND (BatchNumber = @Original_BatchNumber)" & _
        " AND (Comment = @Original_Comment) AND (Condition = @Original_Condition) AND (Da" & _
        "teFacilityReceived = @Original_DateFacilityReceived) AND (DatePosted = @Original" & _
        "_DatePosted) AND (DateReceived = @Original_DateReceived) AND (DateReleased = @Or" & _
        "iginal_DateReleased) AND (DateRetired = @Original_DateRetired) AND (DateReturned" & _
        " = @Original_DateReturned) AND (EntityID = @Original_EntityID) AND (GUIDFacility" & _
        "ReceiveBatch = @Original_GUIDFacilityReceiveBatch) AND (GUIDReceiveBatch = @Orig" & _
        "inal_GUIDReceiveBatch) AND (GUIDReference = @Original_GUIDReference) AND (GUIDRe" & _
        "leaseBatch = @Original_GUIDReleaseBatch) AND (GUIDRetireBatch = @Original_GUIDRe" & _
        "tireBatch) AND (GUIDReturnBatch = @Original_GUIDReturnBatch) AND (InventoryEntit" & _
        "yID = @Original_InventoryEntityID) AND (IsActive = @Original_IsActive) AND (IsPro" & _
        "pertyDeleted = @Original_IsPropertyDeleted) AND (IsRetired = @Original_IsRetired)" & _
        " AND (IsReturned = @Original_IsReturned) AND (IsVoid = @Original_IsVoid) AND (Ite" & _
        "mDescription = @Original_ItemDescription) AND (ItemNumber = @Original_ItemNumber)" & _
        " AND (Location1 = @Original_Location1 OR @Original_Location1 IS NULL AND Locatio" & _
        "n1 IS NULL) AND (Location2 = @Original_Location2 OR @Original_Location2 IS NULL " & _
        "AND Location2 IS NULL) AND (Location3 = @Original_Location3 OR @Original_Locatio" & _
        "n3 IS NULL AND Location3 IS NULL) AND (OriginalValue = @Original_OriginalValue) " & _
        "AND (PropertyGroupID = @Original_PropertyGroupID) AND (ReleasedTo = @Original_Re" & _
        "leasedTo) AND (TransID = @Original_TransID) AND (UserIDFacilityReceived = @Origi" & _
        "nal_UserIDFacilityReceived) AND (UserIDReceived = @Original_UserIDReceived) AND " & _
        "(UserIDReleased = @Original_UserIDReleased) AND (UserIDRetired = @Original_UserI" & _
        "DRetired) AND (UserIDReturned = @Original_UserIDReturned) AND (UserIDUpdate = @O" & _
        "riginal_UserIDUpdate) AND (VendorEntityID = @Original_VendorEntityID); SELECT Re" & _
        "sidentPropertyID, ItemDescription, PropertyGroupID, IsActive, EntityID, IsVoid, " & _
        "Location1, Location2, Location3, UserIDReceived, Amount, Comment, DateReceived, " & _
        "DateReleased, ItemNumber, UserIDReleased, BatchNumber, ReleasedTo, TransID, Cond" & _
        "ition, VendorEntityID, OriginalValue, DateRetired, DateFacilityReceived, UserIDF" & _
        "acilityReceived, UserIDRetired, IsRetired, IsPropertyDeleted, DatePosted, GUIDRe" & _
        "ference, InventoryEntityID, DateReturned, IsReturned, UserIDReturned, GUIDFacili" & _
        "tyReceiveBatch, GUIDReceiveBatch, GUIDReleaseBatch, GUIDReturnBatch, GUIDRetireB" & _
        "atch, UserIDUpdate FROM ResidentProperty WHERE (ResidentPropertyID = @ResidentPr" & _
        "opertyID)"
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ItemDescription", System.Data.SqlDbType.VarChar, 100, "ItemDescription"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PropertyGroupID", System.Data.SqlDbType.Int, 4, "PropertyGroupID"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsVoid", System.Data.SqlDbType.Bit, 1, "IsVoid"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location1", System.Data.SqlDbType.VarChar, 100, "Location1"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location2", System.Data.SqlDbType.VarChar, 100, "Location2"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location3", System.Data.SqlDbType.VarChar, 100, "Location3"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDReceived", System.Data.SqlDbType.Int, 4, "UserIDReceived"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Amount", System.Data.SqlDbType.Int, 4, "Amount"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 2000, "Comment"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateReceived", System.Data.SqlDbType.DateTime, 8, "DateReceived"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateReleased", System.Data.SqlDbType.DateTime, 8, "DateReleased"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ItemNumber", System.Data.SqlDbType.VarChar, 35, "ItemNumber"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDReleased", System.Data.SqlDbType.Int, 4, "UserIDReleased"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BatchNumber", System.Data.SqlDbType.VarChar, 35, "BatchNumber"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReleasedTo", System.Data.SqlDbType.VarChar, 35, "ReleasedTo"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransID", System.Data.SqlDbType.Int, 4, "TransID"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Condition", System.Data.SqlDbType.Int, 4, "Condition"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VendorEntityID", System.Data.SqlDbType.Int, 4, "VendorEntityID"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OriginalValue", System.Data.SqlDbType.Int, 4, "OriginalValue"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateRetired", System.Data.SqlDbType.DateTime, 8, "DateRetired"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateFacilityReceived", System.Data.SqlDbType.DateTime, 8, "DateFacilityReceived"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDFacilityReceived", System.Data.SqlDbType.Int, 4, "UserIDFacilityReceived"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDRetired", System.Data.SqlDbType.Int, 4, "UserIDRetired"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsRetired", System.Data.SqlDbType.Bit, 1, "IsRetired"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPropertyDeleted", System.Data.SqlDbType.Bit, 1, "IsPropertyDeleted"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDReference", System.Data.SqlDbType.VarChar, 36, "GUIDReference"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InventoryEntityID", System.Data.SqlDbType.Int, 4, "InventoryEntityID"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateReturned", System.Data.SqlDbType.DateTime, 8, "DateReturned"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsReturned", System.Data.SqlDbType.Bit, 1, "IsReturned"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDReturned", System.Data.SqlDbType.Int, 4, "UserIDReturned"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDFacilityReceiveBatch", System.Data.SqlDbType.VarChar, 36, "GUIDFacilityReceiveBatch"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDReceiveBatch", System.Data.SqlDbType.VarChar, 36, "GUIDReceiveBatch"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDReleaseBatch", System.Data.SqlDbType.VarChar, 36, "GUIDReleaseBatch"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDReturnBatch", System.Data.SqlDbType.VarChar, 36, "GUIDReturnBatch"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRetireBatch", System.Data.SqlDbType.VarChar, 36, "GUIDRetireBatch"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDUpdate", System.Data.SqlDbType.Int, 4, "UserIDUpdate"))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentPropertyID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentPropertyID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Amount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BatchNumber", System.Data.SqlDbType.VarChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BatchNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Condition", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Condition", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateFacilityReceived", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateFacilityReceived", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateReceived", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateReceived", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateReleased", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateReleased", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateRetired", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateRetired", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateReturned", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateReturned", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDFacilityReceiveBatch", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDFacilityReceiveBatch", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDReceiveBatch", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDReceiveBatch", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDReference", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDReference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDReleaseBatch", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDReleaseBatch", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDRetireBatch", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDRetireBatch", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDReturnBatch", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDReturnBatch", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InventoryEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPropertyDeleted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPropertyDeleted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsRetired", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsRetired", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsReturned", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsReturned", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsVoid", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsVoid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ItemDescription", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ItemNumber", System.Data.SqlDbType.VarChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location1", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location2", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location3", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OriginalValue", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OriginalValue", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyGroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReleasedTo", System.Data.SqlDbType.VarChar, 35, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReleasedTo", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDFacilityReceived", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDFacilityReceived", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDReceived", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDReceived", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDReleased", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDReleased", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDRetired", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDRetired", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDReturned", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDReturned", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDUpdate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDUpdate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand44.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentPropertyID", System.Data.SqlDbType.Int, 4, "ResidentPropertyID"))
        '
        'SqlSelectCommand10
        '
        Me.SqlSelectCommand10.CommandText = "SELECT ContactID, EntityID, Title, FirstName, MiddleName, LastName, SurName, Hom" & _
        "ePhone, BusinessPhone, BusinessFax, CarPhone, MobilePhone, Pager, Radio, OtherPh" & _
        "one, BusinessStreet, BusinessCity, BusinessState, BusinessZIP, HomeStreet, HomeC" & _
        "ity, HomeState, HomeZIP, ShipStreet, ShipCity, ShipState, ShipZIP, Email, WebSit" & _
        "e, IMAddress, Type, IsActive, SupervisorName, Income, DateOfBirth, GUIDRef FROM " & _
        "Contacts"
        '
        'SqlInsertCommand10
        '
        Me.SqlInsertCommand10.CommandText = "INSERT INTO Contacts(EntityID, Title, FirstName, MiddleName, LastName, SurName, H" & _
        "omePhone, BusinessPhone, BusinessFax, CarPhone, MobilePhone, Pager, Radio, Other" & _
        "Phone, BusinessStreet, BusinessCity, BusinessState, BusinessZIP, HomeStreet, Home" & _
        "City, HomeState, HomeZIP, ShipStreet, ShipCity, ShipState, ShipZIP, Email, WebSi" & _
        "te, IMAddress, Type, IsActive, SupervisorName, Income, DateOfBirth, GUIDRef) VAL" & _
        "UES (@EntityID, @Title, @FirstName, @MiddleName, @LastName, @SurName, @HomePhone" & _
        ", @BusinessPhone, @BusinessFax, @CarPhone, @MobilePhone, @Pager, @Radio, @OtherP" & _
        "hone, @BusinessStreet, @BusinessCity, @BusinessState, @BusinessZIP, @HomeStreet," & _
        " @HomeCity, @HomeState, @HomeZIP, @ShipStreet, @ShipCity, @ShipState, @ShipZIP, " & _
        "@Email, @WebSite, @IMAddress, @Type, @IsActive, @SupervisorName, @Income, @DateO" & _
        "fBirth, @GUIDRef); SELECT ContactID, EntityID, Title, FirstName, MiddleName, Last" & _
        "Name, SurName, HomePhone, BusinessPhone, BusinessFax, CarPhone, MobilePhone, Pag" & _
        "er, Radio, OtherPhone, BusinessStreet, BusinessCity, BusinessState, BusinessZIP," & _
        " HomeStreet, HomeCity, HomeState, HomeZIP, ShipStreet, ShipCity, ShipState, ShipZ" & _
        "IP, Email, WebSite, IMAddress, Type, IsActive, SupervisorName, Income, DateOfBir" & _
        "th, GUIDRef FROM Contacts WHERE (ContactID = @@IDENTITY)"
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.VarChar, 50, "Title"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FirstName", System.Data.SqlDbType.VarChar, 50, "FirstName"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MiddleName", System.Data.SqlDbType.VarChar, 50, "MiddleName"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastName", System.Data.SqlDbType.VarChar, 50, "LastName"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SurName", System.Data.SqlDbType.VarChar, 50, "SurName"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HomePhone", System.Data.SqlDbType.VarChar, 50, "HomePhone"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusinessPhone", System.Data.SqlDbType.VarChar, 50, "BusinessPhone"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusinessFax", System.Data.SqlDbType.VarChar, 50, "BusinessFax"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CarPhone", System.Data.SqlDbType.VarChar, 50, "CarPhone"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MobilePhone", System.Data.SqlDbType.VarChar, 50, "MobilePhone"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Pager", System.Data.SqlDbType.VarChar, 50, "Pager"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Radio", System.Data.SqlDbType.VarChar, 50, "Radio"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OtherPhone", System.Data.SqlDbType.VarChar, 50, "OtherPhone"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusinessStreet", System.Data.SqlDbType.VarChar, 50, "BusinessStreet"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusinessCity", System.Data.SqlDbType.VarChar, 50, "BusinessCity"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusinessState", System.Data.SqlDbType.VarChar, 50, "BusinessState"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusinessZIP", System.Data.SqlDbType.VarChar, 50, "BusinessZIP"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HomeStreet", System.Data.SqlDbType.VarChar, 50, "HomeStreet"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HomeCity", System.Data.SqlDbType.VarChar, 50, "HomeCity"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HomeState", System.Data.SqlDbType.VarChar, 50, "HomeState"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HomeZIP", System.Data.SqlDbType.VarChar, 50, "HomeZIP"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShipStreet", System.Data.SqlDbType.VarChar, 50, "ShipStreet"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShipCity", System.Data.SqlDbType.VarChar, 50, "ShipCity"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShipState", System.Data.SqlDbType.VarChar, 50, "ShipState"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShipZIP", System.Data.SqlDbType.VarChar, 50, "ShipZIP"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.VarChar, 50, "Email"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WebSite", System.Data.SqlDbType.VarChar, 50, "WebSite"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IMAddress", System.Data.SqlDbType.VarChar, 50, "IMAddress"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SupervisorName", System.Data.SqlDbType.VarChar, 100, "SupervisorName"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Income", System.Data.SqlDbType.Int, 4, "Income"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateOfBirth", System.Data.SqlDbType.DateTime, 8, "DateOfBirth"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRef", System.Data.SqlDbType.VarChar, 36, "GUIDRef"))
        '
        'SqlUpdateCommand10
        '
        Me.SqlUpdateCommand10.CommandText = "UPDATE Contacts SET EntityID = @EntityID, Title = @Title, FirstName = @FirstName" & _
        ", MiddleName = @MiddleName, LastName = @LastName, SurName = @SurName, HomePhone " & _
        "= @HomePhone, BusinessPhone = @BusinessPhone, BusinessFax = @BusinessFax, CarPho" & _
        "ne = @CarPhone, MobilePhone = @MobilePhone, Pager = @Pager, Radio = @Radio, Othe" & _
        "rPhone = @OtherPhone, BusinessStreet = @BusinessStreet, BusinessCity = @BusinessC" & _
        "ity, BusinessState = @BusinessState, BusinessZIP = @BusinessZIP, HomeStreet = @Ho" & _
        "meStreet, HomeCity = @HomeCity, HomeState = @HomeState, HomeZIP = @HomeZIP, Ship" & _
        "Street = @ShipStreet, ShipCity = @ShipCity, ShipState = @ShipState, ShipZIP = @Sh" & _
        "ipZIP, Email = @Email, WebSite = @WebSite, IMAddress = @IMAddress, Type = @Type," & _
        " IsActive = @IsActive, SupervisorName = @SupervisorName, Income = @Income, DateO" & _
        "fBirth = @DateOfBirth, GUIDRef = @GUIDRef WHERE (ContactID = @Original_ContactID" & _
        ") AND (BusinessCity = @Original_BusinessCity) AND (BusinessFax = @Original_Busin" & _
        "essFax) AND (BusinessPhone = @Original_BusinessPhone) AND (BusinessState = @Orig" & _
        "inal_BusinessState) AND (BusinessStreet = @Original_BusinessStreet) AND (Busines" & _
        "sZIP = @Original_BusinessZIP) AND (CarPhone = @Original_CarPhone) AND (DateOfBir" & _
        "th = @Original_DateOfBirth) AND (Email = @Original_Email) AND (EntityID = @Origi" & _
        "nal_EntityID) AND (FirstName = @Original_FirstName) AND (GUIDRef = @Original_GUI" & _
        "DRef) AND (HomeCity = @Original_HomeCity) AND (HomePhone = @Original_HomePhone)" & _
        " AND (HomeState = @Original_HomeState) AND (HomeStreet = @Original_HomeStreet) A" & _
        "ND (HomeZIP = @Original_HomeZIP) AND (IMAddress = @Original_IMAddress) AND (Inco" & _
        "me = @Original_Income) AND (IsActive = @Original_IsActive) AND (LastName = @Orig" & _
        "inal_LastName) AND (MiddleName = @Original_MiddleName) AND (MobilePhone = @Origi" & _
        "nal_MobilePhone) AND (OtherPhone = @Original_OtherPhone) AND (Pager = @Original_" & _
        "Pager) AND (Radio = @Original_Radio) AND (ShipCity = @Original_ShipCity) AND (Sh" & _
        "ipState = @Original_ShipState) AND (ShipStreet = @Original_ShipStreet) AND (ShipZ" & _
        "IP = @Original_ShipZIP) AND (SupervisorName = @Original_SupervisorName) AND (Sur" & _
        "Name = @Original_SurName) AND (Title = @Original_Title) AND (Type = @Original_Ty" & _
        "pe) AND (WebSite = @Original_WebSite); SELECT ContactID, EntityID, Title, FirstNa" & _
        "me, MiddleName, LastName, SurName, HomePhone, BusinessPhone, BusinessFax, CarPho" & _
        "ne, MobilePhone, Pager, Radio, OtherPhone, BusinessStreet, BusinessCity, Busines" & _
        "sState, BusinessZIP, HomeStreet, HomeCity, HomeState, HomeZIP, ShipStreet, ShipC" & _
        "ity, ShipState, ShipZIP, Email, WebSite, IMAddress, Type, IsActive, SupervisorNa" & _
        "me, Income, DateOfBirth, GUIDRef FROM Contacts WHERE (ContactID = @ContactID)"
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.VarChar, 50, "Title"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FirstName", System.Data.SqlDbType.VarChar, 50, "FirstName"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MiddleName", System.Data.SqlDbType.VarChar, 50, "MiddleName"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastName", System.Data.SqlDbType.VarChar, 50, "LastName"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SurName", System.Data.SqlDbType.VarChar, 50, "SurName"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HomePhone", System.Data.SqlDbType.VarChar, 50, "HomePhone"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusinessPhone", System.Data.SqlDbType.VarChar, 50, "BusinessPhone"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusinessFax", System.Data.SqlDbType.VarChar, 50, "BusinessFax"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CarPhone", System.Data.SqlDbType.VarChar, 50, "CarPhone"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MobilePhone", System.Data.SqlDbType.VarChar, 50, "MobilePhone"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Pager", System.Data.SqlDbType.VarChar, 50, "Pager"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Radio", System.Data.SqlDbType.VarChar, 50, "Radio"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OtherPhone", System.Data.SqlDbType.VarChar, 50, "OtherPhone"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusinessStreet", System.Data.SqlDbType.VarChar, 50, "BusinessStreet"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusinessCity", System.Data.SqlDbType.VarChar, 50, "BusinessCity"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusinessState", System.Data.SqlDbType.VarChar, 50, "BusinessState"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusinessZIP", System.Data.SqlDbType.VarChar, 50, "BusinessZIP"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HomeStreet", System.Data.SqlDbType.VarChar, 50, "HomeStreet"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HomeCity", System.Data.SqlDbType.VarChar, 50, "HomeCity"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HomeState", System.Data.SqlDbType.VarChar, 50, "HomeState"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HomeZIP", System.Data.SqlDbType.VarChar, 50, "HomeZIP"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShipStreet", System.Data.SqlDbType.VarChar, 50, "ShipStreet"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShipCity", System.Data.SqlDbType.VarChar, 50, "ShipCity"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShipState", System.Data.SqlDbType.VarChar, 50, "ShipState"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShipZIP", System.Data.SqlDbType.VarChar, 50, "ShipZIP"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.VarChar, 50, "Email"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WebSite", System.Data.SqlDbType.VarChar, 50, "WebSite"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IMAddress", System.Data.SqlDbType.VarChar, 50, "IMAddress"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "Type"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SupervisorName", System.Data.SqlDbType.VarChar, 100, "SupervisorName"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Income", System.Data.SqlDbType.Int, 4, "Income"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateOfBirth", System.Data.SqlDbType.DateTime, 8, "DateOfBirth"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRef", System.Data.SqlDbType.VarChar, 36, "GUIDRef"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusinessCity", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusinessCity", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusinessFax", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusinessFax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusinessPhone", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusinessPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusinessState", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusinessState", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusinessStreet", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusinessStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusinessZIP", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusinessZIP", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CarPhone", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CarPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateOfBirth", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Email", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FirstName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDRef", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDRef", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HomeCity", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HomeCity", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HomePhone", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HomePhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HomeState", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HomeState", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HomeStreet", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HomeStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HomeZIP", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HomeZIP", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IMAddress", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IMAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Income", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Income", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MiddleName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MiddleName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MobilePhone", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MobilePhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OtherPhone", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Pager", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Pager", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Radio", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Radio", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShipCity", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShipCity", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShipState", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShipState", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShipStreet", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShipStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShipZIP", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShipZIP", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SupervisorName", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SupervisorName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SurName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SurName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Title", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WebSite", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WebSite", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ContactID", System.Data.SqlDbType.Int, 4, "ContactID"))
        '
        'SqlDeleteCommand10
        '
        Me.SqlDeleteCommand10.CommandText = "DELETE FROM Contacts WHERE (ContactID = @Original_ContactID) AND (BusinessCity = " & _
        "@Original_BusinessCity) AND (BusinessFax = @Original_BusinessFax) AND (BusinessP" & _
        "hone = @Original_BusinessPhone) AND (BusinessState = @Original_BusinessState) AN" & _
        "D (BusinessStreet = @Original_BusinessStreet) AND (BusinessZIP = @Original_Busin" & _
        "essZIP) AND (CarPhone = @Original_CarPhone) AND (DateOfBirth = @Original_DateOfB" & _
        "irth) AND (Email = @Original_Email) AND (EntityID = @Original_EntityID) AND (Fir" & _
        "stName = @Original_FirstName) AND (GUIDRef = @Original_GUIDRef) AND (HomeCity = " & _
        "@Original_HomeCity) AND (HomePhone = @Original_HomePhone) AND (HomeState = @Orig" & _
        "inal_HomeState) AND (HomeStreet = @Original_HomeStreet) AND (HomeZIP = @Original" & _
        "_HomeZIP) AND (IMAddress = @Original_IMAddress) AND (Income = @Original_Income) " & _
        "AND (IsActive = @Original_IsActive) AND (LastName = @Original_LastName) AND (Mid" & _
        "dleName = @Original_MiddleName) AND (MobilePhone = @Original_MobilePhone) AND (O" & _
        "therPhone = @Original_OtherPhone) AND (Pager = @Original_Pager) AND (Radio = @Or" & _
        "iginal_Radio) AND (ShipCity = @Original_ShipCity) AND (ShipState = @Original_Shi" & _
        "pState) AND (ShipStreet = @Original_ShipStreet) AND (ShipZIP = @Original_ShipZIP" & _
        ") AND (SupervisorName = @Original_SupervisorName) AND (SurName = @Original_SurNa" & _
        "me) AND (Title = @Original_Title) AND (Type = @Original_Type) AND (WebSite = @Or" & _
        "iginal_WebSite)"
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusinessCity", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusinessCity", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusinessFax", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusinessFax", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusinessPhone", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusinessPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusinessState", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusinessState", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusinessStreet", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusinessStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BusinessZIP", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BusinessZIP", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CarPhone", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CarPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateOfBirth", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOfBirth", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Email", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FirstName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDRef", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDRef", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HomeCity", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HomeCity", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HomePhone", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HomePhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HomeState", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HomeState", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HomeStreet", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HomeStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HomeZIP", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HomeZIP", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IMAddress", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IMAddress", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Income", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Income", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MiddleName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MiddleName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MobilePhone", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MobilePhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OtherPhone", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherPhone", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Pager", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Pager", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Radio", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Radio", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShipCity", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShipCity", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShipState", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShipState", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShipStreet", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShipStreet", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShipZIP", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShipZIP", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SupervisorName", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SupervisorName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SurName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SurName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Title", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WebSite", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WebSite", System.Data.DataRowVersion.Original, Nothing))
        '
        'daContacts
        '
        Me.daContacts.DeleteCommand = Me.SqlDeleteCommand10
        Me.daContacts.InsertCommand = Me.SqlInsertCommand10
        Me.daContacts.SelectCommand = Me.SqlSelectCommand10
    End Sub

End Class
