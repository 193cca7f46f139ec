Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports System.ComponentModel


Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Me.daPRITANIXTransactions.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PRITANIXTransactions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("TransactionID", "TransactionID"), New System.Data.Common.DataColumnMapping("DebitAccount", "DebitAccount"), New System.Data.Common.DataColumnMapping("CreditAccount", "CreditAccount"), New System.Data.Common.DataColumnMapping("TransactionType", "TransactionType"), New System.Data.Common.DataColumnMapping("WriteAmount", "WriteAmount"), New System.Data.Common.DataColumnMapping("CashDrawerID", "CashDrawerID"), New System.Data.Common.DataColumnMapping("PrimaryEntityID", "PrimaryEntityID"), New System.Data.Common.DataColumnMapping("SecEntityID", "SecEntityID"), New System.Data.Common.DataColumnMapping("DatePosted", "DatePosted")})})
        Me.SqlSelectCommand59.CommandText = "SELECT TransactionTypeID, TransactionType, Name FROM TransactionTypes"
        Me.SqlInsertCommand59.CommandText = "INSERT INTO TransactionTypes(TransactionType, Name) VALUES (@TransactionType, @N" & _
            "ame); SELECT TransactionTypeID, TransactionType, Name FROM TransactionTypes WHER" & _
            "E (TransactionTypeID = @@IDENTITY)"
        Me.SqlInsertCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionType", System.Data.SqlDbType.Int, 4, "TransactionType"))
        Me.SqlInsertCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        Me.SqlUpdateCommand58.CommandText = "UPDATE TransactionTypes SET TransactionType = @TransactionType, Name = @Name WHE" & _
            "RE (TransactionTypeID = @Original_TransactionTypeID) AND (Name = @Original_Name " & _
            "OR @Original_Name IS NULL AND Name IS NULL) AND (TransactionType = @Original_Tr" & _
            "ansactionType OR @Original_TransactionType IS NULL AND TransactionType IS NULL)" & _
            "; SELECT TransactionTypeID, TransactionType, Name FROM TransactionTypes WHERE (T" & _
            "ransactionTypeID = @TransactionTypeID)"
        Me.SqlUpdateCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionType", System.Data.SqlDbType.Int, 4, "TransactionType"))
        Me.SqlUpdateCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        Me.SqlUpdateCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionTypeID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TransactionTypeID", System.Data.SqlDbType.Int, 4, "TransactionTypeID"))
        Me.SqlDeleteCommand58.CommandText = "DELETE FROM TransactionTypes WHERE (TransactionTypeID = @Original_TransactionTyp" & _
            "eID) AND (Name = @Original_Name OR @Original_Name IS NULL AND Name IS NULL) AND" & _
            " (TransactionType = @Original_TransactionType OR @Original_TransactionType IS N" & _
            "ULL AND TransactionType IS NULL)"
        Me.SqlDeleteCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionTypeID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand58.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TransactionType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionType", System.Data.DataRowVersion.Original, Nothing))
        Me.daTransactionTypes.DeleteCommand = Me.SqlDeleteCommand58
        Me.daTransactionTypes.InsertCommand = Me.SqlInsertCommand59
        Me.daTransactionTypes.SelectCommand = Me.SqlSelectCommand59
        Me.daTransactionTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TransactionTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("TransactionTypeID", "TransactionTypeID"), New System.Data.Common.DataColumnMapping("TransactionType", "TransactionType"), New System.Data.Common.DataColumnMapping("Name", "Name")})})
        Me.daTransactionTypes.UpdateCommand = Me.SqlUpdateCommand58
        Me.SqlSelectCommand60.CommandText = "SELECT EntityMessageID, RecipientEntityID, SenderEntityID, SendDate, ReceiveDate," & _
            " ReadDate, ReviewDate, ReviewUserID, EditorUserID, ReviewStatus, Subject_Orig, S" & _
            "ubject_Edited, Message_Orig, Message_Edited, IsRead, ReplyParentGUID, IsExterna" & _
            "lEmail, IsExportedToEmailServer, GUID, BillTransactionID FROM EntityMessages"
        Me.SqlInsertCommand60.CommandText = "INSERT INTO EntityMessages(RecipientEntityID, SenderEntityID, SendDate, ReceiveDa" & _
            "te, ReadDate, ReviewDate, ReviewUserID, EditorUserID, ReviewStatus, Subject_Orig" & _
            ", Subject_Edited, Message_Orig, Message_Edited, IsRead, ReplyParentGUID, IsExter" & _
            "nalEmail, IsExportedToEmailServer, GUID, BillTransactionID) VALUES (@RecipientEn" & _
            "tityID, @SenderEntityID, @SendDate, @ReceiveDate, @ReadDate, @ReviewDate, @Revie" & _
            "wUserID, @EditorUserID, @ReviewStatus, @Subject_Orig, @Subject_Edited, @Message_" & _
            "Orig, @Message_Edited, @IsRead, @ReplyParentGUID, @IsExternalEmail, @IsExportedT" & _
            "oEmailServer, @GUID, @BillTransactionID); SELECT EntityMessageID, RecipientEntit" & _
            "yID, SenderEntityID, SendDate, ReceiveDate, ReadDate, ReviewDate, ReviewUserID, " & _
            "EditorUserID, ReviewStatus, Subject_Orig, Subject_Edited, Message_Orig, Message_" & _
            "Edited, IsRead, ReplyParentGUID, IsExternalEmail, IsExportedToEmailServer, GUID," & _
            " BillTransactionID FROM EntityMessages WHERE (EntityMessageID = @@IDENTITY)"
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RecipientEntityID", System.Data.SqlDbType.Int, 4, "RecipientEntityID"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SenderEntityID", System.Data.SqlDbType.Int, 4, "SenderEntityID"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendDate", System.Data.SqlDbType.DateTime, 8, "SendDate"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReceiveDate", System.Data.SqlDbType.DateTime, 8, "ReceiveDate"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReadDate", System.Data.SqlDbType.DateTime, 8, "ReadDate"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReviewDate", System.Data.SqlDbType.DateTime, 8, "ReviewDate"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReviewUserID", System.Data.SqlDbType.Int, 4, "ReviewUserID"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EditorUserID", System.Data.SqlDbType.Int, 4, "EditorUserID"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReviewStatus", System.Data.SqlDbType.Int, 4, "ReviewStatus"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Subject_Orig", System.Data.SqlDbType.VarChar, 200, "Subject_Orig"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Subject_Edited", System.Data.SqlDbType.VarChar, 200, "Subject_Edited"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Message_Orig", System.Data.SqlDbType.VarChar, 2147483647, "Message_Orig"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Message_Edited", System.Data.SqlDbType.VarChar, 2147483647, "Message_Edited"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsRead", System.Data.SqlDbType.Bit, 1, "IsRead"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReplyParentGUID", System.Data.SqlDbType.VarChar, 36, "ReplyParentGUID"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsExternalEmail", System.Data.SqlDbType.Bit, 1, "IsExternalEmail"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsExportedToEmailServer", System.Data.SqlDbType.Bit, 1, "IsExportedToEmailServer"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUID", System.Data.SqlDbType.VarChar, 36, "GUID"))
        Me.SqlInsertCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BillTransactionID", System.Data.SqlDbType.Int, 4, "BillTransactionID"))
        Me.SqlUpdateCommand59.CommandText = "UPDATE EntityMessages SET RecipientEntityID = @RecipientEntityID, SenderEntityID" & _
            " = @SenderEntityID, SendDate = @SendDate, ReceiveDate = @ReceiveDate, ReadDate =" & _
            " @ReadDate, ReviewDate = @ReviewDate, ReviewUserID = @ReviewUserID, EditorUserID" & _
            " = @EditorUserID, ReviewStatus = @ReviewStatus, Subject_Orig = @Subject_Orig, Su" & _
            "bject_Edited = @Subject_Edited, Message_Orig = @Message_Orig, Message_Edited = @" & _
            "Message_Edited, IsRead = @IsRead, ReplyParentGUID = @ReplyParentGUID, IsExternal" & _
            "Email = @IsExternalEmail, IsExportedToEmailServer = @IsExportedToEmailServer, GU" & _
            "ID = @GUID, BillTransactionID = @BillTransactionID WHERE (EntityMessageID = @Ori" & _
            "ginal_EntityMessageID) AND (BillTransactionID = @Original_BillTransactionID) AND" & _
            " (EditorUserID = @Original_EditorUserID) AND (GUID = @Original_GUID) AND (IsExpo" & _
            "rtedToEmailServer = @Original_IsExportedToEmailServer) AND (IsExternalEmail = @O" & _
            "riginal_IsExternalEmail) AND (IsRead = @Original_IsRead) AND (Message_Edited = @" & _
            "Original_Message_Edited) AND (Message_Orig = @Original_Message_Orig) AND (ReadDa" & _
            "te = @Original_ReadDate) AND (ReceiveDate = @Original_ReceiveDate) AND (Recipien" & _
            "tEntityID = @Original_RecipientEntityID) AND (ReplyParentGUID = @Original_ReplyPa" & _
            "rentGUID) AND (ReviewDate = @Original_ReviewDate) AND (ReviewStatus = @Original_" & _
            "ReviewStatus) AND (ReviewUserID = @Original_ReviewUserID) AND (SendDate = @Origi" & _
            "nal_SendDate) AND (SenderEntityID = @Original_SenderEntityID) AND (Subject_Edited" & _
            " = @Original_Subject_Edited) AND (Subject_Orig = @Original_Subject_Orig); SELECT " & _
            "EntityMessageID, RecipientEntityID, SenderEntityID, SendDate, ReceiveDate, ReadDa" & _
            "te, ReviewDate, ReviewUserID, EditorUserID, ReviewStatus, Subject_Orig, Subject_E" & _
            "dited, Message_Orig, Message_Edited, IsRead, ReplyParentGUID, IsExternalEmail, Is" & _
            "ExportedToEmailServer, GUID, BillTransactionID FROM EntityMessages WHERE (EntityM" & _
            "essageID = @EntityMessageID)"
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RecipientEntityID", System.Data.SqlDbType.Int, 4, "RecipientEntityID"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SenderEntityID", System.Data.SqlDbType.Int, 4, "SenderEntityID"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendDate", System.Data.SqlDbType.DateTime, 8, "SendDate"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReceiveDate", System.Data.SqlDbType.DateTime, 8, "ReceiveDate"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReadDate", System.Data.SqlDbType.DateTime, 8, "ReadDate"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReviewDate", System.Data.SqlDbType.DateTime, 8, "ReviewDate"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReviewUserID", System.Data.SqlDbType.Int, 4, "ReviewUserID"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EditorUserID", System.Data.SqlDbType.Int, 4, "EditorUserID"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReviewStatus", System.Data.SqlDbType.Int, 4, "ReviewStatus"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Subject_Orig", System.Data.SqlDbType.VarChar, 200, "Subject_Orig"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Subject_Edited", System.Data.SqlDbType.VarChar, 200, "Subject_Edited"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Message_Orig", System.Data.SqlDbType.VarChar, 2147483647, "Message_Orig"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Message_Edited", System.Data.SqlDbType.VarChar, 2147483647, "Message_Edited"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsRead", System.Data.SqlDbType.Bit, 1, "IsRead"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReplyParentGUID", System.Data.SqlDbType.VarChar, 36, "ReplyParentGUID"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsExternalEmail", System.Data.SqlDbType.Bit, 1, "IsExternalEmail"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsExportedToEmailServer", System.Data.SqlDbType.Bit, 1, "IsExportedToEmailServer"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUID", System.Data.SqlDbType.VarChar, 36, "GUID"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BillTransactionID", System.Data.SqlDbType.Int, 4, "BillTransactionID"))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityMessageID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityMessageID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BillTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BillTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EditorUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EditorUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsExportedToEmailServer", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsExportedToEmailServer", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsExternalEmail", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsExternalEmail", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsRead", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsRead", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Message_Edited", System.Data.SqlDbType.VarChar, 2147483647, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Message_Edited", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Message_Orig", System.Data.SqlDbType.VarChar, 2147483647, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Message_Orig", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReadDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReadDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReceiveDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReceiveDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RecipientEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RecipientEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReplyParentGUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReplyParentGUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReviewDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReviewDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReviewStatus", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReviewStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReviewUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReviewUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SendDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SenderEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SenderEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Subject_Edited", System.Data.SqlDbType.VarChar, 200, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Subject_Edited", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Subject_Orig", System.Data.SqlDbType.VarChar, 200, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Subject_Orig", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityMessageID", System.Data.SqlDbType.Int, 4, "EntityMessageID"))
        Me.SqlDeleteCommand59.CommandText = "DELETE FROM EntityMessages WHERE (EntityMessageID = @Original_EntityMessageID) A" & _
            "ND (BillTransactionID = @Original_BillTransactionID) AND (EditorUserID = @Origin" & _
            "al_EditorUserID) AND (GUID = @Original_GUID) AND (IsExportedToEmailServer = @Ori" & _
            "ginal_IsExportedToEmailServer) AND (IsExternalEmail = @Original_IsExternalEmail)" & _
            " AND (IsRead = @Original_IsRead) AND (Message_Edited = @Original_Message_Edited)" & _
            " AND (Message_Orig = @Original_Message_Orig) AND (ReadDate = @Original_ReadDate)" & _
            " AND (ReceiveDate = @Original_ReceiveDate) AND (RecipientEntityID = @Original_Re" & _
            "cipientEntityID) AND (ReplyParentGUID = @Original_ReplyParentGUID) AND (ReviewDa" & _
            "te = @Original_ReviewDate) AND (ReviewStatus = @Original_ReviewStatus) AND (Revi" & _
            "ewUserID = @Original_ReviewUserID) AND (SendDate = @Original_SendDate) AND (Send" & _
            "erEntityID = @Original_SenderEntityID) AND (Subject_Edited = @Original_Subject_E" & _
            "dited) AND (Subject_Orig = @Original_Subject_Orig)"
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityMessageID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityMessageID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BillTransactionID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BillTransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EditorUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EditorUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsExportedToEmailServer", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsExportedToEmailServer", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsExternalEmail", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsExternalEmail", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsRead", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsRead", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Message_Edited", System.Data.SqlDbType.VarChar, 2147483647, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Message_Edited", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Message_Orig", System.Data.SqlDbType.VarChar, 2147483647, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Message_Orig", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReadDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReadDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReceiveDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReceiveDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RecipientEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RecipientEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReplyParentGUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReplyParentGUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReviewDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReviewDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReviewStatus", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReviewStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReviewUserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReviewUserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SendDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SendDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SenderEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SenderEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Subject_Edited", System.Data.SqlDbType.VarChar, 200, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Subject_Edited", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand59.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Subject_Orig", System.Data.SqlDbType.VarChar, 200, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Subject_Orig", System.Data.DataRowVersion.Original, Nothing))
        Me.daEntityMessages.DeleteCommand = Me.SqlDeleteCommand59
        Me.daEntityMessages.InsertCommand = Me.SqlInsertCommand60
        Me.daEntityMessages.SelectCommand = Me.SqlSelectCommand60
        Me.daEntityMessages.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EntityMessages", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EntityMessageID", "EntityMessageID"), New System.Data.Common.DataColumnMapping("RecipientEntityID", "RecipientEntityID"), New System.Data.Common.DataColumnMapping("SenderEntityID", "SenderEntityID"), New System.Data.Common.DataColumnMapping("SendDate", "SendDate"), New System.Data.Common.DataColumnMapping("ReceiveDate", "ReceiveDate"), New System.Data.Common.DataColumnMapping("ReadDate", "ReadDate"), New System.Data.Common.DataColumnMapping("ReviewDate", "ReviewDate"), New System.Data.Common.DataColumnMapping("ReviewUserID", "ReviewUserID"), New System.Data.Common.DataColumnMapping("EditorUserID", "EditorUserID"), New System.Data.Common.DataColumnMapping("ReviewStatus", "ReviewStatus"), New System.Data.Common.DataColumnMapping("Subject_Orig", "Subject_Orig"), New System.Data.Common.DataColumnMapping("Subject_Edited", "Subject_Edited"), New System.Data.Common.DataColumnMapping("Message_Orig", "Message_Orig"), New System.Data.Common.DataColumnMapping("Message_Edited", "Message_Edited"), New System.Data.Common.DataColumnMapping("IsRead", "IsRead"), New System.Data.Common.DataColumnMapping("ReplyParentGUID", "ReplyParentGUID"), New System.Data.Common.DataColumnMapping("IsExternalEmail", "IsExternalEmail"), New System.Data.Common.DataColumnMapping("IsExportedToEmailServer", "IsExportedToEmailServer"), New System.Data.Common.DataColumnMapping("GUID", "GUID"), New System.Data.Common.DataColumnMapping("BillTransactionID", "BillTransactionID")})})
        Me.daEntityMessages.UpdateCommand = Me.SqlUpdateCommand59
        Me.SqlSelectCommand61.CommandText = "SELECT CommunicationLinkID, ResidentEntityID, ContactEntityID, IsEmailAllowed, I" & _
            "sActive FROM CommunicationLinks"
        Me.SqlInsertCommand61.CommandText = "INSERT INTO CommunicationLinks(ResidentEntityID, ContactEntityID, IsEmailAllowed" & _
            ", IsActive) VALUES (@ResidentEntityID, @ContactEntityID, @IsEmailAllowed, @IsAct" & _
            "ive); SELECT CommunicationLinkID, ResidentEntityID, ContactEntityID, IsEmailAllow" & _
            "ed, IsActive FROM CommunicationLinks WHERE (CommunicationLinkID = @@IDENTITY)"
        Me.SqlInsertCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentEntityID", System.Data.SqlDbType.Int, 4, "ResidentEntityID"))
        Me.SqlInsertCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ContactEntityID", System.Data.SqlDbType.Int, 4, "ContactEntityID"))
        Me.SqlInsertCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsEmailAllowed", System.Data.SqlDbType.Bit, 1, "IsEmailAllowed"))
        Me.SqlInsertCommand61.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand60.CommandText = "UPDATE CommunicationLinks SET ResidentEntityID = @ResidentEntityID, ContactEntit" & _
            "yID = @ContactEntityID, IsEmailAllowed = @IsEmailAllowed, IsActive = @IsActive W" & _
            "HERE (CommunicationLinkID = @Original_CommunicationLinkID) AND (ContactEntityID " & _
            "= @Original_ContactEntityID) AND (IsActive = @Original_IsActive) AND (IsEmailAll" & _
            "owed = @Original_IsEmailAllowed) AND (ResidentEntityID = @Original_ResidentEntit" & _
            "yID); SELECT CommunicationLinkID, ResidentEntityID, ContactEntityID, IsEmailAllow" & _
            "ed, IsActive FROM CommunicationLinks WHERE (CommunicationLinkID = @CommunicationL" & _
            "inkID)"
        Me.SqlUpdateCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentEntityID", System.Data.SqlDbType.Int, 4, "ResidentEntityID"))
        Me.SqlUpdateCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ContactEntityID", System.Data.SqlDbType.Int, 4, "ContactEntityID"))
        Me.SqlUpdateCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsEmailAllowed", System.Data.SqlDbType.Bit, 1, "IsEmailAllowed"))
        Me.SqlUpdateCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CommunicationLinkID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommunicationLinkID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ContactEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsEmailAllowed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsEmailAllowed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CommunicationLinkID", System.Data.SqlDbType.Int, 4, "CommunicationLinkID"))
        Me.SqlDeleteCommand60.CommandText = "DELETE FROM CommunicationLinks WHERE (CommunicationLinkID = @Original_Communicati" & _
            "onLinkID) AND (ContactEntityID = @Original_ContactEntityID) AND (IsActive = @Ori" & _
            "ginal_IsActive) AND (IsEmailAllowed = @Original_IsEmailAllowed) AND (ResidentEnt" & _
            "ityID = @Original_ResidentEntityID)"
        Me.SqlDeleteCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CommunicationLinkID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommunicationLinkID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ContactEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ContactEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsEmailAllowed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsEmailAllowed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand60.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.daCommunicationLinks.DeleteCommand = Me.SqlDeleteCommand60
        Me.daCommunicationLinks.InsertCommand = Me.SqlInsertCommand61
        Me.daCommunicationLinks.SelectCommand = Me.SqlSelectCommand61
        Me.daCommunicationLinks.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CommunicationLinks", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CommunicationLinkID", "CommunicationLinkID"), New System.Data.Common.DataColumnMapping("ResidentEntityID", "ResidentEntityID"), New System.Data.Common.DataColumnMapping("ContactEntityID", "ContactEntityID"), New System.Data.Common.DataColumnMapping("IsEmailAllowed", "IsEmailAllowed"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive")})})
        Me.daCommunicationLinks.UpdateCommand = Me.SqlUpdateCommand60
        Me.daPendingCashloads.DeleteCommand = Me.SqlDeleteCommand45
        Me.daPendingCashloads.InsertCommand = Me.SqlInsertCommand45
        Me.daPendingCashloads.SelectCommand = Me.SqlSelectCommand45
        Me.daPendingCashloads.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PendingCashLoads", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PendingCashLoadID", "PendingCashLoadID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("Qty1", "Qty1"), New System.Data.Common.DataColumnMapping("Qty5", "Qty5"), New System.Data.Common.DataColumnMapping("Qty10", "Qty10"), New System.Data.Common.DataColumnMapping("Qty20", "Qty20"), New System.Data.Common.DataColumnMapping("Qty50", "Qty50"), New System.Data.Common.DataColumnMapping("Qty100", "Qty100"), New System.Data.Common.DataColumnMapping("Qty1Cent", "Qty1Cent"), New System.Data.Common.DataColumnMapping("Qty5Cent", "Qty5Cent"), New System.Data.Common.DataColumnMapping("Qty10Cent", "Qty10Cent"), New System.Data.Common.DataColumnMapping("Qty25Cent", "Qty25Cent"), New System.Data.Common.DataColumnMapping("Qty100Cent", "Qty100Cent"), New System.Data.Common.DataColumnMapping("StationID", "StationID"), New System.Data.Common.DataColumnMapping("CashDrawerID", "CashDrawerID"), New System.Data.Common.DataColumnMapping("Qty50Cent", "Qty50Cent"), New System.Data.Common.DataColumnMapping("Qty2", "Qty2"), New System.Data.Common.DataColumnMapping("AddDate", "AddDate"), New System.Data.Common.DataColumnMapping("Processed", "Processed"), New System.Data.Common.DataColumnMapping("ItemGuid", "ItemGuid")})})
        Me.daPendingCashloads.UpdateCommand = Me.SqlUpdateCommand45
        Me.SqlDeleteCommand45.CommandText = "DELETE FROM PendingCashLoads WHERE (PendingCashLoadID = @Original_PendingCashLoa" & _
            "dID) AND (AddDate = @Original_AddDate) AND (CashDrawerID = @Original_CashDrawerI" & _
            "D) AND (EntityID = @Original_EntityID) AND (ItemGuid = @Original_ItemGuid) AND (" & _
            "Processed = @Original_Processed) AND (Qty1 = @Original_Qty1) AND (Qty10 = @Origin" & _
            "al_Qty10) AND (Qty100 = @Original_Qty100) AND (Qty100Cent = @Original_Qty100Cent" & _
            ") AND (Qty10Cent = @Original_Qty10Cent) AND (Qty1Cent = @Original_Qty1Cent) AND " & _
            "(Qty2 = @Original_Qty2) AND (Qty20 = @Original_Qty20) AND (Qty25Cent = @Original_" & _
            "Qty25Cent) AND (Qty5 = @Original_Qty5) AND (Qty50 = @Original_Qty50) AND (Qty50C" & _
            "ent = @Original_Qty50Cent) AND (Qty5Cent = @Original_Qty5Cent) AND (StationID = @" & _
            "Original_StationID)"
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PendingCashLoadID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PendingCashLoadID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AddDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AddDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CashDrawerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ItemGuid", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemGuid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Processed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Processed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty1", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty10", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty10", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty100", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty100", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty100Cent", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty100Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty10Cent", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty10Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty1Cent", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty1Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty20", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty20", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty25Cent", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty25Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty5", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty5", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty50", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty50", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty50Cent", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty50Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty5Cent", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty5Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StationID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StationID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlInsertCommand45.CommandText = "INSERT INTO PendingCashLoads(EntityID, Qty1, Qty5, Qty10, Qty20, Qty50, Qty100, " & _
            "Qty1Cent, Qty5Cent, Qty10Cent, Qty25Cent, Qty100Cent, StationID, CashDrawerID, Q" & _
            "ty50Cent, Qty2, AddDate, Processed, ItemGuid) VALUES (@EntityID, @Qty1, @Qty5, @" & _
            "Qty10, @Qty20, @Qty50, @Qty100, @Qty1Cent, @Qty5Cent, @Qty10Cent, @Qty25Cent, @Q" & _
            "ty100Cent, @StationID, @CashDrawerID, @Qty50Cent, @Qty2, @AddDate, @Processed, @I" & _
            "temGuid); SELECT PendingCashLoadID, EntityID, Qty1, Qty5, Qty10, Qty20, Qty50, Qt" & _
            "y100, Qty1Cent, Qty5Cent, Qty10Cent, Qty25Cent, Qty100Cent, StationID, CashDrawer" & _
            "ID, Qty50Cent, Qty2, AddDate, Processed, ItemGuid FROM PendingCashLoads WHERE (Pe" & _
            "ndingCashLoadID = @@IDENTITY)"
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty1", System.Data.SqlDbType.Money, 2, "Qty1"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty5", System.Data.SqlDbType.Money, 2, "Qty5"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty10", System.Data.SqlDbType.Money, 2, "Qty10"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty20", System.Data.SqlDbType.Money, 2, "Qty20"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty50", System.Data.SqlDbType.Money, 2, "Qty50"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty100", System.Data.SqlDbType.Money, 2, "Qty100"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty1Cent", System.Data.SqlDbType.Money, 2, "Qty1Cent"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty5Cent", System.Data.SqlDbType.Money, 2, "Qty5Cent"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty10Cent", System.Data.SqlDbType.Money, 2, "Qty10Cent"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty25Cent", System.Data.SqlDbType.Money, 2, "Qty25Cent"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty100Cent", System.Data.SqlDbType.Money, 2, "Qty100Cent"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StationID", System.Data.SqlDbType.Int, 4, "StationID"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CashDrawerID", System.Data.SqlDbType.Int, 4, "CashDrawerID"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty50Cent", System.Data.SqlDbType.Int, 4, "Qty50Cent"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty2", System.Data.SqlDbType.Int, 4, "Qty2"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AddDate", System.Data.SqlDbType.DateTime, 8, "AddDate"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Processed", System.Data.SqlDbType.Bit, 1, "Processed"))
        Me.SqlInsertCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ItemGuid", System.Data.SqlDbType.VarChar, 36, "ItemGuid"))
        Me.SqlSelectCommand45.CommandText = "SELECT PendingCashLoadID, EntityID, Qty1, Qty5, Qty10, Qty20, Qty50, Qty100, Qty" & _
            "1Cent, Qty5Cent, Qty10Cent, Qty25Cent, Qty100Cent, StationID, CashDrawerID, Qty5" & _
            "0Cent, Qty2, AddDate, Processed, ItemGuid FROM PendingCashLoads"
        Me.SqlUpdateCommand45.CommandText = "UPDATE PendingCashLoads SET EntityID = @EntityID, Qty1 = @Qty1, Qty5 = @Qty5, Qty" & _
            "10 = @Qty10, Qty20 = @Qty20, Qty50 = @Qty50, Qty100 = @Qty100, Qty1Cent = @Qty1C" & _
            "ent, Qty5Cent = @Qty5Cent, Qty10Cent = @Qty10Cent, Qty25Cent = @Qty25Cent, Qty1" & _
            "00Cent = @Qty100Cent, StationID = @StationID, CashDrawerID = @CashDrawerID, Qty50" & _
            "Cent = @Qty50Cent, Qty2 = @Qty2, AddDate = @AddDate, Processed = @Processed, Ite" & _
            "mGuid = @ItemGuid WHERE (PendingCashLoadID = @Original_PendingCashLoadID) AND (Ad" & _
            "dDate = @Original_AddDate) AND (CashDrawerID = @Original_CashDrawerID) AND (Entit" & _
            "yID = @Original_EntityID) AND (ItemGuid = @Original_ItemGuid) AND (Processed = @O" & _
            "riginal_Processed) AND (Qty1 = @Original_Qty1) AND (Qty10 = @Original_Qty10) AND" & _
            " (Qty100 = @Original_Qty100) AND (Qty100Cent = @Original_Qty100Cent) AND (Qty10Ce" & _
            "nt = @Original_Qty10Cent) AND (Qty1Cent = @Original_Qty1Cent) AND (Qty2 = @Origi" & _
            "nal_Qty2) AND (Qty20 = @Original_Qty20) AND (Qty25Cent = @Original_Qty25Cent) AND" & _
            " (Qty5 = @Original_Qty5) AND (Qty50 = @Original_Qty50) AND (Qty50Cent = @Origina" & _
            "l_Qty50Cent) AND (Qty5Cent = @Original_Qty5Cent) AND (StationID = @Original_Stati" & _
            "onID); SELECT PendingCashLoadID, EntityID, Qty1, Qty5, Qty10, Qty20, Qty50, Qty10" & _
            "0, Qty1Cent, Qty5Cent, Qty10Cent, Qty25Cent, Qty100Cent, StationID, CashDrawerID," & _
            " Qty50Cent, Qty2, AddDate, Processed, ItemGuid FROM PendingCashLoads WHERE (Pendi" & _
            "ngCashLoadID = @PendingCashLoadID)"
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty1", System.Data.SqlDbType.Money, 2, "Qty1"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty5", System.Data.SqlDbType.Money, 2, "Qty5"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty10", System.Data.SqlDbType.Money, 2, "Qty10"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty20", System.Data.SqlDbType.Money, 2, "Qty20"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty50", System.Data.SqlDbType.Money, 2, "Qty50"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty100", System.Data.SqlDbType.Money, 2, "Qty100"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty1Cent", System.Data.SqlDbType.Money, 2, "Qty1Cent"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty5Cent", System.Data.SqlDbType.Money, 2, "Qty5Cent"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty10Cent", System.Data.SqlDbType.Money, 2, "Qty10Cent"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty25Cent", System.Data.SqlDbType.Money, 2, "Qty25Cent"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty100Cent", System.Data.SqlDbType.Money, 2, "Qty100Cent"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StationID", System.Data.SqlDbType.Int, 4, "StationID"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CashDrawerID", System.Data.SqlDbType.Int, 4, "CashDrawerID"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty50Cent", System.Data.SqlDbType.Int, 4, "Qty50Cent"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Qty2", System.Data.SqlDbType.Int, 4, "Qty2"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AddDate", System.Data.SqlDbType.DateTime, 8, "AddDate"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Processed", System.Data.SqlDbType.Bit, 1, "Processed"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ItemGuid", System.Data.SqlDbType.VarChar, 36, "ItemGuid"))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PendingCashLoadID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PendingCashLoadID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AddDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AddDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CashDrawerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CashDrawerID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ItemGuid", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemGuid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Processed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Processed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty1", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty10", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty10", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty100", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty100", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty100Cent", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty100Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty10Cent", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty10Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty1Cent", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty1Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty20", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty20", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty25Cent", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty25Cent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty5", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty5", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand45.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Qty50", System.Data.SqlDbType.Money, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty50", System.Data.DataRowVersion.Original, Nothing))
    End Sub

End Class
