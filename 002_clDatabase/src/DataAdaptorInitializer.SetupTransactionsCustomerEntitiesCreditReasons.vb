Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart16()

        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MoneyCountID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MoneyCountID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OrigTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrigTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ParentTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ParentTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PaymentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrimaryEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrimaryEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReconcileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReconcileID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReissueNumber", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReissueNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SecEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SecEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StationID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StationID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Tag", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Tag", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TagDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TagDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TagUser", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TagUser", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ThirdEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ThirdEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WriteAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WriteAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.daTransactions.DeleteCommand = Me.SqlDeleteCommand12
        Me.daTransactions.InsertCommand = Me.SqlInsertCommand12
        Me.daTransactions.SelectCommand = Me.SqlSelectCommand12
        Me.daTransactions.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Transactions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("TransactionID", "TransactionID"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("StationID", "StationID"), New System.Data.Common.DataColumnMapping("GUIDReference", "GUIDReference"), New System.Data.Common.DataColumnMapping("ParentTransactionID", "ParentTransactionID"), New System.Data.Common.DataColumnMapping("OrigTransactionID", "OrigTransactionID"), New System.Data.Common.DataColumnMapping("ReissueNumber", "ReissueNumber"), New System.Data.Common.DataColumnMapping("CashDrawerID", "CashDrawerID"), New System.Data.Common.DataColumnMapping("TransactionType", "TransactionType"), New System.Data.Common.DataColumnMapping("WriteAmount", "WriteAmount"), New System.Data.Common.DataColumnMapping("ClrAmount", "ClrAmount"), New System.Data.Common.DataColumnMapping("DateWritten", "DateWritten"), New System.Data.Common.DataColumnMapping("DateCleared", "DateCleared"), New System.Data.Common.DataColumnMapping("IsCleared", "IsCleared"), New System.Data.Common.DataColumnMapping("IsVoided", "IsVoided"), New System.Data.Common.DataColumnMapping("DateVoided", "DateVoided"), New System.Data.Common.DataColumnMapping("CommentOrig", "CommentOrig"), New System.Data.Common.DataColumnMapping("AddNumber", "AddNumber"), New System.Data.Common.DataColumnMapping("AddType", "AddType"), New System.Data.Common.DataColumnMapping("DatePosted", "DatePosted"), New System.Data.Common.DataColumnMapping("CheckPayableTo", "CheckPayableTo"), New System.Data.Common.DataColumnMapping("CheckNumber", "CheckNumber"), New System.Data.Common.DataColumnMapping("BankAccountID", "BankAccountID"), New System.Data.Common.DataColumnMapping("MoneyCountID", "MoneyCountID"), New System.Data.Common.DataColumnMapping("IsReclaimed", "IsReclaimed"), New System.Data.Common.DataColumnMapping("DateReclaimed", "DateReclaimed"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("DaysActive", "DaysActive"), New System.Data.Common.DataColumnMapping("PrimaryEntityID", "PrimaryEntityID"), New System.Data.Common.DataColumnMapping("SecEntityID", "SecEntityID"), New System.Data.Common.DataColumnMapping("CollectPriority", "CollectPriority"), New System.Data.Common.DataColumnMapping("CollectPercent", "CollectPercent"), New System.Data.Common.DataColumnMapping("InvoiceID", "InvoiceID"), New System.Data.Common.DataColumnMapping("DepositID", "DepositID"), New System.Data.Common.DataColumnMapping("ReconcileID", "ReconcileID"), New System.Data.Common.DataColumnMapping("IsPosted", "IsPosted"), New System.Data.Common.DataColumnMapping("DBAccountID", "DBAccountID"), New System.Data.Common.DataColumnMapping("CRAccountID", "CRAccountID"), New System.Data.Common.DataColumnMapping("AutoTransactionID", "AutoTransactionID"), New System.Data.Common.DataColumnMapping("CreditOrigTransID", "CreditOrigTransID"), New System.Data.Common.DataColumnMapping("ProductID", "ProductID"), New System.Data.Common.DataColumnMapping("Qty", "Qty"), New System.Data.Common.DataColumnMapping("ThirdEntityID", "ThirdEntityID"), New System.Data.Common.DataColumnMapping("PaymentID", "PaymentID"), New System.Data.Common.DataColumnMapping("TagUser", "TagUser"), New System.Data.Common.DataColumnMapping("TagDate", "TagDate"), New System.Data.Common.DataColumnMapping("Tag", "Tag"), New System.Data.Common.DataColumnMapping("InventoryDetailID", "InventoryDetailID"), New System.Data.Common.DataColumnMapping("InventoryID", "InventoryID"), New System.Data.Common.DataColumnMapping("JobAssignmentID", "JobAssignmentID"), New System.Data.Common.DataColumnMapping("IsBankCleared", "IsBankCleared"), New System.Data.Common.DataColumnMapping("CollectionAmountThreshold", "CollectionAmountThreshold")})})
        Me.daTransactions.UpdateCommand = Me.SqlUpdateCommand12
        '
        'SqlSelectCommand29
        '
        Me.SqlSelectCommand29.CommandText = "SELECT CustomerEntityID, CustomerSiteID, TransactionID, SSN, SSNString, BookingI" &
            "D, BookingIDString, FirstName, MiddleName, LastName, SurName, Location1, Locatio" &
            "n2, Location3, Location4, BalanceAfter, SoundexLastName, SSNPrefix, ForeignTaxA" &
            "mount, ForeignReceiptNumber, UserID, IsVerified, BoxCode, PickerID, DatePicked," &
            " DateVerified, StartOverUserID, PostingID FROM CustomerEntities"
        '
        'SqlInsertCommand29
        '
        Me.SqlInsertCommand29.CommandText = "INSERT INTO CustomerEntities(CustomerSiteID, TransactionID, SSN, SSNString, Book" &
            "ingID, BookingIDString, FirstName, MiddleName, LastName, SurName, Location1, Loc" &
            "ation2, Location3, Location4, BalanceAfter, SoundexLastName, SSNPrefix, ForeignT" &
            "axAmount, ForeignReceiptNumber, UserID, IsVerified, BoxCode, PickerID, DatePicke" &
            "d, DateVerified, StartOverUserID, PostingID) VALUES (@CustomerSiteID, @Transacti" &
            "onID, @SSN, @SSNString, @BookingID, @BookingIDString, @FirstName, @MiddleName, @" &
            "LastName, @SurName, @Location1, @Location2, @Location3, @Location4, @BalanceAfte" &
            "r, @SoundexLastName, @SSNPrefix, @ForeignTaxAmount, @ForeignReceiptNumber, @User" &
            "ID, @IsVerified, @BoxCode, @PickerID, @DatePicked, @DateVerified, @StartOverUser" &
            "ID, @PostingID); SELECT CustomerEntityID, CustomerSiteID, TransactionID, SSN, SS" &
            "NString, BookingID, BookingIDString, FirstName, MiddleName, LastName, SurName, L" &
            "ocation1, Location2, Location3, Location4, BalanceAfter, SoundexLastName, SSNPr" &
            "efix, ForeignTaxAmount, ForeignReceiptNumber, UserID, IsVerified, BoxCode, Picke" &
            "rID, DatePicked, DateVerified, StartOverUserID, PostingID FROM CustomerEntities " &
            "WHERE (CustomerEntityID = @@IDENTITY)"
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerSiteID", System.Data.SqlDbType.Int, 4, "CustomerSiteID"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSN", System.Data.SqlDbType.BigInt, 8, "SSN"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSNString", System.Data.SqlDbType.VarChar, 20, "SSNString"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BookingID", System.Data.SqlDbType.BigInt, 8, "BookingID"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BookingIDString", System.Data.SqlDbType.VarChar, 20, "BookingIDString"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FirstName", System.Data.SqlDbType.VarChar, 50, "FirstName"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MiddleName", System.Data.SqlDbType.VarChar, 50, "MiddleName"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastName", System.Data.SqlDbType.VarChar, 50, "LastName"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SurName", System.Data.SqlDbType.VarChar, 50, "SurName"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location1", System.Data.SqlDbType.VarChar, 100, "Location1"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location2", System.Data.SqlDbType.VarChar, 100, "Location2"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location3", System.Data.SqlDbType.VarChar, 100, "Location3"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location4", System.Data.SqlDbType.VarChar, 100, "Location4"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BalanceAfter", System.Data.SqlDbType.Int, 4, "BalanceAfter"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SoundexLastName", System.Data.SqlDbType.VarChar, 10, "SoundexLastName"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSNPrefix", System.Data.SqlDbType.VarChar, 20, "SSNPrefix"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ForeignTaxAmount", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "ForeignTaxAmount", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ForeignReceiptNumber", System.Data.SqlDbType.VarChar, 15, "ForeignReceiptNumber"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsVerified", System.Data.SqlDbType.Bit, 1, "IsVerified"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BoxCode", System.Data.SqlDbType.VarChar, 50, "BoxCode"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PickerID", System.Data.SqlDbType.Int, 4, "PickerID"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePicked", System.Data.SqlDbType.DateTime, 8, "DatePicked"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateVerified", System.Data.SqlDbType.DateTime, 8, "DateVerified"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StartOverUserID", System.Data.SqlDbType.VarChar, 20, "StartOverUserID"))
        Me.SqlInsertCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PostingID", System.Data.SqlDbType.Int, 4, "PostingID"))
        '
        'SqlUpdateCommand29
        '
        Me.SqlUpdateCommand29.CommandText = "UPDATE CustomerEntities SET CustomerSiteID = @CustomerSiteID, TransactionID = @T" &
            "ransactionID, SSN = @SSN, SSNString = @SSNString, BookingID = @BookingID, Bookin" &
            "gIDString = @BookingIDString, FirstName = @FirstName, MiddleName = @MiddleName, " &
            "LastName = @LastName, SurName = @SurName, Location1 = @Location1, Location2 = @L" &
            "ocation2, Location3 = @Location3, Location4 = @Location4, BalanceAfter = @Balanc" &
            "eAfter, SoundexLastName = @SoundexLastName, SSNPrefix = @SSNPrefix, ForeignTaxAm" &
            "ount = @ForeignTaxAmount, ForeignReceiptNumber = @ForeignReceiptNumber, UserID =" &
            " @UserID, IsVerified = @IsVerified, BoxCode = @BoxCode, PickerID = @PickerID, Da" &
            "tePicked = @DatePicked, DateVerified = @DateVerified, StartOverUserID = @StartOv" &
            "erUserID, PostingID = @PostingID WHERE (CustomerEntityID = @Original_CustomerEnt" &
            "ityID) AND (BalanceAfter = @Original_BalanceAfter) AND (BookingID = @Original_Bo" &
            "okingID) AND (BookingIDString = @Original_BookingIDString) AND (BoxCode = @Origi" &
            "nal_BoxCode) AND (CustomerSiteID = @Original_CustomerSiteID) AND (DatePicked = @" &
            "Original_DatePicked) AND (DateVerified = @Original_DateVerified) AND (FirstName " &
            "= @Original_FirstName) AND (ForeignReceiptNumber = @Original_ForeignReceiptNumbe" &
            "r) AND (ForeignTaxAmount = @Original_ForeignTaxAmount) AND (IsVerified = @Origin" &
            "al_IsVerified) AND (LastName = @Original_LastName) AND (Location1 = @Original_Lo" &
            "cation1) AND (Location2 = @Original_Location2) AND (Location3 = @Original_Locati" &
            "on3) AND (Location4 = @Original_Location4) AND (MiddleName = @Original_MiddleName" &
            ") AND (PickerID = @Original_PickerID) AND (PostingID = @Original_PostingID) AND " &
            "(SSN = @Original_SSN) AND (SSNPrefix = @Original_SSNPrefix) AND (SSNString = @Or" &
            "iginal_SSNString) AND (SoundexLastName = @Original_SoundexLastName) AND (StartOv" &
            "erUserID = @Original_StartOverUserID) AND (SurName = @Original_SurName) AND (Tran" &
            "sactionID = @Original_TransactionID) AND (UserID = @Original_UserID); SELECT Cust" &
            "omerEntityID, CustomerSiteID, TransactionID, SSN, SSNString, BookingID, BookingID" &
            "String, FirstName, MiddleName, LastName, SurName, Location1, Location2, Location" &
            "3, Location4, BalanceAfter, SoundexLastName, SSNPrefix, ForeignTaxAmount, Foreign" &
            "ReceiptNumber, UserID, IsVerified, BoxCode, PickerID, DatePicked, DateVerified, S" &
            "tartOverUserID, PostingID FROM CustomerEntities WHERE (CustomerEntityID = @Custom" &
            "erEntityID)"
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerSiteID", System.Data.SqlDbType.Int, 4, "CustomerSiteID"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionID", System.Data.SqlDbType.Int, 4, "TransactionID"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSN", System.Data.SqlDbType.BigInt, 8, "SSN"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSNString", System.Data.SqlDbType.VarChar, 20, "SSNString"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BookingID", System.Data.SqlDbType.BigInt, 8, "BookingID"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BookingIDString", System.Data.SqlDbType.VarChar, 20, "BookingIDString"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FirstName", System.Data.SqlDbType.VarChar, 50, "FirstName"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MiddleName", System.Data.SqlDbType.VarChar, 50, "MiddleName"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastName", System.Data.SqlDbType.VarChar, 50, "LastName"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SurName", System.Data.SqlDbType.VarChar, 50, "SurName"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location1", System.Data.SqlDbType.VarChar, 100, "Location1"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location2", System.Data.SqlDbType.VarChar, 100, "Location2"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location3", System.Data.SqlDbType.VarChar, 100, "Location3"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Location4", System.Data.SqlDbType.VarChar, 100, "Location4"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BalanceAfter", System.Data.SqlDbType.Int, 4, "BalanceAfter"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SoundexLastName", System.Data.SqlDbType.VarChar, 10, "SoundexLastName"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SSNPrefix", System.Data.SqlDbType.VarChar, 20, "SSNPrefix"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ForeignTaxAmount", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "ForeignTaxAmount", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ForeignReceiptNumber", System.Data.SqlDbType.VarChar, 15, "ForeignReceiptNumber"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsVerified", System.Data.SqlDbType.Bit, 1, "IsVerified"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BoxCode", System.Data.SqlDbType.VarChar, 50, "BoxCode"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PickerID", System.Data.SqlDbType.Int, 4, "PickerID"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePicked", System.Data.SqlDbType.DateTime, 8, "DatePicked"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateVerified", System.Data.SqlDbType.DateTime, 8, "DateVerified"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StartOverUserID", System.Data.SqlDbType.VarChar, 20, "StartOverUserID"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PostingID", System.Data.SqlDbType.Int, 4, "PostingID"))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalanceAfter", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalanceAfter", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BookingID", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BookingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BookingIDString", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BookingIDString", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BoxCode", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BoxCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePicked", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePicked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateVerified", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateVerified", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FirstName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ForeignReceiptNumber", System.Data.SqlDbType.VarChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ForeignReceiptNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ForeignTaxAmount", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "ForeignTaxAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsVerified", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsVerified", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location1", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location2", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location3", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location4", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MiddleName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MiddleName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PickerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PickerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PostingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PostingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SSN", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SSN", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SSNPrefix", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SSNPrefix", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SSNString", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SSNString", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SoundexLastName", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SoundexLastName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StartOverUserID", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartOverUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SurName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SurName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerEntityID", System.Data.SqlDbType.Int, 4, "CustomerEntityID"))
        '
        'SqlDeleteCommand29
        '
        Me.SqlDeleteCommand29.CommandText = "DELETE FROM CustomerEntities WHERE (CustomerEntityID = @Original_CustomerEntityI" &
            "D) AND (BalanceAfter = @Original_BalanceAfter) AND (BookingID = @Original_Bookin" &
            "gID) AND (BookingIDString = @Original_BookingIDString) AND (BoxCode = @Original_" &
            "BoxCode) AND (CustomerSiteID = @Original_CustomerSiteID) AND (DatePicked = @Orig" &
            "inal_DatePicked) AND (DateVerified = @Original_DateVerified) AND (FirstName = @O" &
            "riginal_FirstName) AND (ForeignReceiptNumber = @Original_ForeignReceiptNumber) A" &
            "ND (ForeignTaxAmount = @Original_ForeignTaxAmount) AND (IsVerified = @Original_I" &
            "sVerified) AND (LastName = @Original_LastName) AND (Location1 = @Original_Locati" &
            "on1) AND (Location2 = @Original_Location2) AND (Location3 = @Original_Location3)" &
            " AND (Location4 = @Original_Location4) AND (MiddleName = @Original_MiddleName) A" &
            "ND (PickerID = @Original_PickerID) AND (PostingID = @Original_PostingID) AND (SS" &
            "N = @Original_SSN) AND (SSNPrefix = @Original_SSNPrefix) AND (SSNString = @Origi" &
            "nal_SSNString) AND (SoundexLastName = @Original_SoundexLastName) AND (StartOverU" &
            "serID = @Original_StartOverUserID) AND (SurName = @Original_SurName) AND (Transac" &
            "tionID = @Original_TransactionID) AND (UserID = @Original_UserID)"
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalanceAfter", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalanceAfter", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BookingID", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BookingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BookingIDString", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BookingIDString", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BoxCode", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BoxCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePicked", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePicked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateVerified", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateVerified", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FirstName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FirstName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ForeignReceiptNumber", System.Data.SqlDbType.VarChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ForeignReceiptNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ForeignTaxAmount", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "ForeignTaxAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsVerified", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsVerified", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location1", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location2", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location3", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Location4", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Location4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MiddleName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MiddleName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PickerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PickerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PostingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PostingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SSN", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SSN", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SSNPrefix", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SSNPrefix", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SSNString", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SSNString", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SoundexLastName", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SoundexLastName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StartOverUserID", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartOverUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SurName", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SurName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.daCustomerEntities.DeleteCommand = Me.SqlDeleteCommand29
        Me.daCustomerEntities.InsertCommand = Me.SqlInsertCommand29
        Me.daCustomerEntities.SelectCommand = Me.SqlSelectCommand29
        Me.daCustomerEntities.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CustomerEntities", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CustomerEntityID", "CustomerEntityID"), New System.Data.Common.DataColumnMapping("CustomerSiteID", "CustomerSiteID"), New System.Data.Common.DataColumnMapping("TransactionID", "TransactionID"), New System.Data.Common.DataColumnMapping("SSN", "SSN"), New System.Data.Common.DataColumnMapping("SSNString", "SSNString"), New System.Data.Common.DataColumnMapping("BookingID", "BookingID"), New System.Data.Common.DataColumnMapping("BookingIDString", "BookingIDString"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("MiddleName", "MiddleName"), New System.Data.Common.DataColumnMapping("LastName", "LastName"), New System.Data.Common.DataColumnMapping("SurName", "SurName"), New System.Data.Common.DataColumnMapping("Location1", "Location1"), New System.Data.Common.DataColumnMapping("Location2", "Location2"), New System.Data.Common.DataColumnMapping("Location3", "Location3"), New System.Data.Common.DataColumnMapping("Location4", "Location4"), New System.Data.Common.DataColumnMapping("BalanceAfter", "BalanceAfter"), New System.Data.Common.DataColumnMapping("SoundexLastName", "SoundexLastName"), New System.Data.Common.DataColumnMapping("SSNPrefix", "SSNPrefix"), New System.Data.Common.DataColumnMapping("ForeignTaxAmount", "ForeignTaxAmount"), New System.Data.Common.DataColumnMapping("ForeignReceiptNumber", "ForeignReceiptNumber"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("IsVerified", "IsVerified"), New System.Data.Common.DataColumnMapping("BoxCode", "BoxCode"), New System.Data.Common.DataColumnMapping("PickerID", "PickerID"), New System.Data.Common.DataColumnMapping("DatePicked", "DatePicked"), New System.Data.Common.DataColumnMapping("DateVerified", "DateVerified"), New System.Data.Common.DataColumnMapping("StartOverUserID", "StartOverUserID"), New System.Data.Common.DataColumnMapping("PostingID", "PostingID")})})
        Me.daCustomerEntities.UpdateCommand = Me.SqlUpdateCommand29
        '
        'SqlSelectCommand70
        '
        Me.SqlSelectCommand70.CommandText = "SELECT CreditReasonID, GUIDRef, CreditReasonType, IsActive, CodeNumber, CodeDesc" &
            "ription, IsCreditInventory, CreditType, UserIDUpdate, DatePosted, IsUpdated FROM" &
            " CreditReasons"
        '
        'SqlInsertCommand70
        '
        Me.SqlInsertCommand70.CommandText = "INSERT INTO CreditReasons(GUIDRef, CreditReasonType, IsActive, CodeNumber, CodeD" &
            "escription, IsCreditInventory, CreditType, UserIDUpdate, DatePosted, IsUpdated) " &
            "VALUES (@GUIDRef, @CreditReasonType, @IsActive, @CodeNumber, @CodeDescription, " &
            "@IsCreditInventory, @CreditType, @UserIDUpdate, @DatePosted, @IsUpdated); SELECT" &
            " CreditReasonID, GUIDRef, CreditReasonType, IsActive, CodeNumber, CodeDescriptio" &
            "n, IsCreditInventory, CreditType, UserIDUpdate, DatePosted, IsUpdated FROM Credit" &
            "Reasons WHERE (CreditReasonID = @@IDENTITY)"
        Me.SqlInsertCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRef", System.Data.SqlDbType.UniqueIdentifier, 16, "GUIDRef"))
        Me.SqlInsertCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditReasonType", System.Data.SqlDbType.Int, 4, "CreditReasonType"))
        Me.SqlInsertCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CodeNumber", System.Data.SqlDbType.Int, 4, "CodeNumber"))
        Me.SqlInsertCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CodeDescription", System.Data.SqlDbType.VarChar, 255, "CodeDescription"))
        Me.SqlInsertCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsCreditInventory", System.Data.SqlDbType.Bit, 1, "IsCreditInventory"))
        Me.SqlInsertCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditType", System.Data.SqlDbType.Int, 4, "CreditType"))
        Me.SqlInsertCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDUpdate", System.Data.SqlDbType.Int, 4, "UserIDUpdate"))
        Me.SqlInsertCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        Me.SqlInsertCommand70.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsUpdated", System.Data.SqlDbType.Bit, 1, "IsUpdated"))
        '
        'SqlUpdateCommand69
        '
        Me.SqlUpdateCommand69.CommandText = "UPDATE CreditReasons SET GUIDRef = @GUIDRef, CreditReasonType = @CreditReasonType" &
            ", IsActive = @IsActive, CodeNumber = @CodeNumber, CodeDescription = @CodeDescrip" &
            "tion, IsCreditInventory = @IsCreditInventory, CreditType = @CreditType, UserIDUp" &
            "date = @UserIDUpdate, DatePosted = @DatePosted, IsUpdated = @IsUpdated WHERE (Cr" &
            "editReasonID = @Original_CreditReasonID) AND (CodeDescription = @Original_CodeDe" &
            "scription) AND (CodeNumber = @Original_CodeNumber) AND (CreditReasonType = @Orig" &
            "inal_CreditReasonType) AND (CreditType = @Original_CreditType) AND (DatePosted =" &
            " @Original_DatePosted) AND (GUIDRef = @Original_GUIDRef) AND (IsActive = @Origina" &
            "l_IsActive) AND (IsCreditInventory = @Original_IsCreditInventory) AND (IsUpdated " &
            "= @Original_IsUpdated) AND (UserIDUpdate = @Original_UserIDUpdate); SELECT Credit" &
            "ReasonID, GUIDRef, CreditReasonType, IsActive, CodeNumber, CodeDescription, IsCre" &
            "ditInventory, CreditType, UserIDUpdate, DatePosted, IsUpdated FROM CreditReasons " &
            "WHERE (CreditReasonID = @CreditReasonID)"
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRef", System.Data.SqlDbType.UniqueIdentifier, 16, "GUIDRef"))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditReasonType", System.Data.SqlDbType.Int, 4, "CreditReasonType"))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CodeNumber", System.Data.SqlDbType.Int, 4, "CodeNumber"))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CodeDescription", System.Data.SqlDbType.VarChar, 255, "CodeDescription"))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsCreditInventory", System.Data.SqlDbType.Bit, 1, "IsCreditInventory"))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditType", System.Data.SqlDbType.Int, 4, "CreditType"))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserIDUpdate", System.Data.SqlDbType.Int, 4, "UserIDUpdate"))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsUpdated", System.Data.SqlDbType.Bit, 1, "IsUpdated"))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditReasonID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditReasonID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CodeDescription", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CodeDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CodeNumber", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CodeNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditReasonType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditReasonType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDRef", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDRef", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsCreditInventory", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsCreditInventory", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsUpdated", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDUpdate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDUpdate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditReasonID", System.Data.SqlDbType.Int, 4, "CreditReasonID"))
        '
        'SqlDeleteCommand69
        '
        Me.SqlDeleteCommand69.CommandText = "DELETE FROM CreditReasons WHERE (CreditReasonID = @Original_CreditReasonID) AND " &
            "(CodeDescription = @Original_CodeDescription) AND (CodeNumber = @Original_CodeNum" &
            "ber) AND (CreditReasonType = @Original_CreditReasonType) AND (CreditType = @Orig" &
            "inal_CreditType) AND (DatePosted = @Original_DatePosted) AND (GUIDRef = @Original" &
            "_GUIDRef) AND (IsActive = @Original_IsActive) AND (IsCreditInventory = @Original_" &
            "IsCreditInventory) AND (IsUpdated = @Original_IsUpdated) AND (UserIDUpdate = @Ori" &
            "ginal_UserIDUpdate)"
        Me.SqlDeleteCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditReasonID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditReasonID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CodeDescription", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CodeDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CodeNumber", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CodeNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditReasonType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditReasonType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDRef", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDRef", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsCreditInventory", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsCreditInventory", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsUpdated", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserIDUpdate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserIDUpdate", System.Data.DataRowVersion.Original, Nothing))
        Me.daCreditReasons.DeleteCommand = Me.SqlDeleteCommand69
        Me.daCreditReasons.InsertCommand = Me.SqlInsertCommand70
        Me.daCreditReasons.SelectCommand = Me.SqlSelectCommand70
        Me.daCreditReasons.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CreditReasons", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CreditReasonID", "CreditReasonID"), New System.Data.Common.DataColumnMapping("GUIDRef", "GUIDRef"), New System.Data.Common.DataColumnMapping("CreditReasonType", "CreditReasonType"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("CodeNumber", "CodeNumber"), New System.Data.Common.DataColumnMapping("CodeDescription", "CodeDescription"), New System.Data.Common.DataColumnMapping("IsCreditInventory", "IsCreditInventory"), New System.Data.Common.DataColumnMapping("CreditType", "CreditType"), New System.Data.Common.DataColumnMapping("UserIDUpdate", "UserIDUpdate"), New System.Data.Common.DataColumnMapping("DatePosted", "DatePosted"), New System.Data.Common.DataColumnMapping("IsUpdated", "IsUpdated")})})
        Me.daCreditReasons.UpdateCommand = Me.SqlUpdateCommand69
        '
        'SqlSelectCommand28
        '
        Me.SqlSelectCommand28.CommandText = "SELECT InventoryDetailID, CustomerSiteID, TransactionID, CustomerEntityID, Vendor" &
            "ProductID, ProductID, Type, UnitsReceived, UnitsOrdered, UnitRcvTotalAmount, Unit" &
            "OrderTotalAmount, QtyReceived, QtyOrdered, ResidentPrice, VendorPrice, UnitPrice," &
            " SubTotalAmount, TaxAmount, TotalAmount, LineMessage, ProductOrderCode, PurchaseN" &
            "ame, SKU, PurchaseUnit, SalePiecesPerUnit, TaxRate, DateOrdered, DateReceived, Pu" &
            "rchaseGroupName, PurchaseGroupCode, PurchaseNameSpanish, ResidentQtyRequested, Re" &
            "questQty, QtyShipped, QtyScanShipped, CreditReference, AccountNumber, SubAccount," &
            " BlanketAward, ExpiryDate, TaxRate2, TaxRate3, TaxRate4, TaxAmount2, TaxAmount3, " &
            "TaxAmount4, TaxAmountShipped, TaxAmountPriority, CreditReason FROM InventoryDetai" &
            "ls"
    End Sub

#End Region

End Class
