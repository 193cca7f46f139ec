Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart23()
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE Restrictions SET Name = ?, IsActive = ?, IsPretax = ?, IsAutoRemove = ?, " & _
        "IsAutoAssign = ?, ManualAssignDays = ?, IsManualAssign = ?, PeriodType = ?, Com" & _
        "ment = ?, IsScanReject = ?, IsActiveMonday = ?, IsActiveTuesday = ?, IsActiveWe" & _
        "dnesday = ?, IsActiveThursday = ?, IsActiveFriday = ?, IsActiveSaturday = ?, IsA" & _
        "ctiveSunday = ?, PriceListID = ?, CustomerSiteID = ?, NoMoneyReceipts = ?, AutoP" & _
        "ostMonday = ?, AutoPostTuesday = ?, AutoPostWednesday = ?, AutoPostThursday = ?," & _
        " AutoPostFriday = ?, AutoPostSaturday = ?, AutoPostSunday = ?, AutoPostEnabled =" & _
        " ?, TransactionalRestriction = ?, PrimaryBankAccount = ?, PrimarySavingsAccount " & _
        "= ?, IsOverridable = ?, PostOnlyItemsWithin = ?, NoCommunication = ?, AutoBilli" & _
        "ngFundID = ?, AutoBillingFundAmount = ?, AutoBillingFundComment = ?, AutoBilling" & _
        "FundFrequency = ?, NoWebOrders = ? WHERE (RestrictionID = ?) AND (AutoBillingFun" & _
        "dAmount = ?) AND (AutoBillingFundComment = ?) AND (AutoBillingFundFrequency = ?" & _
        ") AND (AutoBillingFundID = ?) AND (AutoPostEnabled = ?) AND (AutoPostFriday = ?)" & _
        " AND (AutoPostMonday = ?) AND (AutoPostSaturday = ?) AND (AutoPostSunday = ?) A" & _
        "ND (AutoPostThursday = ?) AND (AutoPostTuesday = ?) AND (AutoPostWednesday = ?)" & _
        " AND (Comment = ?) AND (CustomerSiteID = ?) AND (IsActive = ?) AND (IsActiveFrid" & _
        "ay = ?) AND (IsActiveMonday = ?) AND (IsActiveSaturday = ?) AND (IsActiveSunday " & _
        "= ?) AND (IsActiveThursday = ?) AND (IsActiveTuesday = ?) AND (IsActiveWednesday" & _
        " = ?) AND (IsAutoAssign = ?) AND (IsAutoRemove = ?) AND (IsManualAssign = ?) AND" & _
        " (IsOverridable = ?) AND (IsPretax = ?) AND (IsScanReject = ?) AND (ManualAssign" & _
        "Days = ?) AND (Name = ?) AND (NoCommunication = ?) AND (NoMoneyReceipts = ?) AND" & _
        " (NoWebOrders = ?) AND (PeriodType = ?) AND (PostOnlyItemsWithin = ?) AND (Price" & _
        "ListID = ?) AND (PrimaryBankAccount = ?) AND (PrimarySavingsAccount = ?) AND (Tr" & _
        "ansactionalRestriction = ?); SELECT RestrictionID, Name, IsActive, IsPretax" & _
        ", IsAutoRemove, IsAutoAssign, ManualAssignDays, IsManualAssign, PeriodType, Comm" & _
        "ent, IsScanReject, IsActiveMonday, IsActiveTuesday, IsActiveWednesday, IsActiveT" & _
        "hursday, IsActiveFriday, IsActiveSaturday, IsActiveSunday, PriceListID, Customer" & _
        "SiteID, NoMoneyReceipts, AutoPostMonday, AutoPostTuesday, AutoPostWednesday, Aut" & _
        "oPostThursday, AutoPostFriday, AutoPostSaturday, AutoPostSunday, AutoPostEnabled" & _
        ", TransactionalRestriction, PrimaryBankAccount, PrimarySavingsAccount, IsOverrid" & _
        "able, PostOnlyItemsWithin, NoCommunication, AutoBillingFundID, AutoBillingFundAm" & _
        "ount, AutoBillingFundComment, AutoBillingFundFrequency, NoWebOrders FROM Restric" & _
        "tions WHERE (RestrictionID = ?)"
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Name", System.Data.OleDb.OleDbType.VarChar, 50, "Name"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActive", System.Data.OleDb.OleDbType.Boolean, 1, "IsActive"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsPretax", System.Data.OleDb.OleDbType.Boolean, 1, "IsPretax"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsAutoRemove", System.Data.OleDb.OleDbType.Boolean, 1, "IsAutoRemove"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsAutoAssign", System.Data.OleDb.OleDbType.Boolean, 1, "IsAutoAssign"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("ManualAssignDays", System.Data.OleDb.OleDbType.Integer, 4, "ManualAssignDays"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsManualAssign", System.Data.OleDb.OleDbType.Boolean, 1, "IsManualAssign"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PeriodType", System.Data.OleDb.OleDbType.Integer, 4, "PeriodType"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Comment", System.Data.OleDb.OleDbType.VarChar, 2000, "Comment"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsScanReject", System.Data.OleDb.OleDbType.Boolean, 1, "IsScanReject"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveMonday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveMonday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveTuesday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveTuesday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveWednesday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveWednesday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveThursday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveThursday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveFriday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveFriday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveSaturday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveSaturday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsActiveSunday", System.Data.OleDb.OleDbType.Boolean, 1, "IsActiveSunday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PriceListID", System.Data.OleDb.OleDbType.Integer, 4, "PriceListID"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerSiteID", System.Data.OleDb.OleDbType.Integer, 4, "CustomerSiteID"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NoMoneyReceipts", System.Data.OleDb.OleDbType.Boolean, 1, "NoMoneyReceipts"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostMonday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostMonday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostTuesday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostTuesday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostWednesday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostWednesday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostThursday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostThursday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostFriday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostFriday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostSaturday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostSaturday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostSunday", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostSunday"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoPostEnabled", System.Data.OleDb.OleDbType.Boolean, 1, "AutoPostEnabled"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("TransactionalRestriction", System.Data.OleDb.OleDbType.Boolean, 1, "TransactionalRestriction"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PrimaryBankAccount", System.Data.OleDb.OleDbType.Integer, 4, "PrimaryBankAccount"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PrimarySavingsAccount", System.Data.OleDb.OleDbType.Integer, 4, "PrimarySavingsAccount"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsOverridable", System.Data.OleDb.OleDbType.Boolean, 1, "IsOverridable"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PostOnlyItemsWithin", System.Data.OleDb.OleDbType.Boolean, 1, "PostOnlyItemsWithin"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NoCommunication", System.Data.OleDb.OleDbType.Boolean, 1, "NoCommunication"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoBillingFundID", System.Data.OleDb.OleDbType.Integer, 4, "AutoBillingFundID"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoBillingFundAmount", System.Data.OleDb.OleDbType.Integer, 4, "AutoBillingFundAmount"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoBillingFundComment", System.Data.OleDb.OleDbType.VarChar, 100, "AutoBillingFundComment"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("AutoBillingFundFrequency", System.Data.OleDb.OleDbType.Integer, 4, "AutoBillingFundFrequency"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("NoWebOrders", System.Data.OleDb.OleDbType.Boolean, 1, "NoWebOrders"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_RestrictionID", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RestrictionID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoBillingFundAmount", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoBillingFundComment", System.Data.OleDb.OleDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundComment", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoBillingFundFrequency", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundFrequency", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoBillingFundID", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoBillingFundID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostEnabled", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostEnabled", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostFriday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostFriday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostMonday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostMonday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostSaturday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostSaturday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostSunday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostSunday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostThursday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostThursday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostTuesday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostTuesday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AutoPostWednesday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AutoPostWednesday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Comment", System.Data.OleDb.OleDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CustomerSiteID", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActive", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveFriday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveFriday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveMonday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveMonday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveSaturday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveSaturday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveSunday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveSunday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveThursday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveThursday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveTuesday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveTuesday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsActiveWednesday", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActiveWednesday", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsAutoAssign", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoAssign", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsAutoRemove", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsAutoRemove", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsManualAssign", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsManualAssign", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsOverridable", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOverridable", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsPretax", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPretax", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsScanReject", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsScanReject", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ManualAssignDays", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ManualAssignDays", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name", System.Data.OleDb.OleDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NoCommunication", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoCommunication", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NoMoneyReceipts", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoMoneyReceipts", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NoWebOrders", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NoWebOrders", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PeriodType", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PeriodType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PostOnlyItemsWithin", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PostOnlyItemsWithin", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PriceListID", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PriceListID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PrimaryBankAccount", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrimaryBankAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PrimarySavingsAccount", System.Data.OleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrimarySavingsAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_TransactionalRestriction", System.Data.OleDb.OleDbType.Boolean, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionalRestriction", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Select_RestrictionID", System.Data.OleDb.OleDbType.Integer, 4, "RestrictionID"))
        '
        'SqlSelectCommand57
        '
        Me.SqlSelectCommand57.CommandText = "SELECT DebitReleaseID, TransactionID, EntityID, CardNumber, IsLoaded, ACHTransID," & _
        " ErrorMessage, VoidACHTransID, CardHash, LoadTransactionGUID, ReleaseToContactID" & _
        " FROM DebitReleases"
        '
        'SqlInsertCommand57
        '
        Me.SqlInsertCommand57.CommandText = "INSERT INTO DebitReleases(TransactionID, EntityID, CardNumber, IsLoaded, ACHTrans" & _
        "ID, ErrorMessage, VoidACHTransID, CardHash, LoadTransactionGUID, ReleaseToContac" & _
        "tID) VALUES (@TransactionID, @EntityID, @CardNumber, @IsLoaded, @ACHTransID, @Er" & _
        "rorMessage, @VoidACHTransID, @CardHash, @LoadTransactionGUID, @ReleaseToContactI" & _
        "D); SELECT DebitReleaseID, TransactionID, EntityID, CardNumber, IsLoaded, ACHTra" & _
        "nsID, ErrorMessage, VoidACHTransID, CardHash, LoadTransactionGUID, ReleaseToCont" & _
        "actID FROM DebitReleases WHERE (DebitReleaseID = @@IDENTITY)"
        Me.SqlInsertCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        Me.SqlInsertCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CardNumber", System.Data.SqlDbType.VarChar, 1000, "CardNumber"))
        Me.SqlInsertCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsLoaded", System.Data.SqlDbType.Bit, 1, "IsLoaded"))
        Me.SqlInsertCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ACHTransID", System.Data.SqlDbType.Int, 4, "ACHTransID"))
        Me.SqlInsertCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ErrorMessage", System.Data.SqlDbType.VarChar, 1000, "ErrorMessage"))
        Me.SqlInsertCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VoidACHTransID", System.Data.SqlDbType.Int, 4, "VoidACHTransID"))
        Me.SqlInsertCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CardHash", System.Data.SqlDbType.VarChar, 100, "CardHash"))
        Me.SqlInsertCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LoadTransactionGUID", System.Data.SqlDbType.VarChar, 36, "LoadTransactionGUID"))
        Me.SqlInsertCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReleaseToContactID", System.Data.SqlDbType.Int, 4, "ReleaseToContactID"))
        '
        'SqlUpdateCommand57
        '
        Me.SqlUpdateCommand57.CommandText = "UPDATE DebitReleases SET TransactionID = @TransactionID, EntityID = @EntityID, Ca" & _
        "rdNumber = @CardNumber, IsLoaded = @IsLoaded, ACHTransID = @ACHTransID, ErrorMes" & _
        "sage = @ErrorMessage, VoidACHTransID = @VoidACHTransID, CardHash = @CardHash, Lo" & _
        "adTransactionGUID = @LoadTransactionGUID, ReleaseToContactID = @ReleaseToContact" & _
        "ID WHERE (DebitReleaseID = @Original_DebitReleaseID) AND (ACHTransID = @Origina" & _
        "l_ACHTransID) AND (CardHash = @Original_CardHash) AND (CardNumber = @Original_Ca" & _
        "rdNumber) AND (EntityID = @Original_EntityID) AND (ErrorMessage = @Original_Erro" & _
        "rMessage) AND (IsLoaded = @Original_IsLoaded) AND (LoadTransactionGUID = @Origin" & _
        "al_LoadTransactionGUID) AND (ReleaseToContactID = @Original_ReleaseToContactID) " & _
        "AND (TransactionID = @Original_TransactionID) AND (VoidACHTransID = @Original_Vo" & _
        "idACHTransID); SELECT DebitReleaseID, TransactionID, EntityID, CardNumber, IsLoa" & _
        "ded, ACHTransID, ErrorMessage, VoidACHTransID, CardHash, LoadTransactionGUID, Re" & _
        "leaseToContactID FROM DebitReleases WHERE (DebitReleaseID = @DebitReleaseID)"
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CardNumber", System.Data.SqlDbType.VarChar, 1000, "CardNumber"))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsLoaded", System.Data.SqlDbType.Bit, 1, "IsLoaded"))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ACHTransID", System.Data.SqlDbType.Int, 4, "ACHTransID"))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ErrorMessage", System.Data.SqlDbType.VarChar, 1000, "ErrorMessage"))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VoidACHTransID", System.Data.SqlDbType.Int, 4, "VoidACHTransID"))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CardHash", System.Data.SqlDbType.VarChar, 100, "CardHash"))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LoadTransactionGUID", System.Data.SqlDbType.VarChar, 36, "LoadTransactionGUID"))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReleaseToContactID", System.Data.SqlDbType.Int, 4, "ReleaseToContactID"))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DebitReleaseID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DebitReleaseID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ACHTransID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ACHTransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CardHash", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CardHash", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CardNumber", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CardNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ErrorMessage", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ErrorMessage", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsLoaded", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsLoaded", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LoadTransactionGUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LoadTransactionGUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReleaseToContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReleaseToContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VoidACHTransID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VoidACHTransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DebitReleaseID", System.Data.SqlDbType.Int, 4, "DebitReleaseID"))
        '
        'SqlDeleteCommand57
        '
        Me.SqlDeleteCommand57.CommandText = "DELETE FROM DebitReleases WHERE (DebitReleaseID = @Original_DebitReleaseID) AND (" & _
        "ACHTransID = @Original_ACHTransID) AND (CardHash = @Original_CardHash) AND (Card" & _
        "Number = @Original_CardNumber) AND (EntityID = @Original_EntityID) AND (ErrorMes" & _
        "sage = @Original_ErrorMessage) AND (IsLoaded = @Original_IsLoaded) AND (LoadTran" & _
        "sactionGUID = @Original_LoadTransactionGUID) AND (ReleaseToContactID = @Original_" & _
        "ReleaseToContactID) AND (TransactionID = @Original_TransactionID) AND (VoidACHTr" & _
        "ansID = @Original_VoidACHTransID)"
        Me.SqlDeleteCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DebitReleaseID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DebitReleaseID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ACHTransID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ACHTransID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CardHash", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CardHash", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CardNumber", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CardNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ErrorMessage", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ErrorMessage", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsLoaded", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsLoaded", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LoadTransactionGUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LoadTransactionGUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReleaseToContactID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReleaseToContactID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand57.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VoidACHTransID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VoidACHTransID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daDebitReleases
        '
        Me.daDebitReleases.DeleteCommand = Me.SqlDeleteCommand57
        Me.daDebitReleases.InsertCommand = Me.SqlInsertCommand57
        Me.daDebitReleases.SelectCommand = Me.SqlSelectCommand57
        Me.daDebitReleases.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "DebitReleases", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("DebitReleaseID", "DebitReleaseID"), New System.Data.Common.DataColumnMapping("TransactionID", "TransactionID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("CardNumber", "CardNumber"), New System.Data.Common.DataColumnMapping("IsLoaded", "IsLoaded"), New System.Data.Common.DataColumnMapping("ACHTransID", "ACHTransID"), New System.Data.Common.DataColumnMapping("ErrorMessage", "ErrorMessage"), New System.Data.Common.DataColumnMapping("VoidACHTransID", "VoidACHTransID"), New System.Data.Common.DataColumnMapping("CardHash", "CardHash"), New System.Data.Common.DataColumnMapping("LoadTransactionGUID", "LoadTransactionGUID"), New System.Data.Common.DataColumnMapping("ReleaseToContactID", "ReleaseToContactID")})})
        Me.daDebitReleases.UpdateCommand = Me.SqlUpdateCommand57
        '
        'SqlSelectCommand17
        '
        Me.SqlSelectCommand17.CommandText = "SELECT TransactionDetailID, TransactionID, Qty1, Qty2, Qty5, Qty10, Qty20, Qty50," & _
        " Qty100, TaxAmount, TaxClrAmount, IsIndigent, TaxCreditAmount, CaseNumber, IsCan" & _
        "celled, Condition1, Condition2, Condition3, CustomCondition, CourtDate, CourtCon" & _
        "tactID, AddItemNumber, BondStatus, WarrantNumber, CitationNumber, ArrestNumber, " & _
        "DisburseTransactionID, IgnoreBondRelease, Qty1Cent, Qty5Cent, Qty10Cent, Qty25Ce" & _
        "nt, Qty100Cent, DepositorName, DepositorAddress, CaseClosed, BondFeeAmount, Bond" & _
        "FeeCollected, CauseNumber, BusAddress, BusCity, BusState, BusZipCode, VendorID, " & _
        "Courtroom, BankingFee, StateID, SocialSecurityNumber, InstitutionName, IsExporte" & _
        "d, PayPeriodStartDate, PayPeriodEndDate, PayrollDaysPaid, HoldRemoveDate, Target" & _
        "BankAccountID, PayrollHoursPaid, PayrollOTHoursPaid, PayrollBonusPaid, BondPerce" & _
        "ntDeposit, BondOffenseDate, SignatureGuid, Qty50Cent, Printed, InitialCollectBal" & _
        "ance, DebtNumber, RedirectEntityId, AchFundingTransID, RefundedBondID, BondRefun" & _
        "dAmount, RemoteLoadTransID, SecondBankingFee, BookingID, SecondBondFeeAmount, Se" & _
        "condBondFeeCollected, RemittanceTransID, PaymentPlanID, ScheduledPaymentDate, Se" & _
        "ttlementPullFundingID, SettlementSendFundingID, IsConfirmed, ExportBatchDate, Is" & _
        "Collect, RemoteEntityID, PostingID, DepositorPhone, DepositorZip, GrossAmount, S" & _
        "ubType FROM TransactionDetails"
        '
        'SqlInsertCommand17
        '
        Me.SqlInsertCommand17.CommandText = "INSERT INTO TransactionDetails(TransactionID, Qty1, Qty2, Qty5, Qty10, Qty20, Qty" & _
        "50, Qty100, TaxAmount, TaxClrAmount, IsIndigent, TaxCreditAmount, CaseNumber, Is" & _
        "Cancelled, Condition1, Condition2, Condition3, CustomCondition, CourtDate, Court" & _
        "ContactID, AddItemNumber, BondStatus, WarrantNumber, CitationNumber, ArrestNumbe" & _
        "r, DisburseTransactionID, IgnoreBondRelease, Qty1Cent, Qty5Cent, Qty10Cent, Qty2" & _
        "5Cent, Qty100Cent, DepositorName, DepositorAddress, CaseClosed, BondFeeAmount, B" & _
        "ondFeeCollected, CauseNumber, BusAddress, BusCity, BusState, BusZipCode, VendorI" & _
        "D, Courtroom, BankingFee, StateID, SocialSecurityNumber, InstitutionName, IsExpo" & _
        "rted, PayPeriodStartDate, PayPeriodEndDate, PayrollDaysPaid, HoldRemoveDate, Tar" & _
        "getBankAccountID, PayrollHoursPaid, PayrollOTHoursPaid, PayrollBonusPaid, BondPe" & _
        "rcentDeposit, BondOffenseDate, SignatureGuid, Qty50Cent, Printed, InitialCollect" & _
        "Balance, DebtNumber, RedirectEntityId, AchFundingTransID, RefundedBondID, BondRe" & _
        "fundAmount, RemoteLoadTransID, SecondBankingFee, BookingID, SecondBondFeeAmount," & _
        " SecondBondFeeCollected, RemittanceTransID, PaymentPlanID, ScheduledPaymentDate," & _
        " SettlementPullFundingID, SettlementSendFundingID, IsConfirmed, ExportBatchDate," & _
        " IsCollect, RemoteEntityID, PostingID, DepositorPhone, DepositorZip, GrossAmount" & _
        ", SubType) VALUES (@TransactionID, @Qty1, @Qty2, @Qty5, @Qty10, @Qty20, @Qty50, " & _
        "@Qty100, @TaxAmount, @TaxClrAmount, @IsIndigent, @TaxCreditAmount, @CaseNumber, " & _
        "@IsCancelled, @Condition1, @Condition2, @Condition3, @CustomCondition, @CourtDat" & _
        "e, @CourtContactID, @AddItemNumber, @BondStatus, @WarrantNumber, @CitationNumber" & _
        ", @ArrestNumber, @DisburseTransactionID, @IgnoreBondRelease, @Qty1Cent, @Qty5Cen" & _
        "t, @Qty10Cent, @Qty25Cent, @Qty100Cent, @DepositorName, @DepositorAddress, @Case" & _
        "Closed, @BondFeeAmount, @BondFeeCollected, @CauseNumber, @BusAddress, @BusCity," & _
        " @BusState, @BusZipCode, @VendorID, @Courtroom, @BankingFee, @StateID, @SocialS" & _
        "ecurityNumber, @InstitutionName, @IsExported, @PayPeriodStartDate, @PayPeriodEn" & _
        "dDate, @PayrollDaysPaid, @HoldRemoveDate, @TargetBankAccountID, @PayrollHoursPai" & _
        "d, @PayrollOTHoursPaid, @PayrollBonusPaid, @BondPercentDeposit, @BondOffenseDate" & _
        ", @SignatureGuid, @Qty50Cent, @Printed, @InitialCollectBalance, @DebtNumber, @Re" & _
        "directEntityId, @AchFundingTransID, @RefundedBondID, @BondRefundAmount, @RemoteL" & _
        "oadTransID, @SecondBankingFee, @BookingID, @SecondBondFeeAmount, @SecondBondFeeC" & _
        "ollected, @RemittanceTransID, @PaymentPlanID, @ScheduledPaymentDate, @Settlement" & _
        "PullFundingID, @SettlementSendFundingID, @IsConfirmed, @ExportBatchDate, @IsColl" & _
        "ect, @RemoteEntityID, @PostingID, @DepositorPhone, @DepositorZip, @GrossAmount, " & _
        "@SubType); SELECT TransactionDetailID, TransactionID, Qty1, Qty2, Qty5, Qty10, Q" & _
        "ty20, Qty50, Qty100, TaxAmount, TaxClrAmount, IsIndigent, TaxCreditAmount, CaseN" & _
        "umber, IsCancelled, Condition1, Condition2, Condition3, CustomCondition, CourtDa" & _
        "te, CourtContactID, AddItemNumber, BondStatus, WarrantNumber, CitationNumber, Ar" & _
        "restNumber, DisburseTransactionID, IgnoreBondRelease, Qty1Cent, Qty5Cent, Qty10C" & _
        "ent, Qty25Cent, Qty100Cent, DepositorName, DepositorAddress, CaseClosed, BondFee" & _
        "Amount, BondFeeCollected, CauseNumber, BusAddress, BusCity, BusState, BusZipCode" & _
        ", VendorID, Courtroom, BankingFee, StateID, SocialSecurityNumber, InstitutionNam" & _
        "e, IsExported, PayPeriodStartDate, PayPeriodEndDate, PayrollDaysPaid, HoldRemove" & _
        "Date, TargetBankAccountID, PayrollHoursPaid, PayrollOTHoursPaid, PayrollBonusPai" & _
        "d, BondPercentDeposit, BondOffenseDate, SignatureGuid, Qty50Cent, Printed, Initi" & _
        "alCollectBalance, DebtNumber, RedirectEntityId, AchFundingTransID, RefundedBondI" & _
        "D, BondRefundAmount, RemoteLoadTransID, SecondBankingFee, BookingID, SecondBondF" & _
        "eeAmount, SecondBondFeeCollected, RemittanceTransID, PaymentPlanID, ScheduledPay" & _
        "mentDate, SettlementPullFundingID, SettlementSendFundingID, IsConfirmed, ExportB" & _
        "atchDate, IsCollect, RemoteEntityID, PostingID, DepositorPhone, DepositorZip, Gr" & _
        "ossAmount, SubType FROM TransactionDetails WHERE (TransactionDetailID = @@IDENTI" & _
        "TY)"
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty1", System.Data.SqlDbType.Int, 4, "Qty1"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty2", System.Data.SqlDbType.Int, 4, "Qty2"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty5", System.Data.SqlDbType.Int, 4, "Qty5"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty10", System.Data.SqlDbType.Int, 4, "Qty10"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty20", System.Data.SqlDbType.Int, 4, "Qty20"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty50", System.Data.SqlDbType.Int, 4, "Qty50"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty100", System.Data.SqlDbType.Int, 4, "Qty100"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount", System.Data.SqlDbType.Int, 4, "TaxAmount"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxClrAmount", System.Data.SqlDbType.Int, 4, "TaxClrAmount"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsIndigent", System.Data.SqlDbType.Bit, 1, "IsIndigent"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxCreditAmount", System.Data.SqlDbType.Int, 4, "TaxCreditAmount"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CaseNumber", System.Data.SqlDbType.VarChar, 63, "CaseNumber"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsCancelled", System.Data.SqlDbType.Bit, 1, "IsCancelled"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Condition1", System.Data.SqlDbType.Bit, 1, "Condition1"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Condition2", System.Data.SqlDbType.Bit, 1, "Condition2"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Condition3", System.Data.SqlDbType.Bit, 1, "Condition3"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomCondition", System.Data.SqlDbType.VarChar, 255, "CustomCondition"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CourtDate", System.Data.SqlDbType.DateTime, 8, "CourtDate"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CourtContactID", System.Data.SqlDbType.Int, 4, "CourtContactID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AddItemNumber", System.Data.SqlDbType.VarChar, 50, "AddItemNumber"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondStatus", System.Data.SqlDbType.Int, 4, "BondStatus"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WarrantNumber", System.Data.SqlDbType.VarChar, 63, "WarrantNumber"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CitationNumber", System.Data.SqlDbType.VarChar, 63, "CitationNumber"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ArrestNumber", System.Data.SqlDbType.VarChar, 63, "ArrestNumber"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DisburseTransactionID", System.Data.SqlDbType.Int, 4, "DisburseTransactionID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IgnoreBondRelease", System.Data.SqlDbType.Bit, 1, "IgnoreBondRelease"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty1Cent", System.Data.SqlDbType.SmallInt, 2, "Qty1Cent"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty5Cent", System.Data.SqlDbType.SmallInt, 2, "Qty5Cent"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty10Cent", System.Data.SqlDbType.SmallInt, 2, "Qty10Cent"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty25Cent", System.Data.SqlDbType.SmallInt, 2, "Qty25Cent"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty100Cent", System.Data.SqlDbType.SmallInt, 2, "Qty100Cent"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorName", System.Data.SqlDbType.VarChar, 35, "DepositorName"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorAddress", System.Data.SqlDbType.VarChar, 75, "DepositorAddress"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CaseClosed", System.Data.SqlDbType.Bit, 1, "CaseClosed"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondFeeAmount", System.Data.SqlDbType.Int, 4, "BondFeeAmount"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondFeeCollected", System.Data.SqlDbType.Int, 4, "BondFeeCollected"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CauseNumber", System.Data.SqlDbType.VarChar, 63, "CauseNumber"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusAddress", System.Data.SqlDbType.VarChar, 50, "BusAddress"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusCity", System.Data.SqlDbType.VarChar, 50, "BusCity"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusState", System.Data.SqlDbType.VarChar, 20, "BusState"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BusZipCode", System.Data.SqlDbType.VarChar, 15, "BusZipCode"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VendorID", System.Data.SqlDbType.VarChar, 10, "VendorID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Courtroom", System.Data.SqlDbType.VarChar, 50, "Courtroom"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankingFee", System.Data.SqlDbType.Int, 4, "BankingFee"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StateID", System.Data.SqlDbType.VarChar, 50, "StateID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SocialSecurityNumber", System.Data.SqlDbType.VarChar, 50, "SocialSecurityNumber"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InstitutionName", System.Data.SqlDbType.VarChar, 50, "InstitutionName"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsExported", System.Data.SqlDbType.Bit, 1, "IsExported"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayPeriodStartDate", System.Data.SqlDbType.DateTime, 8, "PayPeriodStartDate"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayPeriodEndDate", System.Data.SqlDbType.DateTime, 8, "PayPeriodEndDate"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollDaysPaid", System.Data.SqlDbType.Int, 4, "PayrollDaysPaid"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HoldRemoveDate", System.Data.SqlDbType.DateTime, 8, "HoldRemoveDate"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TargetBankAccountID", System.Data.SqlDbType.Int, 4, "TargetBankAccountID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollHoursPaid", System.Data.SqlDbType.Int, 4, "PayrollHoursPaid"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollOTHoursPaid", System.Data.SqlDbType.Int, 4, "PayrollOTHoursPaid"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PayrollBonusPaid", System.Data.SqlDbType.Int, 4, "PayrollBonusPaid"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondPercentDeposit", System.Data.SqlDbType.Bit, 1, "BondPercentDeposit"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondOffenseDate", System.Data.SqlDbType.DateTime, 8, "BondOffenseDate"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SignatureGuid", System.Data.SqlDbType.VarChar, 36, "SignatureGuid"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty50Cent", System.Data.SqlDbType.Int, 4, "Qty50Cent"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Printed", System.Data.SqlDbType.Bit, 1, "Printed"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InitialCollectBalance", System.Data.SqlDbType.Int, 4, "InitialCollectBalance"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DebtNumber", System.Data.SqlDbType.VarChar, 100, "DebtNumber"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RedirectEntityId", System.Data.SqlDbType.Int, 4, "RedirectEntityId"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AchFundingTransID", System.Data.SqlDbType.Int, 4, "AchFundingTransID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RefundedBondID", System.Data.SqlDbType.Int, 4, "RefundedBondID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BondRefundAmount", System.Data.SqlDbType.Int, 4, "BondRefundAmount"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemoteLoadTransID", System.Data.SqlDbType.VarChar, 50, "RemoteLoadTransID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecondBankingFee", System.Data.SqlDbType.Int, 4, "SecondBankingFee"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BookingID", System.Data.SqlDbType.VarChar, 20, "BookingID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecondBondFeeAmount", System.Data.SqlDbType.Int, 4, "SecondBondFeeAmount"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SecondBondFeeCollected", System.Data.SqlDbType.Int, 4, "SecondBondFeeCollected"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemittanceTransID", System.Data.SqlDbType.Int, 4, "RemittanceTransID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PaymentPlanID", System.Data.SqlDbType.Int, 4, "PaymentPlanID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ScheduledPaymentDate", System.Data.SqlDbType.DateTime, 8, "ScheduledPaymentDate"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SettlementPullFundingID", System.Data.SqlDbType.Int, 4, "SettlementPullFundingID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SettlementSendFundingID", System.Data.SqlDbType.Int, 4, "SettlementSendFundingID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsConfirmed", System.Data.SqlDbType.Bit, 1, "IsConfirmed"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExportBatchDate", System.Data.SqlDbType.DateTime, 8, "ExportBatchDate"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsCollect", System.Data.SqlDbType.Bit, 1, "IsCollect"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemoteEntityID", System.Data.SqlDbType.Int, 4, "RemoteEntityID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PostingID", System.Data.SqlDbType.Int, 4, "PostingID"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorPhone", System.Data.SqlDbType.VarChar, 25, "DepositorPhone"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DepositorZip", System.Data.SqlDbType.VarChar, 15, "DepositorZip"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GrossAmount", System.Data.SqlDbType.Int, 4, "GrossAmount"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SubType", System.Data.SqlDbType.TinyInt, 1, "SubType"))
    End Sub

#End Region

End Class
